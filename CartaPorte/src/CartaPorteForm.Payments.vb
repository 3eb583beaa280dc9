' Turns invoices checked in the form's grid into customer payments. Both payment buttons follow
' the same path: they lazily load the shared general configuration and accounting connection
' string, rebuild one operation per checked row through GetOperations, check each operation's
' client account, posting and outstanding balance, and then hand the list to CLS_RecepcionPagos.
' The plain payment button picks a generator by the configured client payment type. The factoring
' button sets each amount to its balance, builds a first multi-payment and opens a dialog to
' finish it. The shared bEnableEvents flag blocks re-entry while one of these handlers runs, and
' every Finally block in the file sets it back to True.
Imports LORVAVEX.PROCNASA.GLOBAL
Imports LORVAVEX.PROCNASA.OBJECTS
Imports LORVAVEX.PROCNASA.DataAccess
Imports LORVAVEX.MINETRA.CoreFoundation
Imports LORVAVEX.MINETRA.CoreFoundation.CHK_NET.EntityObjects
Imports LORVAVEX.MINETRA.CoreFoundation.eBOOK.EntityObjects.Dalvatix
Imports LORVAVEX.MINETRA.Satelites
Imports LORVAVEX.MINETRA.Satelites.Dalvatix
Imports LORVAVEX.MINETRA.Satelites.Dalvatix.BusinessLayer
Imports LORVAVEX.MINETRA.Satelites.Dalvatix.EntityObjects
Imports LORVAVEX.MINETRA.WinForms
Imports LORVAVEX.MINETRA.Services
Imports LORVAVEX.MINETRA.Satelites.Dalvatix.eFacturasWinForms

Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraSplashScreen

Imports LORVAVEX.MINETRA.WinForms.Common

Partial Public Class CartaPorteForm
    Inherits LORVAVEX.MINETRA.WinForms.eBookGeneralRibbonForm

#Region "Constants"

#End Region

#Region "Variables"

#End Region

