' Handles the ribbon's refacturación button for one selected income invoice from a past month. It
' cancels that invoice, can mirror the cancellation in Guardata and post it to accounts
' receivable, then copies its prefactura, stamps the copy dated now and posts it. All of the work
' happens in one event handler, which reads the selected grid row and calls the business classes
' in that fixed order; most failed checks end the process with a message. The form-level
' bEnableEvents flag and the SplashScreenManager1 wait form are shared state: the flag blocks
' re-entry while the process runs, and the Finally block restores it, the wait form, the cursor
' and the status text on every exit.
#Region " Imports "

Imports System.Globalization
Imports LORVAVEX.MINETRA.Satelites.Dalvatix
Imports LORVAVEX.MINETRA.Satelites.Dalvatix.eFacturasWinForms
Imports LORVAVEX.MINETRA.CoreFoundation.CHK_NET.EntityObjects
Imports LORVAVEX.PROCNASA.DataAccess
Imports LORVAVEX.MINETRA.CoreFoundation.eBOOK.EntityObjects.Dalvatix
Imports LORVAVEX.MINETRA.CoreFoundation.eBOOK.BusinessLayer.DefaultBooks
Imports LORVAVEX.MINETRA.CoreFoundation.eBook.BusinessLayer
Imports LORVAVEX.MINETRA.CoreFoundation.eBook.BusinessLayer.InternalBooks
Imports LORVAVEX.MINETRA.CoreFoundation.eBook.EntityObjects.InternalBooks
Imports LORVAVEX.MINETRA.Satelites.Dalvatix.BusinessLayer.Procesos

#End Region

Partial Public Class CartaPorteForm
    Inherits LORVAVEX.MINETRA.WinForms.eBookGeneralRibbonForm

#Region " Events Handlers "

