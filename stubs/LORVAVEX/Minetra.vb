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

' Namespaces the module imports without using a name from them.
Namespace MinetraCore
    Friend Module MinetraCoreNamespace
    End Module
End Namespace

Namespace MinetraPresentation.DXForms.Config
    Friend Module MinetraPresentationNamespace
    End Module
End Namespace

Namespace LORVAVEX.MINETRA.Satelites.DalvatixLogicIn.Forms
    Friend Module DalvatixLogicInNamespace
    End Module
End Namespace

Namespace LORVAVEX.MINETRA.Satelites.Dalvatix.Entities
    Friend Module DalvatixEntitiesNamespace
    End Module
End Namespace

Namespace LORVAVEX.MINETRA.Satelites.CartaPorte
    Friend Module SatelitesCartaPorteNamespace
    End Module
End Namespace
