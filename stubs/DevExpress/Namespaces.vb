' Stands in for DevExpress: namespaces the code imports without using a name from them.
Namespace DevExpress.XtraNavBar
    Friend Module NavBarNamespace
    End Module
End Namespace

Namespace DevExpress.XtraGrid.Repository
    Friend Module GridRepositoryNamespace
    End Module
End Namespace