#Region " RibbonBarItems "

    ''' <summary>
    ''' Reads its input from TempGridCheckMarksSelection, the check-mark selection over the invoice
    ''' grid, and from the month and year editors that filter that grid.
    ''' </summary>
    Private Sub RefacturacionBarButtonItem_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles RefacturacionBarButtonItem.ItemClick
        ' bEnableEvents acts as a re-entry guard: while it is False, a second click returns at
        ' once. It is cleared before the Try, so the Finally block, which runs on every Return and
        ' Exit Sub inside the Try, always sets it back.
        If bEnableEvents Then
            bEnableEvents = False
            Cursor = Cursors.WaitCursor

            ' Folio of the prefactura copied from the cancelled invoice. It is the key used later
            ' to load the operation that gets stamped.
            Dim FolioPrefactura As Integer

            ' Filled from the original comprobante's InvoiceDate and passed to the copy routine.
            ' The new invoice itself is dated with PostedDate.
            Dim FechaRefacturacion As Date = Nothing
            ' These are only defaults. Before the posting-period check, both are overwritten from
            ' the Polizas project variables, falling back to the current month and year.
            Dim MesProceso As Integer = Now.Month
            Dim AnioProceso As Integer = Now.Year
            Dim CveProducto As String = ""
            ' Becomes False when any detail line's product appears in the list of products without
            ' accounts. It then blocks stamping and the final success message.
            Dim ProductoCorrecto As Boolean = True
            ' Set when the new invoice date falls before the first day of the accounting period.
            ' It only changes the wording of the final message.
            Dim FacturaAnteriorAPolizasMesAnual As Boolean = False
            Dim TotalRegistros As Integer = 0
            Dim dtProductosSin2cuentas As DataTable
            ' CanCFD holds the result of the cancellation request and gates both the cancellation
            ' posting and the copy. CancelCompPag is passed into that request as False.
            Dim CanCFD As Boolean = False
            Dim CancelCompPag As Boolean = False
            ' ods works as a 0 or 1 success marker: it becomes 1 once a comprobante is stamped,
            ' and the final message is shown only when it is above zero.
            Dim ods As Integer

            ' This instance is replaced by the lookup of the selected invoice's series before it
            ' is used.
            Dim cSerie As New LORVAVEX.MINETRA.Satelites.Dalvatix.CLS_SerieInfo
            Dim cSerieBal As New LORVAVEX.MINETRA.Satelites.Dalvatix.BusinessLayer.CLS_SerieBAL
            Dim cOperacionBal As New LORVAVEX.MINETRA.Satelites.Dalvatix.CLS_OperacionBAL
            Dim cTipoComprobante As LORVAVEX.MINETRA.Satelites.Dalvatix.CLS_TipoComprobanteBAL
            Dim cOperacion As LORVAVEX.MINETRA.Satelites.Dalvatix.CLS_OperacionInfo
            Dim oCliente As LORVAVEX.MINETRA.CoreFoundation.eBOOK.EntityObjects.DefaultBooks.CLS_ClientInfo
            Dim oClienteBal As New LORVAVEX.MINETRA.CoreFoundation.eBOOK.BusinessLayer.DefaultBooks.Client
            ' cOperacion and the client, type and payment objects are assigned inside the loop.
            ' Under process 2, oCliente is replaced by the DorlaTix lookup.
            Dim oRecepcionPagos As LORVAVEX.MINETRA.Satelites.Dalvatix.eFacturasWinForms.CLS_RecepcionPagos

            Try

                ''Mes
                Dim dtinfo As New Globalization.CultureInfo("es-ES", False)
                Dim dfinfo As Globalization.DateTimeFormatInfo = dtinfo.DateTimeFormat
                ' Gets the name of the current month from the Spanish culture's calendar and
                ' title-cases it with the current culture. The prompts therefore show it
                ' capitalized whatever the machine's language.
                Dim strmes As String = CultureInfo.CurrentCulture.TextInfo.ToTitleCase(dfinfo.GetMonthName(DateAndTime.Month(DateAndTime.Now)))

                ' Cancel ends the handler here, and the Finally block still restores the flag,
                ' cursor and status text.
                If MessageBox.Show(String.Format("El proceso de refacturacion se ejecutará, se cancelará la factura seleccionada, se copiará su prefactura y posteriormente se timbrará en el mes actual [{1}],{0}¿Desea continuar con el proceso de refacturación?", vbCrLf, strmes), "Pregunta", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.Cancel Then Return
                If Not SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.ShowWaitForm()
                SplashScreenManager1.SetWaitFormDescription("Validando factura seleccionada...")
                SetProgramMessage("Validando Refacturación...")

                ' Exactly one row must be checked. Zero rows and more than one row are both
                ' rejected before anything is changed.
                If TempGridCheckMarksSelection.SelectedCount = 0 Then
                    MessageBox.Show("No se ha seleccionado ninguna Factura para generar la refacturación.", "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If

                If TempGridCheckMarksSelection.SelectedCount > 1 Then
                    MessageBox.Show(String.Format("Se ha seleccionado más de una Factura,{0}solo se puede Refacturar de una por una.{0}No se realizará ninguna acción.", vbCrLf), "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ' The multiple selection is cleared so the user starts again with one invoice.
                    TempGridCheckMarksSelection.ClearSelection()
                    Exit Sub
                End If

                ' Always 1 at this point, so the loop below runs once and row 0 is the same row as
                ' row i.
                TotalRegistros = TempGridCheckMarksSelection.SelectedCount

                ' Rejects the current or a later month of the current year. Example: if the
                ' current month is 5, month 4 of this year passes, while month 5 or 6 ends the
                ' process. For other years the month is not compared.
                If GetMesNumber(MonthComboBoxEdit.Text) >= DateAndTime.Month(DateAndTime.Now) And Convert.ToInt32(YearSpinEdit.Value) = DateAndTime.Year(DateAndTime.Now) Then
                    MessageBox.Show(String.Format("Solo se pueden refacturar comprobantes de meses anteriores al mes actual [{0}].", strmes), "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If

                SplashScreenManager1.SetWaitFormDescription("Iniciando proceso de refacturación...")
                SetProgramMessage("Proceso de refacturación iniciado...")
                ' oComprobante is first the lookup key, then the loaded original invoice, and
                ' after stamping the new comprobante.
                Dim oComprobante As New LORVAVEX.MINETRA.Satelites.Dalvatix.CLS_ComprobanteInfo
                Dim oComprobanteBal As New LORVAVEX.MINETRA.Satelites.Dalvatix.BusinessLayer.CLS_ComprobanteBAL

                For i As Integer = 0 To TotalRegistros - 1
                    ' Key fields of the selected invoice. num_doc and BookId identify the stored
                    ' comprobante. UUID, series and folio drive cancellation, Guardata and
                    ' accounting. Total and Saldo show whether any payment exists.
                    Dim ComprobanteId As Integer = CType(TempGridCheckMarksSelection.GetSelectedRow(i), DataRowView)("num_doc")
                    Dim BookId As Integer = CType(TempGridCheckMarksSelection.GetSelectedRow(i), DataRowView)("BookId")
                    Dim Total As Double = CDbl(CType(TempGridCheckMarksSelection.GetSelectedRow(0), DataRowView)("Total"))
                    Dim Saldo As Double = CDbl(CType(TempGridCheckMarksSelection.GetSelectedRow(0), DataRowView)("Saldo"))
                    Dim UUID As String = CType(TempGridCheckMarksSelection.GetSelectedRow(0), DataRowView)("UUID").ToString
                    Dim FolioSeries As String = CType(TempGridCheckMarksSelection.GetSelectedRow(0), DataRowView)("FolioSeries").ToString
                    Dim FolioNumber As String = CType(TempGridCheckMarksSelection.GetSelectedRow(0), DataRowView)("FolioNumber").ToString
                    ' A null IsCancelledSAT reads as False. The value is captured before the
                    ' cancellation request, so the acuse check later sees the state the grid
                    ' showed when the button was pressed.
                    Dim IsCancelledSAT As Boolean = Not IsDBNull(CType(TempGridCheckMarksSelection.GetSelectedRow(0), DataRowView)("IsCancelledSAT")) AndAlso CBool(CType(TempGridCheckMarksSelection.GetSelectedRow(0), DataRowView)("IsCancelledSAT"))

                    Dim IsCancelled As Boolean = CType(TempGridCheckMarksSelection.GetSelectedRow(0), DataRowView)("IsCancelled")

                    oComprobante.Id = ComprobanteId
                    oComprobante.ComprobanteBookId = BookId
                    ' GetComprobante returns the full record, which replaces the key object. Its
                    ' invoice date is kept for the copy, and its Version gates the cancellation
                    ' path.
                    oComprobante = oComprobanteBal.GetComprobante(oComprobante)
                    FechaRefacturacion = oComprobante.InvoiceDate
                    ' The series found from the invoice's folio series supplies three things: the
                    ' operation type, the Serie text for accounting and the OmitirFactura switch.
                    cSerie = cSerieBal.GetSeriesBySerie(FolioSeries)

                    Dim cTipoComprobanteBAL As New LORVAVEX.MINETRA.Satelites.Dalvatix.CLS_TipoComprobanteBAL
                    Dim cTipoComprobanteInfo As LORVAVEX.MINETRA.Satelites.Dalvatix.CLS_TipoComprobanteInfo

                    cTipoComprobanteInfo = cTipoComprobanteBAL.GetTipoComprobante(cSerie.OperationType)
                    ' Only income comprobantes qualify. Credit notes and other types stop the
                    ' process before anything is cancelled.
                    If cTipoComprobanteInfo.TipoCfd <> TypeCFD.Ingreso Then
                        MessageBox.Show("Solo pueden refacturarse comprobantes de tipo [Ingresos].", "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If

                    SplashScreenManager1.SetWaitFormDescription("Validando cancelado de la factura seleccionada...")
                    SetProgramMessage("Cancelando factura selecionada...")

                    ' Everything after this point needs both a 3.3 configuration and a 3.3
                    ' comprobante. If either differs, the iteration does nothing and the wait form
                    ' simply closes.
                    If gGeneralConfig.CFDVersion = CLS_GeneralConfigInfo.eCFDVersion.CFDiVer33 And oComprobante.Version = "3.3" Then
                        If IsCancelled Then
                            MessageBox.Show("Solo pueden refacturarse facturas no canceladas.", "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Exit Sub
                        End If
                        ' Equal Total and Saldo means nothing has been paid. Any difference, even
                        ' a partial payment, stops the process.
                        If Total <> Saldo Then
                            MessageBox.Show("Solo pueden refacturarse facturas sin pagos realizados.", "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Exit Sub
                        End If

                        ' InvoiceFunctions.Cancel works on the whole grid selection with the
                        ' progress control. Its Boolean result gates the cancellation posting and
                        ' the copy, while GetSeCancelo gates the Guardata step.
                        SplashScreenManager1.SetWaitFormDescription("Cancelando factura seleccionada...")
                        SetProgramMessage("Intentando cancelar la factura seleccionada...")
                        'Peticion de Cancelar CFD
                        CanCFD = InvoiceFunctions.Cancel(TempGridCheckMarksSelection, XtraProgressControl1, CancelCompPag, True)

                        ' Guardata is notified only when three things hold: the cancellation went
                        ' through, a Guardata project is configured, and automatic sending is on.
                        ' Any failure in this block is shown and the process goes on.
                        If InvoiceFunctions.GetSeCancelo = True AndAlso Not gGeneralConfig Is Nothing AndAlso gGeneralConfig.IdGuardataProject > 0 AndAlso gGeneralConfig.IsAutomaticSending2Guardata Then
                            SplashScreenManager1.SetWaitFormDescription("Intenta cancelar en guardata...")
                            Dim cGProject As New CLS_ProjectInfo
                            Dim nProjectConection2GuardataModule As String = Nothing

                            'obtencion de la conexion con eBOOK
                            nProjectConection2GuardataModule = FindProjectSinfGuardata("Guardata")

                            ' When no stored connection is found, it is built from the project
                            ' record. The record is read first from the local system table, then
                            ' from the license service if that returns nothing;
                            ' LicenseServiceActive is called before the service lookup.
                            If String.IsNullOrWhiteSpace(nProjectConection2GuardataModule) Then
                                'intento obtener la conexion con el proyecto
                                Dim cNet As LORVAVEX.MINETRA.CoreFoundation.Chk_Net.BusinessLayer.CLS_LicenseServiceProxy
                                cNet = New LORVAVEX.MINETRA.CoreFoundation.Chk_Net.BusinessLayer.CLS_LicenseServiceProxy()
                                cNet.LicenseServiceActive()

                                cGProject = New LORVAVEX.MINETRA.CoreFoundation.Chk_Net.BusinessLayer.CLS_Project().GetProjectFromSys(gGeneralConfig.IdGuardataProject)

                                If cGProject Is Nothing Then
                                    cGProject = cNet.GetProject(gGeneralConfig.IdGuardataProject)
                                End If

                                ' The project's eBook server, user, password and database become a
                                ' SQL connection string for the Guardata call.
                                nProjectConection2GuardataModule = SqlHelper.BuildSQLConnectionString(cGProject.EbookServer, cGProject.EbookUser, cGProject.EbookPassword, cGProject.EbookDatabase)
                            End If

                            Dim cIoxml2GuardataBal As New LORVAVEX.MINETRA.Satelites.Dalvatix.Business.CLS_IoXMLBAL.CLS_Interface2GuardataCore
                            Dim cIoxml2Guardata As New CLS_Interface2Guardata
                            Dim nResult As Integer = 0

                            Try

                                ' A non-empty hashtable means the web service reported errors.
                                Dim oWebServiceErrors As Hashtable = cIoxml2Guardata.StartCancelacion(UUID, nProjectConection2GuardataModule, SplashScreenManager1, "Clientes", nResult)

                                If Not oWebServiceErrors Is Nothing AndAlso oWebServiceErrors.Keys.Count > 0 Then
                                    ' Throws on the first key, so only the first error message
                                    ' reaches the Catch below; the loop never reaches a second
                                    ' key.
                                    For Each sKey As String In oWebServiceErrors.Keys
                                        Throw New Exception(oWebServiceErrors.Item(sKey))
                                    Next
                                Else
                                    ' Marks the grid row as sent to Guardata. DoEvents lets the
                                    ' grid repaint while the handler is still running.
                                    CType(TempGridCheckMarksSelection.GetSelectedRow(i), DataRowView)("IsInGuardata") = 1
                                    Application.DoEvents()
                                End If

                            Catch ex As Exception
                                ' The error is only displayed; the refacturación continues with
                                ' accounting and the copy.
                                MessageBox.Show(ex.Message, "Informacion", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            End Try
                        End If

                        SplashScreenManager1.SetWaitFormDescription("Contabilizando cancelado de la factura seleccionada...")
                        SetProgramMessage("Contabilizando cancelaciön de la factura seleccionada...")

                        Dim cResult As String = Nothing

                        ' Cancellation is posted only when the cancellation request succeeded,
                        ' GetOperacionByFolioNumber returns a non-blank value other than "0", and
                        ' automatic CxC posting is on. A Nothing result compares as empty text, so
                        ' the non-short-circuit And below does not throw.
                        If CanCFD Then
                            cResult = cOperacionBal.GetOperacionByFolioNumber(cSerie, FolioNumber)
                            If gGeneralConfig.CxCContabilizaAutomatica = True AndAlso (Not String.IsNullOrWhiteSpace(cResult) And cResult <> "0") Then
                                ' Process 0 uses the default accounting classes and process 2
                                ' the DorlaTix ones. Any other value posts nothing.
                                If gGeneralConfig.idCxCProcesoDeContabilizacion = 0 Then
                                    Dim StrPolizas As String = ""
                                    Dim cls_Contabiliza As New CLS_ContabilizaBAL
                                    ' FolioNumber is converted to Integer here. A folio text
                                    ' that is not numeric throws and ends the process in the
                                    ' outer handler.
                                    Dim Folio As Integer = FolioNumber

                                    ' ObtenInfoFACTURA loads the accounting document for the
                                    ' series and folio. ContabilizaFactura receives it with "C" in
                                    ' this cancellation branch, whereas the posting after stamping
                                    ' passes "F". The returned text is shown to the user.
                                    Dim oPoliza As CLS_Book_Document = cls_Contabiliza.ObtenInfoFACTURA(cSerie.Serie, Folio)

                                    If New CLS_TipoComprobanteBAL().GetTipoComprobante(cSerie.OperationType).TipoCfd = TypeCFD.Ingreso Then
                                        StrPolizas = cls_Contabiliza.ContabilizaFactura("C", oPoliza)
                                        MessageBox.Show("CxC Contabilización Cancelación Factura: " & StrPolizas, "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    End If

                                    If New CLS_TipoComprobanteBAL().GetTipoComprobante(cSerie.OperationType).TipoCfd = TypeCFD.NotaDeCredito Then
                                        StrPolizas = cls_Contabiliza.ContabilizaNotaDeCredito("C", oPoliza, Nothing, "")
                                        MessageBox.Show("CxC Contabilización Cancelación Nota: " & StrPolizas, "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    End If

                                Else
                                    Select Case gGeneralConfig.idCxCProcesoDeContabilizacion
                                        Case 2
                                            Dim StrPolizas As String = ""
                                            ' The DorlaTix class repeats the same lookup and
                                            ' posting, but it posts only income invoices.
                                            Dim cls_Contabiliza As New DorlaTix.CLS_ContabilizaBAL
                                            Dim Folio As Integer = FolioNumber

                                            Dim oPoliza As CLS_Book_Document = cls_Contabiliza.ObtenInfoFACTURA(cSerie.Serie, Folio)

                                            If New CLS_TipoComprobanteBAL().GetTipoComprobante(cSerie.OperationType).TipoCfd = TypeCFD.Ingreso Then
                                                StrPolizas = cls_Contabiliza.ContabilizaFactura("C", oPoliza)
                                                MessageBox.Show("CxC Contabilización Cancelación Factura: " & StrPolizas, "", MessageBoxButtons.OK, MessageBoxIcon.Information)

                                            End If

                                    End Select
                                End If

                            End If
                        End If
                        SplashScreenManager1.SetWaitFormDescription("Enviando acuse de la factura seleccionada...")
                        SetProgramMessage("Enviando acuse de cancelaciön de la factura seleccionada...")

                        ' The acuse is resent only when all of these hold: the invoice was already
                        ' marked cancelled at the SAT, automatic acuse sending is on, and an acuse
                        ' is stored. A null acuse counts as empty.
                        If Not IsDBNull(CType(TempGridCheckMarksSelection.GetSelectedRow(0), DataRowView)("IsCancelledSAT")) Then 'cfdiVersion 3.3 0=No cancelado 1=cancelado
                            If IsCancelledSAT Then
                                If gGeneralConfig.IsAutoSendAcuse Then
                                    If Not oComprobante Is Nothing Then
                                        If oComprobante.Id > 0 Then
                                            If (If(IsDBNull(oComprobante.AcuseCancelado), "", oComprobante.AcuseCancelado)) <> "" Then
                                                SetProgramMessage("Intentando reenviar las facturas seleccionadas junto con el acuse...")
                                                Me.ProcessTabKey(True)
                                                ' ReSendByEmail works on the whole selection, which
                                                ' still holds the original invoice row.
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

                        ' The posting step above already depends on CanCFD, and the acuse step
                        ' depends on the SAT flag. This check keeps a failed cancellation from
                        ' producing a copy or a new invoice.
                        If Not CanCFD Then
                            MessageBox.Show("No se pudo cancelar la factura seleccionada. No se realizará la refacturación.", "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Exit Sub
                        End If

                        SplashScreenManager1.SetWaitFormDescription("Copiando prefactura de la factura seleccionada...")
                        SetProgramMessage("Intentando copiar la prefactura de la factura seleccionada...")

                        ' Copies the prefactura of the cancelled invoice, passing the fixed code
                        ' "04", the original UUID and the original invoice date. It returns the
                        ' new prefactura folio, which GetOperacion loads below.
                        FolioPrefactura = InvoiceFunctions.CopyOperationRefacturacion(TotalRegistros, ComprobanteId, BookId, FolioSeries, "04", UUID, FechaRefacturacion)

                        SplashScreenManager1.SetWaitFormDescription("Timbrando prefactura copiada de la factura seleccionada...")
                        SetProgramMessage("Intentando timbrar la prefactura de la factura seleccionada...")

                        ' Captured once, so the invoice date and FechaFactura of the new operation
                        ' get the same moment.
                        Dim PostedDate As Date = Now
                        Dim Res As DialogResult

                        ' Res is fixed to OK, so the stamping block below always runs.
                        Res = DialogResult.OK

                        cTipoComprobante = New LORVAVEX.MINETRA.Satelites.Dalvatix.CLS_TipoComprobanteBAL
                        Dim cProjectVariableBal As New CLS_ProjectVariableBAL
                        Dim cProjectVariable As CLS_ProjectVariableInfo

                        ' The accounting period comes from the Polizas project variables, with
                        ' NumeroValue converted by CInt. When a variable is missing, the current
                        ' month or year is used.
                        cProjectVariable = cProjectVariableBal.GetProjectVariable("Polizas", "Polizas", "MesProceso")
                        If cProjectVariable IsNot Nothing Then
                            MesProceso = CInt(cProjectVariable.NumeroValue)
                        Else
                            MesProceso = Now.Month
                        End If

                        cProjectVariable = cProjectVariableBal.GetProjectVariable("Polizas", "Polizas", "AnioProceso")
                        If cProjectVariable IsNot Nothing Then
                            AnioProceso = CInt(cProjectVariable.NumeroValue)
                        Else
                            AnioProceso = Now.Year
                        End If

                        SplashScreenManager1.SetWaitFormDescription("Validando folios...")
                        Dim cSerieFoliosBal As New LORVAVEX.MINETRA.Satelites.Dalvatix.BusinessLayer.CLS_SerieBAL
                        Dim lstSeries As List(Of LORVAVEX.MINETRA.Satelites.Dalvatix.CLS_SerieInfo) = cSerieFoliosBal.GetSeriesComprobantes()

                        ' Folio warnings run only for configurations other than 3.3.
                        If gGeneralConfig.CFDVersion <> CLS_GeneralConfigInfo.eCFDVersion.CFDiVer33 Then
                            For Each cSerieItem As LORVAVEX.MINETRA.Satelites.Dalvatix.CLS_SerieInfo In lstSeries
                                Dim cSerieFolio As LORVAVEX.MINETRA.Satelites.Dalvatix.CLS_SerieInfo = cSerieFoliosBal.GetSerie(cSerieItem.Id)
                                ' The warning point is 90% of the last folio, rounded by CInt.
                                ' Example: LastFolio 1000 gives 900, so the message appears only
                                ' when NextFolio is exactly 901 and reports 100 folios left; any
                                ' other position shows nothing.
                                Dim FolioAviso As Integer = CInt(-(cSerieFolio.LastFolio * 0.1) + cSerieFolio.LastFolio)
                                If FolioAviso = cSerieFolio.NextFolio - 1 Then
                                    MessageBox.Show(String.Format("La serie {0} está a {1} folios de terminar.", cSerieFolio.Serie.Trim, cSerieFolio.LastFolio - FolioAviso), "Advertencia", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                End If
                            Next
                        End If

                        ' Used only as the source of the bank-account picker for PUE payments,
                        ' sharing this form's status item and wait form.
                        oRecepcionPagos = New LORVAVEX.MINETRA.Satelites.Dalvatix.eFacturasWinForms.CLS_RecepcionPagos With {.ProgramMessageBarStaticItem = ProgramMessageBarStaticItem, .SplashScreenManager1 = SplashScreenManager1}

                        If Res = DialogResult.OK Then

                            For j As Integer = 0 To (TotalRegistros - 1)
                                ' A series set to omit invoices skips stamping with a message. The
                                ' cancellation already made is not undone.
                                If cSerie.OmitirFactura = True Then
                                    MessageBox.Show("Esta serie no está configurada para generar facturas.")
                                    Continue For
                                End If

                                cTipoComprobanteInfo = cTipoComprobante.GetTipoComprobante(cSerie.OperationType)

                                ' Loads the copied prefactura by series and the new folio, then
                                ' dates it at PostedDate.
                                cOperacion = cOperacionBal.GetOperacion(cSerie, FolioPrefactura)
                                cOperacion.InvoiceDate = PostedDate
                                cOperacion.FechaFactura = PostedDate

                                '##### FACTURA CON FECHA ANTERIOR AL MES DE TRABAJO #####
                                cOperacion.TipoComprobante = cTipoComprobanteInfo
                                ' Compares the posting date with the first day of the accounting
                                ' period. Example: with MesProceso 6 and a posting date in month 5
                                ' of the same year, the operation is skipped and the flag changes
                                ' the final message.
                                If cOperacion.InvoiceDate < New Date(AnioProceso, MesProceso, 1) Then
                                    FacturaAnteriorAPolizasMesAnual = True
                                    Continue For
                                End If

                                ' An IDCliente of 0 looks the client up by RFC alone; otherwise
                                ' the id is passed as well.
                                If cOperacion.IDCliente = 0 Then
                                    oCliente = oClienteBal.GetClient(cOperacion.Receptor.Rfc)
                                Else
                                    oCliente = oClienteBal.GetClient(cOperacion.Receptor.Rfc, cOperacion.IDCliente)
                                End If

                                SplashScreenManager1.SetWaitFormDescription("Validando cliente...")
                                ' An operation without detail lines falls through with nothing
                                ' stamped and no message.
                                If cOperacion.Detalle.Count > 0 Then

                                    ' Starts from the global posting flag; the filter below can
                                    ' only turn it off, never on.
                                    Dim CxCContabilizaAutomatica As Boolean = gGeneralConfig.CxCContabilizaAutomatica

                                    ' General configuration is read from document 1 of the
                                    ' eConfigGral book. An empty header table, or a null in either
                                    ' column read below, throws and ends in the outer handler.
                                    Dim oConfigGral As New CLS_Book_Document(New CLS_Book().GetBook("eConfigGral"))
                                    oConfigGral.SetNumDocto(1)

                                    Dim strCveFiltroFacturasAPolizas As String = CType(oConfigGral.dtEnc.Rows(0)("FiltraFacturasAPolizas"), String)
                                    If String.Compare(strCveFiltroFacturasAPolizas, "S", True) = 0 Then
                                        ' When the filter is on, posting stays enabled only if the
                                        ' operation's MetodoPago differs from the configured key
                                        ' and the global flag is on. String.Compare returns 0 for
                                        ' equal text, which converts to False. Example: with key
                                        ' "PUE", a PUE invoice is not posted and any other method
                                        ' keeps posting; the comparison is case-sensitive.
                                        CxCContabilizaAutomatica = (String.Compare(CType(oConfigGral.dtEnc.Rows(0)("CveFiltroFacturasAPolizas"), String), cOperacion.MetodoPago, False) And gGeneralConfig.CxCContabilizaAutomatica)
                                    End If

                                    If gGeneralConfig.idCxCProcesoDeContabilizacion = 0 Then
                                        ' Under process 0 with 3.3 and posting on, a client
                                        ' without an account skips stamping with a message.
                                        If String.IsNullOrEmpty(oCliente.CveCtaContable) AndAlso gGeneralConfig.CFDVersion = CLS_GeneralConfigInfo.eCFDVersion.CFDiVer33 Then
                                            If CxCContabilizaAutomatica Then
                                                MessageBox.Show("El Cliente " & oCliente.RFC & " no Tiene una CveCtaContable. Prefactura: " & FolioSeries & FolioPrefactura, "Clientes", MessageBoxButtons.OK)
                                                Continue For
                                            End If
                                        End If

                                        If gGeneralConfig.CFDVersion = CLS_GeneralConfigInfo.eCFDVersion.CFDiVer33 Then
                                            'VALIDAR QUE PRODUTO ESTE EN CUENTAS POR COBRAR
                                            If CxCContabilizaAutomatica Then
                                                ' The list of products without accounts is fetched
                                                ' once per operation. Each detail key is matched
                                                ' against its Clave column, with apostrophes doubled
                                                ' so the filter expression stays valid.
                                                dtProductosSin2cuentas = CLS_ProductoBAL.cxc_ObtenProductosSinCuenta

                                                For n As Integer = 0 To cOperacion.Detalle.Count - 1
                                                    Dim RowsProd As DataRow()
                                                    RowsProd = dtProductosSin2cuentas.Select("Clave='" & cOperacion.Detalle.Item(n).Identificacion.ToString.Replace("'", "''") & "'")

                                                    If Not IsNothing(RowsProd) AndAlso RowsProd.Length > 0 Then
                                                        CveProducto = cOperacion.Detalle.Item(n).Identificacion.ToString
                                                        ' Only the last offending key is kept in CveProducto
                                                        ' for the message; the loop does not stop early.
                                                        ProductoCorrecto = False
                                                    End If
                                                Next
                                            End If
                                        End If
                                    End If

                                    If CxCContabilizaAutomatica AndAlso gGeneralConfig.idCxCProcesoDeContabilizacion = 2 Then
                                        Dim cls_Contabiliza As New DorlaTix.CLS_ContabilizaBAL
                                        ' Under process 2, the client is replaced by the DorlaTix
                                        ' lookup by RFC and commercial name, and every later check
                                        ' uses that record.
                                        oCliente = Nothing
                                        oCliente = cls_Contabiliza.GetClient(cOperacion.Receptor.Rfc, cOperacion.Receptor.NombreComercial)

                                        If oCliente Is Nothing Then
                                            MessageBox.Show("El Cliente RFC[" & cOperacion.Receptor.Rfc & "], Nombre comercial [" & cOperacion.Receptor.NombreComercial & "] no existe en Catálogo de Clientes. Prefactura: " & FolioSeries & FolioPrefactura, "Clientes", MessageBoxButtons.OK)
                                            Continue For
                                        End If

                                        ' Peso invoices need a client account. Dollar invoices
                                        ' instead need the dollar accounts checked by
                                        ' ValidaCuentasConfiguradasDolares, where any returned
                                        ' text blocks stamping.
                                        If cOperacion.Moneda = "MXN" Then
                                            If String.IsNullOrEmpty(oCliente.CveCtaContable) AndAlso gGeneralConfig.CFDVersion = CLS_GeneralConfigInfo.eCFDVersion.CFDiVer33 Then
                                                If CxCContabilizaAutomatica Then
                                                    MessageBox.Show("El Cliente " & oCliente.RFC & " no Tiene una CveCtaContable. Prefactura: " & FolioSeries & FolioPrefactura, "Clientes", MessageBoxButtons.OK)
                                                    Continue For
                                                End If
                                            End If
                                        End If

                                        If cOperacion.Moneda = "USD" Then
                                            Dim strCuentasConfiguradas As String = cls_Contabiliza.ValidaCuentasConfiguradasDolares(oCliente.RFC, oCliente.NombreComercial)
                                            If Not String.IsNullOrEmpty(strCuentasConfiguradas) Then
                                                MessageBox.Show("Factura en Dólares. " & strCuentasConfiguradas & " Cliente RFC: " & oCliente.RFC & " Prefactura: " & FolioSeries & FolioPrefactura, "Clientes", MessageBoxButtons.OK)
                                                Continue For
                                            End If
                                        End If

                                        Dim strMsgP As String = ""
                                        ' All product problems are gathered into one message, one
                                        ' line per product, before skipping, so the user sees
                                        ' every missing account at once.
                                        For n As Integer = 0 To cOperacion.Detalle.Count - 1
                                            Dim strClaveProd As String = cOperacion.Detalle.Item(n).Identificacion.ToString.Trim
                                            Dim strProductosMsg As String = cls_Contabiliza.ValidaProductosSin2cuentas(strClaveProd)
                                            If Not String.IsNullOrEmpty(strProductosMsg) Then
                                                strMsgP = strMsgP & "Producto: " & strClaveProd & ". " & strProductosMsg & " Prefactura: " & FolioSeries & FolioPrefactura & vbCrLf
                                            End If
                                        Next

                                        If Not String.IsNullOrEmpty(strMsgP) Then
                                            MessageBox.Show(strMsgP, "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                            Continue For
                                        End If
                                    End If

                                    ' A product without accounts skips stamping and shows the
                                    ' message in the Else branch below.
                                    If ProductoCorrecto Then
                                        SplashScreenManager1.SetWaitFormDescription("Revisando si el cliente usa addenda...")
                                        ' The addenda is chosen by receiver RFC, operation type
                                        ' and order number, and is passed to stamping as is.
                                        Dim oAddenda As LORVAVEX.MINETRA.Satelites.Dalvatix.CLS_AddendaInfo = LORVAVEX.MINETRA.Satelites.Dalvatix.eFacturasWinForms.CLS_Addenda.SelectAddenda(cOperacion.Receptor.Rfc, cOperacion.TipoComprobante.TipoOperacion, cOperacion.NumeroOrden)

                                        If gGeneralConfig.CFDVersion = CLS_GeneralConfigInfo.eCFDVersion.CFDiVer33 Then
                                            If cOperacion.TipoComprobante.TipoCfd = TypeCFD.Ingreso Then
                                                ' For a PUE income invoice with posting on, the
                                                ' client's account must exist in the chart of
                                                ' accounts. This is checked under process 0, and for
                                                ' peso invoices under process 2; a missing account
                                                ' ends the whole process.
                                                If cOperacion.MetodoPago = "PUE" Then
                                                    If CxCContabilizaAutomatica Then
                                                        If gGeneralConfig.idCxCProcesoDeContabilizacion = 0 Then
                                                            Dim CuentaContable As New CLS_CuentaContableBAL
                                                            Dim cInfo As CLS_CuentaContableInfo = CuentaContable.GetCuentaInfo(oCliente.CveCtaContable)
                                                            If IsNothing(cInfo) Then
                                                                MessageBox.Show(String.Format("La cuenta contable {0} asignada al cliente no exite en el catalogo de cuentas", oCliente.CveCtaContable))
                                                                Exit Sub
                                                            End If
                                                        Else
                                                            If gGeneralConfig.idCxCProcesoDeContabilizacion = 2 Then
                                                                If cOperacion.Moneda = "MXN" Then
                                                                    Dim CuentaContable As New CLS_CuentaContableBAL
                                                                    Dim cInfo As CLS_CuentaContableInfo = CuentaContable.GetCuentaInfo(oCliente.CveCtaContable)
                                                                    If IsNothing(cInfo) Then
                                                                        MessageBox.Show(String.Format("La cuenta contable {0} asignada al cliente no exite en el catalogo de cuentas", oCliente.CveCtaContable))
                                                                        Exit Sub
                                                                    End If
                                                                End If
                                                            End If
                                                        End If

                                                        ' Answering No ends the process after the original
                                                        ' invoice has already been cancelled and its
                                                        ' prefactura copied. Yes sets GenPago so a payment
                                                        ' is generated with the invoice.
                                                        Dim pago As DialogResult = MessageBox.Show("Se ha seleccionado el método de pago 'PUE', se generará la FACTURA junto con el PAGO SIN TIMBRAR, ¿Desea continuar?", "Pago", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                                                        cOperacion.GenPago = (pago = DialogResult.Yes)
                                                        If pago = DialogResult.Yes Then
                                                            If String.IsNullOrEmpty(cOperacion.CveCtaContablePago) Then
                                                                ' A throw-away ButtonEdit collects the choice:
                                                                ' AyudaCuentasPago opens the picker and puts the
                                                                ' selected bank account in EditValue. No selection
                                                                ' ends the process.
                                                                Dim CuentaPagoButtonEdit As New DevExpress.XtraEditors.ButtonEdit
                                                                oRecepcionPagos.AyudaCuentasPago(CuentaPagoButtonEdit)
                                                                If CuentaPagoButtonEdit.EditValue IsNot Nothing Then
                                                                    cOperacion.CveCtaContablePago = CuentaPagoButtonEdit.EditValue
                                                                Else
                                                                    MessageBox.Show("Debe seleccionar una cuenta de banco para el pago.")
                                                                    Exit Sub
                                                                End If
                                                            End If
                                                        Else
                                                            Exit Sub
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        End If

                                        ' Cleared first, so a failed stamping leaves it Nothing
                                        ' and the printing, posting and success checks below are
                                        ' skipped.
                                        oComprobante = Nothing
                                        Try

                                            SplashScreenManager1.SetWaitFormDescription("Timbrando comprobante...")
                                            oComprobante = cOperacionBal.CreateCfdWithLorvavexLibrary2(cOperacion, oAddenda)

                                        Catch ex As Exception

                                            ' A tax-limits error is retried once with
                                            ' m_ErrorLimites set on the same business object; a
                                            ' second failure propagates to the outer handler. Any
                                            ' other error is shown, and oComprobante stays
                                            ' Nothing.
                                            If ex.Message.Contains("Traslado no se encuentra entre el limite inferior y superior") Then
                                                cOperacionBal.m_ErrorLimites = True
                                                oComprobante = cOperacionBal.CreateCfdWithLorvavexLibrary2(cOperacion, oAddenda)
                                            Else
                                                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                            End If

                                        End Try

                                        If Not oComprobante Is Nothing Then
                                            ' The first argument follows the print setting and the
                                            ' second the send setting, as the three branches show.
                                            ' With both settings off, nothing is printed or sent.
                                            If gGeneralConfig.SeEnviaAlGenerar Or gGeneralConfig.SeImprimeAlGenerar Then
                                                If gGeneralConfig.SeEnviaAlGenerar And gGeneralConfig.SeImprimeAlGenerar Then
                                                    oComprobanteBal.PrintAndSendByMail(oComprobante, True, True)
                                                ElseIf gGeneralConfig.SeEnviaAlGenerar Then
                                                    oComprobanteBal.PrintAndSendByMail(oComprobante, False, True)
                                                Else
                                                    oComprobanteBal.PrintAndSendByMail(oComprobante, True, False)
                                                End If
                                            End If

                                            ' ods rises above zero only through a comprobante
                                            ' stamped here or the credit note below.
                                            ods = 1
                                        End If

                                        If ods > 0 Then

                                            If CxCContabilizaAutomatica Then
                                                SplashScreenManager1.SetWaitFormDescription("Contabilizando comprobante...")

                                                ' Posting after stamping uses the new operation's
                                                ' folio, passed as a String under process 0 and as
                                                ' an Integer under process 2. Only income invoices
                                                ' are posted.
                                                If gGeneralConfig.idCxCProcesoDeContabilizacion = 0 Then
                                                    Dim Polizas As String = ""
                                                    Dim cls_Contabiliza As New CLS_ContabilizaBAL
                                                    Dim Folio As String = cOperacion.FolioNumber

                                                    Dim oPoliza As CLS_Book_Document = cls_Contabiliza.ObtenInfoFACTURA(cSerie.Serie, Folio)


                                                    If New CLS_TipoComprobanteBAL().GetTipoComprobante(cSerie.OperationType).TipoCfd = TypeCFD.Ingreso Then
                                                        Polizas = cls_Contabiliza.ContabilizaFactura("F", oPoliza)
                                                        MessageBox.Show("CxC Contabilización Factura: " & Polizas, "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                                    End If
                                                Else
                                                    Select Case gGeneralConfig.idCxCProcesoDeContabilizacion
                                                        Case 2
                                                            Dim Polizas As String = ""
                                                            Dim cls_Contabiliza As New DorlaTix.CLS_ContabilizaBAL
                                                            Dim Folio As Integer = cOperacion.FolioNumber

                                                            Dim oPoliza As CLS_Book_Document = cls_Contabiliza.ObtenInfoFACTURA(cSerie.Serie, Folio)
                                                            If New CLS_TipoComprobanteBAL().GetTipoComprobante(cSerie.OperationType).TipoCfd = TypeCFD.Ingreso Then
                                                                Polizas = cls_Contabiliza.ContabilizaFactura("F", oPoliza)
                                                                MessageBox.Show("CxC Contabilización Factura GSM: " & Polizas, "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                                            End If
                                                    End Select
                                                End If
                                            End If
                                        End If
                                        With New CLS_TipoComprobanteBAL()
                                            ' For an income invoice whose related CFDI type is
                                            ' "07", the relation status of the new comprobante is
                                            ' set and a credit note is built from it. The note is
                                            ' stamped, then printed or sent with the same
                                            ' settings.
                                            If .GetTipoComprobante(cSerie.OperationType).TipoCfd = TypeCFD.Ingreso AndAlso cOperacion.TipoRelacionCFDIRelacionado = "07" Then
                                                Dim cDocumentoRelacion As New CLS_DocumentoRelacionBAL
                                                Dim cOperacionNotaCreditoAnticipo As New CLS_OperacionInfo
                                                cDocumentoRelacion.SetEstatusRelacion(oComprobante, True)
                                                cOperacionNotaCreditoAnticipo = cDocumentoRelacion.CreateNotaByComprobante(oComprobante)

                                                If Not IsNothing(cOperacionNotaCreditoAnticipo) Then
                                                    Dim oAddendaN As LORVAVEX.MINETRA.Satelites.Dalvatix.CLS_AddendaInfo = LORVAVEX.MINETRA.Satelites.Dalvatix.eFacturasWinForms.CLS_Addenda.SelectAddenda(cOperacionNotaCreditoAnticipo.Receptor.Rfc, cOperacionNotaCreditoAnticipo.TipoComprobante.TipoOperacion, cOperacionNotaCreditoAnticipo.NumeroOrden)
                                                    Dim oComprobanteNota As LORVAVEX.MINETRA.Satelites.Dalvatix.CLS_ComprobanteInfo = cOperacionBal.CreateCfdWithLorvavexLibrary2(cOperacionNotaCreditoAnticipo, oAddendaN)
                                                    If Not oComprobanteNota Is Nothing Then
                                                        If gGeneralConfig.SeEnviaAlGenerar Or gGeneralConfig.SeImprimeAlGenerar Then
                                                            If gGeneralConfig.SeEnviaAlGenerar And gGeneralConfig.SeImprimeAlGenerar Then
                                                                oComprobanteBal.PrintAndSendByMail(oComprobanteNota, True, True)
                                                            ElseIf gGeneralConfig.SeEnviaAlGenerar Then
                                                                oComprobanteBal.PrintAndSendByMail(oComprobanteNota, False, True)
                                                            Else
                                                                oComprobanteBal.PrintAndSendByMail(oComprobanteNota, True, False)
                                                            End If
                                                        End If

                                                        ods = 1
                                                    End If

                                                    ' The credit note is posted with "N" through the
                                                    ' default accounting class, whatever the configured
                                                    ' process number.
                                                    If CxCContabilizaAutomatica AndAlso Not oComprobanteNota Is Nothing Then
                                                        Dim PolizasM As String = ""
                                                        Dim cls_ContabilizaM As New CLS_ContabilizaBAL
                                                        Dim FolioM As Integer = cOperacionNotaCreditoAnticipo.FolioNumber

                                                        Dim oPolizaM As CLS_Book_Document = cls_ContabilizaM.ObtenInfoFACTURA(cOperacionNotaCreditoAnticipo.Serie.Serie, FolioM)
                                                        PolizasM = cls_ContabilizaM.ContabilizaNotaDeCredito("N", oPolizaM, Nothing, "")
                                                        MessageBox.Show("CxC Contabilización Nota de Crédito del anticipo: " & PolizasM, "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                                    End If
                                                End If
                                            End If
                                        End With
                                    Else
                                        ' CveProducto holds the last product found without an
                                        ' account.
                                        MessageBox.Show("El Producto " & CveProducto & vbCrLf & " no tiene Configurado una CveCtaContable. Pre-Factura: " & FolioSeries & FolioPrefactura, "Productos", MessageBoxButtons.OK)
                                    End If
                                End If
                            Next
                            SplashScreenManager1.SetWaitFormDescription("Terminando proceso...")

                            ' The success message needs both ProductoCorrecto and a stamped
                            ' comprobante. Otherwise the process ends with only the messages
                            ' already shown.
                            If ProductoCorrecto And ods > 0 Then

                                Dim cMensaje As String = "generado correctamente"
                                Dim cCFDstr As String = String.Empty
                                Dim strDemo As String = String.Empty

                                If FacturaAnteriorAPolizasMesAnual Then
                                    cMensaje = "Existen facturas que son anterior al Mes y Año en proceso"
                                End If

                                ' The label is "CFD" for the CFD and XML versions and "CFDi" for
                                ' CFDi and XMLi. Outside production, the CFDi label gets a
                                ' test-mode warning, and GoTo skips the production check that
                                ' would set the same label.
                                If gGeneralConfig.CFDVersion = CLS_GeneralConfigInfo.eCFDVersion.CFD OrElse gGeneralConfig.CFDVersion = CLS_GeneralConfigInfo.eCFDVersion.XML Then
                                    cCFDstr = "CFD"
                                ElseIf gGeneralConfig.CFDVersion = CLS_GeneralConfigInfo.eCFDVersion.CFDi OrElse gGeneralConfig.CFDVersion = CLS_GeneralConfigInfo.eCFDVersion.XMLi Then
                                    If gGeneralConfig.CFDIEnProduccion = False Then
                                        cCFDstr = "CFDi"
                                        strDemo = "ESTE DOCUMENTO NO TIENE VALIDEZ PORQUE SE GENERÓ EN MODO DE PRUEBAS."
                                        GoTo Proseguir
                                    End If
                                End If

                                If gGeneralConfig.CFDVersion = CLS_GeneralConfigInfo.eCFDVersion.CFDi OrElse gGeneralConfig.CFDVersion = CLS_GeneralConfigInfo.eCFDVersion.XMLi Then
                                    If gGeneralConfig.CFDIEnProduccion Then
                                        cCFDstr = "CFDi"
                                    End If
                                End If

Proseguir:
                                ' The flag is restored before SearchSimpleButton is clicked, so
                                ' the search runs with events enabled; Finally sets it again
                                ' anyway.
                                bEnableEvents = True
                                SearchSimpleButton.PerformClick()
                                MessageBox.Show(String.Format("{0} {1}. {2}", cCFDstr, cMensaje, strDemo), "Presione el boton para continuar", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            End If
                        End If

                    End If
                Next

            Catch ex As Exception
                ' Any uncaught error, including a failed stamping retry or a non-numeric folio, is
                ' shown as its message. Steps already done, such as the cancellation and the copy,
                ' stay done.
                MessageBox.Show(ex.Message)
            Finally
                ' Runs on every exit path, including the Return and Exit Sub statements above. It
                ' restores the status text, the wait form, the cursor and the re-entry flag.
                SetProgramMessage("")
                If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
                Cursor = Cursors.Default
                bEnableEvents = True
            End Try
        End If
    End Sub

#End Region

#End Region

End Class
