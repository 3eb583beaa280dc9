Imports System.Reflection
Imports CartaPorte.Classes
Imports CartaPorteCore.EntityObjects
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports Xunit

''' <summary>
''' The capture form of a pre-invoice: "Pendientes por Emitir" (CPAG) › Nuevo › Autotransporte ›
''' series, filled through its dialogs and lookups, saved, and reopened there with Editar.
''' </summary>
Public Class CaptureFormTests

    ' Handlers of the next windows the program opens, in the order they open.
    Private Shared ReadOnly NextWindows As New Queue(Of Action(Of Form))

    ''' <summary>Runs CPAG and hands its list to onList; returns every message shown.</summary>
    Private Shared Function Pending(onList As Action(Of Form), Optional answer As DialogResult = DialogResult.OK) As List(Of String)
        ' NextWindows is Shared, so handlers left queued by an earlier test that stopped part-way
        ' would still be there; clearing it leaves onList as the only handler for this run.
        NextWindows.Clear()
        ' The first window CPAG opens is the pending list, so its handler has to be at the head of
        ' the queue.
        NextWindows.Enqueue(onList)
        ' The lambda passed third handles each window Answering reports, and answer goes along
        ' with it; the messages it collects are what Pending returns.
        Return Answering(Sub() Call New CLS_MenuOption("CPAG").PerformOption(), answer,
            Sub(window)
                ' A window that opens with no handler queued fails the test at once, and the
                ' message names it by its title.
                Assert.True(NextWindows.Count > 0, "Ventana inesperada: " & window.Text)
                ' Handlers are taken first in, first out, so every Opening call must queue them in
                ' the exact order the program opens the windows.
                Dim handle = NextWindows.Dequeue()
                Activate(window)
                ' The handler runs inside Try so the FormClosing override below is still attached
                ' when an assertion in the handler throws.
                Try
                    handle(window)
                Finally
                    ' Mono cancels closing while any editor holds an invalid value: the step is over, let it close.
                    AddHandler window.FormClosing, Sub(s, e) e.Cancel = False
                End Try
            End Sub)
    End Function

    ''' <summary>Runs action, handing the windows it opens to the handlers in order.</summary>
    Private Shared Sub Opening(action As Action, ParamArray handlers As Action(Of Form)())
        ' All handlers are queued before action runs, because the windows open during action;
        ' queuing them afterwards would leave the queue empty and trip the assertion in Pending.
        For Each h In handlers
            NextWindows.Enqueue(h)
        Next
        ' Handlers may call Opening again, for example Lookup inside a dialog handler, and that
        ' adds to the same queue while the outer window is still open.
        action()
    End Sub

    ''' <summary>In the list: Nuevo › Autotransporte › the series › the capture form, handed to fill once its data has loaded.</summary>
    Private Shared Sub NewCapture(list As Form, fill As Action(Of Forms.CartaPorteForm), Optional serie As String = "CP")
        ' Three windows follow Nuevo: the type dialog, accepted as it opens with nothing changed;
        ' the series picker; and the capture form itself.
        Opening(Sub() Click(list, "Nuevo"),
                Sub(tipo) Click(tipo, "Aceptar"),
                Sub(picker)
                    ' The combo is found through Find, not Field, so the Field rule about user
                    ' controls does not apply to it.
                    Dim series = Find(Of ComboBox)(picker, "SerieComboBox")
                    ' FindStringExact gives -1 when serie is not listed, and SelectedIndex = -1
                    ' clears the selection; an unknown series therefore reaches Aceptar with
                    ' nothing chosen. The client-lookup test passes "A" instead of the default
                    ' "CP".
                    series.SelectedIndex = series.FindStringExact(serie)
                    Click(picker, "Aceptar")
                End Sub,
                Sub(form) fill(DirectCast(form, Forms.CartaPorteForm)))
    End Sub

    ''' <summary>A new capture of the series, from a fresh pending list; returns every message shown.</summary>
    Private Shared Function Capture(fill As Action(Of Forms.CartaPorteForm), Optional serie As String = "CP") As List(Of String)
        ' The list handler only starts the new capture, and answer keeps its default of OK.
        Return Pending(Sub(list) NewCapture(list, fill, serie))
    End Function

    ''' <summary>The control of that name on root itself, not inside one of its user controls (the location panels).</summary>
    Private Shared Function Field(Of T As Control)(root As Control, name As String) As T
        ' Controls.Find with True also searches inside nested user controls. Single then keeps
        ' only the match whose nearest UserControl or Form ancestor is root, and it throws on zero
        ' or several survivors. For example, both location panels hold an IDUbicacionButtonEdit:
        ' asking the form finds two, neither belongs to it, and the call fails; asking
        ' CtrL_UbicacionOrigen finds only its own.
        Return root.Controls.Find(name, True).OfType(Of T)().Single(Function(c)
                                                                        Dim p = c.Parent
                                                                        ' The walk starts at c.Parent, so a user control
                                                                        ' such as a location panel counts as belonging to
                                                                        ' the form or control it sits on. Root must itself
                                                                        ' be a UserControl or a Form, because the walk stops
                                                                        ' only at those.
                                                                        Do Until TypeOf p Is UserControl OrElse TypeOf p Is Form
                                                                            p = p.Parent
                                                                        Loop
                                                                        Return p Is root
                                                                    End Function)
    End Function

    ''' <summary>
    ''' Each value has the form name=text, for example "DimensionesTextEdit=30/40/30cm". Text is set
    ''' directly, so the editor's lookup is never opened.
    ''' </summary>
    Private Shared Sub Type(root As Control, ParamArray values As String())
        ' Split with a count of 2 cuts only at the first "=", so text that contains "=" stays
        ' whole. An entry with no "=" yields one part, and pair(1) then throws.
        For Each pair In values.Select(Function(v) v.Split({"="c}, 2))
            Field(Of Control)(root, pair(0)).Text = pair(1)
        Next
    End Sub

    Private Shared Function Text(root As Control, editor As String) As String
        Return Field(Of Control)(root, editor).Text
    End Function

    ''' <summary>
    ''' Because Field filters with OfType(Of SpinEdit), a control of another type under that name is
    ''' not found and Single throws. The totals the tests read this way are SpinEdits, and they are
    ''' compared as Decimal.
    ''' </summary>
    Private Shared Function Value(root As Control, spin As String) As Decimal
        Return Field(Of SpinEdit)(root, spin).Value
    End Function

    ''' <summary>
    ''' The grid must be bound to an IList; the tests read Count or cast its rows to entity types.
    ''' </summary>
    Private Shared Function Rows(root As Control, grid As String) As IList
        Return DirectCast(Field(Of GridControl)(root, grid).DataSource, IList)
    End Function

    ''' <summary>A goods line as key|description|quantity|unit|dimensions|kg, then origin|destination|quantity of each quantity carried.</summary>
    Private Shared Function Describe(g As CLS_CartaPorteMercancia_Info) As String
        ' Six line fields come first, then one origin|destination|quantity triple per carried
        ' quantity, all joined through ToString. For example, ten units carried from 000001 to
        ' 000002 end in "|000001|000002|10". A line with no carried quantities stops after the
        ' weight.
        Return String.Join("|", {g.BienesTransportados, g.Descripcion, g.Cantidad, g.ClaveUnidad, g.Dimensiones, g.PesoEnKg}.
                                Concat(g.CantidadesTransportadas.SelectMany(Function(c) {c.IDOrigen, c.IDDestino, CStr(c.CantidadTransporta)})))
    End Function

    ''' <summary>Clicks the named button of root (it must be visible and enabled, as for a user).</summary>
    Private Shared Sub Press(root As Control, button As String)
        Dim b = Field(Of Button)(root, button)
        ' PerformClick raises Click only when the button can be selected, so without this check a
        ' hidden or disabled button would be skipped silently instead of failing the test.
        Assert.True(b.CanSelect, button)
        b.PerformClick()
        ' DoEvents lets messages posted by the click be handled before the next step reads the
        ' form.
        Application.DoEvents()
    End Sub

    ''' <summary>Presses the editor's button (F4 help) and picks in the lookup the row holding key.</summary>
    Private Shared Sub Lookup(root As Control, editor As String, key As String)
        ' The editor's button area is the child control whose runtime type is named
        ' EditorButtonPart; First throws if the editor has no such part.
        Dim part = Field(Of ButtonEdit)(root, editor).Controls.Cast(Of Control)().First(Function(c) c.GetType().Name = "EditorButtonPart")
        ' The help window opens during the mouse events, so Pick must already be queued by Opening
        ' before they fire.
        Opening(Sub()
                    For Each m In {"OnMouseDown", "OnMouseUp"}
                        ' The protected OnMouseDown and then OnMouseUp are called through
                        ' reflection with a single left click at (2,2), inside the part, just as a
                        ' real press would arrive.
                        GetType(Control).GetMethod(m, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(part, {New MouseEventArgs(MouseButtons.Left, 1, 2, 2, 0)})
                    Next
                End Sub,
                Sub(help) Pick(help, key))
    End Sub

    ''' <summary>The setup, then the master-catalog rows the captures pick: client, branch, products, locations, operator, vehicle.</summary>
    Private Shared Sub PrepareCatalogs()
        ' Prepare runs first, then one subset row per catalog entry. Each string is column=value,
        ' in the same form that Type uses.
        Prepare()
        AddSubsetRow("CPAP", "RFC=XAXX010101000", "RazonSocial=PUBLICO EN GENERAL", "Email=cliente@example.com", "UsoCFDI=S01", "Pais=MEX",
                     "CodigoPostal=06000", "Estado=CMX", "Municipio=015", "Localidad=01", "Colonia=0001", "Calle=Reforma", "NoExterior=10")
        AddSubsetRow("CPAQ", "RFC=" & Rfc, "Nombre=MATRIZ", "Pais=MEX", "CodigoPostal=42501", "Estado=HID", "Municipio=048", "Calle=Juarez", "NoExterior=1", "LugarExpedicion=42501")
        ' These values drive the totals checked later: FLETE is worth 50 per unit with a discount
        ' of 10, so two units give a subtotal of 100 and a discount of 10.
        AddSubsetRow("CPAR", "Clave=FLETE", "Descripcion=Flete local", "ClaveProdServ=78101800", "ClaveUnidad=E48", "Medida=Servicio", "Descuento=10", "ValorUnitario=50")
        AddSubsetRow("CPAR", "Clave=MANIOBRA", "Descripcion=Maniobras", "ClaveProdServ=78101801", "ClaveUnidad=E48", "Medida=Servicio", "Descuento=0", "ValorUnitario=20")
        ' The two location keys, 000001 and 000002, are the ones FillLocations and AddGoods pick
        ' as origin and destination.
        AddSubsetRow("CPAO", "IDUbicacion=000001", "RFC=" & Rfc, "Nombre=BODEGA PACHUCA", "Pais=MEX", "Estado=HID", "CodigoPostal=42501", "Calle=Juarez")
        AddSubsetRow("CPAO", "IDUbicacion=000002", "RFC=XAXX010101000", "Nombre=CLIENTE CENTRO", "Pais=MEX", "Estado=CMX", "CodigoPostal=06000", "Calle=Reforma")
        AddSubsetRow("CPAK", "RFC=XIA190128J61", "Nombre=Juan Pérez", "NumLicencia=A1234567")
        ' After Editar, the vehicle fields are checked against this row: permit, number, policy,
        ' insurer, configuration, plate and model year.
        AddSubsetRow("CPAS", "Clave=T1", "PlacaVM=501AA2", "PermisoSCT=TPAF01", "NumPermisoSCT=SCT-123", "NumPolizaSeguro=POL-9", "NombreAseguradora=Seguros Unidos",
                     "ConfigVehicular=C2", "AnioModeloVM=2020")
    End Sub

    ''' <summary>Agregar concept: the product from its lookup, then quantity and IVA rate.</summary>
    Private Shared Sub AddConcept(form As Form, product As String, quantity As Decimal)
        ' Ordering matters here: the concept dialog's handler runs its own Lookup, which queues
        ' the help window while the dialog is open.
        Tab(form, "Conceptos")
        Opening(Sub() Press(form, "ConcAgregarSimpleButton"),
                Sub(concept)
                    Lookup(concept, "ClaveProductoButtonEdit", product)
                    Field(Of SpinEdit)(concept, "CantidadSpinEdit").Value = quantity
                    ' A 16% rate on FLETE × 2 gives 16% of (100 − 10) = 14.4.
                    Field(Of SpinEdit)(concept, "IVAPorcientoSpinEdit").Value = 16
                    Click(concept, "Aceptar")
                End Sub)
    End Sub

    ''' <summary>Origin and destination panels from the location lookup, 120 km to the destination.</summary>
    Private Shared Sub FillLocations(form As Form)
        Tab(form, "Ubicaciones")
        Tab(form, "Origen")
        ' The lookup is scoped to the origin panel, because the destination panel holds an editor
        ' of the same name.
        Lookup(Field(Of Control)(form, "CtrL_UbicacionOrigen"), "IDUbicacionButtonEdit", "000001")
        Tab(form, "Destino")
        Dim destino = Field(Of Control)(form, "CtrL_UbicacionDestino")
        Lookup(destino, "IDUbicacionButtonEdit", "000002")
        ' Only the destination carries a distance, and this 120 km is the base of the total
        ' distance checks (120 + 30 + 50 = 200).
        Field(Of SpinEdit)(destino, "DistanciaRecorridaSpinEdit").Value = 120
    End Sub

    ''' <summary>Agregar goods: 78101800 from its lookup, quantity with its unit and weight, and the quantity carried from the origin to the destination (first Aceptar without them, when asked).</summary>
    Private Shared Sub AddGoods(form As Form, quantity As Decimal, Optional acceptEmpty As Boolean = False)
        ' Two dialogs nest here: the goods dialog, and inside it the carried-quantity dialog
        ' opened by AgregarSimpleButton. Each has its handler queued just before the press that
        ' opens it.
        Tab(form, "Mercancías")
        Opening(Sub() Press(form, "MercAgregarSimpleButton"),
                Sub(goods)
                    Lookup(goods, "BienesTransportadosButtonEdit", "78101800")
                    Field(Of SpinEdit)(goods, "CantidadSpinEdit").Value = quantity
                    ' The unit and dimensions are typed rather than looked up; the product's
                    ' description comes from the 78101800 lookup.
                    Type(goods, "ClaveUnidadButtonEdit=H87", "DimensionesTextEdit=30/40/30cm")
                    Field(Of SpinEdit)(goods, "PesoEnKgSpinEdit").Value = 100
                    Opening(Sub() Press(goods, "AgregarSimpleButton"),
                            Sub(carried)
                                ' Accepting before any origin is chosen yields "El campo
                                ' [IDOrigen] es obligatorio." and leaves the dialog open, so the
                                ' lookups below keep working in the same window.
                                If acceptEmpty Then Click(carried, "Aceptar")
                                Lookup(carried, "IDOrigenButtonEdit", "000001")
                                Lookup(carried, "IDDestinoButtonEdit", "000002")
                                ' The carried quantity equals the line quantity, so each line
                                ' shows a single triple carrying all of it.
                                Field(Of SpinEdit)(carried, "CantidadSpinEdit").Value = quantity
                                Click(carried, "Aceptar")
                            End Sub)
                    Click(goods, "Aceptar")
                End Sub)
    End Sub

    ''' <summary>
    ''' A valid road capture: header, one concept with the locations and weights, one goods line with
    ''' the vehicle, one operator; between runs after each of the first three parts.
    ''' </summary>
    Private Shared Sub FillRoadCapture(form As Form, Optional between As Action = Nothing)
        Tab(form, "Comprobante")
        Lookup(form, "ExpedidoEnButtonEdit", "MATRIZ")
        Lookup(form, "RFCReceptorButtonEdit", "XAXX010101000")
        Type(form, "UsoCFDIButtonEdit=S01")
        ' Called right after the header: in the save-and-edit test this Guardar reports the
        ' missing concept.
        between?.Invoke()
        AddConcept(form, "FLETE", 2)
        FillLocations(form)
        Tab(form, "Mercancías")
        ' The gross total weight of 100 matches the 100 kg that AddGoods sets on its single line.
        Field(Of SpinEdit)(form, "MercPesoBrutoTotalSpinEdit").Value = 100
        Type(form, "MercUnidadPesoButtonEdit=KGM")
        ' After the concept, locations and weights, a Guardar here reports the missing goods line.
        between?.Invoke()
        AddGoods(form, 10)
        Tab(form, "AutoTransporte Federal")
        Lookup(form, "ATFButtonEdit", "T1")
        ' After the goods line and vehicle, a Guardar here reports the missing operator, the last
        ' part this method fills.
        between?.Invoke()
        Tab(form, "Figura Transporte")
        Opening(Sub() Press(form, "OperAgregarSimpleButton"),
                Sub(operador)
                    Lookup(operador, "RFCButtonEdit", "XIA190128J61")
                    Click(operador, "Aceptar")
                End Sub)
    End Sub

    <Fact>
    Public Sub ClientLookupFillsTheReceiverAndAnUnknownPostalCodeIsRefused()
        Using New FreshDatabase()
            PrepareCatalogs()
            Dim texts = Capture(
                Sub(form)
                    Assert.Equal("CAPTURA DE PRE-FACTURA (AUTO-TRANSPORTE FEDERAL)", form.Text)
                    Lookup(form, "RFCReceptorButtonEdit", "XAXX010101000")
                    ' Every receiver editor takes its value from the client catalog row, item for
                    ' item in the order the names are listed.
                    Assert.Equal({"PUBLICO EN GENERAL", "cliente@example.com", "S01", "MEX", "06000", "CMX", "015", "01", "0001", "Reforma", "10"},
                                 {"RazonSocialTextEdit", "CorreoTextEdit", "UsoCFDIButtonEdit", "PaisButtonEdit", "CodigoPostalButtonEdit", "EstadoButtonEdit",
                                  "MunicipioButtonEdit", "LocalidadButtonEdit", "ColoniaButtonEdit", "CalleTextEdit", "NumExteriorTextEdit"}.Select(Function(n) Field(Of Control)(form, n).Text))
                    ' A postal code typed outside the catalog is caught only on Guardar, which
                    ' both sets the editor's ErrorText and shows one message prefixed with the
                    ' field's caption.
                    Type(form, "CodigoPostalButtonEdit=99999")
                    Click(form, "Guardar")
                    Assert.Equal("La clave ""99999"" no existe en el catálogo.", Field(Of ButtonEdit)(form, "CodigoPostalButtonEdit").ErrorText)
                End Sub, "A")
            ' One message in all: the lookup itself raised none.
            Assert.Equal({"El valor del campo [Código Postal] no es válido: La clave ""99999"" no existe en el catálogo."}, texts)
        End Using
    End Sub

    <Fact>
    Public Sub ConceptsAddUpToTheTotals()
        Using New FreshDatabase()
            PrepareCatalogs()
            Dim totals = {"SubtotalTextEdit", "DescuentoTextEdit", "IVACalculadoTextEdit", "TotalAPagarTextEdit"}
            Dim texts = Capture(
                Sub(form)
                    Tab(form, "Conceptos")
                    Opening(Sub() Press(form, "ConcAgregarSimpleButton"),
                            Sub(concept)
                                ' The first Aceptar with nothing chosen reports the missing
                                ' product; the second, after the lookup, reports the quantity,
                                ' which is still not above 0.
                                Click(concept, "Aceptar")
                                Lookup(concept, "ClaveProductoButtonEdit", "FLETE")
                                Click(concept, "Aceptar")
                                Field(Of SpinEdit)(concept, "CantidadSpinEdit").Value = 2
                                Field(Of SpinEdit)(concept, "IVAPorcientoSpinEdit").Value = 16
                                Click(concept, "Aceptar")
                            End Sub)
                    ' FLETE × 2 at 50 gives a subtotal of 100 and a discount of 10; 16% of 90 is
                    ' 14.4, and 90 + 14.4 = 104.4.
                    Assert.Equal({100D, 10D, 14.4D, 104.4D}, totals.Select(Function(n) Value(form, n)))
                    AddConcept(form, "MANIOBRA", 1)
                    Assert.Equal(2, Rows(form, "ConceptosGridControl").Count)
                    ' MANIOBRA × 1 at 20 with no discount gives a subtotal of 100 + 20 = 120 with
                    ' the discount still 10; 16% of 110 is 17.6, and 110 + 17.6 = 127.6.
                    Assert.Equal({120D, 10D, 17.6D, 127.6D}, totals.Select(Function(n) Value(form, n)))
                End Sub)
            Assert.Equal({"El campo [Clave de Producto] es obligatorio.", "El campo [Cantidad] es obligatorio. Debe ser un valor mayor a 0."}, texts)
        End Using
    End Sub

    <Fact>
    Public Sub TotalDistanceAddsTheFurtherDestinations()
        Using New FreshDatabase()
            PrepareCatalogs()
            Dim texts = Capture(
                Sub(form)
                    FillLocations(form)
                    Assert.Equal("BODEGA PACHUCA", Text(Field(Of Control)(form, "CtrL_UbicacionOrigen"), "NombreTextEdit"))
                    Assert.Equal("06000", Text(Field(Of Control)(form, "CtrL_UbicacionDestino"), "CodigoPostalButtonEdit"))
                    Tab(form, "Ubicaciones intermedias")
                    ' Two intermediate destinations are added; only the first one (30) gets an
                    ' Aceptar before its distance is set, so the required-distance message appears
                    ' exactly once.
                    For Each km In {30D, 50D}
                        Opening(Sub() Press(form, "UbicAgregarDestinoSimpleButton"),
                                Sub(dialog)
                                    Dim destino = Find(Of Control)(dialog, "CtrL_Ubicacion1")
                                    Type(destino, "PaisButtonEdit=MEX", "EstadoButtonEdit=JAL", "CodigoPostalButtonEdit=44100")
                                    If km = 30D Then Click(dialog, "Aceptar")
                                    Field(Of SpinEdit)(destino, "DistanciaRecorridaSpinEdit").Value = km
                                    Click(dialog, "Aceptar")
                                End Sub)
                    Next
                    ' The grid holds only the two added destinations, not the origin or
                    ' destination panel.
                    Assert.Equal(2, Rows(form, "UbicacionesGridControl").Count)
                    ' The total is the destination's 120 plus 30 and 50, which is 200.
                    Assert.Equal(200D, Value(form, "TotalDIstanciaRecorridaSpinEdit"))
                End Sub)
            Assert.Equal({"El campo [Distancia recorrida] es obligatorio. Debe ser un valor mayor a 0."}, texts)
        End Using
    End Sub

    <Fact>
    Public Sub GoodsLinesCarryTheirQuantitiesAndAreCounted()
        Using New FreshDatabase()
            PrepareCatalogs()
            Dim texts = Capture(
                Sub(form)
                    FillLocations(form)
                    ' Only the first line uses acceptEmpty, so the IDOrigen message is expected
                    ' once.
                    AddGoods(form, 10, True)
                    AddGoods(form, 5)
                    ' The goods count follows the lines, not their quantities: 10 and 5 still
                    ' count as 2.
                    Assert.Equal(2D, Value(form, "MercNumTotalMercanciaSpinEdit"))
                    Assert.Equal({"78101800|Transporte de carga por carretera|10|H87|30/40/30cm|100|000001|000002|10",
                                  "78101800|Transporte de carga por carretera|5|H87|30/40/30cm|100|000001|000002|5"},
                                 Rows(form, "MercanciasGridControl").Cast(Of CLS_CartaPorteMercancia_Info)().Select(AddressOf Describe))
                End Sub)
            Assert.Equal({"El campo [IDOrigen] es obligatorio."}, texts)
        End Using
    End Sub

    <Fact>
    Public Sub RoadCaptureIsSavedAndComesBackWithEdit()
        Using New FreshDatabase()
            PrepareCatalogs()
            Dim texts = Pending(
                Sub(list)
                    NewCapture(list, Sub(form)
                                         ' Each of the three between calls clicks Guardar on a
                                         ' capture still missing its next part, so three refusals
                                         ' come before the real save.
                                         FillRoadCapture(form, Sub() Click(form, "Guardar"))
                                         Click(form, "Guardar")
                                     End Sub)
                    ' Selecting the first row decides which operation Editar opens; it is the one
                    ' just saved.
                    Dim grid = Only(Of DataGridView)(list)
                    grid.CurrentCell = grid.Rows(0).Cells(0)
                    Opening(Sub() Click(list, "Editar"),
                            Sub(form)
                                Assert.Equal({"MATRIZ", "XAXX010101000", "PUBLICO EN GENERAL", "cliente@example.com", "S01", "MEX", "06000", "CMX", "015", "Reforma", "10",
                                              "T1", "TPAF01", "SCT-123", "POL-9", "Seguros Unidos", "C2", "501AA2"},
                                             {"ExpedidoEnButtonEdit", "RFCReceptorButtonEdit", "RazonSocialTextEdit", "CorreoTextEdit", "UsoCFDIButtonEdit", "PaisButtonEdit",
                                              "CodigoPostalButtonEdit", "EstadoButtonEdit", "MunicipioButtonEdit", "CalleTextEdit", "NumExteriorTextEdit", "ATFButtonEdit",
                                              "ATFPermSCTButtonEdit", "ATFNumPermSCTTextEdit", "ATFNumPolizaSeguroTextEdit", "ATFNombreAsegTextEdit", "ATFConfigVehicularButtonEdit",
                                              "ATFPlacaVMTextEdit"}.Select(Function(n) Text(form, n)))
                                ' These are the same totals as in the concept test, plus 120 km,
                                ' the 100 kg gross weight, one goods line and the vehicle's model
                                ' year.
                                Assert.Equal({100D, 10D, 14.4D, 104.4D, 120D, 100D, 1D, 2020D},
                                             {"SubtotalTextEdit", "DescuentoTextEdit", "IVACalculadoTextEdit", "TotalAPagarTextEdit", "TotalDIstanciaRecorridaSpinEdit",
                                              "MercPesoBrutoTotalSpinEdit", "MercNumTotalMercanciaSpinEdit", "ATFAnioModeloSpinEdit"}.Select(Function(n) Value(form, n)))
                                Assert.Equal("KGM", Text(form, "MercUnidadPesoButtonEdit"))
                                Dim origen = Field(Of Control)(form, "CtrL_UbicacionOrigen"), destino = Field(Of Control)(form, "CtrL_UbicacionDestino")
                                Assert.Equal({"000001", "BODEGA PACHUCA", "42501", "000002", "CLIENTE CENTRO", "06000"},
                                             {Text(origen, "IDUbicacionButtonEdit"), Text(origen, "NombreTextEdit"), Text(origen, "CodigoPostalButtonEdit"),
                                              Text(destino, "IDUbicacionButtonEdit"), Text(destino, "NombreTextEdit"), Text(destino, "CodigoPostalButtonEdit")})
                                Assert.Equal(120D, Value(destino, "DistanciaRecorridaSpinEdit"))
                                ' Single fails if saving and reloading left the concept missing or
                                ' doubled.
                                Dim c = DirectCast(Rows(form, "ConceptosGridControl").Cast(Of Object)().Single(), LORVAVEX.MINETRA.Satelites.Dalvatix.CLS_OperacionDetalleInfo)
                                ' The code, unit, unit value and discount come from the FLETE
                                ' catalog row; the quantity 2 and IVA 16 come from AddConcept.
                                Assert.Equal("FLETE|78101800|E48|2|50|10|16", String.Join("|", c.Identificacion, c.ClaveProdServ, c.ClaveUnidad, c.Cantidad, c.ValorUnitario, c.DescuentoImporte, c.IvaPorciento))
                                Assert.Equal("78101800|Transporte de carga por carretera|10|H87|30/40/30cm|100|000001|000002|10",
                                             Describe(Rows(form, "MercanciasGridControl").Cast(Of CLS_CartaPorteMercancia_Info)().Single()))
                                Assert.Equal("XIA190128J61|Juan Pérez|A1234567", Rows(form, "OperadoresGridControl").Cast(Of CLS_CartaPorteOperador_Info)().
                                                                          Select(Function(o) o.RFC & "|" & o.Nombre & "|" & o.NumLicencia).Single())
                            End Sub)
                End Sub)
            ' The order of the messages mirrors FillRoadCapture: concept, goods, then operator,
            ' and only then the save as Id 1.
            Assert.Equal({"No se ha capturado ningún concepto.", "No se ha capturado ninguna mercancía.",
                          "No se ha capturado ningún Operador en la sección Figura Transporte.", "Operación guardada correctamente: Id (1)"}, texts)
        End Using
    End Sub

    <Fact>
    Public Sub DraftIsSavedOnlyAfterYes()
        Using New FreshDatabase()
            PrepareCatalogs()
            ' Both answers run against one database, so "Id (1)" after Yes also shows that the No
            ' pass stored nothing.
            For Each answer In {DialogResult.No, DialogResult.Yes}
                Dim texts = Pending(
                    Sub(list)
                        NewCapture(list, Sub(form)
                                             Lookup(form, "RFCReceptorButtonEdit", "XAXX010101000")
                                             AddConcept(form, "FLETE", 2)
                                             Click(form, "Guardar borrador")
                                             ' Yes closes the form with OK; No leaves DialogResult
                                             ' at None, so the form stays open.
                                             Assert.Equal(If(answer = DialogResult.Yes, DialogResult.OK, DialogResult.None), form.DialogResult)
                                         End Sub)
                        ' The list shows the saved draft as such.
                        Assert.Equal(If(answer = DialogResult.Yes, {True}, {}), Only(Of DataGridView)(list).Rows.Cast(Of DataGridViewRow)().
                                         Select(Function(r) CBool(DirectCast(r.DataBoundItem, DataRowView)("IsDraft"))))
                    End Sub, answer)
                ' The confirmation is asked both times; only Yes adds the saved-draft message.
                Assert.Equal(If(answer = DialogResult.Yes, {"¿Guardar operación como borrador?", "Borrador guardado correctamente: Id (1)"}, {"¿Guardar operación como borrador?"}), texts)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub InternationalTransportNeedsEntryOrExitAndItsRoute()
        Using New FreshDatabase()
            PrepareCatalogs()
            Dim texts = Capture(
                Sub(form)
                    ' Starting from a complete road capture means only the international fields
                    ' can cause the refusals that follow.
                    FillRoadCapture(form)
                    Tab(form, "Carta Porte")
                    Field(Of CheckEdit)(form, "TranspInternacionalCheckEdit").Checked = True
                    ' The first Guardar lacks entry/exit, the second lacks the route, and the
                    ' third saves; each step fills exactly what the previous refusal named.
                    Click(form, "Guardar")
                    Field(Of ComboBoxEdit)(form, "EntradaSalidaComboBoxEdit").SelectedIndex = 0
                    Click(form, "Guardar")
                    Lookup(form, "ViaEntradaSalidaButtonEdit", "01")
                    Click(form, "Guardar")
                End Sub)
            Assert.Equal({"El campo [Entrada/Salida de mercancía] es obligatorio.", "El campo [Vía de entrada/salida] es obligatorio.",
                          "Operación guardada correctamente: Id (1)"}, texts)
        End Using
    End Sub

End Class
