' Handles the ribbon commands that cancel one selected invoice and export the invoice grid to
' Excel. Both cancel handlers follow the same sequence. First they check that exactly one grid row
' is checked and load the stored voucher for it. Next they resolve pending payments on a 3.3
' invoice under a 4.0 configuration, then call Cancel on the invoice functions. After that, the
' archive (Guardata), receivables accounting and cancellation receipt steps run according to the
' general configuration. All three handlers check the form-wide bEnableEvents flag, clear it while
' working, and restore it along with the cursor and status message in Finally; the cancel handlers
' also click the search button there so the grid reloads.
Imports CartaPorteCore.BusinessLayer
Imports DevExpress.XtraSplashScreen
Imports LORVAVEX.MINETRA.CoreFoundation.CHK_NET.EntityObjects
Imports LORVAVEX.MINETRA.CoreFoundation.eBOOK.EntityObjects.Dalvatix
Imports LORVAVEX.MINETRA.Satelites.Dalvatix
Imports LORVAVEX.MINETRA.Satelites.Dalvatix.BusinessLayer
Imports LORVAVEX.MINETRA.Satelites.Dalvatix.BusinessLayer.Complementos
Imports LORVAVEX.MINETRA.Satelites.Dalvatix.BusinessLayer.Procesos
Imports LORVAVEX.MINETRA.Satelites.Dalvatix.eFacturasWinForms
Imports LORVAVEX.MINETRA.WinForms.Common
Imports LORVAVEX.MINETRA.WinForms.Common.Classes

