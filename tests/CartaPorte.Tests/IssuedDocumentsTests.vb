Imports System.IO
Imports System.Reflection
Imports CartaPorte.Classes
Imports DevExpress.XtraLayout
Imports Xunit

''' <summary>The issued documents list (CPAH): every action works on the ticked rows.</summary>
Public Class IssuedDocumentsTests

    ''' <summary>
    ''' Receiver address typed into every capture, so each issued document starts with it in the
    ''' list's email column.
    ''' </summary>
    Private Const Email As String = "cliente@ejemplo.example"

    ''' <summary>
    ''' Issues n documents of series A as a user does in "Pendientes por Emitir": "Nuevo" (transport 01, series A,
    ''' the capture form with the receiver and one concept, saved as a draft), then "Emitir" for each.
    ''' </summary>
    Private Shared Sub Issue(n As Integer)
        ' Product FLETE, which the concept dialog below types into ClaveProductoButtonEdit. Its
        ' unit value 2000 at quantity 1 gives the 2000 total the month test reads.
        AddSubsetRow("CPAR", "Clave=FLETE", "Descripcion=Flete", "ClaveProdServ=78101800", "ClaveUnidad=E48", "Medida=Servicio", "ValorUnitario=2000")
        ' Yes answers every confirmation that Emitir asks. The returned texts are the messages
        ' shown, and they are counted at the end.
        Dim texts = Answering(Sub() Call New CLS_MenuOption("CPAG").PerformOption(), DialogResult.Yes,
            Sub(window)
                If TypeOf window Is CartaPorte.Forms.xCPC500010 Then
                    ' All n Nuevo clicks come before any Emitir. Each Nuevo opens the transport
                    ' picker, the capture and the concept dialog, which the branches below handle,
                    ' and leaves a draft in the list. The n Emitir clicks then issue the drafts.
                    For Each caption In Enumerable.Repeat("Nuevo", n).Concat(Enumerable.Repeat("Emitir", n))
                        Click(window, caption)
                    Next
                    window.Close()
                ElseIf TypeOf window Is CartaPorte.Forms.CartaPorteForm Then
                    ' The editors are DevExpress controls, so they are found as plain Control and
                    ' filled through Text.
                    Try
                        Activate(window)
                        Find(Of Control)(window, "RFCReceptorButtonEdit").Text = "CACX7605101P8"
                        Find(Of Control)(window, "RazonSocialTextEdit").Text = "CLIENTE DE PRUEBA"
                        Find(Of Control)(window, "CorreoTextEdit").Text = Email
                        ' The "Conceptos" tab, then its "Agregar".
                        Dim tabs = window.Controls.Find("LayoutControl1", True).OfType(Of LayoutControl)().SelectMany(Function(l) l.Root.Items.OfType(Of TabbedControlGroup)()).
                            Single(Function(t) t.TabPages.Cast(Of BaseLayoutItem)().Any(Function(g) g.Text = "Conceptos"))
                        ' Selecting the Conceptos page puts its Agregar button in reach of Click.
                        ' Single fails if the layout holds no such tab or more than one.
                        tabs.SelectedTabPage = tabs.TabPages.OfType(Of LayoutControlGroup)().Single(Function(g) g.Text = "Conceptos")
                        Click(window, "Agregar")
                        Click(window, "Guardar borrador")
                        ' Guardar borrador must close the capture with OK; any other result fails
                        ' here and goes to the Catch.
                        Assert.Equal(DialogResult.OK, window.DialogResult)
                    Catch
                        ' The capture refuses Close() on Mono: a failure leaves it as its close box does.
                        window.DialogResult = DialogResult.Cancel
                        Throw
                    End Try
                ElseIf TypeOf window Is CartaPorte.Forms.ConceptoEditForm Then
                    Activate(window)
                    ' Quantity and value are typed as text into the spin editors, like the key
                    ' fields.
                    For Each field In {({"ClaveProductoButtonEdit", "FLETE"}), ({"ClaveProdServButtonEdit", "78101800"}), ({"ClaveUnidadButtonEdit", "E48"}), ({"CantidadSpinEdit", "1"}), ({"ValorUnitarioSpinEdit", "2000"})}
                        Find(Of Control)(window, field(0)).Text = field(1)
                    Next
                    Click(window, "Aceptar")
                Else
                    ' The transport type (01 by default) and the series picker.
                    Dim series = window.Controls.Find("SerieComboBox", True).OfType(Of ComboBox)().SingleOrDefault()
                    ' Only the series picker holds SerieComboBox. The transport-type window just
                    ' takes Aceptar, keeping its default.
                    If series IsNot Nothing Then series.SelectedIndex = series.FindStringExact("A")
                    Click(window, "Aceptar")
                End If
            End Sub)
        ' In Like, # matches one digit and * the rest, so each issue message counts once whatever
        ' its folio and UUID. Exactly n must have come.
        Assert.Equal(n, texts.Where(Function(t) t Like "Se emitió el comprobante A-#*").Count())
    End Sub

    ''' <summary>Opens the list (CPAH), searches the current month and hands the list, then every other window it opens (but wait forms), to onWindow.</summary>
    Private Shared Function List(onWindow As Action(Of Form)) As List(Of String)
        ' Yes answers every confirmation that the list's actions raise.
        Return Answering(Sub() Call New CLS_MenuOption("CPAH").PerformOption(), DialogResult.Yes,
            Sub(window)
                ' Wait forms are skipped, so onWindow only sees the list and the dialogs it opens.
                If TypeOf window Is DevExpress.XtraWaitForm.WaitForm Then Return
                ' The list is searched before onWindow, so its grid already holds the current
                ' month's documents, and it is closed once onWindow is done.
                If TypeOf window Is CartaPorte.CartaPorteForm Then Search(window)
                onWindow(window)
                If TypeOf window Is CartaPorte.CartaPorteForm Then window.Close()
            End Sub)
    End Function

    Private Shared Sub Search(list As Form)
        ' DoEvents runs the queued messages after the click, so the grid has been refilled before
        ' the caller reads it.
        Find(Of Button)(list, "SearchSimpleButton").PerformClick()
        Application.DoEvents()
    End Sub

    Private Shared Function Grid(list As Form) As DataGridView
        ' The rows the tests read and tick are those of the DataGridView inside the control named
        ' InvoicesGridControl.
        Return Only(Of DataGridView)(Find(Of Control)(list, "InvoicesGridControl"))
    End Function

    Private Shared Function Row(list As Form, folio As Integer) As DataGridViewRow
        ' Each folio must appear exactly once. The folio cell is compared as an Integer.
        Return Grid(list).Rows.Cast(Of DataGridViewRow)().Single(Function(r) CInt(r.Cells("GridColumnFolio").Value) = folio)
    End Function

    ''' <summary>Ticks the rows of the folios as a click on their check box does.</summary>
    Private Shared Sub Mark(list As Form, ParamArray folios As Integer())
        For Each folio In folios
            ' Rows are ticked in the order given, e.g. Mark(list, 2, 1) ticks folio 2 first.
            TickRow(Grid(list), Row(list, folio).Index)
        Next
    End Sub

    ''' <summary>The back colour the grid gives the folio's row when it formats its cells.</summary>
    Private Shared Function Colour(list As Form, folio As Integer) As Color
        Dim painted As Color
        ' The handler keeps the back colour the grid sets on the cell being formatted.
        Dim look As DataGridViewCellFormattingEventHandler = Sub(s, e) painted = e.CellStyle.BackColor
        AddHandler Grid(list).CellFormatting, look
        ' Reading FormattedValue makes the grid raise CellFormatting for this one cell, which
        ' fills painted with that row's colour.
        Dim shown = Row(list, folio).Cells("GridColumnSerie").FormattedValue
        RemoveHandler Grid(list).CellFormatting, look
        Return painted
    End Function

    ''' <summary>Answers the cancellation-reason dialog: reason "0n" (with the replacing document's folio for 01), Aceptar.</summary>
    Private Shared Sub Reason(dialog As Form, code As Integer, Optional folioFiscal As String = "")
        ' The reasons are listed in order, so code 2 picks index 1 (reason 02) and code 1 picks
        ' index 0.
        Find(Of DevExpress.XtraEditors.ComboBoxEdit)(dialog, "MotivoCancelacionComboBoxEdit").SelectedIndex = code - 1
        ' Reason 02 leaves this empty; reason 01 takes the replacing document's folio fiscal.
        Find(Of DevExpress.XtraEditors.TextEdit)(dialog, "UUIDTextEdit").Text = folioFiscal
        Click(dialog, "Aceptar")
    End Sub

    ''' <summary>Moves the local time zone, and with it the clock the program reads.</summary>
    Private Shared Sub Zone(id As String)
        ' TimeZoneInfo.ClearCachedData drops the cached local zone, so Now follows the new TZ.
        ' Setting Nothing removes the variable.
        Environment.SetEnvironmentVariable("TZ", id)
        TimeZoneInfo.ClearCachedData()
    End Sub

    <Fact>
    Public Sub AMonthListsTheDocumentsIssuedInIt()
        ' Disposing the FreshDatabase at End Using restores the previous connection strings and
        ' deletes the file.
        Using New FreshDatabase()
            Prepare()
            Issue(1)
            Dim texts = List(
                Sub(window)
                    ' The title holds the month name as MonthName gives it, after two spaces.
                    Assert.Equal(String.Format("Facturas Generadas  [{0}]", MonthName(Now.Month)), window.Text)
                    Dim r = Row(window, 1)
                    ' Serie, receiver RFC and total of folio 1, compared as strings.
                    Assert.Equal({"A", "CACX7605101P8", "2000"}, {"GridColumnSerie", "GridColumnRfc", "GridColumnTotal"}.Select(Function(c) Convert.ToString(r.Cells(c).Value)))
                    ' Another month shows none of them.
                    Find(Of Control)(window, "MonthComboBoxEdit").Text = MonthName(If(Now.Month = 1, 12, Now.Month - 1))
                    ' The previous month: January wraps to December rather than month 0.
                    Search(window)
                    Assert.Equal(0, Grid(window).Rows.Count)
                    ' 2008 is below the accepted range 2009–2050, so this search answers with the
                    ' message checked after the list closes.
                    Find(Of DevExpress.XtraEditors.SpinEdit)(window, "YearSpinEdit").Value = 2008
                    Search(window)
                End Sub)
            ' It is the only message: the earlier searches showed none.
            Assert.Equal({"Especifique un año valido dentro del rango [2009-2050]"}, texts)
        End Using
    End Sub

    <Fact>
    Public Sub VisualizarShowsTheReportOfExactlyOneTickedDocument()
        Using New FreshDatabase()
            Prepare()
            Issue(2)
            Dim report As String = Nothing, issued As Date
            Dim texts = List(
                Sub(window)
                    If TypeOf window Is CartaPorte.CartaPorteForm Then
                        ' With two rows ticked, Visualizar refuses with the message checked at the
                        ' end.
                        Mark(window, 1, 2)
                        Click(window, "Visualizar")
                        Mark(window, 2)
                        ' The issue date is read from the grid so that it can be matched against
                        ' the report's Fecha line.
                        issued = CDate(Row(window, 2).Cells("GridColumnFecha").Value)
                        Click(window, "Visualizar")
                    Else
                        ' Any window other than the list is the report viewer, whose single text
                        ' box holds the report.
                        report = Only(Of TextBox)(window).Text
                    End If
                End Sub)
            ' Only the refusal comes; the second Visualizar opens the report and shows no message.
            Assert.Equal({String.Format("Se ha seleccionado más de una Factura para visualizar,{0}Debe seleccionar únicamente una factura a visualizar.{0}No se realizará ninguna acción.", vbNewLine)}, texts)
            Assert.Contains("Serie: A   Folio: 2", report)
            ' The date the document was issued with.
            Assert.Contains(String.Format("Fecha: {0:dd/MM/yyyy HH:mm}", issued), report)
        End Using
    End Sub

    <Fact>
    Public Sub EachActionRefusesWhenNothingIsTicked()
        Using New FreshDatabase()
            Prepare()
            Dim actions = {"Visualizar", "Reenviar", "Copiar Prefactura", "Cancelar", "Exportar PDF", "Validar en SAT"}
            ' Every action is clicked with no row ticked, and each must refuse on its own, in the
            ' same order.
            Dim texts = List(Sub(window) Array.ForEach(actions, Sub(caption) Click(window, caption)))
            ' The messages use short names: Copiar Prefactura becomes Copiar, Exportar PDF
            ' Exportar, and Validar en SAT Validar.
            Assert.Equal({"Visualizar", "Reenviar", "Copiar", "Cancelar", "Exportar", "Validar"}.Select(Function(a) String.Format("No se ha seleccionado ninguna Factura para {0}.", a)), texts)
        End Using
    End Sub

    <Fact>
    Public Sub ReenviarMailsTheXmlToTheAddressInTheGrid()
        Using New FreshDatabase()
            Prepare()
            Issue(2)
            ' The pickup folder: App.config names no MailPickupFolder, so "Mail" beside the program.
            Dim pickup = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Mail")
            ' Created so that GetFiles works before the first mail. Files already there are set
            ' aside by comparing with before.
            Directory.CreateDirectory(pickup)
            Dim before = Directory.GetFiles(pickup)
            Dim uuid As String = Nothing, sent As String = Nothing
            Dim texts = List(
                Sub(window)
                    ' The address as the user corrects it in the grid.
                    Row(window, 1).Cells("GridColumnEmail").Value = "otro@ejemplo.example"
                    ' The UUID, checked later inside the attached XML.
                    uuid = CStr(Row(window, 1).Cells("UUIDGridColumn").Value)
                    Mark(window, 1)
                    Click(window, "Reenviar")
                    ' Exactly one new file: the first send writes one message.
                    sent = Directory.GetFiles(pickup).Except(before).Single()
                    ' A document without an address is not sent, even when the one after it is.
                    Row(window, 2).Cells("GridColumnEmail").Value = ""
                    ' Folio 2 is ticked first, then folio 1.
                    Mark(window, 2, 1)
                    Click(window, "Reenviar")
                End Sub)
            ' Each confirmation carries the number of ticked rows and is followed by its outcome.
            ' The second batch reports errors.
            Assert.Equal({"¿Desea enviar la(s) [1] factura(s) seleccionada(s)?", "Proceso de envío terminado correctamente.",
                          "¿Desea enviar la(s) [2] factura(s) seleccionada(s)?", "Proceso de envío con errores."}, texts)
            ' The message as written, its quoted-printable attachment decoded.
            Dim mail = Text.RegularExpressions.Regex.Replace(File.ReadAllText(sent), "=\r?\n", "").Replace("=3D", "=")
            ' The To header is the address edited in the grid, not the one typed at capture.
            Assert.Contains("To: otro@ejemplo.example", mail)
            ' The attachment is named by serie and folio.
            Assert.Contains("attachment; filename=A1.xml", mail)
            Assert.Contains(String.Format("UUID=""{0}""", uuid), mail)
        End Using
    End Sub

    <Fact>
    Public Sub ExportPdfAndXmlWriteTheTickedDocumentsIntoTheChosenFolder()
        Using New FreshDatabase()
            Prepare()
            Issue(1)
            ' A folder the dialog's tree reaches: one in the user's personal folder.
            Dim folder = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "cp-test-" & Guid.NewGuid().ToString("N"))
            Directory.CreateDirectory(folder)
            Dim uuid As String = Nothing
            Try
                Dim texts = List(
                    Sub(window)
                        If TypeOf window Is CartaPorte.CartaPorteForm Then
                            uuid = CStr(Row(window, 1).Cells("UUIDGridColumn").Value)
                            For Each caption In {"Exportar PDF", "Exportar XML"}
                                Mark(window, 1)
                                Click(window, caption)
                            Next
                        Else
                            ' The folder dialog: the folder picked in its tree, then OK.
                            Dim tree = Only(Of TreeView)(window)
                            ' SelectedPath is set through reflection, public or not, to pick the
                            ' folder without expanding the tree's nodes.
                            tree.GetType().GetProperty("SelectedPath", BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(tree, folder)
                            Click(window, "OK")
                        End If
                    End Sub)
                ' A single message for the two exports, naming the chosen folder.
                Assert.Equal({String.Format("Se exportaron 1 archivo(s) a {0}.", folder)}, texts)
                ' Read as Latin-1 so each PDF byte maps to one char and the text strings can be
                ' searched. In PDF syntax, a parenthesis inside a string is escaped with a
                ' backslash.
                Dim pdf = File.ReadAllText(Path.Combine(folder, "A1.pdf"), Text.Encoding.GetEncoding("ISO-8859-1"))
                Assert.Contains("(Serie y folio: A-1)", pdf)
                Assert.Contains(String.Format("(Folio fiscal \(UUID\): {0})", uuid), pdf)
                Assert.Contains(String.Format("UUID=""{0}""", uuid), File.ReadAllText(Path.Combine(folder, "A1.xml")))
            Finally
                ' The folder is removed even when an assertion fails.
                Directory.Delete(folder, True)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub CopiarPrefacturaPutsACopyWithItsComplementAmongThePending()
        Using New FreshDatabase()
            Prepare()
            Issue(1)
            Dim texts = List(
                Sub(window)
                    Mark(window, 1)
                    Click(window, "Copiar Prefactura")
                End Sub)
            ' The confirmation, then the success message.
            Assert.Equal({"¿Copiar la prefactura del comprobante seleccionado?", "Prefacturas copiadas y generadas correctamente. Puede verificarlas en la opción Facturas pendientes por emitir."}, texts)
            ' "Editar" opens the copy in the capture of its complement's transport (a pre-invoice without one is refused).
            Dim capture As String = Nothing, rfc As String = Nothing
            texts = Answering(Sub() Call New CLS_MenuOption("CPAG").PerformOption(), DialogResult.Yes,
                Sub(window)
                    If TypeOf window Is CartaPorte.Forms.xCPC500010 Then
                        ' The copy is the only pending pre-invoice, since Issue emitted the draft,
                        ' and it carries the issued document's receiver.
                        Assert.Equal("CACX7605101P8", Only(Of DataGridView)(window).Rows.Cast(Of DataGridViewRow)().Single().Cells("RFCGridColumn").Value)
                        Click(window, "Editar")
                        window.Close()
                    Else
                        ' Left as its close box leaves a dialog (it refuses Close() on Mono), once read.
                        window.DialogResult = DialogResult.Cancel
                        Activate(window)
                        capture = window.Text
                        rfc = Find(Of Control)(window, "RFCReceptorButtonEdit").Text
                    End If
                End Sub)
            ' Editar shows no message: the copy opens in a capture.
            Assert.Empty(texts)
            Assert.Equal("CAPTURA DE PRE-FACTURA (AUTO-TRANSPORTE FEDERAL)", capture)
            Assert.Equal("CACX7605101P8", rfc)
        End Using
    End Sub

    <Fact>
    Public Sub CancelarCancelsWithinADayAndLaterWaitsForTheReceiverWithTheRowsColoured()
        ' Issued at UTC-12; the second cancellation is asked at UTC+14, 26 hours later on the program's clock.
        Dim system = Environment.GetEnvironmentVariable("TZ")
        ' Etc zone names invert the sign, so Etc/GMT+12 is UTC-12 and Etc/GMT-14 is UTC+14.
        Zone("Etc/GMT+12")
        Try
            Using New FreshDatabase()
                Prepare()
                Issue(2)
                ' The dialog branch gives this reason; the list branch changes it before the later
                ' cancellations.
                Dim code = 2
                Dim texts = List(
                    Sub(window)
                        If TypeOf window Is CartaPorte.CartaPorteForm Then
                            ' Reason 02 within a day of stamping: cancelled at once.
                            Mark(window, 1)
                            Click(window, "Cancelar")
                            ' Salmon marks cancelled folio 1; folio 2 keeps the default window
                            ' colour.
                            Assert.Equal({Color.Salmon, SystemColors.Window}, {Colour(window, 1), Colour(window, 2)})
                            ' A day later, reason 01 with the replacing folio: the receiver must accept; asked again, refused.
                            Zone("Etc/GMT-14")
                            code = 1
                            ' The first request leaves folio 2 waiting for the receiver, and the
                            ' second is refused as already in process. Both messages are checked
                            ' at the end.
                            For i = 1 To 2
                                Mark(window, 2)
                                Click(window, "Cancelar")
                            Next
                            ' The pending cancellation shows folio 2 in the colour 255,200,100.
                            Assert.Equal({Color.Salmon, Color.FromArgb(255, 200, 100)}, {Colour(window, 1), Colour(window, 2)})
                        Else
                            Reason(window, code, If(code = 1, "5FB2822E-396D-4725-8521-CDC4BDD20CCF", ""))
                        End If
                    End Sub)
                Assert.Equal({"La cancelación de la factura Serie: A Folio: 2 requiere la aceptación del receptor.",
                              "La factura Serie: A Folio: 2 ya se encuentra en proceso de cancelación."}, texts)
            End Using
        Finally
            ' Restores TZ, removing the variable if it was unset before.
            Zone(system)
        End Try
    End Sub

    <Fact>
    Public Sub ValidarEnSatCountsTheCancelledAndTheValidDocuments()
        Using New FreshDatabase()
            Prepare()
            Issue(2)
            Dim texts = List(
                Sub(window)
                    If TypeOf window Is CartaPorte.CartaPorteForm Then
                        Mark(window, 1)
                        ' Folio 1 is cancelled with reason 02, answered by the Else branch.
                        Click(window, "Cancelar")
                        Mark(window, 1, 2)
                        ' Both rows are ticked for validation: one cancelled, one valid.
                        Click(window, "Validar en SAT")
                    Else
                        Reason(window, 2)
                    End If
                End Sub)
            ' A single message whose lines are joined with CRLF. The trailing empty element makes
            ' it end in CRLF.
            Assert.Equal({String.Join(vbCrLf, "El proceso de valicación ha finalizado, se encontraron: ", "1 comprobantes cancelados en SAT.", "1 comprobantes cancelados en el Sistema.",
                                      "0 comprobantes NO encontrados en el SAT.", "")}, texts)
        End Using
    End Sub

End Class
