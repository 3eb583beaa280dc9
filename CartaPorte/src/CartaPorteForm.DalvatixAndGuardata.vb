' Sends the invoices checked in the grid to Dalvatix or to Guardata, and sets up the form's ribbon
' buttons, groups and grid columns from user permissions and configuration. Both send handlers
' read rows from TempGridCheckMarksSelection, show a wait form while they loop, handle each row on
' its own and end with a summary. The setup routines fill form fields that other code reads later:
' VerifyExtraColumnsAndModulesConfiguration sets IdGuardataProject, which the Guardata handler
' needs above zero, and VerifyExtraColumnsOfOperation builds Campos and CamposSimples.
' ActualizaEnGuardata and EsVigenteAnteSAT work on a single comprobante, and ActualizaEnGuardata
' reports its outcome through the CanceladoEnGuardata and seActualizoEnGuardata fields.
Imports LORVAVEX.MINETRA.WinForms
Imports LORVAVEX.MINETRA.CoreFoundation.eBOOK.EntityObjects.Dalvatix
Imports LORVAVEX.MINETRA.Satelites.Dalvatix
Imports LORVAVEX.MINETRA.Satelites.Dalvatix.BusinessLayer
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars
Imports LORVAVEX.MINETRA.Satelites.Dalvatix.Entity
Imports LORVAVEX.EVRERA.DataAccess
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Base

Partial Public Class CartaPorteForm
    Inherits eBookGeneralRibbonForm

