Imports CartaPorte.Classes
Imports CartaPorteCore.General.CLS_Enumeradores
Imports LORVAVEX.MINETRA.Satelites.Dalvatix
Imports LORVAVEX.MINETRA.Satelites.Dalvatix.BusinessLayer

Namespace Forms
''' <summary>
''' "Pendientes por emitir": the saved pre-invoices of the series in ViewOperation/ViewSeries (and
''' of the order Pedido, when given) that are not stamped yet. New captures one, Edit opens the
''' capture form on the chosen one, Emitir stamps it through the host (it then leaves this list and
''' shows among the issued comprobantes) and Eliminar deletes it.
''' </summary>
Public Class xCPC500010

    ''' <summary>
    ''' Zero means no order filter; any other value is passed as text to narrow the pending list.
    ''' </summary>
    Public Property Pedido As Integer
    Public Property ViewOperation As String
    Public Property ViewSeries As String

    Private Sub xCPC500010_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FormNameBarStaticItem.Caption = Name
        LoadData()
    End Sub

    ''' <summary>
    ''' Each call binds a new table from the back end. The series go through xCPC110010.SeriesDe
    ''' with the same comma-separated filters, so an empty ViewOperation or ViewSeries allows any
    ''' value. On failure the message is shown and the grid keeps its previous data.
    ''' </summary>
    Private Sub LoadData()
        Try
            GridControl1.DataSource = New CLS_OperacionBAL().GetOperacionesPendientesTable(xCPC110010.SeriesDe(ViewOperation, ViewSeries), If(Pedido <> 0, Pedido.ToString(), Nothing))
        Catch ex As Exception
            MessageBox.Show(String.Format("LoadData: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>Id and series of the focused pre-invoice; False (with a message) when there is none.</summary>
    Private Function Seleccionada(ByRef id As Integer, ByRef serie As CLS_SerieInfo) As Boolean
        ' The focused row is Nothing when the grid is empty or has no focus, so every action stops
        ' here with a message.
        If GridView1.GetFocusedRow() Is Nothing Then
            MessageBox.Show("Seleccione una prefactura.", "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If
        ' A NUM_DOC cell that cannot be converted throws, and the calling button's handler reports
        ' it.
        id = CInt(GridView1.GetFocusedRowCellValue("NUM_DOC"))
        ' The series is read again by its Id on each action instead of being taken from the grid.
        serie = New CLS_SerieBAL().GetSerie(GridView1.GetFocusedRowCellValue("SerieId"))
        Return True
    End Function

    Private Sub NuevoBarButtonItem_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles NuevoBarButtonItem.ItemClick
        ' The flag is cleared for the whole action and restored in Finally, so clicks that arrive
        ' while a dialog or stamping is running are ignored.
        If Not bEnableEvents Then Return
        bEnableEvents = False
        Try
            Dim tipo = PreguntarTipoTransporte()
            ' None means the user cancelled the transport dialog; in that case no capture opens
            ' and the list is not reloaded.
            If tipo <> eTipoTransporte.None Then
                CLS_PerformOption.PerformFormNuevaPrefactura(ViewOperation, ViewSeries, tipo)
                LoadData()
            End If
        Catch ex As Exception
            MessageBox.Show(String.Format("NuevoBarButtonItem_ItemClick: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            bEnableEvents = True
        End Try
    End Sub

    Private Sub EditarBarButtonItem_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles EditarBarButtonItem.ItemClick
        If Not bEnableEvents Then Return
        bEnableEvents = False
        Try
            ' The series starts as Nothing because it is only filled through the ByRef argument of
            ' Seleccionada.
            Dim id As Integer, serie As CLS_SerieInfo = Nothing
            If Seleccionada(id, serie) Then
                Using frm As New CartaPorteForm
                    frm.SerieInfo = serie
                    frm.OperationId = id
                    ' The transport of the saved complement ("01".."04" = 1..4), so its section opens as captured.
                    Dim bal As New CartaPorteCore.BusinessLayer.CLS_OperacionCartaPorte_BAL
                    ' The saved complement is read by the series' book and the document id.
                    Dim cp = bal.GetOperacionCartaPorte(bal.GetOperacionCartaPorteDataSet(serie.BookId, id))
                    frm.TipoTransporte = If(cp Is Nothing, eTipoTransporte.None, CType(CInt(Val(cp.FiguraCveTransporte)), eTipoTransporte))
                    frm.ShowDialog()
                End Using
                ' The list is reloaded however the capture form closed, because it may have saved
                ' changes.
                LoadData()
            End If
        Catch ex As Exception
            MessageBox.Show(String.Format("EditarBarButtonItem_ItemClick: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            bEnableEvents = True
        End Try
    End Sub

    Private Sub EmitirBarButtonItem_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles EmitirBarButtonItem.ItemClick
        If Not bEnableEvents Then Return
        bEnableEvents = False
        Try
            Dim id As Integer, serie As CLS_SerieInfo = Nothing
            If Seleccionada(id, serie) AndAlso
               MessageBox.Show(String.Format("¿Desea emitir la prefactura {0}?", id), "Pregunta", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                Dim bal As New CLS_OperacionBAL
                ' The pre-invoice is reloaded from storage by series and id, so stamping uses the
                ' saved data and not the grid row.
                Dim op = bal.GetOperacion(serie, id)
                If op Is Nothing Then Throw New Exception(String.Format("No existe la prefactura {0}.", id))
                ' The invoice date is set to the moment of stamping, not to the capture date.
                op.InvoiceDate = Now
                Dim comprobante As CLS_ComprobanteInfo
                Try
                    comprobante = bal.CreateCfdWithLorvavexLibrary2(op, Nothing)
                Catch ex As Exception When ex.Message.Contains("Traslado no se encuentra entre el limite inferior y superior")
                    bal.m_ErrorLimites = True
                    comprobante = bal.CreateCfdWithLorvavexLibrary2(op, Nothing)
                End Try
                ' Series, folio and fiscal folio come from the returned comprobante.
                MessageBox.Show(String.Format("Se emitió el comprobante {0}-{1} con el folio fiscal {2}.", comprobante.FolioSeries, comprobante.FolioNumber, comprobante.UUID), "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
                LoadData()
            End If
        Catch ex As Exception
            MessageBox.Show(String.Format("EmitirBarButtonItem_ItemClick: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            bEnableEvents = True
        End Try
    End Sub

    Private Sub EliminarBarButtonItem_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles EliminarBarButtonItem.ItemClick
        If Not bEnableEvents Then Return
        bEnableEvents = False
        Try
            Dim id As Integer, serie As CLS_SerieInfo = Nothing
            If Seleccionada(id, serie) AndAlso
               MessageBox.Show(String.Format("¿Desea eliminar la prefactura {0}?", id), "Pregunta", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                ' The deletion is keyed by the document id alone.
                Call New CLS_OperacionBAL().DeleteOperacion(id)
                LoadData()
            End If
        Catch ex As Exception
            MessageBox.Show(String.Format("EliminarBarButtonItem_ItemClick: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            bEnableEvents = True
        End Try
    End Sub

    Private Sub ActualizarBarButtonItem_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles ActualizarBarButtonItem.ItemClick
        ' Unlike the other buttons, this one has no re-entry guard, because it only rebinds the
        ' grid.
        LoadData()
    End Sub

    Private Sub GridView1_DoubleClick(sender As Object, e As EventArgs) Handles GridView1.DoubleClick
        ' A double click on a data row goes through the Edit button, so it gets the same guard and
        ' selection check.
        If CLS_Funciones.IsRow(GridView1) Then EditarBarButtonItem.PerformClick()
    End Sub

    ''' <summary>The transport of the new pre-invoice; None when the user cancels.</summary>
    Private Function PreguntarTipoTransporte() As eTipoTransporte
        ' The dialog is built in code and disposed by Using after it closes.
        Using dlg As New Form With {.Text = "Tipo de transporte", .FormBorderStyle = FormBorderStyle.FixedDialog, .MinimizeBox = False, .MaximizeBox = False,
                                    .StartPosition = FormStartPosition.CenterParent, .ClientSize = New Size(300, 90)}
            Dim tipos As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Location = New Point(12, 12), .Width = 276}
            tipos.Items.AddRange(New Object() {"01 - Autotransporte", "02 - Transporte marítimo", "03 - Transporte aéreo", "04 - Transporte ferroviario"})
            tipos.SelectedIndex = 0
            Dim aceptar As New Button With {.Text = "Aceptar", .DialogResult = DialogResult.OK, .Location = New Point(132, 52)}
            Dim cancelar As New Button With {.Text = "Cancelar", .DialogResult = DialogResult.Cancel, .Location = New Point(213, 52)}
            dlg.Controls.AddRange(New Control() {tipos, aceptar, cancelar})
            dlg.AcceptButton = aceptar
            dlg.CancelButton = cancelar
            ' The Cancel button, Escape or closing the window all return None.
            If dlg.ShowDialog(Me) <> DialogResult.OK Then Return eTipoTransporte.None
            ' The list is in code order, so index 0..3 plus one gives 1..4; for example, "03 -
            ' Transporte aéreo" at index 2 becomes 3.
            Return CType(tipos.SelectedIndex + 1, eTipoTransporte)
        End Using
    End Function

End Class
End Namespace
