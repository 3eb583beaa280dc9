' Turns a menu option key into an action: opening configuration and capture forms, opening named
' catalog subsets, editing mail and print templates, or running a database table check.
' PerformOption normalizes the key kept by the base class and dispatches to exactly one private
' routine; an unknown key throws. Most routines open a modal form inside a Using block or delegate
' to shared helpers, and show errors in a message box instead of rethrowing them. The table check
' runs in two ways: interactively with a progress form, or headless, where progress and errors are
' written as ASCII text to a named pipe and the process then terminates. Several routines read
' positional arguments from the base class's ParameterList and validate them before converting
' them.
Option Explicit On
Option Infer Off


Imports System.IO.Pipes
Imports System.Text
Imports CartaPorte.Forms
Imports CartaPorteCore.BusinessLayer
Imports CartaPorteCore.EntityObjects
Imports CartaPorteCore.General
Imports Microsoft.VisualBasic.ApplicationServices
Imports LORVAVEX.MINETRA.CoreFoundation.eBook.BusinessLayer
Imports LORVAVEX.MINETRA.Satelites.Dalvatix
Imports LORVAVEX.MINETRA.WinForms
Imports LORVAVEX.MINETRA.WinForms.Common
Imports LORVAVEX.MINETRA.WinForms.eBook
Imports LORVAVEX.EVRERA.BusinessLayer


