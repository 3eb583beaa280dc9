' Event handlers for the carta porte capture form. Load creates the business-layer object and an
' empty help dataset, then calls SetupCapture. The first Activated event then loads the operation,
' applies default values and fills the controls. Check boxes switch the transport-type tab and
' pass the international flag to both location controls. The add button appends a concept from a
' dialog to the grid's list and recalculates totals. Each handler catches its own exceptions and
' shows them as a warning that includes a handler name.
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraTreeList.Nodes
Imports LORVAVEX.MINETRA.Satelites.Dalvatix

Namespace Forms
Partial Public Class CartaPorteForm
    Inherits LORVAVEX.MINETRA.WinForms.eBookGeneralRibbonForm

#Region " Properties "

    Public Property SerieInfo As CLS_SerieInfo
    Public Property OperationId As Integer
    Public Property TipoTransporte As CartaPorteCore.General.CLS_Enumeradores.eTipoTransporte

#End Region

#Region " Form Events "

    ''' <summary>
    ''' operacion_bal and ds_helps are assigned before SetupCapture, so both fields already hold
    ''' their new instances when it runs. Any exception stops the remaining steps and is shown as a
    ''' warning without closing the form.
    ''' </summary>
    Private Sub CartaPorteForm_Load(sender As Object, e As EventArgs)

        Try

            '   Muestra el nombre del formulario
            FormNameBarStaticItem.Caption = Me.Name

            '   Crea una nueva instancia de la capa lógica de negocio
            operacion_bal = New CartaPorteCore.BusinessLayer.CLS_OperacionCartaPorte_BAL

            '   Inicializa el origen de los datos
            ds_helps = New DataSet("AYUDAS")

            SetupCapture()

        Catch ex As Exception
            MessageBox.Show($"CartaPorteForm_Load: {ex.Message}", "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)

        End Try

    End Sub

    Private Sub CartaPorteForm_Activated(sender As Object, e As EventArgs)

        If bStart Then
            ' The flag is cleared before the loading work starts. Later activations, such as focus
            ' returning from a dialog, skip this block even if the first attempt threw.
            bStart = False
            Try

                ' These calls run in this order, and an exception in one skips the calls after it.
                LoadOperation()

                SetDefaultValues()

                SetControlsValues()

            Catch ex As Exception
                MessageBox.Show($"CartaPorteForm_Activated: {ex.Message}", "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)

            End Try
        End If

    End Sub

#End Region

#Region " Checked Edit Events "

    Private Sub TranspInternacionalCheckEdit_CheckedChanged(sender As Object, e As EventArgs) Handles TranspInternacionalCheckEdit.CheckedChanged
        Try
            ' Origin and destination always receive the same value, so unchecking the box sets
            ' False on both.
            CtrL_UbicacionOrigen.TransporteInternacional = TranspInternacionalCheckEdit.Checked
            CtrL_UbicacionDestino.TransporteInternacional = TranspInternacionalCheckEdit.Checked

        Catch ex As Exception
            MessageBox.Show($"TranspInternacionalCheckEdit_CheckedChanged: {ex.Message}", "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)

        End Try

    End Sub
    Private Sub AutotransporteFederalCheckEdit_CheckedChanged(sender As Object, e As EventArgs) Handles AutotransporteFederalCheckEdit.CheckedChanged
        Try
            ' This runs on every change, including unchecking, so the visible tab follows the last
            ' box toggled rather than the checked one.
            TiposTransporteTabbedControlGroup.SelectedTabPage = AutotransporteFederalLayoutControlGroup
        Catch ex As Exception
            MessageBox.Show($"AutotransporteFederalCheckEdit_CheckedChanged: {ex.Message}", "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)

        End Try

    End Sub

    Private Sub TransporteMaritimoCheckEdit_CheckedChanged(sender As Object, e As EventArgs) Handles TransporteMaritimoCheckEdit.CheckedChanged
        Try
            TiposTransporteTabbedControlGroup.SelectedTabPage = TransporteMaritimoLayoutControlGroup
        Catch ex As Exception
            MessageBox.Show($"TransporteMaritimoCheckEdit_CheckedChanged: {ex.Message}", "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)

        End Try

    End Sub

    Private Sub TransporteAereoCheckEdit_CheckedChanged(sender As Object, e As EventArgs) Handles TransporteAereoCheckEdit.CheckedChanged
        Try
            TiposTransporteTabbedControlGroup.SelectedTabPage = TransporteAereoLayoutControlGroup
        Catch ex As Exception
            MessageBox.Show($"TransporteAereoCheckEdit_CheckedChanged: {ex.Message}", "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)

        End Try

    End Sub

    Private Sub TransporteFerroviarioCheckEdit_CheckedChanged(sender As Object, e As EventArgs) Handles TransporteFerroviarioCheckEdit.CheckedChanged
        Try
            TiposTransporteTabbedControlGroup.SelectedTabPage = TransporteFerroviarioLayoutControlGroup
        Catch ex As Exception
            MessageBox.Show($"TransporteFerroviarioCheckEdit_CheckedChanged: {ex.Message}", "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)

        End Try

    End Sub

#End Region

#Region " SimpleButton Events "

    Private Sub ConcAgregarSimpleButton_Click(sender As Object, e As EventArgs) Handles ConcAgregarSimpleButton.Click
        ' If bEnableEvents is False, the click is ignored. Clearing it blocks re-entry while the
        ' dialog is open, and Finally restores it even after an error.
        If bEnableEvents Then
            bEnableEvents = False
            Try

                '   Abre la forma para agregar los productos/servicios
                Using F As New ConceptoEditForm
                    If F.ShowDialog() = DialogResult.OK Then
                        '   Agrega el concepto seleccionado al origen de datos
                        TryCast(ConceptosGridView.DataSource, List(Of CLS_OperacionDetalleInfo)).Add(F.ConceptoInfo)

                        '   Actualiza la presentación de los datos
                        ConceptosGridView.RefreshData()

                    End If
                End Using

                ' Totals are recalculated even when the dialog is cancelled and nothing was added.
                CalcularTotales()

            Catch ex As Exception
                MessageBox.Show($"MercAgregarSimpleButton_Click: {ex.Message}", "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)

            Finally
                bEnableEvents = True
            End Try
        End If
    End Sub

#End Region

End Class
End Namespace
