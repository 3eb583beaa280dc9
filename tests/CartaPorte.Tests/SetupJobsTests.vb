Imports System.IO
Imports System.IO.Pipes
Imports CartaPorte.Classes
Imports CartaPorte.Controles
Imports CartaPorteCore.BusinessLayer
Imports CartaPorteCore.BusinessLayer.Catalogos
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraEditors
Imports DevExpress.XtraWizard
Imports LORVAVEX.MINETRA.Satelites.Dalvatix.eFacturasWinForms
Imports LORVAVEX.StandIn
Imports Xunit

''' <summary>The setup menu options, the setup wizard and the readiness checks, run as a user runs them.</summary>
Public Class SetupJobsTests

    ''' <summary>The types of the windows the option opens (each closed again); no message may come.</summary>
    Private Shared Function Opened(key As String) As Type()
        Dim windows As New List(Of Type)
        Using New FreshDatabase()
            ' Answering returns the texts of the messages the option raised, so asserting it empty
            ' is what makes any message fail the test. The Call keyword is needed because a Visual
            ' Basic statement cannot begin with a New expression.
            Assert.Empty(Answering(Sub() Call New CLS_MenuOption(key).PerformOption(), onWindow:=Sub(w) windows.Add(w.GetType())))
        End Using
        Return windows.ToArray()
    End Function

    ''' <summary>The values of the only row the option's list window shows, in the given columns.</summary>
    Private Shared Function Listed(key As String, ParamArray columns As String()) As Object()
        ' Set only inside the window callback, so it stays Nothing if the option opens no window,
        ' and the caller's comparison then fails against Nothing instead of an array.
        Dim values As Object() = Nothing
        Assert.Empty(Answering(Sub() Call New CLS_MenuOption(key).PerformOption(), onWindow:=
            Sub(w)
                ' Single throws when the grid has no rows or more than one, so an empty or
                ' duplicated list fails here as surely as a wrong value does.
                Dim row = Only(Of DataGridView)(w).Rows.Cast(Of DataGridViewRow)().Single()
                ' Cells are read by column name in the order the caller passes them, so
                ' Listed("CPAD", "Serie", "OperationType") yields {serie, operation type} in step
                ' with the expected array.
                values = columns.Select(Function(c) row.Cells(c).Value).ToArray()
            End Sub))
        Return values
    End Function

    ''' <summary>
    ''' The target page must be reachable from the current one by Siguiente alone, and every page
    ''' before it must accept being left; the loop has no other way out.
    ''' </summary>
    Private Shared Sub ToPage(window As Form, name As String)
        ' The wizard control is found once, while SelectedPage is read afresh on each pass after a
        ' click.
        Dim wizard = Find(Of WizardControl)(window, "WizardControl1")
        Do Until wizard.SelectedPage.Name = name
            Click(window, "Siguiente >")
        Loop
    End Sub

    <Fact>
    Public Sub TableCheckAsksFirstAndCanRunAgain()
        Using New FreshDatabase()
            Dim windows = 0
            ' DialogResult.No declines the confirmation, and the window counter checks that
            ' declining opens no window at all.
            Dim texts = Answering(Sub() Call New CLS_MenuOption("CHK").PerformOption(), DialogResult.No, Sub(w) windows += 1)
            Assert.EndsWith("¿Confirma que desea ejecutar el proceso de verificación de tablas?", texts.Single())
            Assert.Equal(0, windows)
            ' A count of zero in sqlite_master proves the declined check created no table, view or
            ' index in the fresh database.
            Assert.Equal(0L, HostDb.Scalar("SELECT COUNT(*) FROM sqlite_master"))
            CheckTables()
            ' The second call runs against the schema the first call built, so the check must cope
            ' with objects that already exist.
            CheckTables()
            ' SQLite checks a view's columns only when it is read.
            For Each v As DataRow In HostDb.Query("SELECT name FROM sqlite_master WHERE type = 'view'").Rows
                ' Reading every column forces SQLite to resolve the view, so a view naming a
                ' missing table or column throws here; the brackets quote the name taken from
                ' sqlite_master.
                HostDb.Query("SELECT * FROM [" & CStr(v(0)) & "]")
            Next
        End Using
    End Sub

    ''' <summary>What CHKAUTO sends over the pipe, run as a caller starts the program (its own .config names CartaPorte.db in the working folder); it must end with code 0.</summary>
    Private Shared Function ChkAutoReport(folder As String) As String
        ' The pipe server has to exist before the program starts, because the program connects to
        ' "ConnectionServer" as its client. The program runs under mono from the test output
        ' folder, with the temporary folder as its working directory.
        Using server As New NamedPipeServerStream("ConnectionServer"),
              program = Process.Start(New ProcessStartInfo("mono", String.Format("""{0}"" admin admin CHKAUTO", Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "CartaPorte.exe"))) With
                                      {.WorkingDirectory = folder, .UseShellExecute = False})
            ' Wait returns False on timeout instead of throwing, so a program that never connects
            ' fails with "sin conexión" after a minute rather than hanging.
            Assert.True(server.WaitForConnectionAsync().Wait(60000), "sin conexión")
            ' ReadToEnd returns only after the client closes its end, so the whole report is in
            ' hand before the exit code is checked. ASCII decoding turns any non-ASCII byte into
            ' '?'.
            Dim report = New StreamReader(server, Text.Encoding.ASCII).ReadToEnd()
            ' WaitForExit also returns False on timeout, which fails the assertion instead of
            ' blocking the test run.
            Assert.True(program.WaitForExit(60000))
            Assert.Equal(0, program.ExitCode)
            Return report
        End Using
    End Function

    <Fact>
    Public Sub UnattendedTableCheckReportsOverThePipeAndEnds()
        ' A GUID in "N" format (32 hex digits, no dashes) gives each run its own folder, so
        ' repeated or parallel runs never share a database.
        Dim folder = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "cp-test-" & Guid.NewGuid().ToString("N"))).FullName
        Dim db = Path.Combine(folder, "CartaPorte.db")
        Try
            ' The report must open with [PROGRESS]0, close with [PROGRESS]100 and hold only
            ' numeric markers in between, e.g. "[PROGRESS]0[PROGRESS]50[PROGRESS]100"; any [ERROR]
            ' part breaks the match.
            Assert.Matches("^\[PROGRESS\]0(\[PROGRESS\]\d+)*\[PROGRESS\]100$", ChkAutoReport(folder))
            ' A non-empty file shows the run really wrote its database into the working folder.
            Assert.True(New FileInfo(db).Length > 0)
            ' A database that cannot be opened: a folder in the file's place.
            File.Delete(db)
            Directory.CreateDirectory(db)
            ' ChkAutoReport has already required exit code 0, so the failure has to show up in the
            ' report text, after the opening [PROGRESS]0.
            Assert.StartsWith("[PROGRESS]0[ERROR]:Tablas del complemento Carta Porte: Unable to open the database file", ChkAutoReport(folder))
        Finally
            ' The recursive delete removes the database file as well as the directory later
            ' created under the database's name.
            Directory.Delete(folder, True)
        End Try
    End Sub

    <Fact>
    Public Sub CompanyDataIsSavedAndShownAgain()
        Using New FreshDatabase()
            Dim rfc As String = Nothing
            ' The RFC box is read while the company window is open; on a fresh database it must be
            ' empty, so nothing is prefilled.
            Assert.Empty(Answering(Sub() Call New CLS_MenuOption("CPAA").PerformOption(), onWindow:=Sub(w) rfc = Find(Of TextBox)(w, "RFC").Text))
            Assert.Equal("", rfc)
            SaveCompany()
            Assert.Empty(Answering(Sub() Call New CLS_MenuOption("CPAA").PerformOption(), onWindow:=Sub(w) rfc = Find(Of TextBox)(w, "RFC").Text))
            ' After SaveCompany, reopening the same option must show Fixture.Rfc, so the form
            ' loads the stored company rather than starting blank.
            Assert.Equal(Fixture.Rfc, rfc)
        End Using
    End Sub

    <Fact>
    Public Sub CertificateAddedIsListed()
        Using New FreshDatabase()
            AddCertificate()
            ' The cells are compared element by element, in the column order passed to Listed;
            ' dates compare as Date values and Active as a Boolean, not as text.
            Assert.Equal({"30001000000500003416", Fixture.Rfc, "ESCUELA KEMPER URGATE", New Date(2024, 1, 1), New Date(2036, 1, 1), True},
                         Listed("CPAB", "SerialNumber", "RFC", "Nombre", "ValidFrom", "ValidTo", "Active"))
        End Using
    End Sub

    <Fact>
    Public Sub GeneralConfigurationNeedsAProjectToSendToDalvatixAndIsShownAgain()
        Using New FreshDatabase()
            Run("CPAC", "GuardarBarButtonItem_ItemClick: Guardar: No ha seleccionado el proyecto de dalvatix para hacer el envió de comprobantes.",
                Sub(w)
                    Activate(w)
                    ' Ticking the sending option without choosing a project and saving must raise
                    ' the message passed to Run.
                    Find(Of CheckEdit)(w, "EnviarADalvatixCheckEdit").Checked = True
                    Click(w, "Guardar")
                End Sub)
            ' The same mistake on the wizard's page, which is saved when it is left.
            SaveCompany()
            ' Company data and a certificate let the wizard pass its earlier pages, whose checks
            ' would otherwise stop it before WizardPageConfiguracionG.
            AddCertificate()
            Run("CPAJ", "WizardPageConfiguracionG_PageCommit: Guardar: No ha seleccionado el proyecto de dalvatix para hacer el envió de comprobantes.",
                Sub(w)
                    ToPage(w, "WizardPageConfiguracionG")
                    ' A valid regime is entered so that the missing project, not the missing
                    ' regime, is what refuses the commit.
                    Find(Of ButtonEdit)(w, "RegimenFiscalButtonEdit").Text = "601"
                    Find(Of CheckEdit)(w, "EnviarADalvatixCheckEdit").Checked = True
                    Click(w, "Siguiente >")
                    ' Cancelar after the refused commit ends the wizard without a saved
                    ' configuration.
                    Click(w, "Cancelar")
                End Sub)
            ' Neither refused save stored anything, so GetGeneralConfig still returns Nothing.
            Assert.Null(New CLS_GeneralConfig_BAL().GetGeneralConfig())
            SaveGeneralConfig()
            Dim shown As Object() = Nothing
            Assert.Empty(Answering(Sub() Call New CLS_MenuOption("CPAC").PerformOption(), onWindow:=
                Sub(w)
                    Activate(w)
                    ' The three editors are gathered into one array so that a single comparison
                    ' covers the version index, the regime text and the tick.
                    shown = {Find(Of ComboBoxEdit)(w, "VersionCFDIComboBoxEdit").SelectedIndex, Find(Of ButtonEdit)(w, "RegimenFiscalButtonEdit").Text,
                             Find(Of CheckEdit)(w, "EnviarADalvatixCheckEdit").Checked}
                End Sub))
            ' These are the values the form shows after SaveGeneralConfig: version index 4, regime
            ' 601 and sending left off.
            Assert.Equal({4, "601", False}, shown)
        End Using
    End Sub

    <Fact>
    Public Sub SeriesNeedCompanyAndConfigurationFirst()
        Using New FreshDatabase()
            ' Without a company the option offers the company form: "Sí" opens it.
            Dim windows As New List(Of Form)
            ' DialogResult.Yes accepts the offer to open the company form, and the callback saves
            ' that form as soon as it appears.
            Dim texts = Answering(Sub() Call New CLS_MenuOption("CPAD").PerformOption(), DialogResult.Yes,
                                  Sub(w)
                                      windows.Add(w)
                                      Click(w, "Guardar")
                                  End Sub)
            ' Only the first message is checked; Answering may collect more after the company
            ' form.
            Assert.Equal("Configure los datos de la compañia antes de continuar." & vbLf & "¿Abrir configuración de la compañia?", texts(0))
            ' Single requires exactly one window, identified as the company form by its title.
            Assert.Equal("eFact_CompanyInfo", windows.Single().Text)
            ' With the company now saved, the option stops at the next requirement, the missing
            ' general configuration.
            Run("CPAD", "No se a llenado la configuración general.")
            SaveGeneralConfig()
            AddSeries("CP", 5)
            ' 5L rather than 5, because the cell holds a 64-bit value, and a boxed Integer 5 is
            ' not equal to a boxed Long 5 under Assert.Equal.
            Assert.Equal({"CP", 5L}, Listed("CPAD", "Serie", "OperationType"))
        End Using
    End Sub

    <Fact>
    Public Sub FolioRangeIsKeptPerSeries()
        Using New FreshDatabase()
            SaveCompany()
            SaveGeneralConfig()
            AddSeries("CP", 5)
            ' A new series gets folios 1 to 1000 and no next folio yet; that cell is database
            ' null, so it compares with DBNull.Value, not Nothing.
            Assert.Equal({1L, 1000L, DBNull.Value}, Listed("CPAE", "FolioInicial", "FolioFinal", "FolioSiguiente"))
        End Using
    End Sub

    ''' <summary>CPAI's "Descargar catálogos" clicked twice, the second time while the first download runs: its messages and its catalog rows once it has ended.</summary>
    Private Shared Function Downloaded() As (List(Of String), DataTable)
        Dim table As DataTable = Nothing
        Dim texts = Answering(Sub() Call New CLS_MenuOption("CPAI").PerformOption(), onWindow:=
            Sub(w)
                Dim control = Find(Of CTRL_ImportacionCatalogo)(w, "CtrL_ImportacionCatalogo1")
                ' bEnableEvents is private and is read by reflection; once it turns True, the test
                ' treats the download as finished.
                Dim idle = GetType(CTRL_ImportacionCatalogo).GetField("bEnableEvents", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                Click(w, "Descargar catálogos")
                ' The second click comes while the first download is still running, so one success
                ' message afterwards shows the repeated click started nothing.
                Click(w, "Descargar catálogos")
                ' WaitUntil keeps the callback in place until the flag is set, so the table is
                ' read only after the download has ended.
                WaitUntil(Function() CBool(idle.GetValue(control)))
                ' Copy takes a snapshot of the rows so they outlive the window and its control
                ' once these close.
                table = control.ProcessTable.Copy()
            End Sub)
        Return (texts, table)
    End Function

    <Fact>
    Public Sub CatalogDownloadRunsOnceAndReportsEveryCatalog()
        Using New FreshDatabase()
            Dim result = Downloaded()
            Assert.Equal({"Se descargaron los 63 catálogos correctamente."}, result.Item1)
            ' The filter counts rows whose Mensaje is neither null nor empty, so each of the 63
            ' catalogs must carry a message.
            Assert.Equal(63, result.Item2.Select("isnull([Mensaje], '') <> ''").Length)
            ' The catalog source (the CatalogosUrl folder) without one catalog's file.
            Dim file = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "sat-catalogos", "CFDIMoneda.csv")
            ' The file is renamed, not deleted, so that the Finally block can put it back.
            IO.File.Move(file, file & ".aparte")
            Try
                result = Downloaded()
            Finally
                ' The file is restored even when Downloaded throws, so later tests still find all
                ' 63 files.
                IO.File.Move(file & ".aparte", file)
            End Try
            ' The message gives failures out of the total, 1 of 63, then the names of the failed
            ' catalogs.
            Assert.Equal({"No se pudieron descargar 1 de 63 catálogos: CFDIMoneda"}, result.Item1)
            ' Single requires exactly one CFDIMoneda row, and its message must name the missing
            ' file.
            Assert.Contains("CFDIMoneda.csv", CStr(result.Item2.Select("Catalogo = 'CFDIMoneda'").Single()("Mensaje")))
        End Using
    End Sub

    <Fact>
    Public Sub WizardChecksEachPageAndShowsTheConfigurationAgainOnTheWayBack()
        Using New FreshDatabase()
            Dim versions = 0
            Dim texts = Run("CPAJ", "Agregue el Régimen Fiscal.",
                Sub(w)
                    ' Any xFEC230110 window gets the certificate file path and is saved; Return
                    ' keeps the wizard steps below from running on it.
                    If TypeOf w Is xFEC230110 Then
                        Only(Of TextBox)(w).Text = CertificateFile
                        Click(w, "Guardar")
                        Return
                    End If
                    ' Each page is first left incomplete, then completed.
                    ToPage(w, "WizardPageDatosEmpresa")
                    ' Leaving the company page empty is refused with the RFC message, the first
                    ' expected text.
                    Click(w, "Siguiente >")
                    Find(Of TextEdit)(w, "RFCTextEdit").Text = Fixture.Rfc
                    Find(Of TextEdit)(w, "RazonSocialTextEdit").Text = "ESCUELA KEMPER URGATE"
                    Find(Of TextEdit)(w, "CodigoPostalTextEdit").Text = "42501"
                    Click(w, "Siguiente >")
                    ' The certificate page is refused while no certificate exists, which gives the
                    ' second expected message.
                    Click(w, "Siguiente >")
                    Click(w, "Agregar")
                    ' Once Agregar has added the certificate through the window handled above, the
                    ' page can be left.
                    Click(w, "Siguiente >")
                    ' The configuration page without a regime gives the third message, which is
                    ' also the message passed to Run.
                    Click(w, "Siguiente >")
                    Find(Of ButtonEdit)(w, "RegimenFiscalButtonEdit").Text = "601"
                    ' With regime 601 the configuration page is committed and the wizard moves on
                    ' to the series page.
                    Click(w, "Siguiente >")
                    ' Back on the configuration page, it is loaded again.
                    Click(w, "< Regresar")
                    ' The version items are counted after going back, to show the page was loaded
                    ' again rather than left empty.
                    versions = Find(Of ComboBoxEdit)(w, "VersionCFDIComboBoxEdit").Properties.Items.Count
                    Click(w, "Siguiente >")
                    ' With no series of invoices or transfers, the series page refuses to be left,
                    ' which gives the last expected message.
                    Click(w, "Siguiente >")
                    Click(w, "Cancelar")
                End Sub)
            Assert.Equal({"Capture un RFC válido de la empresa.", "No existen CERTIFICADOS disponibles para generar CFD. Favor de revisar sus certificados.",
                          "Agregue el Régimen Fiscal.", "Debe existir por lo menos una serie de tipo Facturas o Traslados."},
                         texts.Where(Function(t) Not t.StartsWith("Certificado ")))
            ' The version combo must offer one item for each name in eCFDVersion.
            Assert.Equal([Enum].GetNames(GetType(LORVAVEX.MINETRA.CoreFoundation.eBook.EntityObjects.Dalvatix.CLS_GeneralConfigInfo.eCFDVersion)).Length, versions)
            Assert.Equal(Fixture.Rfc, New LORVAVEX.MINETRA.CoreFoundation.eBook.BusinessLayer.DefaultBooks.CLS_CompaniaBAL().GetCompaniaInfo().RFC)
            ' Company and configuration were stored when their pages were left, so they persist
            ' even though the wizard ended with Cancelar.
            Assert.Equal("601", New CLS_GeneralConfig_BAL().GetGeneralConfig().RegimenFiscal)
        End Using
    End Sub

    <Fact>
    Public Sub WizardCreatesTheCaptureOfTheTickedSeries()
        Using New FreshDatabase()
            Prepare()
            ' The series' view, its filter of pre-invoices, the subset on it, the integrator on the subset, and the relation.
            Assert.Empty(HostDb.Query("SELECT * FROM CP_A").Rows)
            Dim subset = New LORVAVEX.MINETRA.CoreFoundation.eBook.BusinessLayer.InternalBooks.CLS_SubSet().GetSubSetConfiguration("PREF_A")
            Assert.Equal("PREFACTURAS A", subset.Name)
            ' FiltersId is widened to Long because Scalar returns SQLite's 64-bit integer, and the
            ' boxed values must have the same type to compare equal.
            Assert.Equal(CLng(subset.FiltersId), HostDb.Scalar("SELECT Id FROM host_Filters WHERE Description = 'FILTER_PREFACTURAS_A'"))
            Assert.Equal(subset.Id, New LORVAVEX.MINETRA.CoreFoundation.eBook.BusinessLayer.InternalBooks.CLS_IntegratorConfig_BAL().GetIntegratorConfig("CP_PTP_ATF_NAC_A_I").SubsetId)
            Assert.Equal("CP_PTP_ATF_NAC_A_I", New CLS_RelacionSerieIntegrador_BAL().GetEntityObject("A").ClaveIntegrador)
            Run("CPAJ", "Seleccione las capturas que desea crear",
                Sub(w)
                    ToPage(w, "WizardPageCapturas")
                    ' Crear on the capture page with nothing ticked gives the message asking which
                    ' captures to create.
                    Click(w, "Crear")
                    Click(w, "Cancelar")
                End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub CaptureListCreatesTheCaptureOfATransferSeries()
        Using New FreshDatabase()
            SaveCompany()
            SaveGeneralConfig()
            AddSeries("CP", 5)
            CheckTables()
            Dim texts = Run("CPAU", "Proceso finalizado",
                Sub(w)
                    Click(w, "Crear")
                    Tick(Find(Of Control)(w, "TreeListCapturas"), "Propietario", "Transporte Propio", "Prefactura Autotransp. Federal")
                    ' There is no income series: its group, ticked too, is empty and adds nothing.
                    Tick(Find(Of Control)(w, "TreeListSeries"), "Serie Ingreso")
                    Tick(Find(Of Control)(w, "TreeListSeries"), "Serie Traslado", "CP")
                    ' This second Crear starts the creation for the ticked capture and series.
                    Click(w, "Crear")
                    ' "Crear" turns into "Ocultar" once the background creation has ended.
                    WaitUntil(Function() w.Controls.OfType(Of RibbonControl)().Single().Items.OfType(Of BarItem)().Any(Function(i) i.Caption = "Ocultar"))
                End Sub)
            ' texts(0) is the prompt from the first Crear, when nothing had been ticked yet.
            Assert.Equal("Seleccione las capturas que desea crear", texts(0))
            ' The transfer series CP is related to the integrator whose key ends with the series
            ' name and "_T".
            Assert.Equal("CP_PTP_ATF_NAC_CP_T", New CLS_RelacionSerieIntegrador_BAL().GetEntityObject("CP").ClaveIntegrador)
        End Using
    End Sub

    <Fact>
    Public Sub InterfaceConfigurationOpens()
        ' Comparing against a one-element array also proves that exactly one window opened.
        Assert.Equal({GetType(xFEC640110)}, Opened("CPAV"))
    End Sub

    <Fact>
    Public Sub MasterCatalogsOpenTheirRowsWhichFeedTheLookups()
        Using New FreshDatabase()
            ' Before the table check, CPAK fails because the operators' subset does not exist.
            Run("CPAK", "PerformSubConjuntoOperadores: No existe un Subconjunto con la clave ""Subset_Operadores"".")
            CheckTables()
            Dim titles As New List(Of String)
            For Each key In {"CPAK", "CPAL", "CPAM", "CPAN", "CPAO", "CPAP", "CPAQ", "CPAR", "CPAS", "CPAW"}
                ' Each option must open without messages; titles are collected in the order of the
                ' keys.
                Assert.Empty(Answering(Sub() Call New CLS_MenuOption(key).PerformOption(), onWindow:=Sub(w) titles.Add(w.Text)))
            Next
            Assert.Equal({"Operadores", "Propietarios", "Arrendatarios", "Notificados", "Ubicaciones", "Clientes", "Sucursales", "Productos/Servicios", "Autotransportes federal", "Mercancías Carta Porte"}, titles)
            AddSubsetRow("CPAK", "RFC=XIA190128J61", "Nombre=Juan Pérez", "NumLicencia=A1234567")
            ' The row added through CPAK is found by GetSimpleHelpTable on eOperadores, filtered
            ' by its RFC, so the master catalog feeds the lookup.
            Assert.Equal("Juan Pérez", CLS_Catalogos_BAL.GetSimpleHelpTable("eOperadores", "[RFC] = 'XIA190128J61'").Rows(0)("Nombre"))
        End Using
    End Sub

    <Fact>
    Public Sub MailTemplatesAndTheirRulesOpen()
        Assert.Equal({GetType(xFEC220012)}, Opened("CPAZ"))
        ' Each call to Opened builds and disposes its own fresh database, so the two options do
        ' not share state.
        Assert.Equal({GetType(xFEC840010)}, Opened("CPBA"))
    End Sub

    <Fact>
    Public Sub PrintFormatsAndTheirRulesOpen()
        Assert.Equal({GetType(xFEC530011)}, Opened("CPBB"))
        Assert.Equal({GetType(xFEC710010)}, Opened("CPBC"))
    End Sub

    <Fact>
    Public Sub CatalogLookupReturnsThePickedRow()
        Using New FreshDatabase()
            ' The downloaded catalogs supply the CFDIUsoCfdi rows the lookup shows.
            DownloadCatalogs()
            Dim usos = CLS_Catalogos_BAL.GetSimpleHelpTable("CFDIUsoCfdi", "")
            Dim picked As DataRow = Nothing
            Dim title As String = Nothing
            ' Typing a key in the window's only text box and clicking Aceptar makes ShowHelp
            ' return that row.
            Assert.Empty(Answering(Sub() picked = CLS_Funciones.ShowHelp("CFDIUsoCfdi", usos, ""), onWindow:=
                Sub(w)
                    title = w.Text
                    Only(Of TextBox)(w).Text = "G03"
                    Click(w, "Aceptar")
                End Sub))
            ' The window title is the catalog's caption, not its internal name.
            Assert.Equal(("Uso Cfdi", "G03"), (title, CStr(picked("Clave"))))
            Dim windows = 0
            ' With the CFDIExportacion name but the CFDIUsoCfdi rows, no window opens, no message
            ' appears, and Nothing comes back.
            Assert.Empty(Answering(Sub() picked = CLS_Funciones.ShowHelp("CFDIExportacion", usos, ""), onWindow:=Sub(w) windows += 1))
            Assert.Equal((0, Nothing), (windows, picked))
        End Using
    End Sub

    ''' <summary>ValidaCertificado(Now) and ValidaSeries as the pending list calls them: result and messages.</summary>
    Private Shared Function Readiness() As (Boolean, Boolean, String)
        ' Both flags are assigned inside the lambda, so they are set by the time Answering
        ' returns.
        Dim certificate, series As Boolean
        Dim texts = Answering(Sub()
                                  certificate = CLS_Funciones.ValidaCertificado(Now)
                                  series = CLS_Funciones.ValidaSeries()
                              End Sub)
        ' Messages are joined with line feeds, so two messages become one string that a single
        ' tuple comparison can check.
        Return (certificate, series, String.Join(vbLf, texts))
    End Function

    <Fact>
    Public Sub ReadinessNeedsAValidCertificateAndASeries()
        Using New FreshDatabase()
            ' On an empty database both checks fail, and each gives its own message, the
            ' certificate's first.
            Assert.Equal((False, False, "No cuenta con ningun certificado activo. Favor de configurar certficado." & vbLf &
                                        "No cuenta con SERIE/FOLIOS configurados. Configure nueva serie y folios."), Readiness())
            AddCertificate()
            SaveCompany()
            SaveGeneralConfig()
            AddSeries("A", 1)
            ' With a certificate, company, configuration and series A, both checks pass and raise
            ' no message.
            Assert.Equal((True, True, ""), Readiness())
        End Using
        Using New FreshDatabase()
            ' A certificate ending 30 days from today is still valid but falls inside the
            ' two-month warning.
            AddCertificate(NewCertificate(Today.AddYears(-1), Today.AddDays(30)))
            Dim result = Readiness()
            Assert.True(result.Item1)
            ' StartsWith leaves room for the series message that follows, since this database has
            ' no series.
            Assert.StartsWith("Le quedan menos de 2 meses de vigencia a su certificado.", result.Item3)
        End Using
        Using New FreshDatabase()
            ' A certificate whose validity ended years before Now counts as expired.
            AddCertificate(NewCertificate(New Date(2020, 1, 1), New Date(2022, 1, 1)))
            Dim result = Readiness()
            Assert.False(result.Item1)
            Assert.StartsWith("Su certificado ha expirado. Favor de configurar nuevo certficado.", result.Item3)
        End Using
    End Sub

End Class