Partial Public Class CartaPorteForm
    Inherits LORVAVEX.MINETRA.WinForms.eBookGeneralRibbonForm

    ''' <summary>
    ''' Older cancel flow for one checked invoice. It checks for pending payments, cancels through
    ''' InvoiceFunctions, then pushes the cancellation to Guardata row by row. It posts the
    ''' receivables accounting through the series' operation, and resends the receipt by email when
    ''' the SAT flag is set.
    ''' </summary>
    Private Sub CancelBarButtonItem_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
        ' bEnableEvents works as a busy flag. It is cleared before any work, so a second click, or
        ' a message handled during Application.DoEvents further down, cannot start another run
        ' while this one is active; Finally sets it back.
        If bEnableEvents Then

            bEnableEvents = False

            Me.Cursor = Cursors.WaitCursor

            ' CanCFD holds the result of Cancel and alone decides whether accounting runs further
            ' down.
            Dim CanCFD As Boolean = False

            Dim pOperationId As String = Nothing
            Dim SerieInfo As New CLS_SerieInfo
            Dim SerieBAL As New CLS_SerieBAL
            Dim CancelCompPag As Boolean = False


            Try

                ' Exit Sub inside the Try still runs the Finally block. The flag, cursor and
                ' status message are restored and the search is re-run even on these early exits.
                If TempGridCheckMarksSelection.SelectedCount = 0 Then
                    MessageBox.Show("No se ha seleccionado ninguna Factura para Cancelar.", "Aviso", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If

                ' Only one invoice can be cancelled per run. With two or more checked, the
                ' selection is cleared so the user starts over, and nothing is cancelled.
                If TempGridCheckMarksSelection.SelectedCount > 1 Then
                    MessageBox.Show(String.Format("Se ha seleccionado más de una Factura a Cancelar,{0}solo se puede Cancelar de una por una.{0}No se realizará ninguna acción.", vbNewLine), "Aviso", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    TempGridCheckMarksSelection.ClearSelection()
                    Exit Sub
                End If

                ' Row 0 is the only selected row here, because the two checks above leave exactly
                ' one. num_doc and BookId together identify the stored voucher that GetComprobante
                ' loads.
                Dim idComprobanteL As Integer = CType(TempGridCheckMarksSelection.GetSelectedRow(0), DataRowView).Item("num_doc")
                Dim LibroComprobante As Integer = CType(TempGridCheckMarksSelection.GetSelectedRow(0), DataRowView).Item("BookId")

                Dim Comprobante As New CLS_ComprobanteInfo
                Dim oComprobanteDBS As New CLS_ComprobanteBAL
                Comprobante.Id = idComprobanteL
                Comprobante.ComprobanteBookId = LibroComprobante
                Comprobante = oComprobanteDBS.GetComprobante(Comprobante)

                ' Payment checks only apply when the configuration is on CFD 4.0 and the selected
                ' invoice was issued as version 3.3.
                If (gGeneralConfig.CFDVersion = CLS_GeneralConfigInfo.eCFDVersion.Version40 And Comprobante.Version = "3.3") Then
                    If Comprobante IsNot Nothing Then
                        ' When Total differs from Saldo, some amount has been applied to the
                        ' invoice, so its payment documents are looked up by UUID. For example,
                        ' Total 1000 and Saldo 400 triggers the lookup, while Total 1000 and Saldo
                        ' 1000 skips it. When Saldo is considered Nothing, 0 is used in its place,
                        ' so any non-zero total triggers it.
                        If CDec(CType(TempGridCheckMarksSelection.GetSelectedRow(0), DataRowView).Item("Total").ToString) <> CDec(IIf(Not CType(TempGridCheckMarksSelection.GetSelectedRow(0), DataRowView).Item("Saldo") = Nothing, CType(TempGridCheckMarksSelection.GetSelectedRow(0), DataRowView).Item("Saldo").ToString, 0)) Then
                            Dim dtPayDoc As DataTable = New CLS_RecepcionPagosBAL().GetComprobantesByUUID(CType(TempGridCheckMarksSelection.GetSelectedRow(0), DataRowView).Item("UUID").ToString())
                            If dtPayDoc IsNot Nothing AndAlso dtPayDoc.Rows.Count > 0 Then
                                ' Only the first payment row is examined here. A payment already
                                ' marked cancelled lets the invoice cancellation continue. An
                                ' empty PUUID means the payment was not stamped, so the user may
                                ' cancel it together with the invoice or abort the whole run.
                                If dtPayDoc.Rows(0)("IsCancelled").ToString().Trim() <> "True" Then
                                    If String.IsNullOrEmpty(dtPayDoc.Rows(0)("PUUID")) Then
                                        If MessageBox.Show("La factura seleccionada tiene un pago sin timbrar, ¿Desea cancelar el pago junto con la factura?", "Seleccione una opción", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                                            Dim payBAL As eFacturasWinForms.CLS_InvoicesPagos = New eFacturasWinForms.CLS_InvoicesPagos
                                            ' CancelCompPag is passed to Cancel below so it knows
                                            ' a payment was cancelled alongside the invoice.
                                            CancelCompPag = True
                                            payBAL.CancelarPago(dtPayDoc.Rows(0)("idPago").ToString(), False)
                                        Else
                                            Exit Sub
                                        End If
                                    Else
                                        ' A stamped payment blocks the cancellation entirely;
                                        ' nothing further runs apart from Finally.
                                        MessageBox.Show(String.Format("La Factura no se Puede Cancelar, porque ya contiene al menos un pago.", vbNewLine), "Aviso", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                        Exit Sub
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If

                SetProgramMessage("Intentando cancelar la factura seleccionada...")

                ' Cancel's return value and GetSeCancelo are separate outcomes. The archive step
                ' below depends on GetSeCancelo, while the accounting step depends on CanCFD.
                CanCFD = InvoiceFunctions.Cancel(TempGridCheckMarksSelection, XtraProgressControl1, CancelCompPag, False)

                ' The archive step runs only when GetSeCancelo reports success, a Guardata project
                ' id greater than zero is configured and automatic sending is on.
                If InvoiceFunctions.GetSeCancelo() Then
                    If gGeneralConfig IsNot Nothing Then
                        If gGeneralConfig.IdGuardataProject > 0 Then
                            If gGeneralConfig.IsAutomaticSending2Guardata Then
                                Dim _Project As CLS_ProjectInfo = Nothing
                                Dim _ConnectionString As String = Nothing

                                ' The connection string is first looked up by the name "Guardata".
                                ' When that yields a blank value, it is built from the project's
                                ' server, user, password and database.
                                _ConnectionString = FindProjectSinfGuardata("Guardata")

                                If String.IsNullOrWhiteSpace(_ConnectionString) Then
                                    Dim _LicenseServiceProxy As New LORVAVEX.MINETRA.CoreFoundation.Chk_Net.BusinessLayer.CLS_LicenseServiceProxy()
                                    _LicenseServiceProxy.LicenseServiceActive()

                                    ' GetProjectFromSys is tried first. A Nothing result falls
                                    ' back to GetProject on the license proxy, after
                                    ' LicenseServiceActive has been called on that same proxy.
                                    _Project = New LORVAVEX.MINETRA.CoreFoundation.Chk_Net.BusinessLayer.CLS_Project().GetProjectFromSys(gGeneralConfig.IdGuardataProject)

                                    If _Project Is Nothing Then _Project = _LicenseServiceProxy.GetProject(gGeneralConfig.IdGuardataProject)

                                    _ConnectionString = LORVAVEX.EVRERA.DataAccess.SqlHelper.BuildSQLConnectionString(_Project.EbookServer,
                                                                                                                     _Project.EbookUser,
                                                                                                                     _Project.EbookPassword,
                                                                                                                     _Project.EbookDatabase)
                                End If

                                Dim Interface2GuardataCore As New Business.CLS_IoXMLBAL.CLS_Interface2GuardataCore()
                                Dim Interface2Guardata As New CLS_Interface2Guardata
                                Dim RegistrosAnalizados As Integer = 0
                                Dim Omitidos As Integer = 0

                                ' The loop covers every selected row, which in this handler is
                                ' one. Rows with a blank UUID are counted in Omitidos and skipped.
                                For i = 0 To TempGridCheckMarksSelection.SelectedCount - 1
                                    If Not String.IsNullOrEmpty(CType(TempGridCheckMarksSelection.GetSelectedRow(i), DataRowView).Item("UUID").ToString.Trim) Then
                                        Try

                                            ' StartCancelacion returns a keyed collection of
                                            ' errors. Any entry is rethrown as an exception
                                            ' carrying the first entry's text, which the inner
                                            ' Catch shows before moving to the next row. An empty
                                            ' or Nothing result counts as success and sets
                                            ' IsInGuardata to 1 on the grid row.
                                            Dim result = Interface2Guardata.StartCancelacion(CType(TempGridCheckMarksSelection.GetSelectedRow(i), DataRowView).Item("UUID"), _ConnectionString, SplashScreenManager1, "Clientes", RegistrosAnalizados)
                                            If result IsNot Nothing AndAlso result.Keys.Count > 0 Then
                                                For Each key As String In result.Keys
                                                    Throw New Exception(result.Item(key))
                                                Next
                                            Else
                                                CType(TempGridCheckMarksSelection.GetSelectedRow(i), DataRowView).Item("IsInGuardata") = 1
                                                ' Application.DoEvents lets the grid repaint between
                                                ' rows, while the cleared bEnableEvents keeps clicks
                                                ' handled meanwhile from starting another
                                                ' cancellation.
                                                Application.DoEvents()
                                            End If

                                        Catch ex As Exception
                                            MessageBox.Show(ex.Message, "Informacion", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                            Continue For
                                        End Try
                                    Else
                                        Omitidos += 1
                                    End If
                                Next
                            End If
                        End If
                    End If
                End If


                ' Accounting depends on CanCFD alone, not on GetSeCancelo. The operation that
                ' posted the invoice is found from the series, resolved to its type, and the folio
                ' number in the grid row.
                If CanCFD Then

                    Dim SerieF As String = CType(TempGridCheckMarksSelection.GetSelectedRow(0), DataRowView).Item("FolioSeries").ToString()
                    Dim dbsOperation As New CLS_OperacionBAL
                    'Obteniendo el Tipo de serie
                    SerieInfo = SerieBAL.GetSeriesBySerie(SerieF)

                    Dim folio As String = CType(TempGridCheckMarksSelection.GetSelectedRow(0), DataRowView).Item("FolioNumber").ToString()
                    pOperationId = dbsOperation.GetOperacionByFolioNumber(SerieInfo, CType(TempGridCheckMarksSelection.GetSelectedRow(0), DataRowView).Item("FolioNumber").ToString())

                    If gGeneralConfig.CxCContabilizaAutomatica Then
                        ' A blank or "0" operation id means no posting is looked for, so nothing
                        ' is posted.
                        If Not String.IsNullOrWhiteSpace(pOperationId) And pOperationId <> "0" Then
                            ' idCxCProcesoDeContabilizacion picks the accounting implementation. A
                            ' value of 0 uses CLS_ContabilizaBAL and handles both income invoices
                            ' and credit notes, 1 does nothing, and 2 uses the DorlaTix
                            ' CLS_ContabilizaBAL and handles income invoices only. Any other value
                            ' does nothing.
                            If gGeneralConfig.idCxCProcesoDeContabilizacion = 0 Then
                                Dim cDoc As CLS_ContabilizaBAL
                                Dim _res As String = ""
                                cDoc = New CLS_ContabilizaBAL
                                ' The folio text is converted implicitly to Integer; a non-numeric
                                ' folio throws and ends in the outer Catch.
                                Dim FolioNumber As Integer = folio
                                Dim book_document As LORVAVEX.MINETRA.CoreFoundation.eBook.BusinessLayer.CLS_Book_Document = cDoc.ObtenInfoFACTURA(SerieInfo.Serie, FolioNumber)

                                ' The voucher type comes from the series' operation type and
                                ' decides whether the invoice or credit-note posting runs. The
                                ' text each posting returns is shown to the user.
                                Dim infoComprobante As CLS_TipoComprobanteInfo = New CLS_TipoComprobanteBAL().GetTipoComprobante(SerieInfo.OperationType)
                                If infoComprobante.TipoCfd = TypeCFD.Ingreso Then
                                    _res = cDoc.ContabilizaFactura("C", book_document)
                                    MessageBox.Show("CxC Contabilización Cancelación Factura: " & _res, "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                End If
                                If infoComprobante.TipoCfd = TypeCFD.NotaDeCredito Then
                                    _res = cDoc.ContabilizaNotaDeCredito("C", book_document)
                                    MessageBox.Show("CxC Contabilización Cancelación Nota: " & _res, "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                End If
                            ElseIf gGeneralConfig.idCxCProcesoDeContabilizacion = 1 Then

                            ElseIf gGeneralConfig.idCxCProcesoDeContabilizacion = 2 Then
                                Dim cDoc As Procesos.DorlaTix.CLS_ContabilizaBAL
                                Dim _res As String = ""
                                cDoc = New Procesos.DorlaTix.CLS_ContabilizaBAL
                                Dim FolioNumber As Integer = folio
                                Dim book_document As LORVAVEX.MINETRA.CoreFoundation.eBook.BusinessLayer.CLS_Book_Document = cDoc.ObtenInfoFACTURA(SerieInfo.Serie, FolioNumber)

                                Dim infoComprobante As CLS_TipoComprobanteInfo = New CLS_TipoComprobanteBAL().GetTipoComprobante(SerieInfo.OperationType)
                                If infoComprobante.TipoCfd = TypeCFD.Ingreso Then
                                    _res = cDoc.ContabilizaFactura("C", book_document)
                                    MessageBox.Show("CxC Contabilización Cancelación Factura: " & _res, "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                End If

                            End If


                        End If

                    End If


                End If

                ' IsCancelledSAT is tested for DBNull first, because the implicit Boolean
                ' conversion on the next line would throw on DBNull.
                If Not IsDBNull(CType(TempGridCheckMarksSelection.GetSelectedRow(0), DataRowView).Item("IsCancelledSAT")) Then
                    If CType(TempGridCheckMarksSelection.GetSelectedRow(0), DataRowView).Item("IsCancelledSAT") Then
                        If gGeneralConfig.IsAutoSendAcuse Then
                            ' The voucher is loaded again from the grid row's keys, after Cancel
                            ' has run, so the receipt check below reads its current stored state.
                            Dim idComprobante As Integer = CType(TempGridCheckMarksSelection.GetSelectedRow(0), DataRowView).Item("num_doc")
                            Dim LibroComprob As Integer = CType(TempGridCheckMarksSelection.GetSelectedRow(0), DataRowView).Item("BookId")
                            Dim SerieFolio As String = CType(TempGridCheckMarksSelection.GetSelectedRow(0), DataRowView).Item("FolioSeries").ToString()

                            Dim ComprobanteInfo As New CLS_ComprobanteInfo
                            Dim oComprobanteBAL As New CLS_ComprobanteBAL
                            ComprobanteInfo.Id = idComprobante
                            ComprobanteInfo.ComprobanteBookId = LibroComprob
                            ComprobanteInfo = oComprobanteBAL.GetComprobante(ComprobanteInfo)

                            If ComprobanteInfo IsNot Nothing Then
                                If ComprobanteInfo.Id > 0 Then

                                    ' IIf evaluates both branches here. A DBNull receipt is
                                    ' treated as an empty string, and only a non-empty receipt
                                    ' leads to the resend.
                                    If (IIf(IsDBNull(ComprobanteInfo.AcuseCancelado), "", ComprobanteInfo.AcuseCancelado) <> "") Then
                                        SetProgramMessage("Intentando reenviar las facturas seleccionadas junto con el acuse...")
                                        ProcessTabKey(True)
                                        ' ReSendByEmail works on the whole checked selection,
                                        ' which is the one invoice.
                                        InvoiceFunctions.ReSendByEmail(TempGridCheckMarksSelection, XtraProgressControl1, False)
                                        SetProgramMessage("")
                                    Else
                                        SetProgramMessage("No se encontró el acuse de cancelación...")
                                    End If

                                End If
                            End If

                        End If
                    End If
                End If

            Catch ex As Exception

                ' Any unexpected error is shown prefixed with the handler name, after which
                ' Finally still restores the form.
                MessageBox.Show(String.Format("CancelBarButtonItem_ItemClick: {0}", ex.Message))

            Finally

                SetProgramMessage("")
                bEnableEvents = True
                Me.Cursor = Cursors.Default
                ' Clicking the search button reloads the grid so it reflects the cancellation,
                ' also after the early exits above.
                SearchSimpleButton.PerformClick()

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Wired to the Cancel ribbon button. Compared with the older flow, invoices already awaiting
    ''' the receiver's approval are rejected up front, and all payment rows are checked. The voucher
    ''' is re-read after Cancel. The archive, accounting and receipt steps each run with their own
    ''' wait form and error capture, so one failing step does not stop the next.
    ''' </summary>
    Private Sub NewCancelBarButtonItem_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles CancelBarButtonItem.ItemClick

        If bEnableEvents Then

            bEnableEvents = False

            Me.Cursor = Cursors.WaitCursor

            Dim CanCFD As Boolean = False
            Dim CancelCompPag As Boolean = False

            ' The wait form manager belongs to this click only and is disposed in Finally. Each
            ' step below shows it and closes it again before showing its own message.
            Dim SplashScreenManager1 As New SplashScreenManager(Me, GetType(LORVAVEX.MINETRA.WinForms.WaitForm1), False, False)

            Try

                If TempGridCheckMarksSelection.SelectedCount = 0 Then
                    MessageBox.Show("No se ha seleccionado ninguna Factura para Cancelar.", "Aviso", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If

                If TempGridCheckMarksSelection.SelectedCount > 1 Then
                    MessageBox.Show(String.Format("Se ha seleccionado más de una Factura a Cancelar,{0}solo se puede Cancelar de una por una.{0}No se realizará ninguna acción.", vbNewLine), "Aviso", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    TempGridCheckMarksSelection.ClearSelection()
                    Exit Sub
                End If

                ' Row 0 is the single checked row after the checks above; its keys load the
                ' voucher used by every later step.
                Dim idComprobante As Integer = CType(TempGridCheckMarksSelection.GetSelectedRow(0), DataRowView).Item("num_doc")
                Dim LibroComprob As Integer = CType(TempGridCheckMarksSelection.GetSelectedRow(0), DataRowView).Item("BookId")

                Dim ComprobanteInfo As New CLS_ComprobanteInfo
                Dim oComprobanteBAL As New CLS_ComprobanteBAL
                ComprobanteInfo.Id = idComprobante
                ComprobanteInfo.ComprobanteBookId = LibroComprob
                ComprobanteInfo = oComprobanteBAL.GetComprobante(ComprobanteInfo)

                'Hubo que poner este proceso que revisa si la factura esta en proceso de cancelación por que si no tenia acuse no lo dejaba reenviar 
                If ComprobanteInfo.EstatusCancelacion = CLS_ComprobanteInfo.eEstatusCancelacion.EnProcesoDeCancelacion Then
                    MessageBox.Show($"La factura Serie: {ComprobanteInfo.FolioSeries} Folio: {ComprobanteInfo.FolioNumber} ya se encuentra en proceso de cancelación.", "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If

                ' The general configuration is read fresh through CLS_GeneralConfig_BAL for this
                ' test instead of using gGeneralConfig. It still applies only to 3.3 invoices
                ' under a 4.0 configuration.
                If (New CartaPorteCore.BusinessLayer.CLS_GeneralConfig_BAL().GetGeneralConfig().CFDVersion = CLS_GeneralConfigInfo.eCFDVersion.Version40 And ComprobanteInfo.Version = "3.3") Then
                    Dim dtPayDoc As DataTable = New CLS_RecepcionPagosBAL().GetComprobantesByUUID(CType(TempGridCheckMarksSelection.GetSelectedRow(0), DataRowView).Item("UUID").ToString())
                    ' Every payment row is checked in turn. Cancelled rows are skipped, each
                    ' unstamped one prompts the user and is cancelled on Yes, and the first
                    ' stamped one stops the run. For example, two unstamped rows produce two
                    ' prompts and two CancelarPago calls before Cancel is reached.
                    For Each row As DataRow In dtPayDoc.Rows
                        If dtPayDoc IsNot Nothing AndAlso dtPayDoc.Rows.Count > 0 Then
                            If row("IsCancelled").ToString().Trim() <> "True" Then
                                If String.IsNullOrEmpty(row("PUUID")) Then
                                    If MessageBox.Show("La factura seleccionada tiene un pago sin timbrar, ¿Desea cancelar el pago junto con la factura?", "Seleccione una opción", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                                        Dim payBAL As eFacturasWinForms.CLS_InvoicesPagos = New eFacturasWinForms.CLS_InvoicesPagos
                                        CancelCompPag = True
                                        payBAL.CancelarPago(row("idPago").ToString(), False)
                                    Else
                                        Exit Sub
                                    End If
                                Else
                                    MessageBox.Show(String.Format("La Factura no se Puede Cancelar, porque ya contiene al menos un pago.", vbNewLine), "Aviso", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Exit Sub
                                End If
                            End If
                        End If
                    Next
                End If

                SetProgramMessage("Intentando cancelar la factura seleccionada...")

                ' CancelCompPag is True only if the loop above cancelled at least one payment.
                CanCFD = InvoiceFunctionsCP.Cancel(TempGridCheckMarksSelection, XtraProgressControl1, CancelCompPag, False)

                'InvoiceFunctionCP: se volvio a realizar la consulta para obtener el estatus correcto, cuando el comprobante requiere autorización del receptor.
                ComprobanteInfo = oComprobanteBAL.GetComprobante(ComprobanteInfo)

                ' SeCancelo gates only the archive step. Accounting and the receipt depend on
                ' CanCFD, and the approval notice depends on the re-queried status.
                Dim SeCancelo As Boolean = InvoiceFunctionsCP.GetSeCancelo()

                ' One CLS_CancelacionCFDI instance is shared by the archive, accounting and
                ' receipt steps below, and each step sets on it what it needs before calling it.
                Dim oCancelacionCFDI As New LORVAVEX.MINETRA.Satelites.Dalvatix.BusinessLayer.CLS_CancelacionCFDI

                ' Unlike the older flow, IdGuardataProject is not tested here; it is passed as it
                ' is to CancelarEnGuardata.
                If SeCancelo Then
                    If gGeneralConfig IsNot Nothing Then
                        If gGeneralConfig.IsAutomaticSending2Guardata Then

                            SplashScreenManager1.ShowWaitForm()
                            SplashScreenManager1.SetWaitFormCaption("Espere un momento...")
                            SplashScreenManager1.SetWaitFormDescription("Cancelando en Guardata.")

                            Dim msgGuardata As String = String.Empty
                            Try
                                oCancelacionCFDI.Interface2Guardata = New eFacturasWinForms.CLS_Interface2Guardata
                                Dim wasSent2Guardata As Boolean
                                Dim wasCancelled2Guardata As Boolean

                                If gGeneralConfig IsNot Nothing Then
                                    If gGeneralConfig.IsAutomaticSending2Guardata Then
                                        oCancelacionCFDI.CancelarEnGuardata(ComprobanteInfo.UUID, gGeneralConfig.IdGuardataProject, wasSent2Guardata, wasCancelled2Guardata)
                                    End If
                                End If

                                ' The two flags passed to CancelarEnGuardata are written to the
                                ' grid row and stay False unless the call sets them. If the call
                                ' throws, these writes are skipped and the message is shown after
                                ' the wait form closes.
                                CType(TempGridCheckMarksSelection.GetSelectedRow(0), DataRowView).Item("IsInGuardata") = wasSent2Guardata
                                CType(TempGridCheckMarksSelection.GetSelectedRow(0), DataRowView).Item("IsCancelledInGuardata") = wasCancelled2Guardata

                            Catch ex As Exception
                                msgGuardata = ex.Message
                            End Try

                            ' The wait form is closed before the message box, so the two are not
                            ' on screen at the same time.
                            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()

                            If Not String.IsNullOrWhiteSpace(msgGuardata) Then
                                MessageBox.Show(msgGuardata, "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            End If

                        End If
                    End If
                End If


                ' Accounting and the receipt both need CanCFD and a loaded configuration; each
                ' then runs only when its own setting is on.
                If CanCFD Then
                    If gGeneralConfig IsNot Nothing Then

                        If gGeneralConfig.CxCContabilizaAutomatica Then

                            SplashScreenManager1.ShowWaitForm()
                            SplashScreenManager1.SetWaitFormCaption("Espere un momento...")
                            SplashScreenManager1.SetWaitFormDescription("Contabilizando cancelación.")

                            Dim msgConta As String = String.Empty
                            Try

                                ' ContabilizarCancelacion gets the series and folio from the
                                ' re-read voucher. Whatever text it returns, or the exception
                                ' text, is shown when not blank.
                                msgConta = oCancelacionCFDI.ContabilizarCancelacion(ComprobanteInfo.FolioSeries, ComprobanteInfo.FolioNumber)

                            Catch ex As Exception
                                msgConta = ex.Message
                            End Try

                            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()

                            If Not String.IsNullOrWhiteSpace(msgConta) Then
                                MessageBox.Show(msgConta, "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            End If

                        End If


                        If gGeneralConfig.IsAutoSendAcuse Then

                            SplashScreenManager1.ShowWaitForm()
                            SplashScreenManager1.SetWaitFormCaption("Espere un momento...")
                            SplashScreenManager1.SetWaitFormDescription("Enviando acuse de cancelación.")

                            Dim msgAcuse As String = String.Empty
                            Try

                                ' InvoiceFunctionsCP is handed over before EnviarAcuse. The
                                ' voucher's Email is overwritten with the grid row's address, so
                                ' EnviarAcuse receives the address currently shown in the grid.
                                oCancelacionCFDI.InvoiceFunctions = InvoiceFunctionsCP
                                ComprobanteInfo.Email = CType(TempGridCheckMarksSelection.GetSelectedRow(0), DataRowView).Item("Email").ToString()
                                msgAcuse = oCancelacionCFDI.EnviarAcuse(ComprobanteInfo)

                            Catch ex As Exception
                                msgAcuse = ex.Message
                            End Try

                            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()

                            If Not String.IsNullOrWhiteSpace(msgAcuse) Then
                                MessageBox.Show(msgAcuse, "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            End If

                        End If

                    End If
                End If

                ' This relies on the status re-read after Cancel, and it runs whether or not
                ' CanCFD is True. Invoices waiting for the receiver's approval trigger a request
                ' email and a notice.
                If ComprobanteInfo.EstatusCancelacion = CLS_ComprobanteInfo.eEstatusCancelacion.EnProcesoDeCancelacion Then
                    SplashScreenManager1.ShowWaitForm()
                    SplashScreenManager1.SetWaitFormCaption("Espere un momento...")
                    SplashScreenManager1.SetWaitFormDescription("Notificando solicitud cancelación.")
                    ' This notice has no Try of its own. An exception from
                    ' SendByMailSelectorRequestForCancellation goes to the outer Catch, which
                    ' closes the wait form first.
                    Dim BookInvoices As New eFacturasWinForms.CLS_Invoices
                    BookInvoices.SendByMailSelectorRequestForCancellation(ComprobanteInfo)
                    If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
                    MessageBox.Show($"La cancelación de la factura Serie: {ComprobanteInfo.FolioSeries} Folio: {ComprobanteInfo.FolioNumber} requiere la aceptación del receptor.", "Cancelación en Proceso", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            Catch ex As Exception

                ' The wait form may still be visible when a step throws, so it is closed before
                ' the warning appears.
                If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()

                MessageBox.Show($"NewCancelBarButtonItem_ItemClick: {ex.Message}", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)

            Finally

                ' Closing here covers runs that ended early or threw, and the ?. skips Dispose if
                ' the manager is Nothing.
                If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
                SplashScreenManager1?.Dispose()

                SetProgramMessage(String.Empty)
                bEnableEvents = True
                Me.Cursor = Cursors.Default
                ' Reloads the grid after every run, including early exits.
                SearchSimpleButton.PerformClick()

            End Try
        End If

    End Sub

    ''' <summary>
    ''' Exports InvoicesGridControl's current view to an Excel file and opens it, using the same
    ''' busy-flag pattern as the cancel handlers. It does not re-run the search afterwards.
    ''' </summary>
    Private Sub ExportExcelBarButtonItem_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles ExportExcelBarButtonItem.ItemClick

        If bEnableEvents Then

            bEnableEvents = False

            Me.Cursor = Cursors.WaitCursor

            Try

                SetProgramMessage("Intentando exportar la vista actual a Excel...")
                CLS_Excel.ExportAndOpenExcelFile(InvoicesGridControl)

            Catch ex As Exception

                ' Export errors are shown in a message box, and Finally still resets the status
                ' message, flag and cursor.
                MessageBox.Show(String.Format("bbtnExportarExcel_ItemClick: {0}", ex.Message))

            Finally

                SetProgramMessage("")
                bEnableEvents = True
                Me.Cursor = Cursors.Default
            End Try

        End If

    End Sub

End Class
