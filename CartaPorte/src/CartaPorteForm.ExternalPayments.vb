' Adds two payment-generation flows to CartaPorteForm, each made of a gate function that matches
' the license serial or project code and a handler that builds payments for the operations
' returned by GetOperations. Both handlers follow the same order: block reentry through
' bEnableEvents, show the wait form, lazily load gGeneralConfig and the accounting connection
' string, validate every selected invoice, then hand the whole list to CLS_RecepcionPagos.
' Validation runs to completion before any payment is generated, so one rejected invoice aborts
' the batch. The Finally blocks restore the wait form, status message, cursor and event flag on
' every exit path.
Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Repository
Imports LORVAVEX.MINETRA.CoreFoundation.eBOOK.BusinessLayer.DefaultBooks
Imports LORVAVEX.MINETRA.CoreFoundation.eBOOK.EntityObjects.DefaultBooks
Imports LORVAVEX.MINETRA.CoreFoundation.eBook.BusinessLayer
Imports LORVAVEX.MINETRA.Satelites.Dalvatix
Imports LORVAVEX.MINETRA.Satelites.Dalvatix.BusinessLayer
Imports LORVAVEX.EVRERA.GLOBAL

Partial Public Class CartaPorteForm
    Inherits LORVAVEX.MINETRA.WinForms.eBookGeneralRibbonForm