Namespace Classes
    ''' <summary>
    ''' Holds no state of its own beyond the pipe and progress form below; the option key and its
    ''' arguments come from the base class constructor and ParameterList.
    ''' </summary>
    Public Class CLS_MenuOption
        Inherits BaseMenuOptions
        ''' <summary>
        ''' Created and connected only by ChkAuto; SendMessage writes through it, so SendMessage is
        ''' only meaningful after ChkAuto has connected this stream.
        ''' </summary>
        Private namedPipeClientStream As NamedPipeClientStream
        ''' <summary>
        ''' With the single-argument constructor the client looks for a pipe of this name on the
        ''' local machine, so a server process must already have created it.
        ''' </summary>
        Private Const PipeName As String = "ConnectionServer"
        ''' <summary>
        ''' Lives only while ExecuteCHK runs; it is reset to Nothing afterwards so the status
        ''' handler can tell that no form is showing.
        ''' </summary>
        Private frmProgress As xFrmProgress

        Sub New(ByVal MenuOptionKeys As String)
            MyBase.New(MenuOptionKeys)
        End Sub

        Public Overrides Sub PerformOption()

            ' Keys are matched after Trim and ToUpper, so " cpaa " selects the same routine as
            ' "CPAA", and the Case Else message shows the normalized key.
            Select Case MyBase.OptionKeys.Trim.ToUpper
                Case "CHK" : Call ExecuteCHK()
                Case "CHKAUTO" : Call ChkAuto()
                Case "CPAA" : Call Me.PerformFormDatosEmpresa()
                Case "CPAB" : Call Me.PerformFormCertificados()
                Case "CPAC" : Call Me.PerformGeneralConfig()
                Case "CPAD" : Call Me.PerformFormSeriesFolios()
                Case "CPAE" : Call Me.PerformFormControlFolios()
                Case "CPAF" : Call Me.PerformFormNuevaPrefactura()
                Case "CPAG" : Call Me.PerformPendientesPorEmitir()
                Case "CPAH" : Call Me.PerformComprobantesEmitidos()
                Case "CPAI" : Call Me.PerformFormDescargarCatalogos()
                Case "CPAJ" : Call Me.PerformFormAsistente()
                Case "CPAK" : Call Me.PerformSubConjuntoOperadores()
                Case "CPAL" : Call Me.PerformSubConjuntoPropietarios()
                Case "CPAM" : Call Me.PerformSubConjuntoArrendatarios()
                Case "CPAN" : Call Me.PerformSubConjuntoNotificados()
                Case "CPAO" : Call Me.PerformSubConjuntoUbicaciones()
                Case "CPAP" : Call Me.PerformSubConjuntoClientes()
                Case "CPAQ" : Call Me.PerformSubConjuntoSucursales()
                Case "CPAR" : Call Me.PerformSubConjuntoProductos()
                Case "CPAS" : Call Me.PerformSubConjuntoAutotransportesFederal()
                Case "CPAT" : Call Me.PerformFormImportXMLEDICP()
                Case "CPAU" : Call Me.PerformFormCapturas()
                Case "CPAV" : Call Me.PerformConfigInterfase()
                Case "CPAW" : Call Me.PerformSubConjuntoMercancias()
                Case "CPAX" : Call PerformExportarEdiCartaPorte()
                Case "CPAY" : Call PerformSendInvoiceToDalvatix()
                Case "CPAZ" : Call PerformPlantillasCorreo()
                Case "CPBA" : Call PerformReglasPlantillasCorreo()
                Case "CPBB" : Call PerformPlantillasImpresion()
                Case "CPBC" : Call PerformReglasImpresion()
                Case Else : Throw New Exception(String.Format("No existe la opción [{0}]", MyBase.OptionKeys.Trim.ToUpper()))
            End Select
        End Sub

        ''' <summary>
        ''' Headless variant of the table check: the process always ends inside Finally with exit
        ''' code 0, whether the check succeeded or failed, so the pipe server learns the outcome
        ''' only from the "[ERROR]:" text.
        ''' </summary>
        Private Sub ChkAuto()
            Try
                Me.namedPipeClientStream = New NamedPipeClientStream(PipeName)
                Dim CHK_BAL As New CLS_CHK_BAL
                ' Connect without a timeout blocks until the server side of the pipe accepts; the
                ' progress handler is attached only after this, so every progress message has a
                ' connected stream.
                Me.namedPipeClientStream.Connect()
                AddHandler CHK_BAL.ProgressPercent, AddressOf CHK_OnProgressPercent
                CHK_BAL.ExecuteAssemblyBookStructure()
            Catch ex As Exception
                Me.SendMessage(String.Format("[ERROR]:{0}", ex.Message))
            Finally
                Environment.Exit(0)
            End Try
        End Sub

        ''' <summary>
        ''' Each percentage becomes the prefix followed directly by the number, with no separator:
        ''' 45 is sent as "[PROGRESS]45".
        ''' </summary>
        Private Sub CHK_OnProgressPercent(ByVal porcentaje As Integer)
            Me.SendMessage("[PROGRESS]" & porcentaje.ToString())
        End Sub

        ''' <summary>
        ''' ASCII encoding replaces every non-ASCII character with "?", so accented letters in
        ''' exception text reach the server altered; messages carry no terminator or length prefix,
        ''' only the bytes of the text.
        ''' </summary>
        Private Sub SendMessage(ByVal Message As String)
            Dim messageBuffer As Byte() = Encoding.ASCII.GetBytes(Message)
            Me.namedPipeClientStream.Write(messageBuffer, 0, messageBuffer.Length)
        End Sub

        ''' <summary>
        ''' Interactive variant of the table check; answering No does nothing, and the progress
        ''' handler used here is the status event, not the percentage event that feeds the pipe.
        ''' </summary>
        Private Sub ExecuteCHK()
            Try
                If MessageBox.Show("Con este proceso verificará la estructura de las tablas que usa el módulo de <CartaPorte>. El proceso puede tardar un par de minutos. ¿Confirma que desea ejecutar el proceso de verificación de tablas?", "Pregunta", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    Dim chk_bal As New CLS_CHK_BAL
                    AddHandler chk_bal.OnStatusMessageChange, AddressOf CHK_OnStatusMessageChange
                    Try
                        ' The progress form is given the checker's ProgressTable before the run
                        ' starts and is shown modeless, so the synchronous check below continues
                        ' on this same call.
                        Me.frmProgress = New xFrmProgress(chk_bal.ProgressTable)
                        Me.frmProgress.Show()

                        chk_bal.ExecuteAssemblyBookStructure()

                        ' After the check returns the bar is forced to 100 and held for half a
                        ' second, blocking the UI thread, so the user sees it full before the
                        ' confirmation box.
                        Me.frmProgress.ProgressBarControl1.EditValue = 100
                        Threading.Thread.Sleep(500)

                        MessageBox.Show("Proceso de verificación terminado correctamente.", "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Finally
                        ' Runs on success and on failure; after disposal the field is cleared, and
                        ' any exception from the check then reaches the outer Catch and is
                        ' reported there.
                        If Me.frmProgress IsNot Nothing Then
                            Me.frmProgress.Close()
                            Me.frmProgress.Dispose()
                            Me.frmProgress = Nothing
                        End If
                    End Try

                End If
            Catch ex As Exception
                MessageBox.Show(String.Format("ExecuteCHK: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        End Sub

        ''' <summary>
        ''' Because the check runs synchronously inside ExecuteCHK, the form does not repaint by
        ''' itself; this looks up the label by name among the form's direct children only and forces
        ''' an immediate repaint so the latest status text shows.
        ''' </summary>
        Private Sub CHK_OnStatusMessageChange(sender As Object, e As EventArgs)
            Dim lblMessageLabelControl As Control()
            Try
                If Not Me.frmProgress Is Nothing Then
                    lblMessageLabelControl = Me.frmProgress.Controls.Find("MessageLabelControl", False)
                    If lblMessageLabelControl IsNot Nothing AndAlso lblMessageLabelControl.Length > 0 Then
                        lblMessageLabelControl(0).Refresh()
                    End If
                End If
            Catch
                'No importa el error.
            End Try
        End Sub

        ''' <summary>
        ''' Opens the import form modally; it is disposed when the dialog closes.
        ''' </summary>
        Private Sub PerformFormImportXMLEDICP()
            Try
                Using FRM As New CartaPorteImportForm
                    FRM.ShowDialog()
                End Using
            Catch ex As Exception
                MessageBox.Show(String.Format("PerformFormImportXMLEDICP: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        End Sub

        ''' <summary>
        ''' Opens the company data book for the single company record; the optional startup
        ''' arguments only supply a documentation URL, and callers in this file pass none.
        ''' </summary>
        Private Sub PerformFormDatosEmpresa(Optional e As StartupEventArgs = Nothing)
            Dim Book_Id As Integer
            Dim intCompaniaId As Integer
            Dim theCompaniaInfo As LORVAVEX.MINETRA.CoreFoundation.eBook.EntityObjects.DefaultBooks.CLS_CompaniaInfo
            Try
                ' GetCompaniaInfo may return Nothing; the check below then leaves intCompaniaId at
                ' 0 and the form opens without a document number.
                theCompaniaInfo = New LORVAVEX.MINETRA.CoreFoundation.eBook.BusinessLayer.DefaultBooks.CLS_CompaniaBAL().GetCompaniaInfo()
                ' The book is located by its name; a result of 0 or less means it was not found
                ' and only an error message is shown.
                Book_Id = New CLS_Book().GetId("eFact_CompanyInfo")
                'Obtener el Id de la compañia.
                If theCompaniaInfo IsNot Nothing AndAlso theCompaniaInfo.Id > 0 Then
                    intCompaniaId = theCompaniaInfo.Id
                End If

                If Book_Id > 0 Then

                    Using FRM As New xEBC110014
                        With FRM
                            .BookId = Book_Id
                            If (intCompaniaId > 0) Then
                                .DocumentNumber = intCompaniaId
                            End If
                            If e IsNot Nothing Then
                                ' Reads the URLDOC argument from the command line; if it is
                                ' missing or empty the form keeps its own documentation URL.
                                Dim StrURLDOC As String = CLS_ExecutableArguments.ArgumentRequest(e.CommandLine, "URLDOC")
                                If Not String.IsNullOrEmpty(StrURLDOC) Then
                                    .UrlDocumentation = StrURLDOC
                                End If
                            End If
                            .WindowState = FormWindowState.Normal
                            ' Restricts the form to one document, matching the single company
                            ' record loaded above.
                            .OnlyOneDocument = True
                            .ShowDialog()
                        End With
                    End Using

                Else
                    MessageBox.Show("No se encuentra el book de datos de la empresa.", "Importante", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            Catch ex As Exception
                MessageBox.Show("PerformFormDatosEmpresa: " & ex.Message)
            End Try
        End Sub

        ''' <summary>
        ''' Opens the certificates form modally and disposes it on close.
        ''' </summary>
        Private Sub PerformFormCertificados()
            Try

                Using FRM As New eFacturasWinForms.xFEC230011

                    FRM.ShowDialog()
                End Using
            Catch ex As Exception
                MessageBox.Show(String.Format("ExecuteCHK: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        End Sub

        ''' <summary>
        ''' Series can only be configured after three checks pass in order: a company exists, the
        ''' general configuration exists, and its CFD version is at least 3.3.
        ''' </summary>
        Private Sub PerformFormSeriesFolios()
            Try
                Dim infoCompania As LORVAVEX.MINETRA.CoreFoundation.eBook.EntityObjects.DefaultBooks.CLS_CompaniaInfo = New LORVAVEX.MINETRA.CoreFoundation.eBook.BusinessLayer.DefaultBooks.CLS_CompaniaBAL().GetCompaniaInfo()
                If infoCompania Is Nothing Then
                    If MessageBox.Show($"Configure los datos de la compañia antes de continuar.{vbLf}¿Abrir configuración de la compañia?", "Información", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
                        ' The company form opens only if the user agrees, and the routine exits
                        ' either way, so the user must choose this option again after filling in
                        ' the company data.
                        PerformFormDatosEmpresa()
                    End If
                    Exit Sub
                End If
                'Si hay compañía, la configuración general debe haberse llenado previamente.
                Dim theGeneralConfigInfo As CLS_GeneralConfig_Info = New CLS_GeneralConfig_BAL().GetGeneralConfig()
                If theGeneralConfigInfo Is Nothing Then
                    MessageBox.Show("No se a llenado la configuración general.", "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
                ' Equivalent to CFDVersion < Version33; any lower version stops here with a
                ' message.
                If Not theGeneralConfigInfo.CFDVersion >= CLS_GeneralConfig_Info.eCfdVersion.Version33 Then
                    MessageBox.Show("Solo es posible crear las series para la versión 3.3 en adelante de los Cfdi's. Verifique la configuración general.", "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
                Using FRM As New eFacturasWinForms.xFEC240012
                    FRM.ShowDialog()
                End Using
            Catch ex As Exception
                MessageBox.Show(String.Format("ExecuteCHK: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        End Sub

        ''' <summary>
        ''' Opens the folio control form modally.
        ''' </summary>
        Private Sub PerformFormControlFolios()
            Try

                Using FRM As New eFacturasWinForms.xFEC260010

                    FRM.ShowDialog()
                End Using
            Catch ex As Exception
                MessageBox.Show(String.Format("ExecuteCHK: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        End Sub


        ''' <summary>
        ''' Opens the general configuration form that PerformFormSeriesFolios requires to have been
        ''' filled in.
        ''' </summary>
        Private Sub PerformGeneralConfig()
            Try
                Using FRM As New xCPC120011
                    FRM.ShowDialog()
                End Using
            Catch ex As Exception
                MessageBox.Show(String.Format("PerformGeneralConfig: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        End Sub

        ''' <summary>
        ''' The transport type comes from the first parameter; further parameters are ignored.
        ''' </summary>
        Private Sub PerformFormNuevaPrefactura()
            Try
                Dim eTiptrans As CLS_Enumeradores.eTipoTransporte = CLS_Enumeradores.eTipoTransporte.None
                If MyBase.ParameterList Is Nothing OrElse MyBase.ParameterList.Count <= 0 Then
                    MessageBox.Show(String.Format("No se recibió el tipo de transporte:{0}01-Autotransporte{0}02-Transp. Marítimo{0}03-Transp. Aéreo{0}04-Transp. Ferroviario", Environment.NewLine), "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
                ' Each type accepts four spellings: the number with or without a leading zero and
                ' a two- or three-letter code; for example "02" and "MAR" both select maritime
                ' transport, while "5" shows the error and exits.
                Select Case MyBase.ParameterList(0)
                    Case "1", "01", "AT", "AUT" : eTiptrans = CLS_Enumeradores.eTipoTransporte.Autotransporte
                    Case "2", "02", "TM", "MAR" : eTiptrans = CLS_Enumeradores.eTipoTransporte.TransporteMaritimo
                    Case "3", "03", "TA", "AER" : eTiptrans = CLS_Enumeradores.eTipoTransporte.TransporteAereo
                    Case "4", "04", "TF", "FER" : eTiptrans = CLS_Enumeradores.eTipoTransporte.TransporteFerroviario
                    Case Else
                        MessageBox.Show(String.Format("Tipo de transporte incorrecto, se esperaba:{0}01-Autotransporte{0}02-Transp. Marítimo{0}03-Transp. Aéreo{0}04-Transp. Ferroviario", Environment.NewLine), "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Sub
                End Select

                ' The same "5,1" literal is passed to PerformPendientesPorEmitir below; keep the
                ' two in step if it changes.
                CLS_PerformOption.PerformFormNuevaPrefacturaIntegrador("5,1", "", eTiptrans)
            Catch ex As Exception
                MessageBox.Show(String.Format("PerformFormNuevaPrefactura: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        End Sub

        Private Sub PerformPendientesPorEmitir()
            Try
                ' Passes Nothing, the "5,1" literal, an empty string and 0, without reading
                ' ParameterList.
                CLS_PerformOption.PerformPendientesPorEmitir(Nothing, "5,1", "", 0)
            Catch ex As Exception
                MessageBox.Show(String.Format("PerformPendientesPorEmitir: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        End Sub

        ''' <summary>
        ''' Opens the catalog download form modally.
        ''' </summary>
        Private Sub PerformFormDescargarCatalogos()
            Try
                Using FRM As New xCPC400010
                    FRM.ShowDialog()
                End Using
            Catch ex As Exception
                MessageBox.Show(String.Format("PerformFormDescargarCatalogos: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        End Sub

        ''' <summary>
        ''' Passes Nothing and an empty string; no parameters are read from the menu arguments.
        ''' </summary>
        Private Sub PerformComprobantesEmitidos()
            Try
                CLS_PerformOption.PerformComprobantesEmitidos(Nothing, "")
            Catch ex As Exception
                MessageBox.Show(String.Format("PerformComprobantesEmitidos: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        End Sub

        ''' <summary>
        ''' Opens the wizard form modally and disposes it on close.
        ''' </summary>
        Private Sub PerformFormAsistente()
            Try

                Using FRM As New CartaPorteWizardForm
                    FRM.ShowDialog()
                End Using
            Catch ex As Exception
                MessageBox.Show(String.Format("PerformFormAsistente: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        End Sub

        Private Sub PerformSubConjuntoOperadores()
            Try
                ' Each subset routine differs only in the literal name passed to OpenSubset; the
                ' name must match one the helper accepts, or the error surfaces in the message
                ' box.
                CLS_Funciones.OpenSubset("Subset_Operadores")
            Catch ex As Exception
                MessageBox.Show(String.Format("PerformSubConjuntoOperadores: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        End Sub

        Private Sub PerformSubConjuntoPropietarios()
            Try

                ' Same pattern as above, for the owners subset.
                CLS_Funciones.OpenSubset("Subset_Propietarios")
            Catch ex As Exception
                MessageBox.Show(String.Format("PerformSubConjuntoPropietarios: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        End Sub

        Private Sub PerformSubConjuntoArrendatarios()
            Try
                ' Same pattern, for the lessees subset.
                CLS_Funciones.OpenSubset("Subset_Arrendatarios")
            Catch ex As Exception
                MessageBox.Show(String.Format("PerformSubConjuntoArrendatarios: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        End Sub

        Private Sub PerformSubConjuntoNotificados()
            Try
                ' Same pattern, for the notified parties subset.
                CLS_Funciones.OpenSubset("Subset_Notificados")
            Catch ex As Exception
                MessageBox.Show(String.Format("PerformSubConjuntoNotificados: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        End Sub

        Private Sub PerformSubConjuntoUbicaciones()
            Try
                ' Same pattern, for the locations subset.
                CLS_Funciones.OpenSubset("Subset_Ubicaciones")
            Catch ex As Exception
                MessageBox.Show(String.Format("PerformSubConjuntoUbicaciones: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        End Sub

        Private Sub PerformSubConjuntoClientes()
            Try
                ' Unlike the other subset names this one has no "Subset_" prefix; it is passed
                ' exactly as written.
                CLS_Funciones.OpenSubset("eSubconjuntoClientes")
            Catch ex As Exception
                MessageBox.Show(String.Format("PerformSubConjuntoClientes: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        End Sub

        Private Sub PerformSubConjuntoSucursales()
            Try
                ' Same pattern, for the branches subset.
                CLS_Funciones.OpenSubset("Subset_Sucursales")
            Catch ex As Exception
                MessageBox.Show(String.Format("PerformSubConjuntoSucursales: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        End Sub

        Private Sub PerformSubConjuntoProductos()
            Try
                ' Same pattern, for the products subset.
                CLS_Funciones.OpenSubset("Subset_Productos")
            Catch ex As Exception
                MessageBox.Show(String.Format("PerformSubConjuntoProductos: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        End Sub

        Private Sub PerformSubConjuntoMercancias()
            Try
                ' Same pattern, for the goods subset.
                CLS_Funciones.OpenSubset("Subset_Mercancias")
            Catch ex As Exception
                MessageBox.Show(String.Format("PerformSubConjuntoMercancias: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        End Sub

        Private Sub PerformSubConjuntoAutotransportesFederal()
            Try
                ' Same pattern, for the federal road transport subset.
                CLS_Funciones.OpenSubset("Subset_AutotransportesFederal")
            Catch ex As Exception
                MessageBox.Show(String.Format("PerformSubConjuntoAutotransportesFederal: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        End Sub

        ''' <summary>
        ''' Opens the capture form modally.
        ''' </summary>
        Private Sub PerformFormCapturas()
            Try
                Using FRM As New xCPC420010
                    FRM.ShowDialog()
                End Using
            Catch ex As Exception
                MessageBox.Show(String.Format("PerformFormCapturas: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        End Sub

        ''' <summary>
        ''' Opens the interface configuration form; its error text reuses the PerformFormCapturas
        ''' prefix.
        ''' </summary>
        Private Sub PerformConfigInterfase()
            Try
                Using FRM As New eFacturasWinForms.xFEC640110
                    FRM.ShowDialog()
                End Using
            Catch ex As Exception
                MessageBox.Show(String.Format("PerformFormCapturas: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        End Sub

        ''' <summary>
        ''' Needs the complement Id as the first parameter; a missing or non-numeric value shows a
        ''' warning and returns without exporting.
        ''' </summary>
        Private Sub PerformExportarEdiCartaPorte()
            Try
                If MyBase.ParameterList Is Nothing OrElse MyBase.ParameterList.Count <= 0 Then
                    MessageBox.Show("No se recibió el Id del complemento Carta Porte.",
                                    "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                ElseIf Not IsNumeric(MyBase.ParameterList(0)) Then
                    MessageBox.Show(String.Format("Id del complemento Carta Porte no es válido: {0}", MyBase.ParameterList(0)),
                                    "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
                ' IsNumeric accepts decimals and large values, so CInt rounds to the nearest even
                ' integer ("12.5" becomes 12, "13.5" becomes 14) and a value beyond Integer range
                ' throws, landing in the Catch below.
                Call New CLS_EDICartaPorte_BAL().CreateEDIXMLFile(CInt(MyBase.ParameterList(0)))
            Catch ex As Exception
                MessageBox.Show(String.Format("PerformExportarEdiCartaPorte: {0}", ex.Message),
                                "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        End Sub

        ''' <summary>
        ''' Needs two numeric parameters, book Id then voucher Id; validation errors are thrown and
        ''' caught by the inner Try so they show only their own text and return, while later
        ''' failures get the routine-name prefix from the outer Catch.
        ''' </summary>
        Public Sub PerformSendInvoiceToDalvatix()

            Try
                Dim intComprobanteBookId As Integer
                Dim intComprobanteId As Integer
                Dim intRet As Integer
                Try
                    If MyBase.ParameterList Is Nothing OrElse MyBase.ParameterList.Count < 2 Then
                        Throw New Exception($"No se recibieron todos los parámetros: ComprobanteBookId, ComprobanteId")
                    ElseIf Not IsNumeric(MyBase.ParameterList(0)) Then
                        Throw New Exception($"El primer parámetro [ComprobanteBookId] no es válido.")
                    ElseIf Not IsNumeric(MyBase.ParameterList(1)) Then
                        Throw New Exception($"El segundo parámetro [ComprobanteId] no es válido.")
                    End If
                Catch ex As Exception
                    MessageBox.Show(ex.Message,
                                    "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End Try
                intComprobanteBookId = CInt(MyBase.ParameterList(0))
                intComprobanteId = CInt(MyBase.ParameterList(1))
                ' A positive result counts as success and is shown as the imported Id; for
                ' example, parameters "12" and "345" call the import with 12 and 345, and a return
                ' of 9 shows "ID: 9", while 0 or a negative value shows the failure message.
                intRet = New CLS_InterfaseDalvatix_BAL().ImportInvoiceToDalvatix(intComprobanteBookId, intComprobanteId)
                If intRet > 0 Then
                    MessageBox.Show($"Comprobante importado correctamente (ID: {intRet}).",
                                    "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)

                Else
                    MessageBox.Show($"El comprobante no ha sido importado. Verifique la configuración.",
                                    "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                End If
            Catch ex As Exception
                MessageBox.Show(String.Format("PerformSendInvoiceToDalvatix: {0}", ex.Message),
                                "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try

        End Sub

        ''' <summary>
        ''' This and the three routines after it have no Try, so any exception from the helpers
        ''' propagates out of PerformOption to its caller.
        ''' </summary>
        Private Sub PerformPlantillasCorreo()
            CLS_Funciones.PerformMenuCorreoTemplateClick(Nothing, Nothing)
        End Sub

        Private Sub PerformReglasPlantillasCorreo()
            ' Passes Nothing as the single argument; the helper receives no caller context.
            CLS_Funciones.PerformReglasPlantillasCorreo(Nothing)
        End Sub

        Private Sub PerformPlantillasImpresion()
            ' Opens the print format templates through the shared helper with no argument.
            CLS_Funciones.PerformMenuFormatoImpresionClick(Nothing)
        End Sub

        Private Sub PerformReglasImpresion()
            ' Opens the print rules through the shared helper with no argument.
            CLS_Funciones.PerformReglasDeImpresionClick(Nothing)
        End Sub


    End Class
End Namespace
