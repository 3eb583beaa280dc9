Namespace Forms
''' <summary>
''' "Capturas": the captures (integrators) to create per series, as on the wizard's last page.
''' Crear builds the selected ones and shows their progress; Ocultar goes back to the selection.
''' </summary>
Public Class xCPC420010

    ''' <summary>
    ''' Filling the selection is the only setup; if it throws, the error is shown and the form stays
    ''' open with whatever the control already holds.
    ''' </summary>
    Private Sub xCPC420010_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            FormNameBarStaticItem.Caption = Name
            CTRL_SeleccionarIntegradores1.InitData()
        Catch ex As Exception
            MessageBox.Show(String.Format("xCPC420010_Load: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub CrearBarButtonItem_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles CrearBarButtonItem.ItemClick
        Try
            ' The caption doubles as the button's state: "Crear" runs the creation, and any other
            ' caption (OnFinish sets "Ocultar") only swaps the progress panel back for the
            ' selection panel.
            If CrearBarButtonItem.Caption = "Crear" Then
                Dim integradores = CTRL_SeleccionarIntegradores1.GetIntegrators()
                If integradores Is Nothing OrElse integradores.Count = 0 Then
                    MessageBox.Show("Seleccione las capturas que desea crear", "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Return
                End If
                Dim series = CTRL_SeleccionarIntegradores1.getSeries()
                ' Disabled before the run so a second click cannot start another one; it comes
                ' back through OnFinish or through the Catch below.
                CrearBarButtonItem.Enabled = False
                CapturaSerieLayoutControlItem.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                ProgresoLayoutControlItem.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
                ' The progress table is shaped from the chosen captures and series before the grid
                ' is bound and before CrearIntegradores starts, so the grid shows the rows the run
                ' updates.
                CtrL_CrearIntegradores1.ProcessTableStructure(integradores, series)
                CtrL_CrearIntegradores1.ProcessGridControl.DataSource = CtrL_CrearIntegradores1.ProcessTable
                CtrL_CrearIntegradores1.CrearIntegradores(series, integradores)
            Else
                CrearBarButtonItem.Caption = "Crear"
                CapturaSerieLayoutControlItem.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
                ProgresoLayoutControlItem.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
            End If
        Catch ex As Exception
            ' After a failure the caption is still "Crear", so enabling the button lets the user
            ' retry at once.
            CrearBarButtonItem.Enabled = True
            MessageBox.Show(String.Format("CrearBarButtonItem_ItemClick: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' The Boolean drives the button: True enables it and switches to "Ocultar", False leaves it
    ''' disabled.
    ''' </summary>
    Private Sub CtrL_CrearIntegradores1_OnFinish(sender As Object, e As Boolean) Handles CtrL_CrearIntegradores1.OnFinish
        CrearBarButtonItem.Enabled = e
        If e Then CrearBarButtonItem.Caption = "Ocultar"
    End Sub

End Class
End Namespace