#Region "Bar Buttons Events"

    ''' <summary>
    ''' Imports each checked row with ImportInvoiceToDalvatix, counts successes and failures, and
    ''' shows a report in the xCPE610010 dialog. bEnableEvents guards against re-entry: it is
    ''' cleared for the whole run and restored in the outer Finally, so a click that arrives while
    ''' modal boxes are open does nothing.
    ''' </summary>
    Private Sub DalvatixBarButtonItem_ItemClick(sender As Object, e As ItemClickEventArgs) Handles DalvatixBarButtonItem.ItemClick
        If bEnableEvents Then


            bEnableEvents = False
            Try

                ' The Return runs inside the Try, so the Finally still sets bEnableEvents back to
                ' True.
                If TempGridCheckMarksSelection.SelectedCount = 0 Then

                    MessageBox.Show("No ha seleccionado ninguna Factura para enviar a Dalvatix.")
                    Return

                End If

                If TempGridCheckMarksSelection.SelectedCount > 0 Then

                    ' Answering No leaves without sending anything and without showing a report.
                    If MessageBox.Show(String.Format("¿Desea enviar al proyecto de Dalvatix la(s) [{0}] factura(s) seleccionada(s)?", TempGridCheckMarksSelection.SelectedCount), "Seleccione una opción", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

                        ' Collects one entry per failed row. The summary line is inserted at
                        ' position 0 afterwards, so it heads the report.
                        Dim InvoicesErrors As New System.Text.StringBuilder
                        Dim InvoicesSucceeded As Integer = 0
                        Dim InvoicesFailed As Integer = 0
                        Dim importInvoicesResult As Integer = 0

                        Try

                            ' The wait form closes in the Finally below, before the report opens,
                            ' even when an exception escapes the loop.
                            SplashScreenManager1.ShowWaitForm()

                            Dim fInterfaseDalvatix As New CartaPorteCore.BusinessLayer.CLS_InterfaseDalvatix_BAL
                            Dim UUID As String = String.Empty
                            Dim FolioSeries As String = String.Empty

                            Dim FolioNumber As Integer

                            ' With three checked rows, iRow runs 0, 1 and 2, and the description
                            ' reads "Enviando comprobante 1 de 3" through "3 de 3".
                            For iRow As Integer = 0 To TempGridCheckMarksSelection.SelectedCount - 1

                                ' This Try covers one row only, so a failing invoice is counted
                                ' and the loop goes on to the next one.
                                Try
                                    SplashScreenManager1.SetWaitFormCaption("Espere un momento por favor...")
                                    SplashScreenManager1.SetWaitFormDescription(String.Format("Enviando comprobante {0} de {1}", iRow + 1, TempGridCheckMarksSelection.SelectedCount))

                                    ' UUID, folio series and folio number live outside the
                                    ' loop so the Catch can name the invoice. They are cleared
                                    ' first, so a row that fails before they are read shows
                                    ' them empty.
                                    UUID = String.Empty
                                    FolioSeries = String.Empty
                                    FolioNumber = 0
                                    ' If TryCast returns Nothing, the indexing below throws. CInt
                                    ' and CStr also throw on DBNull. Either way the row counts as
                                    ' a failure, shown with whichever of UUID and folio had been
                                    ' read so far.
                                    Dim SelectedRow As DataRowView = TryCast(TempGridCheckMarksSelection.GetSelectedRow(iRow), DataRowView)
                                    Dim BookId As Integer = CInt(SelectedRow("BookId"))
                                    Dim NumDoc As Integer = CInt(SelectedRow("NUM_DOC"))
                                    UUID = CStr(SelectedRow("UUID"))
                                    FolioSeries = CStr(SelectedRow("FolioSeries"))
                                    FolioNumber = CInt(SelectedRow("FolioNumber"))

                                    ' BookId and NumDoc identify the invoice to import. A result
                                    ' of zero or less is treated as a failure.
                                    importInvoicesResult = fInterfaseDalvatix.ImportInvoiceToDalvatix(BookId, NumDoc)

                                    If importInvoicesResult <= 0 Then

                                        ' Raising an exception sends a rejected import through the
                                        ' same Catch as other errors. For series "A" and number 15
                                        ' the entry reads "Fallo de envio en la factura [A15]
                                        ' [UUID:...] Error:No importado".
                                        Throw New Exception("No importado")

                                    Else

                                        InvoicesSucceeded = InvoicesSucceeded + 1

                                    End If

                                Catch ex As Exception

                                    ' Series and number are joined with no separator. The format
                                    ' ends in a NewLine and AppendLine adds another, so entries
                                    ' are separated by a blank line.
                                    InvoicesErrors.AppendLine(String.Format("Fallo de envio en la factura [{0}{1}] [UUID:{2}] Error:{3}{4}", FolioSeries, FolioNumber, UUID, ex.Message, System.Environment.NewLine))
                                    InvoicesFailed = InvoicesFailed + 1

                                End Try


                            Next

                        Finally

                            ' Closes the form only while it is showing, so the Finally also works
                            ' when ShowWaitForm itself failed.
                            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()

                        End Try


                        ' When nothing failed, strMsgFail stays empty. With 4 sent and 1 failed,
                        ' the header reads "4 facturas enviadas correctamente. 1 facturas No
                        ' pudieron ser enviadas." followed by two line breaks.
                        Dim strMsgFail As String = ""
                        If InvoicesFailed > 0 Then
                            strMsgFail = String.Format(" {0} facturas No pudieron ser enviadas.", InvoicesFailed)
                        End If

                        InvoicesErrors.Insert(0, String.Format("{0} facturas enviadas correctamente.{1}", InvoicesSucceeded, strMsgFail) & System.Environment.NewLine & System.Environment.NewLine)

                        ' The dialog receives the StringBuilder itself through MsjGeneral. Using
                        ' disposes the dialog once ShowDialog returns.
                        Using xForm As New CartaPorte.Forms.xCPE610010

                            xForm.MsjGeneral = InvoicesErrors
                            xForm.ShowDialog()

                        End Using


                    End If

                End If

            Catch ex As Exception

                ' Reports errors raised outside the per-row Try, such as while creating the
                ' business object or the report dialog.
                MessageBox.Show(String.Format("DalvatixBarButtonItem_ItemClick: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            Finally
                bEnableEvents = True
            End Try
        End If

    End Sub

#End Region


    ''' <summary>
    ''' Maps a lowercase Spanish month name to 1 through 12. English "february" also maps to 2, and
    ''' any other text, including padded names such as " enero", returns 0. A Nothing argument
    ''' throws, because ToLower is called on it.
    ''' </summary>
    Private Function GetMesNumber(ByVal MesName As String) As Integer

        Dim iMesNumber As Integer = 0
        Select Case MesName.ToLower
            Case "enero"
                iMesNumber = 1
            Case "febrero", "february"
                iMesNumber = 2
            Case "marzo"
                iMesNumber = 3
            Case "abril"
                iMesNumber = 4
            Case "mayo"
                iMesNumber = 5
            Case "junio"
                iMesNumber = 6
            Case "julio"
                iMesNumber = 7
            Case "agosto"
                iMesNumber = 8
            Case "septiembre"
                iMesNumber = 9
            Case "octubre"
                iMesNumber = 10
            Case "noviembre"
                iMesNumber = 11
            Case "diciembre"
                iMesNumber = 12
        End Select

        Return iMesNumber

    End Function

    ''' <summary>
    ''' Loads the user's permission collection into the DalvatixPermissions field and enables each
    ''' button from a fixed position in it. When the collection is Nothing, the buttons keep their
    ''' current state. If reading a position throws, the buttons already assigned keep their new
    ''' values and the error is shown.
    ''' </summary>
    Private Sub LoadUserPermissions()
        Try


            Dim fPermissionBal As New LORVAVEX.MINETRA.Satelites.Dalvatix.BusinessLayer.CLS_PermissionBAL

            DalvatixPermissions = fPermissionBal.GetUserPermissionsOverDalvatix


            If Not DalvatixPermissions Is Nothing Then

                ViewBarButtonItem.Enabled = DalvatixPermissions(10)
                ReSendBarButtonItem.Enabled = DalvatixPermissions(11)
                CopyOperationBarButtonItem.Enabled = DalvatixPermissions(15)
                CancelBarButtonItem.Enabled = DalvatixPermissions(16)
                XMLViewerBarButtonItem.Enabled = DalvatixPermissions(13)
                AddAddendaBarButtonItem.Enabled = DalvatixPermissions(14)
                ExportXMLBarButtonItem.Enabled = DalvatixPermissions(17)
                ValidarVsSATBarButtonItem.Enabled = DalvatixPermissions(18)
                PagarFacturaBarButtonItem.Enabled = DalvatixPermissions(21)
                BarButtonItemFactoraje.Enabled = DalvatixPermissions(22)
                CancelacionesPendientesBarButtonItem.Enabled = DalvatixPermissions(23)

            End If
        Catch ex As Exception
            MessageBox.Show(String.Format("LoadUserPermissions: {0}", ex.Message))
        End Try

    End Sub

    ''' <summary>
    ''' Shows or hides ribbon groups and grid columns from two configuration objects. Order matters:
    ''' Version32 hides GuardataRibbonPageGroup, but the project check that follows shows it again.
    ''' With Version32 and a project id of 7, the group is visible while the UUID and FechaTimbrado
    ''' columns stay hidden. When gGeneralConfig is Nothing or its Id is not positive, that whole
    ''' block is skipped and IdGuardataProject keeps its current value.
    ''' </summary>
    Private Sub VerifyExtraColumnsAndModulesConfiguration()

        Try

            Dim fGeneralConfigBAL As New CartaPorteCore.BusinessLayer.CLS_GeneralConfig_BAL
            Dim fGeneralConfig As CartaPorteCore.EntityObjects.CLS_GeneralConfig_Info = fGeneralConfigBAL.GetGeneralConfig

            ' The Dalvatix group follows the CartaPorteCore configuration. Everything after
            ' this follows MOD_General.gGeneralConfig, a separate source.
            If Not fGeneralConfig Is Nothing Then

                ' Only the Dalvatix group's visibility depends on EnviarADalvatix.
                DalvatixRibbonPageGroup.Visible = fGeneralConfig.EnviarADalvatix

            End If


            If Not LORVAVEX.MINETRA.Satelites.Dalvatix.MOD_General.gGeneralConfig Is Nothing AndAlso LORVAVEX.MINETRA.Satelites.Dalvatix.MOD_General.gGeneralConfig.Id > 0 Then

                If LORVAVEX.MINETRA.Satelites.Dalvatix.MOD_General.gGeneralConfig.CFDVersion = CLS_GeneralConfigInfo.eCFDVersion.Version32 Then
                    UUIDGridColumn.Visible = False
                    FechaTimbradoGridColumn.Visible = False
                    GuardataRibbonPageGroup.Visible = False
                End If

                ' The stored IdGuardataProject is checked for a value above zero by the Guardata
                ' send handler.
                If LORVAVEX.MINETRA.Satelites.Dalvatix.MOD_General.gGeneralConfig.IdGuardataProject > 0 Then

                    IdGuardataProject = LORVAVEX.MINETRA.Satelites.Dalvatix.MOD_General.gGeneralConfig.IdGuardataProject
                    GuardataRibbonPageGroup.Visible = True

                Else

                    IsInGuardataGridColumn.Visible = False

                End If

                ' The digitizer group and its button are switched together, so neither shows
                ' without the other.
                If LORVAVEX.MINETRA.Satelites.Dalvatix.MOD_General.gGeneralConfig.IsDigitalizadorDalvatix Then

                    DigitalizadorRibbonPageGroup.Visible = True
                    DigitalizacionBarButtonItem.Visibility = BarItemVisibility.Always


                Else
                    DigitalizadorRibbonPageGroup.Visible = False
                    DigitalizacionBarButtonItem.Visibility = BarItemVisibility.Never

                End If

            End If


        Catch ex As Exception

            MessageBox.Show(String.Format("VerifyExtraColumnsAndModulesConfiguration: {0}", ex.Message))

        End Try

    End Sub

    ''' <summary>
    ''' Parses FieldsOperation as entries separated by "|", each of the form name or name&amp;alias,
    ''' and adds one currency column per entry. For "Importe &amp; Monto|Descuento", Campos gains
    ''' "Importe as Monto,Descuento", CamposSimples gains
    ''' "FE_Operation.Monto,FE_Operation.Descuento", and two columns are added, bound to Monto and
    ''' Descuento. The method appends to the existing Campos, CamposSimples and column set, so the
    ''' result depends on their state before the call. Any exception is swallowed without a message.
    ''' </summary>
    Private Sub VerifyExtraColumnsOfOperation()
        Try

            ' If gGeneralConfig is Nothing, this line throws and the empty Catch leaves the grid
            ' unchanged. A Nothing FieldsOperation compares equal to "" in VB, so the block is
            ' skipped.
            FieldOperation = LORVAVEX.MINETRA.Satelites.Dalvatix.MOD_General.gGeneralConfig.FieldsOperation

            If FieldOperation <> "" Then
                ' Split keeps empty entries, so "A||B" yields an empty middle item, which the
                ' IsNullOrEmpty check below skips after trimming.
                Dim columnasOp() As String = FieldOperation.Split("|"c)

                For c As Integer = 0 To (columnasOp.Count - 1)

                    Dim cpeOperationColumn As New GridColumn
                    Dim TempColumn() As String = columnasOp(c).Split("&"c)

                    If Not TempColumn Is Nothing AndAlso TempColumn.Length > 0 Then

                        Dim TempColumnName As String = ""
                        Dim TempColumnCaption As String = ""

                        TempColumnName = TempColumn(0).Trim

                        If TempColumn.Length > 1 Then
                            ' Only the first two "&" parts are used. "a&b&c" gives name "a" and
                            ' alias "b", and "c" is dropped.
                            TempColumnCaption = TempColumn(1).Trim
                        End If


                        If Not String.IsNullOrEmpty(TempColumnName) Then

                            If TempColumn.Length > 1 Then

                                ' A comma goes in only once Campos already holds text, so the
                                ' first field has no leading separator.
                                Campos &= String.Format("{0}{1} as {2}", IIf(Campos = "", "", ","), TempColumnName, TempColumnCaption)
                                CamposSimples &= String.Format("{0}FE_Operation.{1}", IIf(CamposSimples = "", "", ","), TempColumnCaption)

                            Else

                                Campos &= String.Format("{0}{1}", IIf(Campos = "", "", ","), TempColumnName)
                                CamposSimples &= String.Format("{0}FE_Operation.{1}", IIf(CamposSimples = "", "", ","), TempColumnName)
                                TempColumnCaption = TempColumnName

                            End If

                            ' The column binds to the alias, matching the "as" name written
                            ' into Campos above, or to the field name when there is no alias.
                            cpeOperationColumn.FieldName = TempColumnCaption
                            cpeOperationColumn.Caption = TempColumnCaption
                            ' Cells and summary both display as currency with two decimals, using
                            ' the current culture's symbol and separators.
                            cpeOperationColumn.SummaryItem.DisplayFormat = "{0:c2}"
                            cpeOperationColumn.DisplayFormat.FormatString = "{0:c2}"
                            cpeOperationColumn.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom


                            InvoicesGridView.Columns.Add(cpeOperationColumn)

                        End If
                    End If
                Next
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Hides the two Cxc folio columns when no book named eConfigGral is found. When the book
    ''' exists, the columns keep their current visibility.
    ''' </summary>
    Private Sub SetCxcColumns()
        Try

            Dim ConfigBookName As String = "eConfigGral"
            Dim fBookBAL As New LORVAVEX.MINETRA.CoreFoundation.eBOOK.BusinessLayer.CLS_Book
            Dim fConfigBookInfo As LORVAVEX.MINETRA.CoreFoundation.eBOOK.EntityObjects.InternalBooks.CLS_BookInfo = fBookBAL.GetBook(ConfigBookName)
            If fConfigBookInfo Is Nothing Then
                GridColumnCxcFolioPoliza.Visible = False
                GridColumnCxcFolioPolizaCanc.Visible = False
            End If

        Catch ex As Exception
            MessageBox.Show(String.Format("SetCxcColumns: {0}", ex.Message))
        End Try
    End Sub

    ''' <summary>
    ''' Runs only when a Guardata project is configured and automatic sending is on. It resolves a
    ''' Guardata connection string, then looks up the comprobante by UUID. An existing record has
    ''' its cancelled status rewritten and logged. A missing record is imported or cancelled through
    ''' CLS_Interface2Guardata under "Proveedores". Every path returns the Integer default of 0, so
    ''' callers read the two flags instead.
    ''' </summary>
    Public Function ActualizaEnGuardata(ByVal ComprobanteInfo As LORVAVEX.MINETRA.Satelites.Dalvatix.CLS_ComprobanteInfo) As Integer

        ' Both flags are reset first, so a call that stops early, or finds automatic sending off,
        ' leaves both False.
        CanceladoEnGuardata = False
        seActualizoEnGuardata = False
        ' This configuration is loaded fresh here, while the project id used in the lookup below
        ' comes from MOD_General.gGeneralConfig.
        Dim fGeneralConfigInfo As LORVAVEX.MINETRA.CoreFoundation.eBOOK.EntityObjects.Dalvatix.CLS_GeneralConfigInfo = New LORVAVEX.MINETRA.Satelites.Dalvatix.BusinessLayer.CLS_GeneralConfigBAL().LoadGeneralConfiguracion

        If Not fGeneralConfigInfo Is Nothing AndAlso fGeneralConfigInfo.IdGuardataProject > 0 AndAlso fGeneralConfigInfo.IsAutomaticSending2Guardata Then
            Dim fCHKProjectInfo As New LORVAVEX.MINETRA.CoreFoundation.CHK_NET.EntityObjects.CLS_ProjectInfo
            Dim strCnnGuardata As String = Nothing

            strCnnGuardata = FindProjectSinfGuardata("Guardata")
            'Busca si esta abierto el Proyecto de Guardata

            If String.IsNullOrWhiteSpace(strCnnGuardata) Then
                ' Used when FindProjectSinfGuardata returns a blank string. It activates the
                ' license service, asks the local system for the project and then the license
                ' service, and builds a SQL connection string from the project's Ebook server,
                ' user, password and database.
                Dim fLicenseService As New LORVAVEX.MINETRA.CoreFoundation.Chk_Net.BusinessLayer.CLS_LicenseServiceProxy
                fLicenseService.LicenseServiceActive()
                fCHKProjectInfo = New LORVAVEX.MINETRA.CoreFoundation.Chk_Net.BusinessLayer.CLS_Project().GetProjectFromSys(LORVAVEX.MINETRA.Satelites.Dalvatix.MOD_General.gGeneralConfig.IdGuardataProject)
                If fCHKProjectInfo Is Nothing Then
                    fCHKProjectInfo = fLicenseService.GetProject(LORVAVEX.MINETRA.Satelites.Dalvatix.MOD_General.gGeneralConfig.IdGuardataProject)
                End If
                ' If neither lookup finds the project, a message is shown and both flags stay
                ' False.
                If fCHKProjectInfo Is Nothing Then
                    MessageBox.Show("No encontré la configuracion del proyecto de guardata.", "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Return 0
                End If
                strCnnGuardata = SqlHelper.BuildSQLConnectionString(fCHKProjectInfo.EbookServer, fCHKProjectInfo.EbookUser, fCHKProjectInfo.EbookPassword, fCHKProjectInfo.EbookDatabase)

            End If

            Dim SendGuardata As New Business.CLS_IoXMLBAL.CLS_Interface2GuardataCore
            Dim fInterface As New LORVAVEX.MINETRA.Satelites.Dalvatix.eFacturasWinForms.CLS_Interface2Guardata
            Dim lRowSuccess As Integer = 0

            Try

                Dim fgMaestraBAL As New Business.CLS_gMaestraBAL
                Dim fgMaestraInfo As New Entity.CLS_gMaestraInfo
                ' An ID above zero means Guardata already holds a record for this UUID. Otherwise
                ' the interface imports or cancels it.
                fgMaestraInfo = fgMaestraBAL.GetEntityObjectsByUUID(ComprobanteInfo.UUID, strCnnGuardata)
                If Not fgMaestraInfo Is Nothing AndAlso fgMaestraInfo.ID > 0 Then
                    If ComprobanteInfo.isCancelledSAT Then
                        'Para Actualización de estatus de cancelación

                        fgMaestraInfo.Cancelado = True
                        fgMaestraInfo.Informacion = "Cancelado"


                        ' Saves over the Guardata connection, then logs the event under the file
                        ' name series plus folio plus ".xml". For series "F" and folio 120 that
                        ' name is "F120.xml".
                        fgMaestraBAL.Save(fgMaestraInfo, Nothing, Nothing, strCnnGuardata)
                        Business.CLS_BitacoraBAL.PushBitacora("Canceladas", String.Format("{0}{1}.xml", fgMaestraInfo.Serie, fgMaestraInfo.Folio), "", 0, "Cancelada OK", fgMaestraInfo.Origen, "")
                        CanceladoEnGuardata = True
                    Else
                        'Para Actualización de estatus de cancelación

                        fgMaestraInfo.Cancelado = False
                        fgMaestraInfo.Informacion = "Documento Valido."

                        fgMaestraBAL.Save(fgMaestraInfo, Nothing, Nothing, strCnnGuardata)
                        Business.CLS_BitacoraBAL.PushBitacora("Envío a Guardata", String.Format("{0}{1}.xml", fgMaestraInfo.Serie, fgMaestraInfo.Folio), "", 0, "Válido", fgMaestraInfo.Origen, "")

                        CanceladoEnGuardata = False
                    End If
                Else
                    If ComprobanteInfo.isCancelledSAT Then

                        ' The interface's return value is not read here. lRowSuccess starts at 0
                        ' for this single comprobante.
                        fInterface.StartCancelacion(ComprobanteInfo.UUID, strCnnGuardata, SplashScreenManager1, "Proveedores", lRowSuccess)
                        CanceladoEnGuardata = True
                    Else
                        fInterface.StartImportation(ComprobanteInfo.UUID, strCnnGuardata, SplashScreenManager1, "Proveedores", lRowSuccess)
                        CanceladoEnGuardata = False
                    End If

                End If

                ' Reached only when every step above succeeded. If any step throws, its message is
                ' shown and this flag stays False.
                seActualizoEnGuardata = True

            Catch ex As Exception
                MessageBox.Show(ex.Message, "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Try

        End If
    End Function

    ''' <summary>
    ''' Asks the ConsultaCFDI service for the comprobante's status. It returns False when the status
    ''' is "CANCELADO", when no Acuse comes back, or when any exception occurs, so False does not
    ''' tell a cancellation apart from a failed query.
    ''' </summary>
    Public Function EsVigenteAnteSAT(ByVal ComprobanteInfo As LORVAVEX.MINETRA.Satelites.Dalvatix.CLS_ComprobanteInfo) As Boolean


        '----- Se valida vs el SAT
        Dim IsValidSat As Boolean = False

        Try

            Using consultaCfdiClient As New LORVAVEX.MINETRA.Satelites.Dalvatix.ConsultaCFDI.ConsultaCFDIServiceClient

                ' An & inside the RFC is written as &amp; so it is not read as the separator
                ' between the expression's parameters.
                Dim re As String = ComprobanteInfo.EmisorRFC.Replace("&", "&amp;")
                Dim rr As String = ComprobanteInfo.ReceptorRfc
                ' F6 writes six decimals in the current culture. A total of 1160.5 becomes
                ' "1160.500000".
                Dim tt As String = Convert.ToDecimal(ComprobanteInfo.Total).ToString("F6")
                Dim uuid As String = ComprobanteInfo.UUID.Trim

                ' For an emisor "X&Y", the expression starts "?re=X&amp;Y&rr=". The UUID is
                ' trimmed, but the receptor RFC is used as is.
                Dim onlineStatusExpresion As String = String.Format("?re={0}&rr={1}&tt={2}&id={3}", re, rr, tt, uuid)
                Dim fAcuse As LORVAVEX.MINETRA.Satelites.Dalvatix.ConsultaCFDI.Acuse = consultaCfdiClient.Consulta(onlineStatusExpresion)


                If fAcuse IsNot Nothing Then
                    ' Trimming and uppercasing make " Cancelado " count as cancelled. Any other
                    ' state, including an empty one, counts as valid.
                    If fAcuse.Estado.Trim.ToUpper = "CANCELADO" Then
                        IsValidSat = False
                    Else
                        IsValidSat = True
                    End If
                End If
            End Using

        Catch ex As Exception

        End Try

        Return IsValidSat
    End Function

    ''' <summary>
    ''' Imports each checked row that has a UUID into the Guardata project under "Clientes", marks
    ''' it IsInGuardata, and, for rows cancelled before the SAT, records the cancellation on the
    ''' comprobante. Exit Sub and the guard conditions still run the Finally, so the grid search is
    ''' triggered on every click.
    ''' </summary>
    Private Sub GuardataBarButtonItem_ItemClick(sender As Object, e As ItemClickEventArgs) Handles GuardataBarButtonItem.ItemClick

        Try

            If IsGuardataActivate Then
                Exit Sub
            End If
            If Not TempGridCheckMarksSelection Is Nothing AndAlso TempGridCheckMarksSelection.SelectedCount > 0 AndAlso IdGuardataProject > 0 Then

                Dim fCHKProjectInfo As New LORVAVEX.MINETRA.CoreFoundation.CHK_NET.EntityObjects.CLS_ProjectInfo
                Dim strCnnGuardata As String = Nothing

                strCnnGuardata = FindProjectSinfGuardata("Guardata")
                'Busca si esta abierto el Proyecto de Guardata

                If String.IsNullOrWhiteSpace(strCnnGuardata) Then
                    Dim fLicenseService As New LORVAVEX.MINETRA.CoreFoundation.Chk_Net.BusinessLayer.CLS_LicenseServiceProxy
                    fLicenseService.LicenseServiceActive()
                    fCHKProjectInfo = New LORVAVEX.MINETRA.CoreFoundation.Chk_Net.BusinessLayer.CLS_Project().GetProjectFromSys(LORVAVEX.MINETRA.Satelites.Dalvatix.MOD_General.gGeneralConfig.IdGuardataProject)
                    If fCHKProjectInfo Is Nothing Then
                        fCHKProjectInfo = fLicenseService.GetProject(LORVAVEX.MINETRA.Satelites.Dalvatix.MOD_General.gGeneralConfig.IdGuardataProject)
                    End If
                    ' If both project lookups return Nothing, reading EbookServer throws, and the
                    ' outer Catch shows the exception's message.
                    strCnnGuardata = SqlHelper.BuildSQLConnectionString(fCHKProjectInfo.EbookServer, fCHKProjectInfo.EbookUser, fCHKProjectInfo.EbookPassword, fCHKProjectInfo.EbookDatabase)

                End If
                Dim fInterface As New LORVAVEX.MINETRA.Satelites.Dalvatix.eFacturasWinForms.CLS_Interface2Guardata
                If Not String.IsNullOrWhiteSpace(strCnnGuardata) Then

                    If MessageBox.Show(String.Format("¿Desea enviar al proyecto de guardata la(s) [{0}] factura(s) seleccionada(s)?", TempGridCheckMarksSelection.SelectedCount), "Seleccione una opción", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

                        ' The wait form is shown only after the user confirms. The Finally closes
                        ' it after the search button has been clicked.
                        SplashScreenManager1.ShowWaitForm()



                        Dim iRowSuccess As Integer = 0
                        Dim iRowError As Integer = 0
                        Dim strEndMsg As String = ""
                        Dim strMsgError As String = ""
                        ' Rows whose UUID is empty, whitespace or DBNull (DBNull.ToString gives
                        ' "") are skipped and counted in iRowError.
                        For iRow As Integer = 0 To TempGridCheckMarksSelection.SelectedCount - 1
                            Dim hshErrores As Hashtable
                            If Not String.IsNullOrEmpty((TryCast(TempGridCheckMarksSelection.GetSelectedRow(iRow), DataRowView))("UUID").ToString.Trim) Then
                                Try

                                    SplashScreenManager1.SetWaitFormCaption("Espere un momento por favor...")
                                    SplashScreenManager1.SetWaitFormDescription(String.Format("Enviando xml {0} de {1}", iRow + 1, TempGridCheckMarksSelection.SelectedCount))
                                    ' This method never increments iRowSuccess itself, so the
                                    ' total shown at the end is whatever StartImportation leaves
                                    ' in it. The returned Hashtable holds error messages keyed by
                                    ' some identifier.
                                    hshErrores = fInterface.StartImportation(CStr((TryCast(TempGridCheckMarksSelection.GetSelectedRow(iRow), DataRowView))("UUID")), strCnnGuardata, SplashScreenManager1, "Clientes", iRowSuccess)

                                    ' A cancelled invoice is marked as cancelled in Guardata
                                    ' only when StartImportation reported no errors for it.
                                    If (hshErrores Is Nothing OrElse hshErrores.Keys.Count = 0) AndAlso Not IsDBNull((TryCast(TempGridCheckMarksSelection.GetSelectedRow(iRow), DataRowView))("IsCancelledSAT")) AndAlso CBool((TryCast(TempGridCheckMarksSelection.GetSelectedRow(iRow), DataRowView))("IsCancelledSAT")) Then
                                        ' The comprobante is read again by UUID, flagged
                                        ' IsCancelledInGuardata and persisted. If no comprobante
                                        ' is found, the step is skipped.
                                        Dim uuidComprobante As String = (TryCast(TempGridCheckMarksSelection.GetSelectedRow(iRow), DataRowView))("UUID").ToString
                                        Dim FComprobanteBAL As New LORVAVEX.MINETRA.Satelites.Dalvatix.BusinessLayer.CLS_ComprobanteBAL
                                        Dim FComprobante As New LORVAVEX.MINETRA.Satelites.Dalvatix.CLS_ComprobanteInfo

                                        FComprobante = FComprobanteBAL.GetComprobante(uuidComprobante)
                                        If Not FComprobante Is Nothing Then
                                            FComprobante.IsCancelledInGuardata = True
                                            FComprobanteBAL.SetEstatusDeComprobanteRespectoAGuardata(FComprobante)
                                        End If
                                    End If

                                    ' Throwing inside the For Each stops at the first key, so only
                                    ' one message shows for the row, and the row is not marked
                                    ' IsInGuardata. Each failing row opens its own message box
                                    ' while the wait form stays up.
                                    If Not hshErrores Is Nothing AndAlso hshErrores.Keys.Count > 0 Then

                                        For Each HshKey As String In hshErrores.Keys
                                            Throw New Exception(CStr(hshErrores(HshKey)))
                                        Next

                                    Else
                                        'Si se envio la factura seleccionada
                                        TryCast(TempGridCheckMarksSelection.GetSelectedRow(iRow), DataRowView)("IsInGuardata") = 1
                                        ' Setting IsInGuardata to 1 on the bound row updates the
                                        ' grid. DoEvents handles pending messages, so the grid and
                                        ' wait form repaint during the loop.
                                        Application.DoEvents()
                                    End If


                                Catch ex As Exception

                                    MessageBox.Show(ex.Message, "Informacion", MessageBoxButtons.OK, MessageBoxIcon.Information)

                                End Try
                            Else
                                ' Counts only rows skipped for a missing UUID. Rows that failed in
                                ' the Catch are not counted here.
                                iRowError = iRowError + 1
                            End If
                        Next

                        strEndMsg = ""
                        If iRowError > 0 Then
                            strMsgError = String.Format("Se encontraron {0} comprobantes sin UUID los cuales no se enviaron.", iRowError)
                        End If

                        ' With five rows checked, one of them without a UUID, and iRowSuccess at
                        ' 4, this reads "4 facturas enviadas correctamente. Se encontraron 1
                        ' comprobantes sin UUID los cuales no se enviaron." followed by a line
                        ' break and the empty strEndMsg.
                        MessageBox.Show(String.Format("{0} facturas enviadas correctamente. {1}{2} {3}", iRowSuccess, strMsgError, System.Environment.NewLine, strEndMsg), "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)

                    End If

                Else
                    Throw New Exception("No encontré la configuracion del proyecto de guardata.")
                End If

            End If

        Catch ex As Exception

            MessageBox.Show(ex.Message, "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            ' Runs the search again so the grid reloads, on every path out of the Try, including
            ' early exits and errors.
            SearchSimpleButton.PerformClick()
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
        End Try

    End Sub

    ''' <summary>
    ''' Loads the subset configuration by its fixed name and runs it through CLS_eBookElement. When
    ''' no such subset exists, the click does nothing.
    ''' </summary>
    Private Sub BuscarXFolioBarButtonItem_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BuscarXFolioBarButtonItem.ItemClick

        Dim fSubsetBAL As New LORVAVEX.MINETRA.CoreFoundation.eBook.BusinessLayer.InternalBooks.CLS_SubSet
        Dim fSubSetInfo As LORVAVEX.MINETRA.CoreFoundation.eBook.EntityObjects.InternalBooks.CLS_SubsetInfo = fSubsetBAL.GetSubSetConfiguration("SubSet-GarberexFoliosEmitidos")

        If Not IsNothing(fSubSetInfo) Then

            Dim fElement As New LORVAVEX.MINETRA.WinForms.eBook.CLS_eBookElement

            fElement.ExecuteSubSet(fSubSetInfo.Id, 0, False)

        End If

    End Sub

End Class
