Imports System.IO
Imports System.Reflection
Imports CartaPorte.Classes
Imports CartaPorte.Controles
Imports DevExpress.XtraEditors
Imports DevExpress.XtraWizard
Imports LORVAVEX.MINETRA.Satelites.Dalvatix.eFacturasWinForms
Imports LORVAVEX.StandIn
Imports Xunit

''' <summary>Points the core and the host stand-in at a new, empty SQLite file until disposed.</summary>
Public NotInheritable Class FreshDatabase
    Implements IDisposable
    Private Shared ReadOnly CoreDb As PropertyInfo = GetType(CartaPorteCore.BusinessLayer.CLS_CHK_BAL).Assembly.GetType("CartaPorteCore.General.CLS_Db").GetProperty("ConnectionString")
    Private ReadOnly _core As String = CStr(CoreDb.GetValue(Nothing)), _host As String = HostDb.ConnectionString
    Private ReadOnly _file As String = Path.Combine(Path.GetTempPath(), "cp-test-" & Guid.NewGuid().ToString("N") & ".db")

    Public Sub New()
        PointAt("Data Source=" & _file, "Data Source=" & _file)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        PointAt(_core, _host)
        File.Delete(_file)
    End Sub

    Private Shared Sub PointAt(core As String, host As String)
        CoreDb.SetValue(Nothing, core)
        HostDb.ConnectionString = host
        ' The host's general configuration and accounting connection are read once and kept: they belong to the previous database.
        LORVAVEX.MINETRA.Satelites.Dalvatix.MOD_General.gGeneralConfig = Nothing
        LORVAVEX.MINETRA.Satelites.Dalvatix.MOD_General.gSinfConnectionString = Nothing
    End Sub
End Class

''' <summary>
''' Prepares the fresh database as a user would: each step runs a menu option and drives the windows
''' it opens, answering every message box, and fails when the step's success message does not come.
''' </summary>
Public Module Fixture

    Public ReadOnly Rfc As String = "EKU9003173C9"

    ''' <summary>The committed test CSD: RFC EKU9003173C9, valid from 2024 to 2036.</summary>
    Public ReadOnly Property CertificateFile As String
        Get
            Return Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data", "csd.cer")
        End Get
    End Property

    ''' <summary>A new .cer of the test RFC valid between the dates (e.g. expired, or ending within 2 months of today).</summary>
    Public Function NewCertificate(validFrom As Date, validTo As Date) As String
        Dim key As New Security.Cryptography.RSACryptoServiceProvider(1024)
        Dim builder As New Mono.Security.X509.X509CertificateBuilder(3) With {
            .SerialNumber = Text.Encoding.ASCII.GetBytes("30001000000500003417"), .IssuerName = "CN=ESCUELA KEMPER URGATE, OID.2.5.4.45=" & Rfc,
            .SubjectName = "CN=ESCUELA KEMPER URGATE, OID.2.5.4.45=" & Rfc, .NotBefore = validFrom, .NotAfter = validTo, .SubjectPublicKey = key}
        Dim file = Path.Combine(Path.GetTempPath(), "cp-test-" & Guid.NewGuid().ToString("N") & ".cer")
        IO.File.WriteAllBytes(file, builder.Sign(key))
        Return file
    End Function

    ''' <summary>Runs the option, hands its windows to onWindow and checks that a message like expected came.</summary>
    Public Function Run(key As String, expected As String, Optional onWindow As Action(Of Form) = Nothing, Optional answer As DialogResult = DialogResult.OK) As List(Of String)
        Dim texts = Answering(Sub() Call New CLS_MenuOption(key).PerformOption(), answer, onWindow)
        Assert.True(texts.Any(Function(t) t Like expected), String.Format("{0}: se esperaba ""{1}"", llegó: {2}", key, expected, String.Join(" | ", texts)))
        Return texts
    End Function

    Public Sub CheckTables()
        Run("CHK", "Proceso de verificación terminado correctamente.", answer:=DialogResult.Yes)
    End Sub

    Public Sub DownloadCatalogs()
        Run("CPAI", "Se descargaron los * catálogos correctamente.",
            Sub(window)
                Dim control = Find(Of CTRL_ImportacionCatalogo)(window, "CtrL_ImportacionCatalogo1")
                Click(window, "Descargar catálogos")
                ' The control takes clicks again once the background download has ended.
                Dim idle = GetType(CTRL_ImportacionCatalogo).GetField("bEnableEvents", BindingFlags.NonPublic Or BindingFlags.Instance)
                WaitUntil(Function() CBool(idle.GetValue(control)))
                window.Close()
            End Sub)
    End Sub

    Public Sub SaveCompany()
        Run("CPAA", "Documento * guardado.",
            Sub(window)
                For Each field In {({"RFC", Rfc}), ({"RazonSocial", "ESCUELA KEMPER URGATE"}), ({"RegimenFiscal", "601"}), ({"CodigoPostal", "42501"}), ({"Email", "facturas@kemper.example"})}
                    Find(Of TextBox)(window, field(0)).Text = field(1)
                Next
                Click(window, "Guardar")
                window.Close()
            End Sub)
    End Sub

    Public Sub AddCertificate(Optional cerFile As String = Nothing)
        Run("CPAB", "Certificado * agregado, vigente del *",
            Sub(window)
                If TypeOf window Is xFEC230110 Then
                    Only(Of TextBox)(window).Text = If(cerFile, CertificateFile)
                    Click(window, "Guardar")
                Else
                    Click(window, "Agregar")
                    window.Close()
                End If
            End Sub)
    End Sub

    Public Sub SaveGeneralConfig()
        Run("CPAC", "Configuración guardada correctamente",
            Sub(window)
                Activate(window)
                Find(Of ComboBoxEdit)(window, "VersionCFDIComboBoxEdit").SelectedIndex = 4
                Find(Of ButtonEdit)(window, "RegimenFiscalButtonEdit").Text = "601"
                Click(window, "Guardar")
            End Sub)
    End Sub

    ''' <summary>A series (1 Ingreso … 5 Traslado) through CPAD, then its folios 1–1000 through CPAE.</summary>
    Public Sub AddSeries(name As String, operationType As Integer)
        Dim id As Object = Nothing
        Run("CPAD", "Cambios guardados correctamente.",
            Sub(window)
                AddRow(window, {"Serie", name}, {"OperationType", CLng(operationType)})
                id = Only(Of DataGridView)(window).Rows.Cast(Of DataGridViewRow)().Single(Function(r) CStr(r.Cells("Serie").Value) = name).Cells("Id").Value
                window.Close()
            End Sub)
        Run("CPAE", "Cambios guardados correctamente.",
            Sub(window)
                AddRow(window, {"SerieId", id}, {"FolioInicial", 1L}, {"FolioFinal", 1000L})
                window.Close()
            End Sub)
    End Sub

    ''' <summary>One row, values as "Column=value", in the master catalog a menu option (CPAK…CPAS, CPAW) opens.</summary>
    Public Sub AddSubsetRow(key As String, ParamArray values As String())
        Dim pairs = values.Select(Function(v) v.Split({"="c}, 2)).Select(Function(p) New Object() {p(0), p(1)}).ToArray()
        Dim texts = Answering(Sub() Call New CLS_MenuOption(key).PerformOption(), onWindow:=
            Sub(window)
                AddRow(window, pairs)
                ' Saved rows come back from the book with their document number.
                Assert.Contains(Only(Of DataGridView)(window).Rows.Cast(Of DataGridViewRow)(),
                                Function(r) Not IsDBNull(r.Cells("NUM_DOC").Value) AndAlso pairs.All(Function(p) Convert.ToString(r.Cells(CStr(p(0))).Value) = CStr(p(1))))
                Click(window, "Cerrar")
            End Sub)
        Assert.Empty(texts)
    End Sub

    ''' <summary>The wizard's "Capturas" page: Propietario › Transporte Propio › Prefactura Autotransp. Federal for the series, "Crear".</summary>
    Public Sub CreateIntegrator(serie As String)
        Run("CPAJ", "Proceso finalizado",
            Sub(window)
                Dim wizard = Find(Of WizardControl)(window, "WizardControl1")
                Do Until wizard.SelectedPage.Name = "WizardPageCapturas"
                    Dim page = wizard.SelectedPage
                    Click(window, "Siguiente >")
                    Assert.NotSame(page, wizard.SelectedPage)
                Loop
                Tick(Find(Of Control)(window, "TreeListCapturas"), "Propietario", "Transporte Propio", "Prefactura Autotransp. Federal")
                Dim series = Find(Of Control)(window, "TreeListSeries")
                Tick(series, Only(Of TreeView)(series).Nodes.Cast(Of TreeNode)().First(Function(n) n.Nodes.Cast(Of TreeNode)().Any(Function(s) s.Text = serie)).Text, serie)
                Click(window, "Crear")
                WaitUntil(Function() wizard.Controls.OfType(Of Button)().Any(Function(b) b.Text = "Ocultar"))
                Click(window, "Cancelar")
            End Sub)
    End Sub

    ''' <summary>The setup every capture needs, on the current (fresh) database.</summary>
    Public Sub Prepare()
        SaveCompany()
        AddCertificate()
        SaveGeneralConfig()
        AddSeries("CP", 5)
        AddSeries("A", 1)
        CheckTables()
        DownloadCatalogs()
        CreateIntegrator("A")
    End Sub

    Public Sub PickSeries(window As Form, serie As String)
        Dim box = Find(Of ComboBox)(window, "SerieComboBox")
        box.SelectedIndex = box.FindStringExact(serie)
        Click(window, "Aceptar")
    End Sub

    ''' <summary>One pre-invoice of series A captured in the integrator capture that open leads to (CPAF 01 by default); returns its id.</summary>
    Public Function CapturePreInvoice(Optional open As Action = Nothing) As Integer
        Dim capture As Form = Nothing
        Dim texts = Answering(If(open, Sub() Call New CLS_MenuOption("CPAF") With {.ParameterList = {"01"}.ToList()}.PerformOption()), onWindow:=
            Sub(window)
                If TypeOf window Is CartaPorte.Forms.xCPC110010 Then
                    PickSeries(window, "A")
                    Return
                End If
                capture = window
                ' The capture of the integrator the wizard created for series A.
                Assert.Equal("Prefactura autotransporte federal (propietario, transporte propio) serie A: prefactura nueva", window.Text)
                Find(Of TextBox)(window, "Receptor.Rfc").Text = "XAXX010101000"
                Find(Of TextBox)(window, "Receptor.RazonSocial").Text = "PUBLICO EN GENERAL"
                Click(window, "Agregar concepto")
                Dim line = Only(Of DataGridView)(window).Rows(0)
                For Each cell In {({"ClaveProdServ", "78101800"}), ({"Descripcion", "Flete"}), ({"Cantidad", 2D}), ({"ValorUnitario", 500D}), ({"IvaPorciento", 16D})}
                    line.Cells(CStr(cell(0))).Value = cell(1)
                Next
                Click(window, "Guardar")
            End Sub)
        ' The program drops the closed capture undisposed; Mono's finalizer would fail on it when the tests end.
        capture.Dispose()
        Dim saved = Text.RegularExpressions.Regex.Match(String.Join(" | ", texts), "Prefactura (\d+) guardada en la serie A\.")
        Assert.True(saved.Success, String.Join(" | ", texts))
        Return CInt(saved.Groups(1).Value)
    End Function

    ''' <summary>"Agregar" in a row list, the values typed into the new row, "Guardar".</summary>
    Private Sub AddRow(window As Form, ParamArray values As Object()())
        Click(window, "Agregar")
        Dim grid = Only(Of DataGridView)(window)
        Dim row = grid.Rows(grid.Rows.Count - 1)
        For Each pair In values
            grid.CurrentCell = row.Cells(CStr(pair(0)))
            row.Cells(CStr(pair(0))).Value = pair(1)
        Next
        Click(window, "Guardar")
    End Sub

End Module
