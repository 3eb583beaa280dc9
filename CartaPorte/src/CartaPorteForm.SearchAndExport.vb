' Loads a chosen month's issued carta porte vouchers into the invoice grid and runs ribbon actions
' on the rows ticked through TempGridCheckMarksSelection: copy, XML/PDF/Word export, print,
' scheduling, acuse view and export, and checking status against SAT. Most handlers share
' bEnableEvents as a busy flag. Each one clears it, shows a wait cursor and restores both in
' Finally, so a click that comes while another action runs is ignored. The search must fill the
' grid before the selection-based actions have rows to read. Most handlers clear the selection
' afterwards, and the SAT check ends by running the search again to reload the grid.
Imports System.Xml

Partial Public Class CartaPorteForm
    Inherits LORVAVEX.MINETRA.WinForms.eBookGeneralRibbonForm

    ''' <summary>
    ''' Reads the year spinner and month combo and checks both. It makes sure the shared general
    ''' configuration is loaded. It then fetches the month's vouchers only when Campos is blank and
    ''' the configured CFD version is v3 or v4, and binds the resulting table to the grid through a
    ''' DataSet.
    ''' </summary>
    Private Sub SearchSimpleButton_Click(sender As System.Object, e As System.EventArgs) Handles SearchSimpleButton.Click
        ' Busy guard: while another handler holds bEnableEvents False, this click does nothing.
        ' The Finally block sets it back to True even after Exit Try or an exception, so the flag
        ' cannot stay stuck.
        If bEnableEvents Then
            bEnableEvents = False
            Me.Cursor = Cursors.WaitCursor
            Try
                ' The wait form is shown only when it is not already visible, which avoids a
                ' second ShowWaitForm call. Finally closes it under the same visibility check.
                If Not SplashScreenManager1.IsSplashFormVisible Then
                    SplashScreenManager1.ShowWaitForm()
                End If
                SplashScreenManager1.SetWaitFormDescription("Cargando la información del mes...")

                Dim l_ComprobanteBAL As New LORVAVEX.MINETRA.Satelites.Dalvatix.BusinessLayer.CLS_ComprobanteBAL
                Dim l_ComprobanteCartaPorteBAL As New CartaPorteCore.BusinessLayer.CLS_ComprobanteCartaPorte_BAL

                Dim anyo As Integer = CInt(Me.YearSpinEdit.Value)
                Dim mes As Integer = GetMesNumber(MonthComboBoxEdit.Text)

                ' The caption depends on m_IsReciboNet. For example, with it False and the combo
                ' text "marzo", the title becomes "Facturas Generadas  [marzo]", with two spaces
                ' before the bracket.
                Me.Text = String.Format("{0}  [{1}]", IIf(m_IsReciboNet, "Recibos Generados", "Facturas Generadas"), Me.MonthComboBoxEdit.Text)

                ' Only the lower bound is tested here: 2008 stops the search and 2009 passes. Exit
                ' Try jumps straight to Finally, so the cursor, wait form and busy flag are still
                ' restored.
                If anyo <= 2008 Then
                    MessageBox.Show("Especifique un año valido dentro del rango [2009-2050]", "Aviso", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Try
                End If

                ' GetMesNumber turns the combo text into a month number. A result of zero or below
                ' is treated as no valid month.
                If mes <= 0 Then
                    MessageBox.Show("Especifique un mes dentro del rango [enero-diciembre]", "Aviso", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Try
                End If

                ' The shared configuration is loaded once and then reused by later searches. It
                ' must exist before CFDVersion is read a few lines below.
                If LORVAVEX.MINETRA.Satelites.Dalvatix.MOD_General.gGeneralConfig Is Nothing Then
                    LORVAVEX.MINETRA.Satelites.Dalvatix.MOD_General.gGeneralConfig = (New LORVAVEX.MINETRA.CoreFoundation.eBook.BusinessLayer.Dalvatix.CLS_GeneralConfigBAL).LoadGeneralConfiguracion
                End If

                'Carga la información de la facturas
                Dim V_ComprobanteDt As DataTable
                If String.IsNullOrEmpty(Campos.Trim) Then
                    If (LORVAVEX.MINETRA.Satelites.Dalvatix.MOD_General.gGeneralConfig.CFDVersion = LORVAVEX.MINETRA.CoreFoundation.eBOOK.EntityObjects.Dalvatix.CLS_GeneralConfigInfo.eCFDVersion.CFDIv4 _
                    OrElse LORVAVEX.MINETRA.Satelites.Dalvatix.MOD_General.gGeneralConfig.CFDVersion = LORVAVEX.MINETRA.CoreFoundation.eBOOK.EntityObjects.Dalvatix.CLS_GeneralConfigInfo.eCFDVersion.CFDIv3) Then
                        ' The grid is unbound before the query, so the previous month's rows do
                        ' not stay on screen while the new data loads.
                        Me.InvoicesGridControl.DataSource = Nothing
                        V_ComprobanteDt = l_ComprobanteCartaPorteBAL.GetComprobantesEmitidosTable33(anyo, mes, String.Empty)
                    End If
                End If

                SplashScreenManager1.SetWaitFormDescription("Cargando la información de los pagos...")

                If V_ComprobanteDt IsNot Nothing Then

                    ' The table is renamed to "Compr" before it is added, because the grid is then
                    ' bound by looking that name up in the DataSet. ADO.NET lets a DataTable
                    ' belong to only one DataSet at a time.
                    V_ComprobanteDt.TableName = "Compr"
                    Dim Ds As New DataSet("Comp")
                    Ds.Tables.Add(V_ComprobanteDt)
                    InvoicesGridControl.DataSource = Ds.Tables("Compr")
                End If
            Catch ex As Exception
                ' Any failure is reported with the handler's name as a prefix. The Finally block
                ' still runs.
                MessageBox.Show(String.Format("SearchSimpleButton_Click: {0}", ex.Message))
            Finally
                ' The rows under the grid may have changed, so the check-mark selection is cleared
                ' to keep stale ticked rows out of later actions.
                Me.TempGridCheckMarksSelection.ClearSelection()
                Me.SetProgramMessage("")
                If SplashScreenManager1.IsSplashFormVisible Then
                    SplashScreenManager1.CloseWaitForm()
                End If
                bEnableEvents = True
                Me.Cursor = Cursors.Default
            End Try
        End If
    End Sub

    Private Sub FilterBarButtonItem_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles FilterBarButtonItem.ItemClick
        Try
            ' Opens the grid's find panel. This handler does not use the busy flag.
            Me.InvoicesGridView.ShowFindPanel()
        Catch ex As Exception
            MessageBox.Show("bbtnAutoFilter_ItemClick : " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the pre-invoice behind each ticked voucher. Each row's num_doc, BookId and trimmed
    ''' FolioSeries go to CopyAndCreateOperationFromCartaPorte, and the progress control advances
    ''' one step per row.
    ''' </summary>
    Private Sub CopyOperationBarButtonItem_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles CopyOperationBarButtonItem.ItemClick
        If bEnableEvents Then
            bEnableEvents = False
            Me.Cursor = Cursors.WaitCursor
            Try
                Me.SetProgramMessage("Intentando copiar las prefacturas de las facturas seleccionadas...")

                ' With no rows ticked, the message is shown and the following SelectedCount > 0
                ' test skips all remaining work.
                If TempGridCheckMarksSelection.SelectedCount = 0 Then
                    MessageBox.Show("No se ha seleccionado ninguna Factura para Copiar.")
                End If

                If TempGridCheckMarksSelection.SelectedCount > 0 Then
                    Dim V_Pregunta As String = ""
                    ' The prompt is singular or plural. For example, 3 ticked rows give "¿Copiar
                    ' las prefacturas de los 3 comprobante seleccionados?".
                    If TempGridCheckMarksSelection.SelectedCount = 1 Then
                        V_Pregunta = "¿Copiar la prefactura del comprobante seleccionado?"
                    Else
                        V_Pregunta = String.Format("¿Copiar las prefacturas de los {0} comprobante seleccionados?", TempGridCheckMarksSelection.SelectedCount)
                    End If

                    If MessageBox.Show(V_Pregunta, "Confirmación de copiado", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                        Me.XtraProgressControl1.Visible = True
                        Me.XtraProgressControl1.BringToFront()
                        Me.XtraProgressControl1.Reset()
                        ' MaxValue equals the number of ticked rows, so 4 rows mean 4 PerformStep
                        ' calls, which reach the maximum. Application.DoEvents lets the control
                        ' repaint inside the loop.
                        Me.XtraProgressControl1.MaxValue = TempGridCheckMarksSelection.SelectedCount
                        Application.DoEvents()

                        'Copy Comprobante
                        Dim V_CartaPorteBAL As New CartaPorteCore.BusinessLayer.CLS_ComprobanteCartaPorte_BAL

                        ' If one row throws, the loop stops there. Rows handled before it are
                        ' already copied, Catch reports the error, and Finally hides the progress
                        ' control.
                        For rowIndex As Integer = 0 To TempGridCheckMarksSelection.SelectedCount - 1

                            ' Each field is read from the row's DataRowView and converted
                            ' implicitly to Integer or String. A ticked row without these columns
                            ' or values fails the conversion and ends in Catch.
                            Dim idFac As Integer = TryCast(TempGridCheckMarksSelection.GetSelectedRow(rowIndex), DataRowView)("num_doc")
                            Dim bookId As Integer = TryCast(TempGridCheckMarksSelection.GetSelectedRow(rowIndex), DataRowView)("BookId")
                            Dim Series As String = TryCast(TempGridCheckMarksSelection.GetSelectedRow(rowIndex), DataRowView)("FolioSeries").ToString.Trim

                            V_CartaPorteBAL.CopyAndCreateOperationFromCartaPorte(idFac, bookId, Series)

                            Me.XtraProgressControl1.PerformStep()
                            Application.DoEvents()
                        Next

                        Me.XtraProgressControl1.Visible = False
                        MessageBox.Show("Prefacturas copiadas y generadas correctamente. Puede verificarlas en la opción Facturas pendientes por emitir.", "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If

                End If
            Catch ex As Exception
                MessageBox.Show(String.Format("CopyOperationBarLargeButtonItem_ItemClick: {0}", ex.Message))
            Finally
                Me.SetProgramMessage("")
                Me.XtraProgressControl1.Visible = False
                Me.TempGridCheckMarksSelection.ClearSelection()
                bEnableEvents = True
                Me.Cursor = Cursors.Default
            End Try
        End If
    End Sub

    Private Sub AddAddendaBarButtonItem_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles AddAddendaBarButtonItem.ItemClick
    End Sub

    ''' <summary>
    ''' Hands the whole selection to InvoiceFunctions.ExportXML. Unlike most handlers here, it
    ''' leaves the ticked rows selected afterwards.
    ''' </summary>
    Private Sub ExportXMLBarButtonItem_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles ExportXMLBarButtonItem.ItemClick
        If bEnableEvents Then
            bEnableEvents = False
            Me.Cursor = Cursors.WaitCursor
            Try
                Me.SetProgramMessage("Intentando exportar el xml de las facturas seleccionadas...")

                Me.InvoiceFunctions.ExportXML(TempGridCheckMarksSelection)

            Catch ex As Exception
                MessageBox.Show(String.Format("ExportarXMLBarLargeButtonItem_ItemClick: {0}", ex.Message))
            Finally
                Me.SetProgramMessage("")
                bEnableEvents = True
                Me.Cursor = Cursors.Default
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Exports each ticked voucher as a PDF into a folder the user picks. Each voucher is reloaded
    ''' by its UUID, and the wait form shows its series and folio, with a check mark when
    ''' ExportCCPToPDF reports success.
    ''' </summary>
    Private Sub ExportPDFBarButtonItem_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles ExportPDFBarButtonItem.ItemClick

        If bEnableEvents Then
            bEnableEvents = False
            Me.Cursor = Cursors.WaitCursor
            Try
                If TempGridCheckMarksSelection.SelectedCount = 0 Then
                    MessageBox.Show("No se ha seleccionado ninguna Factura para Exportar.", "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Try
                End If

                Dim l_ExportPath As String = ""

                Dim V_FolderBrowserDialog As New FolderBrowserDialog
                With V_FolderBrowserDialog
                    .Description = "¿Dónde se exportará?"
                    .ShowNewFolderButton = True
                End With

                ' If the dialog is cancelled, l_ExportPath stays empty, and the IsNullOrWhiteSpace
                ' test below skips the export without a message.
                If V_FolderBrowserDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then

                    l_ExportPath = V_FolderBrowserDialog.SelectedPath

                End If
                If Not String.IsNullOrWhiteSpace(l_ExportPath) Then

                    Me.SetProgramMessage("Exportando...")
                    If Not SplashScreenManager1.IsSplashFormVisible Then
                        SplashScreenManager1.ShowWaitForm()
                    End If

                    For i As Integer = 0 To TempGridCheckMarksSelection.SelectedCount - 1
                        Dim l_UUID As String
                        ' The UUID column is the only key used to reload each voucher for export.
                        l_UUID = TryCast(TempGridCheckMarksSelection.GetSelectedRow(i), DataRowView)("UUID")

                        ' A new business-layer object is created for each row, and the same
                        ' instance fetches the voucher and exports it.
                        Dim L_CartaPorte_BAL As New CartaPorteCore.BusinessLayer.CLS_ComprobanteCartaPorte_BAL
                        Dim l_Comprobante As LORVAVEX.MINETRA.Satelites.Dalvatix.CLS_ComprobanteInfo = L_CartaPorte_BAL.GetComprobante(l_UUID)

                        SplashScreenManager1.SetWaitFormDescription(String.Format("Exportando Comprobante {0}-{1}", l_Comprobante.FolioSeries, l_Comprobante.FolioNumber))

                        ' A False result only leaves the description unchanged. No error is shown,
                        ' and the loop goes on to the next voucher.
                        If L_CartaPorte_BAL.ExportCCPToPDF(l_Comprobante, l_ExportPath) Then

                            SplashScreenManager1.SetWaitFormDescription(String.Format("✓ Comprobante Exportado {0}-{1} ", l_Comprobante.FolioSeries, l_Comprobante.FolioNumber))

                        End If
                    Next
                    ' The wait form is closed here after the loop. Finally checks that it is
                    ' visible before closing it, so it is not closed twice.
                    SplashScreenManager1.CloseWaitForm()
                End If

            Catch ex As Exception
                MessageBox.Show(String.Format("ExportPDFBarButtonItem_ItemClick: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Finally
                Me.TempGridCheckMarksSelection.ClearSelection()
                If SplashScreenManager1.IsSplashFormVisible Then
                    SplashScreenManager1.CloseWaitForm()
                End If
                Me.SetProgramMessage("")
                bEnableEvents = True
                Me.Cursor = Cursors.Default
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Printing is done by InvoiceFunctions.PrintPDF on the selection. The ticked rows are cleared
    ''' afterwards in Finally.
    ''' </summary>
    Private Sub PrintBarButtonItem_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles PrintBarButtonItem.ItemClick
        If bEnableEvents Then
            bEnableEvents = False
            Me.Cursor = Cursors.WaitCursor
            Try
                Me.SetProgramMessage("Intentando imprimir el pdf de las facturas seleccionadas...")

                Me.InvoiceFunctions.PrintPDF(TempGridCheckMarksSelection)

            Catch ex As Exception
                MessageBox.Show(String.Format("PrintBarButtonItem_ItemClick: {0}", ex.Message))
            Finally
                Me.SetProgramMessage("")
                bEnableEvents = True
                Me.Cursor = Cursors.Default
                Me.TempGridCheckMarksSelection.ClearSelection()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Word export is done entirely by InvoiceFunctions.ExportWord. The selection is kept
    ''' afterwards.
    ''' </summary>
    Private Sub ExportWordBarButtonItem_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles ExportWordBarButtonItem.ItemClick
        If bEnableEvents Then
            bEnableEvents = False
            Me.Cursor = Cursors.WaitCursor
            Try
                Me.SetProgramMessage("Intentando a Word las facturas seleccionadas...")

                Me.InvoiceFunctions.ExportWord(TempGridCheckMarksSelection)

            Catch ex As Exception
                MessageBox.Show(String.Format("ExportWordBarButtonItem_ItemClick: {0}", ex.Message))
            Finally
                Me.SetProgramMessage("")
                bEnableEvents = True
                Me.Cursor = Cursors.Default
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Works only on the first ticked row. It loads the voucher by its id, book and series, then
    ''' the series by SerieId, then the linked operation. It picks an addenda by the receiver RFC,
    ''' the operation type and the order number, and finally reads the addenda document table for
    ''' that operation. It does not use the busy flag.
    ''' </summary>
    Private Sub BarButtonItemBRIDATO_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItemBRIDATO.ItemClick
        Try
            If TempGridCheckMarksSelection.SelectedCount > 0 Then
                Dim l_IdFac As Integer = TryCast(TempGridCheckMarksSelection.GetSelectedRow(0), DataRowView)("num_doc")
                Dim l_bookId As Integer = TryCast(TempGridCheckMarksSelection.GetSelectedRow(0), DataRowView)("BookId")
                Dim l_Series As String = TryCast(TempGridCheckMarksSelection.GetSelectedRow(0), DataRowView)("FolioSeries").ToString

                Dim l_ComprobanteBAL As New LORVAVEX.MINETRA.Satelites.Dalvatix.BusinessLayer.CLS_ComprobanteBAL
                Dim l_Comprobante As New LORVAVEX.MINETRA.Satelites.Dalvatix.CLS_ComprobanteInfo
                l_Comprobante.Id = l_IdFac
                l_Comprobante.ComprobanteBookId = l_bookId
                l_Comprobante.FolioSeries = l_Series
                ' GetComprobante receives an info object filled only with the three keys, and the
                ' object it returns replaces that one.
                l_Comprobante = l_ComprobanteBAL.GetComprobante(l_Comprobante)

                Dim l_Serie As New LORVAVEX.MINETRA.Satelites.Dalvatix.CLS_SerieInfo
                l_Serie = (New LORVAVEX.MINETRA.Satelites.Dalvatix.BusinessLayer.CLS_SerieBAL).GetSerie(l_Comprobante.SerieId)

                Dim l_OperacionInfo As New LORVAVEX.MINETRA.Satelites.Dalvatix.CLS_OperacionInfo
                ' The operation is located through the series record together with the voucher's
                ' OperationBookId and OperationId.
                l_OperacionInfo = (New LORVAVEX.MINETRA.Satelites.Dalvatix.CLS_OperacionBAL).GetOperacionByComprobante(l_Serie, l_Comprobante.OperationBookId, l_Comprobante.OperationId)
                Dim l_AddendaInfo As LORVAVEX.MINETRA.Satelites.Dalvatix.CLS_AddendaInfo = LORVAVEX.MINETRA.Satelites.Dalvatix.eFacturasWinForms.CLS_Addenda.SelectAddenda(l_OperacionInfo.Receptor.Rfc, CType(l_OperacionInfo.TipoComprobante.TipoOperacion, String), l_OperacionInfo.NumeroOrden)
                Dim l_AddendaBAL As New LORVAVEX.MINETRA.Satelites.Dalvatix.BusinessLayer.CLS_AddendaBAL
                Dim l_AddendasDT As New DataTable
                l_AddendasDT = l_AddendaBAL.GetAddendaDocumentIdTable(l_AddendaInfo.AddendaBookId, l_OperacionInfo.Id, l_OperacionInfo.BookId)

            End If

        Catch ex As Exception
            MessageBox.Show(String.Format("BarButtonItemBRIDATO_ItemClick: {0}", ex.Message))
        End Try
    End Sub

    ''' <summary>
    ''' Schedules the ticked vouchers through SendInvoiceToFacturasFijas after the user confirms.
    ''' The progress control is passed along so that method can report progress.
    ''' </summary>
    Private Sub AgendarBarButtonItem_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles AgendarBarButtonItem.ItemClick
        If bEnableEvents Then
            bEnableEvents = False
            Me.Cursor = Cursors.WaitCursor
            Try
                ' The prompt names how many rows are ticked. The call below receives the
                ' check-mark selection.
                If TempGridCheckMarksSelection.SelectedCount = 0 Then
                    MessageBox.Show("No se ha seleccionado ninguna Factura para Agendar.", "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Try
                End If
                ' For 2 ticked rows, the question reads "¿Confirma que desea agendar las 2
                ' facturas seleccionadas?". Answering No ends the handler without scheduling
                ' anything.
                If MessageBox.Show(String.Format("¿Confirma que desea agendar las {0} facturas seleccionadas?", TempGridCheckMarksSelection.SelectedCount), "Pregunta", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                    Me.SetProgramMessage("Calendarizando factura seleccionada...")
                    Me.InvoiceFunctions.SendInvoiceToFacturasFijas(TempGridCheckMarksSelection, XtraProgressControl1)
                    MessageBox.Show("Factura agendada correctamente.", "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            Catch ex As Exception
                MessageBox.Show(String.Format("AgendarBarButtonItem_ItemClick: {0}", ex.Message))
            Finally
                Me.SetProgramMessage("")
                bEnableEvents = True
                Me.Cursor = Cursors.Default
            End Try
        End If
    End Sub

    Private Sub VerAcuseBarButtonItem_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles VerAcuseBarButtonItem.ItemClick
        If bEnableEvents Then
            bEnableEvents = False
            Me.Cursor = Cursors.WaitCursor
            Try
                Me.SetProgramMessage("Intentando visualizar el Acuse de la factura...")
                ' The form itself is passed to ShowAcuse together with the selection.
                Me.InvoiceFunctions.ShowAcuse(TempGridCheckMarksSelection, Me)
            Catch ex As Exception
                MessageBox.Show(String.Format("VerAcuseBarButtonItem_ItemClick: {0}", ex.Message))
            Finally
                Me.SetProgramMessage("")
                bEnableEvents = True
                Me.Cursor = Cursors.Default
            End Try
        End If
    End Sub

    Private Sub ExportarAcuseBarButtonItem_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles ExportarAcuseBarButtonItem.ItemClick
        If bEnableEvents Then
            bEnableEvents = False
            Me.Cursor = Cursors.WaitCursor

            Try
                Me.SetProgramMessage("Intentando exportar el Acuse xml de las facturas seleccionadas...")
                ' Export of the cancellation acuse XML is done by InvoiceFunctions on the current
                ' selection.
                Me.InvoiceFunctions.ExportAcuseCancelado(TempGridCheckMarksSelection)
            Catch ex As Exception
                MessageBox.Show(String.Format("ExportarAcuseBarButtonItem_ItemClick: {0}", ex.Message))
            Finally
                Me.SetProgramMessage("")
                bEnableEvents = True
                Me.Cursor = Cursors.Default
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Checks each ticked voucher's status with SAT and stores the result. It tallies cancellations
    ''' found in SAT, vouchers already cancelled in the system, and SAT answers that were neither
    ''' "VIGENTE" nor "CANCELADO". After the loop it shows the counts and reloads the grid.
    ''' </summary>
    Private Sub ValidarVsSATBarButtonItem_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles ValidarVsSATBarButtonItem.ItemClick

        Dim CanceladosSAT As Integer = 0
        Dim CanceladosSistema As Integer = 0
        Dim NoEncontrados As Integer = 0

        Try

            If TempGridCheckMarksSelection.SelectedCount = 0 Then
                MessageBox.Show("No se ha seleccionado ninguna Factura para Validar.")
                ' Exit Sub returns before the PerformClick at the end, so an empty selection does
                ' not refresh the grid.
                Exit Sub
            End If

            If TempGridCheckMarksSelection.SelectedCount > 0 Then

                For i As Integer = 0 To TempGridCheckMarksSelection.SelectedCount - 1

                    Dim uuid As String = TryCast(TempGridCheckMarksSelection.GetSelectedRow(i), DataRowView)("UUID").ToString()

                    Dim l_ComprobanteBAL As New LORVAVEX.MINETRA.Satelites.Dalvatix.BusinessLayer.CLS_ComprobanteBAL
                    Dim l_CartaPorteBAL As New CartaPorteCore.BusinessLayer.CLS_ComprobanteCartaPorte_BAL
                    Dim _Comprobante As New LORVAVEX.MINETRA.Satelites.Dalvatix.CLS_ComprobanteInfo

                    ' The voucher is reloaded by UUID. A Nothing result, or an Id of zero or
                    ' below, skips the row without adding to any counter.
                    _Comprobante = l_CartaPorteBAL.GetComprobante(uuid)

                    If _Comprobante IsNot Nothing Then

                        If _Comprobante.Id > 0 Then

                            ' This counts the system flag as it stood before the SAT query. A
                            ' voucher already cancelled here that SAT also reports as CANCELADO is
                            ' counted in both totals.
                            If _Comprobante.IsCancelled Then
                                CanceladosSistema = CanceladosSistema + 1
                            End If

                            Dim esVigente As Boolean = True
                            Dim respuesta As Boolean = False
                            Dim xmlDocument As New XmlDocument
                            Dim DS As New DataSet
                            Dim total As Decimal
                            ' The stored CFD XML is read into a DataSet. The amount sent to SAT is
                            ' the "total" column of the first row of the first table that ReadXml
                            ' builds.
                            xmlDocument.LoadXml(_Comprobante.CFDXML)
                            Dim nodeReader As XmlNodeReader = New XmlNodeReader(xmlDocument)
                            DS.ReadXml(nodeReader)
                            Dim ComprobanteDt As New DataTable
                            total = DS.Tables(0).Rows(0)("total").ToString()

                            ' SAT is queried with the issuer RFC, the receiver RFC, the total and
                            ' the UUID. Only the exact strings "VIGENTE" and "CANCELADO" count as
                            ' an answer.
                            Dim Result As String = l_ComprobanteBAL.EstatusAnteSAT(_Comprobante.EmisorRFC, _Comprobante.ReceptorRfc, total, _Comprobante.UUID)

                            If Result = "VIGENTE" Or Result = "CANCELADO" Then
                                respuesta = True
                                If Result = "VIGENTE" Then esVigente = True
                                If Result = "CANCELADO" Then esVigente = False

                            End If

                            ' Any other text, for example an empty reply, leaves respuesta False,
                            ' and the voucher is counted as not found without being saved.
                            If respuesta Then

                                If Not esVigente Then

                                    CanceladosSAT = CanceladosSAT + 1

                                    ' Each date is set only when its flag was still False, so a
                                    ' cancellation date already recorded is kept on later runs.
                                    If Not _Comprobante.isCancelledSAT Then
                                        _Comprobante.CancelledOnSAT = DateTime.Now
                                    End If

                                    If Not _Comprobante.IsCancelled Then
                                        _Comprobante.CancelledOn = DateTime.Now
                                    End If

                                    _Comprobante.IsCancelled = True
                                    _Comprobante.isCancelledSAT = True

                                Else

                                    ' A VIGENTE answer clears only the SAT flag. The system's own
                                    ' IsCancelled value and date are left untouched.
                                    _Comprobante.isCancelledSAT = False

                                End If

                                ' The voucher is saved in both cases, cancelled or current, so the
                                ' stored SAT flag always matches the latest answer.
                                l_CartaPorteBAL.SetComprobanteEmitidoVigente(_Comprobante)

                            Else
                                NoEncontrados = NoEncontrados + 1
                            End If

                        End If

                    End If

                Next

                MessageBox.Show("El proceso de valicación ha finalizado, se encontraron: " & vbCrLf & CanceladosSAT.ToString() & " comprobantes cancelados en SAT." & vbCrLf & CanceladosSistema.ToString() & " comprobantes cancelados en el Sistema." & vbCrLf & NoEncontrados.ToString() & " comprobantes NO encontrados en el SAT." & vbCrLf, "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If

        Catch Ex As Exception
            ' An exception stops the loop and skips the summary, but execution still reaches the
            ' grid refresh below.
            MsgBox(Ex.Message.ToString)
        End Try

        ' Runs the search again to reload the grid with the updated statuses. The search runs only
        ' if bEnableEvents is True, which holds here because this handler never clears it.
        Me.SearchSimpleButton.PerformClick()

    End Sub

End Class
