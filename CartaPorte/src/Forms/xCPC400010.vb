' A form hosting an embedded import control: on load it prepares the control's process table and
' binds it to the control's grid, and two toolbar buttons hand off to the control's download and
' cancel methods.
Namespace Forms
Public Class xCPC400010

    Private Sub xCPC400010_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            FormNameBarStaticItem.Caption = Name
            ' The table structure is built before the grid is bound to it; any error in either
            ' step shows a message naming this handler instead of stopping the load.
            Me.CtrL_ImportacionCatalogo1.ProcessTableStructure()
            Me.CtrL_ImportacionCatalogo1.ProcessGridControl.DataSource = Me.CtrL_ImportacionCatalogo1.ProcessTable
        Catch ex As Exception
            MessageBox.Show($"{NameOf(xCPC400010_Load)}: {ex.Message}")
        End Try
    End Sub

    Private Sub BarButtonDescargarCat_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonDescargarCat.ItemClick
        CtrL_ImportacionCatalogo1.DescargarCatalogos()
    End Sub

    Private Sub BarButtonItemCancelar_ItemClick_1(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItemCancelar.ItemClick
        CtrL_ImportacionCatalogo1.Cancelar()
    End Sub
End Class
End Namespace
