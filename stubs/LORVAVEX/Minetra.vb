' Stand-in for the host ERP's Minetra libraries: Dalvatix.General.DalvatixEnum, reached by the module
' as "Dalvatix.General.DalvatixEnum" through Imports MinetraLogic (so no root Dalvatix namespace).

Namespace MinetraLogic.Dalvatix.General

    Public Class DalvatixEnum
        ''' <summary>Values line up with CLS_GeneralConfigInfo.eCFDVersion (Version40 = 4).</summary>
        Public Enum eDalvatixCFDVersion
            v4 = 4
        End Enum
    End Class

End Namespace