#Region "Form Events"

    ''' <summary>
    ''' Handles the pay-invoice button. When ProcesoPagosGSMfrm returns True, the work goes to
    ''' ProcesoPagosGSMfrm_ItemClick and none of the checks below run. The flag has not been cleared
    ''' at that point, so nothing needs restoring on that path.
    ''' </summary>
    Private Sub PagoBarButtonItem_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles PagarFacturaBarButtonItem.ItemClick
        If bEnableEvents Then
            If ProcesoPagosGSMfrm() Then
                ProcesoPagosGSMfrm_ItemClick()
                Exit Sub
            End If

            ' Clearing the flag keeps a second click from starting another payment while this one
            ' is in progress. The Finally block sets it back even when a check throws.
            bEnableEvents = False
            Try
                If Not SplashScreenManager1.IsSplashFormVisible Then
                    SplashScreenManager1.ShowWaitForm()
                End If

                SplashScreenManager1.SetWaitFormDescription("Estableciendo la conexión con el sistema contable.")

                ' The general configuration is a shared module value loaded on first use. If
                ' loading still yields Nothing, the handler stops with an exception rather than
                ' continue without a payment type.
                If MOD_General.gGeneralConfig Is Nothing Then
                    MOD_General.gGeneralConfig = New CLS_GeneralConfigBAL().LoadGeneralConfiguracion()
                End If

                If Not MOD_General.gGeneralConfig Is Nothing Then
                    ' GetSinfConnectionString is called only while the shared string is empty. The
                    ' balance queries below read gSinfConnectionString directly.
                    If String.IsNullOrEmpty(MOD_General.gSinfConnectionString) Then
                        MOD_Funciones.GetSinfConnectionString()
                    End If
                Else
                    Throw New Exception("No fue posible cargar la configuración general de dalvatix.")
                End If

                SplashScreenManager1.SetWaitFormDescription("Generando el pago...")

                Dim DalvatixRecepcionPagos As New eFacturasWinForms.CLS_RecepcionPagos() With {
                        .SplashScreenManager1 = SplashScreenManager1,
                        .ProgramMessageBarStaticItem = ProgramMessageBarStaticItem
                    }

                ' GetOperations returns entries in the same order as the checked rows, and the
                ' loop relies on that when it reads the Email column by the same index i.
                ' Operacion starts as Nothing and is passed to the generator; the success message
                ' further down depends on it being set afterwards.
                Dim ListOperaciones As List(Of CLS_OperacionInfo) = GetOperations()
                Dim Operacion As CLS_OperacionInfo = Nothing
                Dim ClientBAL As New LORVAVEX.MINETRA.CoreFoundation.eBOOK.BusinessLayer.DefaultBooks.Client()

                For i As Integer = 0 To ListOperaciones.Count - 1
                    Dim Cliente As LORVAVEX.MINETRA.CoreFoundation.eBOOK.EntityObjects.DefaultBooks.CLS_ClientInfo = New LORVAVEX.MINETRA.CoreFoundation.eBOOK.EntityObjects.DefaultBooks.CLS_ClientInfo()
                    ' A zero IDCliente means the operation carries no client id, so the client is
                    ' looked up by RFC alone. Otherwise RFC and id together select it.
                    If ListOperaciones(i).IDCliente = 0 Then
                        Cliente = ClientBAL.GetClient(ListOperaciones(i).Receptor.Rfc)
                    Else
                        Cliente = ClientBAL.GetClient(ListOperaciones(i).Receptor.Rfc, ListOperaciones(i).IDCliente)
                    End If
                    ' Every check in this loop throws, so a single bad invoice cancels the whole
                    ' batch before any payment is generated, and the Catch shows its message.
                    If Cliente Is Nothing OrElse String.IsNullOrEmpty(Cliente.CveCtaContable) Then
                        Throw New Exception(String.Format("El cliente con rfc [{0}] no tiene configurada una cuenta contable.", ListOperaciones(i).Receptor.Rfc))
                    End If
                    ' The outstanding balance is read from the accounting books by the client's
                    ' ledger account and the invoice folio number, using the SINF connection
                    ' string prepared above.
                    Dim dsaldo As Double = Convert.ToDouble(New LORVAVEX.MINETRA.CoreFoundation.eBook.BusinessLayer.DefaultBooks.CLS_PolizaBAL() With {.ConnectionString = MOD_General.gSinfConnectionString}.GetSaldoFactura(Cliente.CveCtaContable, ListOperaciones(i).FolioNumber))
                    ' A posting folio that is empty or the text "0" marks an invoice with no
                    ' accounting entry yet, so paying it is refused.
                    If String.IsNullOrEmpty(ListOperaciones(i).cxcFolioPoliza) OrElse ListOperaciones(i).cxcFolioPoliza = "0" Then
                        Throw New Exception(String.Format("La factura [{0}] no está contabilizada. Favor de contabilizar primero la factura.", ListOperaciones(i).FolioNumber))
                    End If

                    ' A balance of zero or less means the invoice is already fully paid. For
                    ' example, a 1000 invoice with 1000 received gives 0 and stops the run.
                    If dsaldo <= 0.0 Then
                        Throw New Exception("Se selecciono al menos una factura pagada en su totalidad")
                    End If
                    'obtenemos correo para pago en relacion de comprobantes
                    If TryCast(TempGridCheckMarksSelection.GetSelectedRow(i), DataRowView)("Email").ToString() <> "" Then
                        ' Only a non-empty grid Email overrides the receptor's address, so a blank
                        ' cell keeps whatever address the operation already carried.
                        ListOperaciones(i).Receptor.Email = TryCast(TempGridCheckMarksSelection.GetSelectedRow(i), DataRowView)("Email").ToString()
                    End If

                Next

                ' Generico and any unlisted payment type use the same GenerarPago call, which also
                ' passes the configured send-on-generate setting. The OASIS and HotelGenerico
                ' variants do not take that setting.
                If ListOperaciones IsNot Nothing AndAlso ListOperaciones.Count > 0 Then
                    Dim resultOperation As Boolean = False

                    Select Case MOD_General.gGeneralConfig.TipoPagoClientes
                        Case CLS_GeneralConfigInfo.eTipoClientePago.Generico
                            resultOperation = DalvatixRecepcionPagos.GenerarPago(ListOperaciones, Operacion, False, 0, MOD_General.gGeneralConfig.SeEnviaAlGenerar, "")
                            Exit Select
                        Case CLS_GeneralConfigInfo.eTipoClientePago.OASIS
                            resultOperation = DalvatixRecepcionPagos.GenerarPagoOASIS(ListOperaciones, Operacion, False, 0)
                            Exit Select
                        Case CLS_GeneralConfigInfo.eTipoClientePago.HotelGenerico
                            resultOperation = DalvatixRecepcionPagos.GenerarPagoHotelGenerico(ListOperaciones, Operacion, False, 0, False)
                            Exit Select
                        Case Else
                            resultOperation = DalvatixRecepcionPagos.GenerarPago(ListOperaciones, Operacion, False, 0, MOD_General.gGeneralConfig.SeEnviaAlGenerar, "")
                    End Select

                    ' On success the flag is restored before PerformClick, so the search button's
                    ' handler runs with events enabled. The wait form is closed first so the
                    ' message box is not hidden behind it.
                    If resultOperation Then
                        bEnableEvents = True
                        SearchSimpleButton.PerformClick()

                        If SplashScreenManager1.IsSplashFormVisible Then
                            SplashScreenManager1.CloseWaitForm()
                        End If

                        Dim str As String = ""
                        ' The confirmation shows the posting folio and the payment document's
                        ' series and number. When Operacion is still Nothing after generation, no
                        ' message appears and only the grid refresh signals success.
                        If Operacion IsNot Nothing Then
                            str = String.Format(" y el comprobante [{0}-{1}]", Operacion.FolioSerie, Operacion.FolioNumber)

                            MessageBox.Show(String.Format("Pago generado correctamente con la poliza [{0}]{1}.", Operacion.cxcFolioPoliza, str), "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End If
                End If
            Catch ex As Exception
                ' Validation failures and generator exceptions both end here, so the user sees
                ' only the exception's message text.
                MessageBox.Show(ex.Message)
            Finally
                SetProgramMessage("")
                If SplashScreenManager1.IsSplashFormVisible Then
                    SplashScreenManager1.CloseWaitForm()
                End If
                Cursor = Cursors.Default
                bEnableEvents = True
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Obtiene las operaciones de los comprobantes seleccionados
    ''' </summary>
    ''' <returns></returns>
    Private Function GetOperations() As List(Of CLS_OperacionInfo)
        ' One operation is added per checked row, in selection order. Each row supplies the
        ' document id, book id and series name. The series is looked up by name, the comprobante
        ' is reloaded from its id and book id, and its operation book id and operation id then
        ' select the operation. Nothing here catches exceptions, so a failed lookup propagates to
        ' the calling handler's Catch.
        Dim SerieBAL As New CLS_SerieBAL()
        Dim ComprobanteBAL As New CLS_ComprobanteBAL()
        Dim OperacionBAL As New CLS_OperacionBAL()
        Dim ListOperacion As New List(Of CLS_OperacionInfo)

        ' The wait form is opened only if it is not already visible, and it is left open here; the
        ' calling handler's Finally block closes it.
        If Not SplashScreenManager1.IsSplashFormVisible Then
            SplashScreenManager1.ShowWaitForm()
        End If

        SplashScreenManager1.SetWaitFormDescription("Cargando la información de la prefactura...")

        For i As Integer = 0 To TempGridCheckMarksSelection.SelectedCount - 1
            Dim IDDocumento As Integer = CType(TryCast(TempGridCheckMarksSelection.GetSelectedRow(i), DataRowView).Item("num_doc"), Integer)
            Dim BookIDDocumento As Integer = CType(TryCast(TempGridCheckMarksSelection.GetSelectedRow(i), DataRowView).Item("BookId"), Integer)
            Dim FolioSeries As String = TryCast(TempGridCheckMarksSelection.GetSelectedRow(i), DataRowView).Item("FolioSeries").ToString()

            Dim SerieInfo As New CLS_SerieInfo()

            Dim Comprobante As New CLS_ComprobanteInfo()

            SerieInfo = SerieBAL.GetSeriesBySerie(FolioSeries)
            Comprobante.Id = IDDocumento
            Comprobante.ComprobanteBookId = BookIDDocumento
            ' The partly filled object is replaced by what GetComprobante returns, and only that
            ' result's OperationBookId and OperationId are used below.
            Comprobante = ComprobanteBAL.GetComprobante(Comprobante)

            ListOperacion.Add(OperacionBAL.GetOperacionByComprobante(SerieInfo, Comprobante.OperationBookId, Comprobante.OperationId))
        Next
        Return ListOperacion
    End Function


#End Region

#Region "Functions"

    ''' <summary>
    ''' Funcion para encontrar el proyecto de guardata
    ''' </summary>
    ''' <returns></returns>
    Public Function FindProjectSinfGuardata(ByVal Proyecto As String) As String
        ' Nothing is returned for an unknown Proyecto value, an empty project list, no matching
        ' id, or any exception, which the Catch shows.
        Dim result As String = Nothing

        ' The project list comes from DeserializeProjects. The wanted id is the configured SINF or
        ' Guardata project id, or CONFIG.ProjectCode when that configured id is 0.
        Try
            Dim projects As List(Of CLS_ProjectInfo) = New Chk_Net.BusinessLayer.CLS_Project().DeserializeProjects()

            If projects IsNot Nothing AndAlso projects.Count > 0 Then
                Select Case Proyecto
                    Case "Sinf"
                        ' The loop does not stop at the first match, so if several projects share
                        ' the id, the last one wins. For "Sinf" only the ebook database name is
                        ' returned, not a connection string.
                        For Each project As CLS_ProjectInfo In projects


                            If gGeneralConfig.IdSINFProject = 0 Then
                                If project.Id = LORVAVEX.PROCNASA.GLOBAL.CONFIG.ProjectCode Then
                                    result = project.EbookDatabase
                                End If
                            Else
                                If project.Id = gGeneralConfig.IdSINFProject Then
                                    result = project.EbookDatabase
                                End If
                            End If
                        Next

                        Exit Select
                    Case "Guardata"
                        ' For "Guardata" the result is a full SQL connection string built from the
                        ' matching project's server, user, password and database.
                        For Each project As CLS_ProjectInfo In projects


                            If gGeneralConfig.IdGuardataProject = 0 Then
                                If project.Id = LORVAVEX.PROCNASA.GLOBAL.CONFIG.ProjectCode Then
                                    result =
                                        SqlHelper.BuildSQLConnectionString(project.EbookServer, project.EbookUser,
                                                                           project.EbookPassword, project.EbookDatabase)
                                End If
                            Else
                                If project.Id = gGeneralConfig.IdGuardataProject Then
                                    result =
                                        SqlHelper.BuildSQLConnectionString(project.EbookServer, project.EbookUser,
                                                                           project.EbookPassword, project.EbookDatabase)
                                End If
                            End If
                        Next
                        Exit Select
                End Select
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        Return result
    End Function

    Private Sub PreviewBarButtonItem_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles PreviewBarButtonItem.ItemClick
        ' Opens the print preview of InvoicesGridView.
        InvoicesGridView.ShowPrintPreview()
    End Sub

    ''' <summary>
    ''' Handles the factoring payment button. Unlike the plain payment handler, it refuses an empty
    ''' selection up front and requires a SINF project id greater than zero in the general
    ''' configuration.
    ''' </summary>
    Private Sub BarButtonItemFactoraje_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItemFactoraje.ItemClick
        If bEnableEvents Then
            bEnableEvents = False
            Try