#Region "Aldevia"
    ''' <summary>
    ''' Returns True only for one fixed license serial or one project code. If reading CONFIG
    ''' throws, the message is shown and execution falls off the end, which returns Boolean's
    ''' default, False.
    ''' </summary>
    Private Function ProcesoPagosAldevia() As Boolean
        Try
            Dim inGrupoEmpresarialID As String = CONFIG.LicenseCode
            Dim inSerial As String = CONFIG.LicenseSerial
            Dim inProjectCode As String = CONFIG.ProjectCode
            If inSerial = "COPA-RMEX-0000-0001" Or inProjectCode = 94646 Then
                Return True
            End If
            Return False
        Catch ex As Exception
            MessageBox.Show("ProcesoPagosAldevia: " & ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Generates Aldevia payments for the selected operations. It exits at once while bEnableEvents
    ''' is False and clears the flag itself, so a second trigger during processing is ignored until
    ''' the Finally block sets it back.
    ''' </summary>
    Private Sub ProcesoPagosAldevia_ItemClick()
        If Not bEnableEvents Then Exit Sub
        bEnableEvents = False
        Try
            If Not SplashScreenManager1.IsSplashFormVisible Then
                SplashScreenManager1.ShowWaitForm()
            End If

            SplashScreenManager1.SetWaitFormDescription("Estableciendo la conexión con el sistema contable.")
            ' gGeneralConfig is loaded only on first use and then reused by later runs. The
            ' accounting connection string is likewise fetched only while it is still empty.
            If gGeneralConfig Is Nothing Then
                gGeneralConfig = (New CLS_GeneralConfigBAL).LoadGeneralConfiguracion
            End If

            If Not gGeneralConfig Is Nothing Then
                If String.IsNullOrEmpty(gSinfConnectionString) Then
                    GetSinfConnectionString()
                End If
            Else
                Throw New Exception("No fue posible cargar la configuración general de dalvatix.")
            End If

            SplashScreenManager1.SetWaitFormDescription("Generando el pago...")
            ' The payment object gets this form's wait form and status bar item, so its progress
            ' appears in the same UI the handler already opened.
            Dim RecepcionPagos As New eFacturasWinForms.CLS_RecepcionPagos
            RecepcionPagos.SplashScreenManager1 = SplashScreenManager1
            RecepcionPagos.ProgramMessageBarStaticItem = ProgramMessageBarStaticItem

            Dim lIeOperacionesSelected As List(Of CLS_OperacionInfo) = GetOperations()
            Dim OperacionExterna As CLS_OperacionInfo = Nothing

            Dim ClientBAL As New LORVAVEX.MINETRA.CoreFoundation.eBOOK.BusinessLayer.DefaultBooks.Client()
            ' Every invoice is validated before GenerarPago_Aldevia is called. For example, with
            ' three selected invoices where the second fails a check, the exception skips the
            ' generation call and no payment is made for any of them.
            For i As Integer = 0 To lIeOperacionesSelected.Count - 1
                Dim oClient As New LORVAVEX.MINETRA.CoreFoundation.eBOOK.EntityObjects.DefaultBooks.CLS_ClientInfo
                ' An IDCliente of 0 means the client is looked up by RFC alone. Any other value
                ' narrows the lookup to that RFC and ID.
                If (lIeOperacionesSelected(i).IDCliente = 0) Then
                    oClient = ClientBAL.GetClient(lIeOperacionesSelected(i).Receptor.Rfc)
                Else
                    oClient = ClientBAL.GetClient(lIeOperacionesSelected(i).Receptor.Rfc, lIeOperacionesSelected(i).IDCliente)
                End If

                If oClient Is Nothing OrElse String.IsNullOrEmpty(oClient.CveCtaContable) Then
                    Throw New Exception(String.Format("El cliente con rfc [{0}] no tiene configurada una cuenta contable.", lIeOperacionesSelected(i).Receptor.Rfc))
                End If
                ' se valida que la factura no pueda pasar su saldo a 0 ya que el proceso permite pagarlas parcialmente
                Dim saldo As Double = Convert.ToDouble((New CLS_PolizaBAL With {.ConnectionString = gSinfConnectionString}).GetSaldoFactura(oClient.CveCtaContable, lIeOperacionesSelected(i).FolioNumber))
                ' This runs after the balance query, so the balance is fetched even for an invoice
                ' with no cxc poliza. An empty folio or "0" is treated as not yet posted to
                ' accounting.
                If String.IsNullOrEmpty(lIeOperacionesSelected(i).cxcFolioPoliza) OrElse lIeOperacionesSelected(i).cxcFolioPoliza = "0" Then
                    Throw New Exception(String.Format("La factura [{0}] no está contabilizada. Favor de contabilizar primero la factura.", lIeOperacionesSelected(i).FolioNumber))
                End If
                ' A balance of 0.00 or below means the invoice is already fully paid. A positive
                ' remainder, such as 150.00 on a 1,000.00 invoice, passes, which allows partial
                ' payments.
                If saldo <= 0.00 Then
                    Throw New Exception("Se selecciono al menos una factura pagada en su totalidad")
                End If
            Next

            ' An empty selection skips generation silently, with no message.
            If lIeOperacionesSelected IsNot Nothing AndAlso lIeOperacionesSelected.Count > 0 Then
                If RecepcionPagos.GenerarPago_Aldevia(lIeOperacionesSelected, OperacionExterna, False, 0) Then
                    bEnableEvents = True
                    ' The flag is set back before PerformClick so the search refresh is not
                    ' blocked by the reentrancy guard.
                    SearchSimpleButton.PerformClick()

                    ' The wait form is closed before the message box so it does not stay over the
                    ' dialog. The visibility check keeps the later close in Finally from acting
                    ' twice.
                    If SplashScreenManager1.IsSplashFormVisible Then
                        SplashScreenManager1.CloseWaitForm()
                    End If

                    ' OperacionExterna starts as Nothing. If it is still Nothing after generation,
                    ' the poliza brackets are printed empty and the comprobante part is left out.
                    Dim MensajeComprobante As String = If(OperacionExterna IsNot Nothing, String.Format(" y el comprobante [{0}-{1}]", OperacionExterna.FolioSerie, OperacionExterna.FolioNumber), "")
                    MessageBox.Show(String.Format("Pago generado correctamente con la poliza [{0}]{1}.", If(OperacionExterna IsNot Nothing, OperacionExterna.cxcFolioPoliza, ""), MensajeComprobante), "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
        Catch ex As Exception
            ' The method name is prefixed to the message to show which flow failed.
            MessageBox.Show("ProcesoPagosAldevia_ItemClick: " & ex.Message)
        Finally
            SetProgramMessage("")
            If SplashScreenManager1.IsSplashFormVisible Then
                SplashScreenManager1.CloseWaitForm()
            End If
            Cursor = Cursors.Default
            bEnableEvents = True
        End Try
    End Sub
#End Region


#Region "DorlaTix"

    ''' <summary>
    ''' Same gate pattern as the Aldevia check, matching either of two fixed license serials. On an
    ''' exception it also falls through and returns False.
    ''' </summary>
    Private Function ProcesoPagosGSMfrm() As Boolean
        Try
            Dim inGrupoEmpresarialID As String = CONFIG.LicenseCode
            Dim inSerial As String = CONFIG.LicenseSerial
            If inSerial = "SORD-OMAD-ALEN-O001" Or inSerial = "SORD-OMAD-ALEN-O000" Then
                Return True
            End If
            Return False
        Catch ex As Exception
            MessageBox.Show("ProcesoPagosGSMfrm: " & ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Mirrors the Aldevia handler. Client and account resolution depend on
    ''' gGeneralConfig.idCxCProcesoDeContabilizacion, and payments go through
    ''' GenerarPagoGSM_copiaFrm.
    ''' </summary>
    Private Sub ProcesoPagosGSMfrm_ItemClick()
        ' Same reentrancy guard as the Aldevia process.
        If Not bEnableEvents Then Exit Sub
        bEnableEvents = False
        Try
            If Not SplashScreenManager1.IsSplashFormVisible Then
                SplashScreenManager1.ShowWaitForm()
            End If

            SplashScreenManager1.SetWaitFormDescription("Estableciendo la conexión con el sistema contable.")
            If gGeneralConfig Is Nothing Then
                gGeneralConfig = (New CLS_GeneralConfigBAL).LoadGeneralConfiguracion
            End If

            If Not gGeneralConfig Is Nothing Then
                If String.IsNullOrEmpty(gSinfConnectionString) Then
                    GetSinfConnectionString()
                End If
            Else
                Throw New Exception("No fue posible cargar la configuración general de dalvatix.")
            End If

            SplashScreenManager1.SetWaitFormDescription("Generando el pago...")
            Dim RecepcionPagos As New eFacturasWinForms.CLS_RecepcionPagos
            RecepcionPagos.SplashScreenManager1 = SplashScreenManager1
            RecepcionPagos.ProgramMessageBarStaticItem = ProgramMessageBarStaticItem

            Dim lIeOperacionesSelected As List(Of CLS_OperacionInfo) = GetOperations()
            Dim OperacionExterna As CLS_OperacionInfo = Nothing

            Dim ClientBAL As New LORVAVEX.MINETRA.CoreFoundation.eBOOK.BusinessLayer.DefaultBooks.Client()
            For i As Integer = 0 To lIeOperacionesSelected.Count - 1

                ' Mode 0 looks up the client by RFC only, with no IDCliente variant, and then
                ' applies the same account, posting and balance checks as the Aldevia flow.
                If gGeneralConfig.idCxCProcesoDeContabilizacion = 0 Then
                    Dim oClient As LORVAVEX.MINETRA.CoreFoundation.eBOOK.EntityObjects.DefaultBooks.CLS_ClientInfo = ClientBAL.GetClient(lIeOperacionesSelected(i).Receptor.Rfc)

                    If oClient Is Nothing OrElse String.IsNullOrEmpty(oClient.CveCtaContable) Then
                        Throw New Exception(String.Format("El cliente con rfc [{0}] no tiene configurada una cuenta contable.", lIeOperacionesSelected(i).Receptor.Rfc))
                    End If
                    ' se valida que la factura no pueda pasar su saldo a 0 ya que el proceso permite pagarlas parcialmente
                    Dim saldo As Double = Convert.ToDouble((New CLS_PolizaBAL With {.ConnectionString = gSinfConnectionString}).GetSaldoFactura(oClient.CveCtaContable, lIeOperacionesSelected(i).FolioNumber))
                    If String.IsNullOrEmpty(lIeOperacionesSelected(i).cxcFolioPoliza) OrElse lIeOperacionesSelected(i).cxcFolioPoliza = "0" Then
                        Throw New Exception(String.Format("La factura [{0}] no está contabilizada. Favor de contabilizar primero la factura.", lIeOperacionesSelected(i).FolioNumber))
                    End If
                    If saldo <= 0.00 Then
                        Throw New Exception("Se selecciono al menos una factura pagada en su totalidad")
                    End If
                End If

                ' The two mode blocks are independent Ifs. Any value other than 0 or 2 skips
                ' per-invoice validation entirely and goes straight to generation.
                If gGeneralConfig.idCxCProcesoDeContabilizacion = 2 Then
                    Dim oClient As LORVAVEX.MINETRA.CoreFoundation.eBOOK.EntityObjects.DefaultBooks.CLS_ClientInfo = Nothing
                    Dim ContaBAL As New LORVAVEX.MINETRA.Satelites.Dalvatix.BusinessLayer.Procesos.DorlaTix.CLS_ContabilizaBAL
                    ' Mode 2 resolves the client through CLS_ContabilizaBAL by RFC plus trade name
                    ' rather than through the DefaultBooks client lookup.
                    oClient = ContaBAL.GetClient(lIeOperacionesSelected(i).Receptor.Rfc, lIeOperacionesSelected(i).Receptor.NombreComercial)
                    Dim posCtaContable As String = ""
                    ' The account used for the balance query depends on the invoice currency.
                    ' posCtaContable stays empty for any currency other than MXN or USD.
                    If lIeOperacionesSelected(i).Moneda = "MXN" Then
                        ' For peso invoices, a missing account is rejected only under CFD version
                        ' 4.0. Under other versions the empty account is carried into the balance
                        ' query.
                        If String.IsNullOrEmpty(oClient.CveCtaContable) AndAlso gGeneralConfig.CFDVersion = LORVAVEX.MINETRA.CoreFoundation.eBOOK.EntityObjects.Dalvatix.CLS_GeneralConfigInfo.eCFDVersion.Version40 Then
                            Throw New Exception("El Cliente " + oClient.RFC + " no Tiene una CveCtaContable. Prefactura: " + lIeOperacionesSelected(i).FolioSerie + lIeOperacionesSelected(i).FolioNumber)
                        Else
                            posCtaContable = oClient.CveCtaContable
                        End If
                    End If

                    If lIeOperacionesSelected(i).Moneda = "USD" Then
                        ' For dollar invoices, a non-empty message from the foreign-currency
                        ' account check aborts the batch. Otherwise the client's foreign-currency
                        ' account is used for the balance lookup.
                        Dim mensaje_dll As String = ContaBAL.ValidaCuentasConfiguradasDolares(oClient.RFC, oClient.NombreComercial)
                        If Not String.IsNullOrEmpty(mensaje_dll) Then
                            Throw New Exception("Factura en Dólares. " + mensaje_dll + " Cliente RFC: " + oClient.RFC + " Prefactura: " + lIeOperacionesSelected(i).FolioSerie + lIeOperacionesSelected(i).FolioNumber)
                        End If
                        posCtaContable = ContaBAL.ObtenClienteCveCtaContableMonedaExtranjera(oClient.RFC, oClient.NombreComercial)
                    End If
                    ' se valida que la factura no pueda pasar su saldo a 0 ya que el proceso permite pagarlas parcialmente
                    Dim saldo As Double = Convert.ToDouble((New CLS_PolizaBAL With {.ConnectionString = gSinfConnectionString}).GetSaldoFactura(posCtaContable, lIeOperacionesSelected(i).FolioNumber))
                    ' Same posting check as in mode 0, applied to the currency-specific account
                    ' path.
                    If String.IsNullOrEmpty(lIeOperacionesSelected(i).cxcFolioPoliza) OrElse lIeOperacionesSelected(i).cxcFolioPoliza = "0" Then
                        Throw New Exception(String.Format("La factura [{0}] no está contabilizada. Favor de contabilizar primero la factura.", lIeOperacionesSelected(i).FolioNumber))
                    End If
                    ' A zero or negative balance on the chosen account rejects the invoice as
                    ' fully paid.
                    If saldo <= 0.00 Then
                        Throw New Exception("Se selecciono al menos una factura pagada en su totalidad")
                    End If
                End If
            Next

            If lIeOperacionesSelected IsNot Nothing AndAlso lIeOperacionesSelected.Count > 0 Then
                ' Only reached when every selected invoice passed the checks for its mode.
                If RecepcionPagos.GenerarPagoGSM_copiaFrm(lIeOperacionesSelected, OperacionExterna, False, 0) Then
                    ' Re-enabled before PerformClick so the refreshed search is not stopped by the
                    ' guard flag.
                    bEnableEvents = True
                    SearchSimpleButton.PerformClick()

                    If SplashScreenManager1.IsSplashFormVisible Then
                        SplashScreenManager1.CloseWaitForm()
                    End If

                    ' Same message construction as the Aldevia flow, with empty brackets when no
                    ' external operation was set.
                    Dim MensajeComprobante As String = If(OperacionExterna IsNot Nothing, String.Format(" y el comprobante [{0}-{1}]", OperacionExterna.FolioSerie, OperacionExterna.FolioNumber), "")
                    MessageBox.Show(String.Format("Pago generado correctamente con la poliza [{0}]{1}.", If(OperacionExterna IsNot Nothing, OperacionExterna.cxcFolioPoliza, ""), MensajeComprobante), "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
        Catch ex As Exception
            ' Unlike the Aldevia handler, the error is shown without a method-name prefix.
            MessageBox.Show(ex.Message)
        Finally
            SetProgramMessage("")
            If SplashScreenManager1.IsSplashFormVisible Then
                SplashScreenManager1.CloseWaitForm()
            End If
            Cursor = Cursors.Default
            ' Restored on every path, including early validation exceptions, so the handler can
            ' run again.
            bEnableEvents = True
        End Try
    End Sub


#End Region
End Class
