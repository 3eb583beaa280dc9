' Opens the carta porte screens from shared entry points, either as non-modal MDI children when a
' parent form is given or as modal dialogs otherwise. The pending list and the series-driven
' CartaPorteForm are opened only after validation calls on CLS_Funciones return True. Both
' pre-invoice paths share one first phase: a modal xCPC110010 dialog collects the operation and
' series. When it returns OK with a positive OperationBook, the configured CFD version and the
' selected series' operation type are checked. The plain path then opens CartaPorteForm with the
' loaded series, while the integrator path resolves the integrator mapped to that series and hands
' capture to CLS_Funciones.ShowIntegratorCapture.
Imports DevExpress.XtraEditors
Imports CartaPorte.Classes
Imports CartaPorteCore.General
Imports MinetraLogic
Imports MinetraCore
Imports MinetraPresentation
Imports LORVAVEX.MINETRA.Satelites.DalvatixLogicIn.Forms

Namespace Classes
    Public Class CLS_PerformOption
        Public Shared Sub PerformPendientesPorEmitir(ByVal Parent As Form, Optional ByVal ViewOperation As String = "", Optional ByVal ViewSeries As String = "", Optional ByVal Pedido As Integer = 0)
            ' Both ValidaCertificado(Now) and ValidaSeries must return True, in that order; if
            ' either fails the method returns silently and no form is created.
            If CLS_Funciones.ValidaCertificado(Now) Then
                If CLS_Funciones.ValidaSeries() Then
                    Dim oForm As New Forms.xCPC500010
                    ' Pedido defaults to 0, which leaves the form's own Pedido untouched; only a
                    ' non-zero value is pushed into the form.
                    If Not Pedido = 0 Then
                        oForm.Pedido = Pedido
                    End If
                    ' With a parent, the form is shown non-modally as an MDI child and the method
                    ' exits at once, so it is not disposed here; Show returns before the user
                    ' closes it.
                    If Not Parent Is Nothing Then
                        oForm.MdiParent = Parent
                        oForm.ViewOperation = ViewOperation
                        oForm.ViewSeries = ViewSeries
                        oForm.Show()
                        Exit Sub
                    End If
                    ' Without a parent the form runs modally, and Dispose is called after
                    ' ShowDialog returns because a modal form is not disposed when it closes.
                    oForm.ViewOperation = ViewOperation
                    oForm.ViewSeries = ViewSeries
                    oForm.ShowDialog()
                    oForm.Dispose()
                End If
            End If
        End Sub

        ''' <summary>
        ''' Despliega el formulario de Nueva Prefactura de Carta Porte
        ''' </summary>
        ''' <param name="ViewOperation">ID de operación asignado al documento </param>
        ''' <param name="ViewSeries">Serie que se utilizará para generación de factura</param>
        Public Shared Function PerformFormNuevaPrefactura(Optional ByVal ViewOperation As String = "", Optional ByVal ViewSeries As String = "", Optional ByVal TipoTransporte As CartaPorteCore.General.CLS_Enumeradores.eTipoTransporte = CartaPorteCore.General.CLS_Enumeradores.eTipoTransporte.None) As DialogResult
            ' Any exception in either dialog or in the lookups is caught below, reported in a
            ' message box and turned into DialogResult.None.
            Try
                Dim allowAdd As Boolean = True
                Dim oForm As Forms.xCPC110010
                Dim operationBook As Double
                Dim serieInfo As LORVAVEX.MINETRA.Satelites.Dalvatix.CLS_SerieInfo = Nothing

                oForm = New Forms.xCPC110010
                ' The Using block disposes the selection dialog on every exit, including the early
                ' Returns inside the With block.
                Using oForm
                With oForm
                    .ViewOperation = ViewOperation
                    .ViewSeries = ViewSeries

                    .ShowDialog()
                    ' Cancelling the selection dialog or closing it any other way skips everything
                    ' and falls through to return DialogResult.None.
                    If .DialogResult = DialogResult.OK Then
                        operationBook = .OperationBook
                        ' With an OperationBook of 0 or less the version and operation checks are
                        ' skipped, so serieInfo stays Nothing and CartaPorteForm receives a
                        ' Nothing SerieInfo.
                        If operationBook > 0 Then
                            Dim generalConfig As LORVAVEX.MINETRA.CoreFoundation.eBOOK.EntityObjects.Dalvatix.CLS_GeneralConfigInfo = Nothing
                            ' generalConfig is declared as Nothing just above, so the
                            ' configuration is loaded from CLS_GeneralConfigBAL on every call.
                            If IsNothing(generalConfig) Then
                                Dim objBal As New LORVAVEX.MINETRA.Satelites.Dalvatix.BusinessLayer.CLS_GeneralConfigBAL
                                generalConfig = objBal.LoadGeneralConfiguracion
                            End If
                            ' Configurations whose CFDVersion is below the v4 enum value stop here
                            ' with an information message and DialogResult.None.
                            If generalConfig.CFDVersion >= Dalvatix.General.DalvatixEnum.eDalvatixCFDVersion.v4 Then
                                Dim v_serieBal As New LORVAVEX.MINETRA.Satelites.Dalvatix.BusinessLayer.CLS_SerieBAL
                                ' The series is taken from the dialog's combo selection rather
                                ' than the ViewSeries argument, so the user's final choice decides
                                ' what is validated.
                                serieInfo = v_serieBal.GetSerie(.SerieComboBox.SelectedValue)

                                Dim TipoCFD As New LORVAVEX.MINETRA.Satelites.Dalvatix.CLS_TipoComprobanteBAL
                                Dim tipoCFDInfo As LORVAVEX.MINETRA.Satelites.Dalvatix.CLS_TipoComprobanteInfo = TipoCFD.GetTipoComprobante(serieInfo.OperationType)
                                ' The Then branch is empty on purpose: Facturas and Traslado
                                ' continue to the capture form, and any other operation type shows
                                ' a message and returns None.
                                If tipoCFDInfo.TipoOperacion = LORVAVEX.MINETRA.Satelites.Dalvatix.TipoOperacion.Facturas OrElse tipoCFDInfo.TipoOperacion = LORVAVEX.MINETRA.Satelites.Dalvatix.TipoOperacion.Traslado Then
                                Else
                                    'MESSAGE - LA OPERACIÓN DE LA SERIE SELECCIONADA NO ESTA SOPORTADA
                                    MessageBox.Show(String.Format("Operación no soportada para el tipo de operación [{0}]", tipoCFDInfo.TipoOperacion.ToString), "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Return DialogResult.None
                                End If
                            Else
                                'LA OPERACIÓN SOLO ESTA VÁLIDA PARA EL CFDI SUPERIOR A 3.3
                                MessageBox.Show("Operación válida solo para la versión 3.3 en adelante de CFDI's. Verifique su configuración.", "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Return DialogResult.None
                            End If
                        End If
                        If allowAdd Then
                            ' The capture form's own dialog result is returned to the caller;
                            ' leaving both Using blocks on that Return disposes this form and the
                            ' selection dialog.
                            Using oForm2 = New Forms.CartaPorteForm
                                oForm2.TipoTransporte = TipoTransporte
                                oForm2.SerieInfo = serieInfo
                                Return oForm2.ShowDialog

                            End Using
                        End If
                    End If
                End With
                End Using

                Return DialogResult.None
            Catch ex As Exception
                Console.WriteLine(String.Format("PerformFormNuevaPrefactura: {0}", ex.Message))
                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return DialogResult.None
            End Try
        End Function

        ''' <summary>
        ''' Same selection and validation phase as PerformFormNuevaPrefactura, but capture is
        ''' delegated to an integrator; DialogResult.None is returned on every path, so callers
        ''' cannot tell success from cancellation by the result.
        ''' </summary>
        Public Shared Function PerformFormNuevaPrefacturaIntegrador(Optional ByVal ViewOperation As String = "", Optional ByVal ViewSeries As String = "", Optional ByVal TipoTransporte As CartaPorteCore.General.CLS_Enumeradores.eTipoTransporte = CartaPorteCore.General.CLS_Enumeradores.eTipoTransporte.None) As DialogResult
            Try
                Dim allowAdd As Boolean = True
                Dim oForm As Forms.xCPC110010
                Dim operationBook As Double
                Dim serieInfo As LORVAVEX.MINETRA.Satelites.Dalvatix.CLS_SerieInfo = Nothing

                oForm = New Forms.xCPC110010
                Using oForm
                With oForm
                    .ViewOperation = ViewOperation
                    .ViewSeries = ViewSeries

                    .ShowDialog()
                    If .DialogResult = DialogResult.OK Then
                        operationBook = .OperationBook
                        If operationBook > 0 Then
                            Dim generalConfig As LORVAVEX.MINETRA.CoreFoundation.eBOOK.EntityObjects.Dalvatix.CLS_GeneralConfigInfo = Nothing
                            If IsNothing(generalConfig) Then
                                Dim objBal As New LORVAVEX.MINETRA.Satelites.Dalvatix.BusinessLayer.CLS_GeneralConfigBAL
                                generalConfig = objBal.LoadGeneralConfiguracion
                            End If
                            If generalConfig.CFDVersion >= Dalvatix.General.DalvatixEnum.eDalvatixCFDVersion.v4 Then
                                Dim v_serieBal As New LORVAVEX.MINETRA.Satelites.Dalvatix.BusinessLayer.CLS_SerieBAL
                                serieInfo = v_serieBal.GetSerie(.SerieComboBox.SelectedValue)

                                Dim TipoCFD As New LORVAVEX.MINETRA.Satelites.Dalvatix.CLS_TipoComprobanteBAL
                                Dim tipoCFDInfo As LORVAVEX.MINETRA.Satelites.Dalvatix.CLS_TipoComprobanteInfo = TipoCFD.GetTipoComprobante(serieInfo.OperationType)
                                If tipoCFDInfo.TipoOperacion = LORVAVEX.MINETRA.Satelites.Dalvatix.TipoOperacion.Facturas OrElse tipoCFDInfo.TipoOperacion = LORVAVEX.MINETRA.Satelites.Dalvatix.TipoOperacion.Traslado Then
                                Else
                                    'MESSAGE - LA OPERACIÓN DE LA SERIE SELECCIONADA NO ESTA SOPORTADA
                                    MessageBox.Show(String.Format("Operación no soportada para el tipo de operación [{0}]", tipoCFDInfo.TipoOperacion.ToString), "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Return DialogResult.None
                                End If
                            Else
                                'LA OPERACIÓN SOLO ESTA VÁLIDA PARA EL CFDI SUPERIOR A 3.3
                                MessageBox.Show("Operación válida solo para la versión 3.3 en adelante de CFDI's. Verifique su configuración.", "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Return DialogResult.None
                            End If
                        End If
                        If allowAdd Then
                            Dim relInfo As CartaPorteCore.EntityObjects.CLS_RelacionSerieIntegrador_Info
                            ' serieInfo is still Nothing when OperationBook was not positive,
                            ' because the validation block that loads it was skipped; it is loaded
                            ' here from the same combo selection.
                            If serieInfo Is Nothing Then
                                serieInfo = (New LORVAVEX.MINETRA.Satelites.Dalvatix.BusinessLayer.CLS_SerieBAL).GetSerie(.SerieComboBox.SelectedValue)
                            End If
                            ' The integrator mapping is looked up by the trimmed series code; when
                            ' no mapping exists the user is told and the method returns None
                            ' without opening any capture.
                            relInfo = (New CartaPorteCore.BusinessLayer.CLS_RelacionSerieIntegrador_BAL).GetEntityObject(serieInfo.Serie.Trim)
                            If relInfo Is Nothing Then
                                MessageBox.Show("No se ha configurado un integrador para la captura.", "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Return DialogResult.None
                            End If
                            ' operationBook is passed as read from the dialog, so it can be 0 or
                            ' negative when the earlier validation was skipped.
                            Classes.CLS_Funciones.ShowIntegratorCapture(relInfo.ClaveIntegrador, operationBook)
                        End If
                    End If
                End With
                End Using

                Return DialogResult.None
            Catch ex As Exception
                Console.WriteLine(String.Format("PerformFormNuevaPrefactura: {0}", ex.Message))
                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return DialogResult.None
            End Try
        End Function


        ''' <summary>
        ''' Only ValidaSeries gates this entry point; no certificate check is made, and no
        ''' ViewOperation is set on the form.
        ''' </summary>
        Public Shared Sub PerformComprobantesEmitidos(ByVal Parent As Form, Optional ByVal ViewSeries As String = "")
            If CLS_Funciones.ValidaSeries Then
                ' The form is created before the parent test, so both the MDI branch and the modal
                ' branch configure the same instance.
                Dim oForm As New CartaPorteForm
                If Not Parent Is Nothing Then
                    oForm.MdiParent = Parent
                    oForm.ViewSeries = ViewSeries
                    oForm.Show()
                    Exit Sub
                End If
                ' The modal path sets ViewSeries, blocks until the form closes, and then disposes
                ' it, mirroring PerformPendientesPorEmitir.
                oForm.ViewSeries = ViewSeries
                oForm.ShowDialog()
                oForm.Dispose()
            End If
        End Sub
    End Class
End Namespace