#Region "Validar"
                If TempGridCheckMarksSelection.SelectedCount = 0 Then
                    MessageBox.Show("No se ha seleccionado ninguna Factura para generar Pago.")
                Else

                    If Not SplashScreenManager1.IsSplashFormVisible Then
                        SplashScreenManager1.ShowWaitForm()
                    End If

                    SplashScreenManager1.SetWaitFormDescription("Estableciendo la conexión con el sistema contable.")

                    If MOD_General.gGeneralConfig Is Nothing Then
                        MOD_General.gGeneralConfig = New CLS_GeneralConfigBAL().LoadGeneralConfiguracion()
                    End If

                    If Not MOD_General.gGeneralConfig Is Nothing Then
                        If MOD_General.gGeneralConfig.IdSINFProject <= 0 Then
                            Throw New Exception("No tiene configurado el proyecto de SINF en la configuración general de Dalvatix.")
                        End If

                        If String.IsNullOrEmpty(MOD_General.gSinfConnectionString) Then
                            MOD_Funciones.GetSinfConnectionString()
                        End If
                    Else
                        Throw New Exception("No fue posible cargar la configuración general de dalvatix.")
                    End If

                    SplashScreenManager1.SetWaitFormDescription("Generando el pago...")

                    Dim DalvatixRecepcionPagos As New eFacturasWinForms.CLS_RecepcionPagos() With {
                        .SplashScreenManager1 = SplashScreenManager1,
                        .ProgramMessageBarStaticItem = ProgramMessageBarStaticItem
                        }

                    Dim ListOperaciones As List(Of CLS_OperacionInfo) = GetOperations()
                    Dim ClientBAL As New LORVAVEX.MINETRA.CoreFoundation.eBOOK.BusinessLayer.DefaultBooks.Client()

                    ' Applies the same client, posting and balance checks as the plain payment,
                    ' with one addition: each operation's TotalImporte is overwritten with its
                    ' outstanding balance. For example, an invoice of 1000 with 400 already
                    ' received has a balance of 600, and 600 becomes the amount to pay.
                    For i As Integer = 0 To ListOperaciones.Count - 1
                        Dim Cliente As LORVAVEX.MINETRA.CoreFoundation.eBOOK.EntityObjects.DefaultBooks.CLS_ClientInfo = New LORVAVEX.MINETRA.CoreFoundation.eBOOK.EntityObjects.DefaultBooks.CLS_ClientInfo()
                        If ListOperaciones(i).IDCliente = 0 Then
                            Cliente = ClientBAL.GetClient(ListOperaciones(i).Receptor.Rfc)
                        Else
                            Cliente = ClientBAL.GetClient(ListOperaciones(i).Receptor.Rfc, ListOperaciones(i).IDCliente)
                        End If
                        If Cliente Is Nothing OrElse String.IsNullOrEmpty(Cliente.CveCtaContable) Then
                            Throw New Exception(String.Format("El cliente con rfc [{0}] no tiene configurada una cuenta contable.", ListOperaciones(i).Receptor.Rfc))
                        End If
                        Dim dsaldo As Double = Convert.ToDouble(New LORVAVEX.MINETRA.CoreFoundation.eBook.BusinessLayer.DefaultBooks.CLS_PolizaBAL() With {.ConnectionString = MOD_General.gSinfConnectionString}.GetSaldoFactura(Cliente.CveCtaContable, ListOperaciones(i).FolioNumber))
                        If String.IsNullOrEmpty(ListOperaciones(i).cxcFolioPoliza) OrElse ListOperaciones(i).cxcFolioPoliza = "0" Then
                            Throw New Exception(String.Format("La factura [{0}] no está contabilizada. Favor de contabilizar primero la factura.", ListOperaciones(i).FolioNumber))
                        End If
                        If (dsaldo <= 0.0) Then
                            Throw New Exception("Se selecciono al menos una factura pagada en su totalidad")
                        End If
                        If dsaldo > 0.0 Then
                            ListOperaciones(i).TotalImporte = Convert.ToDecimal(dsaldo)
                        End If
                    Next
