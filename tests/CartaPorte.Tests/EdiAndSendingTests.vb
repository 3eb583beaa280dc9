Imports System.IO
Imports System.Xml.Linq
Imports System.Reflection
Imports CartaPorte.Classes
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports Xunit

''' <summary>Sending issued documents to Guardata and Dalvatix, and the EDI export and import of complements.</summary>
Public Class EdiAndSendingTests

    <Fact>
    Public Sub SentToGuardataWhenItsProjectIsConfigured()
        Using New FreshDatabase()
            Prepare()
            Issue()
            ' The host's interface configuration names the Guardata project: 1, the project this program runs on.
            Run("CPAV", "Cambios guardados correctamente.",
                Sub(window)
                    Click(window, "Agregar")
                    Dim rows = Only(Of DataGridView)(window)
                    rows.CurrentCell = rows.Rows(0).Cells("IdGuardataProject")
                    rows.CurrentCell.Value = 1L
                    Click(window, "Guardar")
                    window.Close()
                End Sub)
            Dim marked As Object = Nothing
            Expect(InIssuedList(
                Sub(list)
                    TickRow(Grid(list).DataGridView, 0)
                    Click(list, "Enviar a Guardata")
                    marked = Grid(list).GetRowCellValue(0, "IsInGuardata")
                End Sub), "¿Desea enviar al proyecto de guardata la(s) [1] factura(s) seleccionada(s)?", "1 facturas enviadas correctamente.*")
            Assert.True(CBool(marked))
        End Using
    End Sub

    <Fact>
    Public Sub SentToDalvatixFromTheListAndByKey()
        Using New FreshDatabase()
            Prepare()
            Issue()
            ' The general configuration sends to Dalvatix project 1, this program's own: a document already there keeps its Id.
            Run("CPAC", "Configuración guardada correctamente",
                Sub(window)
                    Activate(window)
                    Find(Of CheckEdit)(window, "EnviarADalvatixCheckEdit").Checked = True
                    Find(Of LookUpEdit)(window, "DalvatixProjectIdLookUpEdit").EditValue = 1
                    Click(window, "Guardar")
                End Sub)
            ' CPAY takes the book and number the list shows (CVE_BLOQ, NoControl).
            Dim result As String = Nothing, book As String = Nothing, id As String = Nothing
            Expect(InIssuedList(
                Sub(list)
                    book = CStr(Grid(list).GetRowCellValue(0, "CVE_BLOQ"))
                    id = CStr(Grid(list).GetRowCellValue(0, "NoControl"))
                    Click(list, "Enviar a Dalvatix")
                    TickRow(Grid(list).DataGridView, 0)
                    Click(list, "Enviar a Dalvatix")
                End Sub,
                Sub(window) If TypeOf window Is CartaPorte.Forms.xCPE610010 Then result = Find(Of MemoEdit)(window, "MemoEditImport").Text),
                "No ha seleccionado ninguna Factura para enviar a Dalvatix.", "¿Desea enviar al proyecto de Dalvatix la(s) [1] factura(s) seleccionada(s)?")
            Assert.StartsWith("1 facturas enviadas correctamente." & Environment.NewLine, result)
            Assert.Equal({String.Format("Comprobante importado correctamente (ID: {0}).", id)}, Answering(Sub() Call Opt("CPAY", book, id).PerformOption()))
            Assert.Equal({"No se recibieron todos los parámetros: ComprobanteBookId, ComprobanteId"}, Answering(Sub() Call Opt("CPAY", book).PerformOption()))
            Assert.Equal({"El primer parámetro [ComprobanteBookId] no es válido."}, Answering(Sub() Call Opt("CPAY", "x", "1").PerformOption()))
        End Using
    End Sub

    <Fact>
    Public Sub ImportsAFileAndAFolderWithABadFile()
        Using New FreshDatabase()
            Prepare()
            Dim id = CaptureComplement()
            InTempFolder(
                Sub(folder)
                    Dim exported = Export(id)
                    Dim batch = Directory.CreateDirectory(Path.Combine(folder, "lote")).FullName
                    File.Copy(exported, Path.Combine(batch, "bueno.xml"))
                    File.WriteAllText(Path.Combine(batch, "malo.xml"), "<Factura Serie=""A"" Folio=""1"" />")

                    Dim row = Import(exported).Single()
                    Assert.Equal({Path.GetFileName(exported), "Documento importado correctamente.", "EKU9003173C9"}, {row("FileName"), row("ResultMessage"), row("S_RFCRemitente")})
                    Dim rows = Import(batch).ToDictionary(Function(r) CStr(r("FileName")), Function(r) CStr(r("ResultMessage")))
                    Assert.Equal("Documento importado correctamente.", rows("bueno.xml"))
                    Assert.Equal("El archivo no es un documento EDI Carta Porte válido.", rows("malo.xml"))

                    Dim names = Function(subfolder As String) Directory.GetFiles(Path.Combine(folder, "EDICartaPorteXML", subfolder)).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f, StringComparer.Ordinal)
                    Assert.Equal({Path.GetFileName(exported), "bueno.xml"}, names("Procesados"))
                    Assert.Equal({"malo.xml"}, names("Errores"))
                    Assert.Empty(Directory.GetFiles(batch))
                End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub ExportsACapturedAndAnImportedComplement()
        Using New FreshDatabase()
            Prepare()
            Dim id = CaptureComplement()
            InTempFolder(
                Sub(folder)
                    Assert.Equal({"No se recibió el Id del complemento Carta Porte."}, Answering(Sub() Call Opt("CPAX").PerformOption()))
                    Assert.Equal({"Id del complemento Carta Porte no es válido: abc"}, Answering(Sub() Call Opt("CPAX", "abc").PerformOption()))
                    ' The captured origin is national: its fiscal residence is empty and is not written.
                    Dim exported = Export(id)
                    Dim captured = XElement.Load(exported)
                    Assert.Equal({"2.0", "No", "EKU9003173C9", Nothing}, {"Version", "S_TranspInternac", "S_RFCRemitente", "S_ResidenciaFiscal"}.Select(Function(a) CStr(captured.Attribute(a))))
                    ' The first good's dimensions are written; the second good has none.
                    Dim goods = captured.Descendants("Mercancia").ToList()
                    Assert.Equal({"30 40 50 cm", "   "}, goods.Select(Function(g) String.Join(" ", {"DimensionLargo", "DimensionAltura", "DimensionAncho", "UnidadDimension"}.Select(Function(a) CStr(g.Attribute(a))))))
                    Assert.Equal("Documento importado correctamente.", Import(exported).Single()("ResultMessage"))
                    ' A provider's file names its stops OR… and DE…: so named, the stops import as origin and destination
                    ' and the imported complement (the next Id but one) exports as the captured one did. This one enters
                    ' the country, its destination is 120 km away by sea, a second origin gives each good a transported
                    ' quantity, and its three goods have a quantity and a pedimento each.
                    For Each attribute In {({"S_TranspInternac", "Si"}), ({"S_EntradaMerc", "Entrada"}), ({"S_ViaEntrada", "01"})}
                        captured.SetAttributeValue(attribute(0), attribute(1))
                    Next
                    Dim stops = captured.Descendants("UbicacionParada").ToList()
                    stops(0).SetAttributeValue("S_IDUbicacion", "OR000001")
                    stops(1).SetAttributeValue("S_IDUbicacion", "DE000002")
                    stops(1).SetAttributeValue("KMDelTramo", "120")
                    stops(1).SetAttributeValue("S_NavegacionTrafico", "Altura")
                    stops(1).AddAfterSelf(New XElement(stops(0)))
                    stops(1).ElementsAfterSelf().First().SetAttributeValue("S_IDUbicacion", "OR000003")
                    goods(1).Remove()
                    For Each number In {3, 2, 1}
                        Dim good = New XElement(goods(0))
                        good.Element("MercanciaUbicacion").SetAttributeValue("CantiadAEntregar", number)
                        good.Element("MercanciaUbicacion").Element("SeriesLotes").SetAttributeValue("S_Pedimento", "23  43  3216  100000" & number)
                        goods(0).AddAfterSelf(good)
                    Next
                    goods(0).Remove()
                    captured.Save(Path.Combine(folder, "proveedor.xml"))
                    Assert.Equal("Documento importado correctamente.", Import(Path.Combine(folder, "proveedor.xml")).Single()("ResultMessage"))
                    Dim imported = XElement.Load(Export(id + 2))
                    For Each name In {"Version", "S_TranspInternac", "S_EntradaMerc", "S_ViaEntrada", "S_RFCRemitente", "S_NombreRemitente", "RFCContratante"}
                        Assert.Equal(CStr(captured.Attribute(name)), CStr(imported.Attribute(name)))
                    Next
                    Assert.Equal("Altura", CStr(imported.Descendants("UbicacionParada")(1).Attribute("S_NavegacionTrafico")))
                    Assert.Equal(120D, New CartaPorteCore.BusinessLayer.CLS_EDICartaPorte_BAL().CreateDataSetCartaPorte(id + 2).TotalDistanciaRecorrida)
                    Assert.Equal({"1 23  43  3216  1000001", "2 23  43  3216  1000002", "3 23  43  3216  1000003"},
                                 imported.Descendants("Mercancia").Select(Function(g) String.Join(" | ", g.Elements("MercanciaUbicacion").Select(
                                     Function(u) CStr(u.Attribute("CantiadAEntregar")) & " " & String.Join(", ", u.Elements("SeriesLotes").Select(Function(l) CStr(l.Attribute("S_Pedimento"))))))))
                    Assert.Equal("Documento importado correctamente.", Import(Export(id + 2)).Single()("ResultMessage"))
                End Sub)
        End Using
    End Sub

    ''' <summary>
    ''' A road-transport complement saved as a draft in the capture form ("Pendientes por Emitir" › Nuevo, series CP):
    ''' national origin and destination (the form keeps their ResidenciaFiscal empty), two goods (the first with dimensions)
    ''' and one trailer. Returns its Id.
    ''' </summary>
    Private Shared Function CaptureComplement() As Integer
        Dim book = 0, goods = 0
        Dim texts = Answering(Sub() Call New CLS_MenuOption("CPAG").PerformOption(), DialogResult.Yes,
            Sub(window)
                Select Case window.GetType().Name
                    Case "xCPC500010"
                        Click(window, "Nuevo")
                        window.Close()
                    Case "Form", "xCPC110010"
                        ' The transport type (Autotransporte, the first) and the series.
                        If TypeOf window Is CartaPorte.Forms.xCPC110010 Then Find(Of ComboBox)(window, "SerieComboBox").Text = "CP"
                        Click(window, "Aceptar")
                    Case "CartaPorteForm"
                        Activate(window)
                        book = DirectCast(window, CartaPorte.Forms.CartaPorteForm).SerieInfo.BookId
                        Place(Find(Of Control)(window, "CtrL_UbicacionOrigen"), "EKU9003173C9", "ESCUELA KEMPER URGATE", "42501")
                        Place(Find(Of Control)(window, "CtrL_UbicacionDestino"), "XAXX010101000", "CLIENTE DE PRUEBA", "64000")
                        Tab(window, "Mercancías")
                        Find(Of SimpleButton)(window, "MercAgregarSimpleButton").PerformClick()
                        Find(Of SimpleButton)(window, "MercAgregarSimpleButton").PerformClick()
                        Tab(window, "AutoTransporte Federal")
                        Find(Of SimpleButton)(window, "ATFRemolquesAgregarSimpleButton").PerformClick()
                        Click(window, "Guardar borrador")
                    Case "RemolqueEditForm"
                        Activate(window)
                        Find(Of ButtonEdit)(window, "SubTipoRemolqueButtonEdit").Text = "CTR002"
                        Find(Of TextEdit)(window, "PlacaTextEdit").Text = "ABC1234"
                        Click(window, "Aceptar")
                    Case "CargoGoodsQuantityForm"
                        Activate(window)
                        For Each field In {({"BienesTransportadosButtonEdit", "10101500"}), ({"DescripcionTextEdit", "Animales vivos de granja"}), ({"ClaveUnidadButtonEdit", "H87"}),
                                           ({"UnidadTextEdit", "Pieza"}), ({"MonedaButtonEdit", "MXN"})}
                            Find(Of TextEdit)(window, field(0)).Text = field(1)
                        Next
                        goods += 1
                        If goods = 1 Then Find(Of TextEdit)(window, "DimensionesTextEdit").Text = "30/40/50cm"
                        Find(Of SpinEdit)(window, "CantidadSpinEdit").Value = 2
                        Find(Of SpinEdit)(window, "PesoEnKgSpinEdit").Value = 500
                        Find(Of SpinEdit)(window, "ValorMercanciaSpinEdit").Value = 1000
                        Click(window, "Aceptar")
                End Select
            End Sub)
        Expect(texts, "¿Guardar operación como borrador?", "Borrador guardado correctamente: Id (*)")
        Assert.Equal(2, texts.Count)
        ' The complement is kept under the series' book and the operation, as the pending list's Editar reads it.
        Dim operation = CInt(Text.RegularExpressions.Regex.Match(texts.Last(), "\((\d+)\)").Groups(1).Value)
        Dim bal As New CartaPorteCore.BusinessLayer.CLS_OperacionCartaPorte_BAL
        Return bal.GetOperacionCartaPorte(bal.GetOperacionCartaPorteDataSet(book, operation)).Id
    End Function

    ''' <summary>A national location: RFC, name, country MEX and postal code.</summary>
    Private Shared Sub Place(location As Control, rfc As String, name As String, postalCode As String)
        Find(Of ButtonEdit)(location, "RFCButtonEdit").Text = rfc
        Find(Of TextEdit)(location, "NombreTextEdit").Text = name
        Find(Of ButtonEdit)(location, "PaisButtonEdit").Text = "MEX"
        Find(Of ButtonEdit)(location, "CodigoPostalButtonEdit").Text = postalCode
    End Sub

    ''' <summary>Runs the action in a new temporary folder made the current directory (where CPAX and CPAT work), then removes it.</summary>
    Private Shared Sub InTempFolder(action As Action(Of String))
        Dim folder = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "cp-edi-" & Guid.NewGuid().ToString("N"))).FullName
        Dim previous = Environment.CurrentDirectory
        Environment.CurrentDirectory = folder
        Try
            action(folder)
        Finally
            Environment.CurrentDirectory = previous
            Directory.Delete(folder, True)
        End Try
    End Sub

    ''' <summary>CPAX: the complement's EDI file, written in the current directory without a message.</summary>
    Private Shared Function Export(id As Integer) As String
        Dim file = Path.Combine(Environment.CurrentDirectory, String.Format("CartaPorte_{0}.xml", id))
        IO.File.Delete(file)
        Assert.Empty(Answering(Sub() Call Opt("CPAX", CStr(id)).PerformOption()))
        Assert.True(IO.File.Exists(file))
        Return file
    End Function

    ''' <summary>
    ''' CPAT: the file ("Cargar xml", typed into the open-file dialog) or the folder ("Directorio", opened in the folder
    ''' dialog's tree) is loaded and imported ("Iniciar Importación"); returns the rows of the result grid.
    ''' </summary>
    Private Shared Function Import(target As String) As DataRow()
        Dim isFolder = Directory.Exists(target)
        Dim rows As DataRow() = Nothing
        Dim texts = Answering(Sub() Call New CLS_MenuOption("CPAT").PerformOption(), DialogResult.Yes,
            Sub(window)
                If TypeOf window Is CartaPorte.Forms.CartaPorteImportForm Then
                    Dim grid = Find(Of GridControl)(window, "ValidatedFilesGridControl")
                    Click(window, If(isFolder, "Directorio", "Cargar xml"))
                    Dim count = DirectCast(grid.DataSource, DataTable).Rows.Count
                    Click(window, "Iniciar Importación")
                    ' A folder is imported on a thread: each file's result row comes when it is done.
                    WaitUntil(Function() DirectCast(grid.DataSource, DataTable).Rows.Count = count)
                    rows = DirectCast(grid.DataSource, DataTable).Select()
                    window.Close()
                ElseIf isFolder Then
                    ' Mono's folder dialog: My Computer's branches opened down to the folder, which is chosen.
                    Dim tree = Only(Of TreeView)(window)
                    Dim real = Function(n As TreeNode) CStr(n.GetType().GetProperty("RealPath", BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(n, Nothing))
                    Dim node = tree.Nodes(0).Nodes.Cast(Of TreeNode)().First(Function(n) CStr(n.Tag) = "MyComputer://")
                    Do Until real(node) = target
                        node.Expand()
                        Application.DoEvents()
                        node = node.Nodes.Cast(Of TreeNode)().First(Function(n) real(n) IsNot Nothing AndAlso (target = real(n) OrElse target.StartsWith(real(n).TrimEnd("/"c) & "/")))
                    Loop
                    tree.SelectedNode = node
                    Click(window, "OK")
                Else
                    ' Mono's open-file dialog: its folder typed as the name and opened, then the file's name.
                    Dim name = window.Controls.OfType(Of ComboBox)().Single(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown)
                    For Each typed In {Path.GetDirectoryName(target), Path.GetFileName(target)}
                        name.Text = typed
                        Click(window, "Open")
                    Next
                End If
            End Sub)
        Expect(texts, If(isFolder, "¿Desea Cargar los archivos xml de la carpeta seleccionada ?*", "¿Desea Cargar el archivo seleccionado?*"), "¿Desea iniciar la importación de los xml?")
        Assert.Equal(2, texts.Count)
        Return rows
    End Function

    ''' <summary>A document of series A: captured through the series' integrator (CPAF 01), issued with "Emitir" in the pending list.</summary>
    Private Shared Sub Issue()
        CapturePreInvoice()
        Run("CPAG", "Se emitió el comprobante A-* con el folio fiscal *.",
            Sub(window)
                Click(window, "Emitir")
                window.Close()
            End Sub, answer:=DialogResult.Yes)
    End Sub

    ''' <summary>Runs CPAH: the issued list, searched for this month, goes to onList and is closed; other windows it opens (wait forms too) go to onOther.</summary>
    Private Shared Function InIssuedList(onList As Action(Of Form), Optional onOther As Action(Of Form) = Nothing) As List(Of String)
        Return Answering(Sub() Call New CLS_MenuOption("CPAH").PerformOption(), DialogResult.Yes,
            Sub(window)
                If window.Name <> "xCPC600010" Then
                    If onOther IsNot Nothing Then onOther(window)
                    Return
                End If
                Find(Of SimpleButton)(window, "SearchSimpleButton").PerformClick()
                onList(window)
                window.Close()
            End Sub)
    End Function

    Private Shared Function Grid(list As Form) As GridView
        Return DirectCast(Find(Of GridControl)(list, "InvoicesGridControl").MainView, GridView)
    End Function

    Private Shared Function Opt(key As String, ParamArray parameters As String()) As CLS_MenuOption
        Return New CLS_MenuOption(key) With {.ParameterList = parameters.ToList()}
    End Function

    ''' <summary>Fails unless each pattern (literal but for *) matches one of the texts.</summary>
    Private Shared Sub Expect(texts As List(Of String), ParamArray expected As String())
        Assert.True(expected.All(Function(e) texts.Any(Function(t) t Like e.Replace("[", "[[]").Replace("?", "[?]").Replace("#", "[#]"))), String.Format("se esperaba ""{0}"", llegó: {1}", String.Join(""", """, expected), String.Join(" | ", texts)))
    End Sub

End Class
