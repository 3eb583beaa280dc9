' Stand-in for the host ERP: LORVAVEX.MINETRA namespaces the module imports without using a name
' from them.

Namespace LORVAVEX.MINETRA.Common
    Friend Module MinetraCommonNamespace
    End Module
End Namespace

Namespace LORVAVEX.MINETRA.Classes
    Friend Module MinetraClassesNamespace
    End Module
End Namespace

Namespace LORVAVEX.MINETRA.General
    Friend Module MinetraGeneralNamespace
    End Module
End Namespace

Namespace LORVAVEX.MINETRA.EntityObjects
    Friend Module MinetraEntityObjectsNamespace
    End Module
End Namespace

Namespace LORVAVEX.MINETRA.Services
    Friend Module MinetraServicesNamespace
    End Module
End Namespace

Namespace LORVAVEX.MINETRA.Infraestructura
    Friend Module MinetraInfraestructuraNamespace
    End Module
End Namespace

Namespace LORVAVEX.MINETRA.BusinessComunes
    Friend Module MinetraBusinessComunesNamespace
    End Module
End Namespace

Namespace LORVAVEX.MINETRA.EDITextOut
    Friend Module MinetraEDITextOutNamespace
    End Module
End Namespace