#End Region


#Region "Proceso Pago"
                    If ListOperaciones IsNot Nothing AndAlso ListOperaciones.Count > 0 Then

                        ' The flag is set back here, before the payment is generated and the
                        ' dialog opened, so form events are enabled while the dialog is shown. The
                        ' Finally block sets it again anyway.
                        bEnableEvents = True
                        Dim DocumentProcess As String = String.Empty
                        Dim sucursal As CLS_SurcursalInfo = Nothing
                        Dim ListPagosExtra As List(Of String) = New List(Of String)
                        Dim InitialPago As New LORVAVEX.MINETRA.Satelites.Dalvatix.EntityObjects.Complementos.CLS_Pago()
#Region "Validar operaciones"
                        ' An Exit Sub here still runs the Finally block, which closes the wait
                        ' form, resets the cursor and clears the status message.
                        For Each Operation As CLS_OperacionInfo In ListOperaciones
                            If Convert.ToDouble(Operation.TotalImporte) <= 0 Then
                                MessageBox.Show("El comprobante [" & Operation.UUID & "] tiene saldo invalido, favor de verificar su comprobante", "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                Exit Sub
                            End If
                        Next
#End Region

                        'Generamos Pago 1er parte
                        InitialPago = DalvatixRecepcionPagos.GenerarPagoMulti(ListOperaciones, Nothing, Nothing, DocumentProcess, "", True, sucursal)
                        ' DocumentProcess and sucursal start empty and are handed to
                        ' GenerarPagoMulti together with the operations. DocumentProcess is stored
                        ' in ListPagosExtra after the call, with whatever value it holds then.
                        ListPagosExtra.Add(DocumentProcess)

                        ' A Nothing result skips the dialog, but the grid is still refreshed
                        ' below.
                        If InitialPago IsNot Nothing Then

                            If SplashScreenManager1.IsSplashFormVisible Then
                                SplashScreenManager1.CloseWaitForm()
                            End If
                            ' The dialog receives the first payment, the branch, the extra
                            ' document list and the operations, and the same list object is set as
                            ' both OperacionList and Auto_OperacionList. ShowDialog blocks until
                            ' the dialog closes, and only then is the search button clicked to
                            ' reload the grid.
                            Dim frmCtaXPg As New eFacturasWinForms.xFEC1130012()
                            frmCtaXPg.PagoInfoExtra = ListPagosExtra
                            frmCtaXPg.PF_SucursalInfo = sucursal
                            frmCtaXPg.InitialPag = InitialPago
                            frmCtaXPg.OperacionList = ListOperaciones
                            frmCtaXPg.Auto_OperacionList = ListOperaciones
                            frmCtaXPg.ShowDialog()
                        End If
                        SearchSimpleButton.PerformClick()
                    End If
#End Region
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            Finally
                SetProgramMessage("")
                If SplashScreenManager1.IsSplashFormVisible Then
                    SplashScreenManager1.CloseWaitForm()
                End If
                Cursor = Cursors.Default
                bEnableEvents = True
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Handles the pending cancellations button by starting a new process named after this
    ''' application's assembly. Its arguments are the current user's login and password, followed by
    ''' PCAN and 0.
    ''' </summary>
    Private Sub CancelacionesPendientesBarButtonItem_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles CancelacionesPendientesBarButtonItem.ItemClick
        If bEnableEvents Then
            bEnableEvents = False
            Cursor = Cursors.WaitCursor
            ' A local wait form manager is used here instead of SplashScreenManager1, and the
            ' Finally block disposes it.
            Dim SplashScreenManager As New SplashScreenManager(Me, GetType(LORVAVEX.MINETRA.WinForms.WaitForm1), True, False)

            Try
                SplashScreenManager.ShowWaitForm()
                SplashScreenManager.SetWaitFormCaption("Espere un momento...")
                SplashScreenManager.SetWaitFormDescription("Cargando cancelaciones pendientes...")
                SetProgramMessage("Cancelaciones pendientes...")


                ' The wait form is closed before Process.Start, so it appears only briefly. This
                ' handler does not wait for the started process.
                If SplashScreenManager.IsSplashFormVisible Then
                    SplashScreenManager.CloseWaitForm()
                End If

                Process.Start(My.Application.Info.AssemblyName,
                                  String.Format("{0} {1} PCAN {2}",
                                                gUsuario.Login,
                                                gUsuario.Password,
                                                0))

            Catch ex As Exception
                ' The handler's name is put before the error text to show which action failed.
                MessageBox.Show(String.Format("CancelacionesPendientesBarButtonItem_ItemClick: {0}", ex.Message),
                                "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Finally
                If SplashScreenManager.IsSplashFormVisible Then
                    SplashScreenManager.CloseWaitForm()
                End If
                SplashScreenManager.Dispose()

                SetProgramMessage(String.Empty)
                Cursor = Cursors.Default
                bEnableEvents = True
            End Try
        End If
    End Sub


#End Region

End Class
