Imports System.Reflection
Imports CartaPorte.Classes
Imports CartaPorte.Forms
Imports CartaPorteCore.General.CLS_Enumeradores
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports Xunit

''' <summary>The transport sections of the capture form (road, maritime, air, rail) and its transport figures.</summary>
Public Class TransportSectionsTests

    ''' <summary>Drives the window the next Open brings up (a section's dialog or an F4 lookup).</summary>
    Private _dialog As Action(Of Form)

    ''' <summary>
    ''' Pendientes por Emitir › Nuevo › transport type › series CP (or › Editar on the listed pre-invoice):
    ''' the capture form, activated, goes to fill. Message boxes are answered Sí; their texts are returned.
    ''' </summary>
    Private Function Capture(tipo As eTipoTransporte, fill As Action(Of Form), Optional button As String = "Nuevo") As List(Of String)
        ' Each window the option brings up is told apart by its type or title; windows that none
        ' of the branches recognise go to _dialog.
        Return Answering(Sub() Call New CLS_MenuOption("CPAG").PerformOption(), DialogResult.Yes,
            Sub(window)
                Activate(window)
                If TypeOf window Is xCPC500010 Then
                    Click(window, button)
                    ' After the button is clicked, the list is closed so the option can end once
                    ' the capture form is done.
                    window.Close()
                ElseIf window.Text = "Tipo de transporte" Then
                    ' The index is the enum value minus one, so a type whose value is 1 picks the
                    ' first item.
                    Only(Of ComboBox)(window).SelectedIndex = tipo - 1
                    Click(window, "Aceptar")
                ElseIf TypeOf window Is xCPC110010 Then
                    Dim series = Find(Of ComboBox)(window, "SerieComboBox")
                    ' FindStringExact returns -1 when CP is not listed, which leaves no series
                    ' selected.
                    series.SelectedIndex = series.FindStringExact("CP")
                    Click(window, "Aceptar")
                ElseIf TypeOf window Is Forms.CartaPorteForm Then
                    fill(window)
                Else
                    ' The handler is the one set by the most recent Open, so Open must set it
                    ' before the action that brings the window up.
                    _dialog(window)
                End If
            End Sub)
    End Function

    ''' <summary>Clicks the button (or the lookup button of the editor) and hands the window it opens to dialog.</summary>
    Private Sub Open(window As Form, control As String, dialog As Action(Of Form))
        ' Set before the click so the window it opens finds a handler. A nested Open overwrites it
        ' and nothing restores the outer handler afterwards.
        _dialog = dialog
        Dim target = Find(Of Control)(window, control)
        If TypeOf target Is ButtonEdit Then
            ' OnButtonClick is not public, so it is invoked by reflection with the editor's first
            ' button, as if that button had been pressed.
            GetType(ButtonEdit).GetMethod("OnButtonClick", BindingFlags.NonPublic Or BindingFlags.Instance).
                Invoke(target, {New ButtonPressedEventArgs(DirectCast(target, ButtonEdit).Properties.Buttons(0))})
        Else
            ' Any target that is not a ButtonEdit must be a SimpleButton; anything else makes
            ' DirectCast throw InvalidCastException.
            DirectCast(target, SimpleButton).PerformClick()
        End If
        ' DoEvents processes the messages the click queued before the caller goes on.
        Application.DoEvents()
    End Sub

    ''' <summary>The rows a grid of the window shows, each as the cells of the fields joined by "|".</summary>
    Private Shared Function Rows(window As Form, grid As String, ParamArray fields As String()) As String()
        Dim view = DirectCast(Find(Of GridControl)(window, grid).MainView, GridView)
        ' One string for each row index from 0 to RowCount - 1. Convert.ToString turns a null cell
        ' into an empty string, so a missing value shows as an empty field, e.g. "TC02||25".
        Return Enumerable.Range(0, view.RowCount).Select(Function(i) String.Join("|", fields.Select(Function(f) Convert.ToString(view.GetRowCellValue(i, f))))).ToArray()
    End Function

    ''' <summary>The texts of the window's editors.</summary>
    Private Shared Function Text(window As Form, ParamArray editors As String()) As String()
        ' ButtonEdit and SpinEdit editors are found as well, because in DevExpress both derive
        ' from TextEdit.
        Return editors.Select(Function(e) Find(Of TextEdit)(window, e).Text).ToArray()
    End Function

    <Fact>
    Public Sub RoadVehicleComesFromItsLookupAndTrailersFromTheirDialog()
        Using New FreshDatabase()
            Prepare()
            AddSubsetRow("CPAS", "Clave=TR01", "PlacaVM=501AA2", "PermisoSCT=TPAF01", "NumPermisoSCT=SCT-0042", "NumPolizaSeguro=POL-778",
                         "NombreAseguradora=Seguros Atlas", "ConfigVehicular=C2", "AnioModeloVM=2020")
            Dim texts = Capture(eTipoTransporte.AutoTransporteFederal,
                Sub(form)
                    ' Picking TR01 fills the vehicle editors from the catalog row added above; the
                    ' next assertion checks them.
                    Open(form, "ATFButtonEdit", Sub(lookup) Pick(lookup, "TR01"))
                    Assert.Equal({"TPAF01", "SCT-0042", "POL-778", "Seguros Atlas", "C2", "501AA2", "2020"},
                                 Text(form, "ATFPermSCTButtonEdit", "ATFNumPermSCTTextEdit", "ATFNumPolizaSeguroTextEdit", "ATFNombreAsegTextEdit",
                                      "ATFConfigVehicularButtonEdit", "ATFPlacaVMTextEdit", "ATFAnioModeloSpinEdit"))
                    ' The third plate, "AB-12", has a hyphen and only five characters, so its
                    ' dialog is refused and only two rows reach the grid.
                    For Each trailer In {({"CTR004", "ABC1234"}), ({"CTR002", "XYZ987"}), ({"CTR001", "AB-12"})}
                        Open(form, "ATFRemolquesAgregarSimpleButton",
                            Sub(dialog)
                                Open(dialog, "SubTipoRemolqueButtonEdit", Sub(lookup) Pick(lookup, trailer(0)))
                                Find(Of TextEdit)(dialog, "PlacaTextEdit").Text = trailer(1)
                                Click(dialog, "Aceptar")
                            End Sub)
                    Next
                    Assert.Equal({"CTR004|ABC1234", "CTR002|XYZ987"}, Rows(form, "ATFRemolquesGridControl", "SubTipoRemolque", "Placa"))
                End Sub)
            ' The plate refusal for the third trailer is the only message.
            Assert.Equal({"El valor del campo [Placa] no es válido. Se deben registrar solo los caracteres alfanuméricos, sin guiones y espacios, con una longitud de 6 a 7 caracteres."}, texts)
        End Using
    End Sub

    <Fact>
    Public Sub MaritimeContainersComeFromTheirDialog()
        Using New FreshDatabase()
            Prepare()
            Dim texts = Capture(eTipoTransporte.TransporteMaritimo,
                Sub(form)
                    ' The second container has no type, so its dialog gives the mandatory-field
                    ' message and adds no row.
                    For Each container In {({"CM001", "ABCU1234567"}), ({"", "MSCU7654321"})}
                        Open(form, "TMContenedoresAgregarSimpleButton",
                            Sub(dialog)
                                If container(0) <> "" Then Open(dialog, "TipoContenedorButtonEdit", Sub(lookup) Pick(lookup, container(0)))
                                Find(Of TextEdit)(dialog, "MatriculaContenedorTextEdit").Text = container(1)
                                Click(dialog, "Aceptar")
                            End Sub)
                    Next
                    Assert.Equal({"CM001|ABCU1234567"}, Rows(form, "TMContenedoresGridControl", "TipoContenedor", "MatriculaContenedor"))
                End Sub)
            Assert.Equal({"El campo [Tipo de contenedor] es obligatorio."}, texts)
        End Using
    End Sub

    <Fact>
    Public Sub AirCarrierCodeMustBeInItsCatalogAndTheValuesComeBackOnEdit()
        Using New FreshDatabase()
            Prepare()
            Dim editors = {"TAPermisoSCTButtonEdit", "TANumPermisoSCTTextEdit", "TAMatriculaAeronaveTextEdit", "TANumeroGuiaTextEdit", "TALugarContratoTextEdit", "TACodigoTransportistaButtonEdit"}
            Dim texts = Capture(eTipoTransporte.TransporteAereo,
                Sub(form)
                    Dim code = Find(Of ButtonEdit)(form, "TACodigoTransportistaButtonEdit")
                    ' A key missing from the catalog is typed straight into the editor, without
                    ' going through the lookup.
                    code.Text = "CA999"
                    Click(form, "Guardar")
                    ' The refusal appears both as the editor's ErrorText and as the first message.
                    Assert.Equal("La clave ""CA999"" no existe en el catálogo.", code.ErrorText)
                    Open(form, "TAPermisoSCTButtonEdit",
                        Sub(lookup)
                            ' The permit lookup offers only the permits of air transport (key 03).
                            Assert.Equal({"TPTA01", "TPXX00"}, Only(Of DataGridView)(lookup).Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(0).Value)).OrderBy(Function(k) k))
                            Pick(lookup, "TPTA01")
                        End Sub)
                    Open(form, "TACodigoTransportistaButtonEdit", Sub(lookup) Pick(lookup, "CA001"))
                    For Each value In {({"TANumPermisoSCTTextEdit", "AER-555"}), ({"TAMatriculaAeronaveTextEdit", "XA-ABC"}), ({"TANumeroGuiaTextEdit", "0123456789"}), ({"TALugarContratoTextEdit", "Toluca"})}
                        Find(Of TextEdit)(form, value(0)).Text = value(1)
                    Next
                    ' Guardar borrador asks for confirmation, which Capture answers Sí, and then
                    ' reports the Id of the saved draft.
                    Click(form, "Guardar borrador")
                End Sub)
            Assert.Equal({"El valor del campo [Código del transportista] no es válido: La clave ""CA999"" no existe en el catálogo.",
                          "¿Guardar operación como borrador?", "Borrador guardado correctamente: Id (1)"}, texts)
            ' This second Capture clicks Editar on the listed draft, and each editor must show the
            ' value saved before, in the order of editors.
            Capture(eTipoTransporte.TransporteAereo, Sub(form) Assert.Equal({"TPTA01", "AER-555", "XA-ABC", "0123456789", "Toluca", "CA001"}, Text(form, editors)), "Editar")
        End Using
    End Sub

    <Fact>
    Public Sub RailRightsOfWayAndRailcarsWithTheirContainers()
        Using New FreshDatabase()
            Prepare()
            Dim texts = Capture(eTipoTransporte.TransporteFerroviario,
                Sub(form)
                    Open(form, "TFDerPasoAgregarSimpleButton",
                        Sub(dialog)
                            Open(dialog, "TipoDerechoDePasoButtonEdit", Sub(lookup) Pick(lookup, "CDP001"))
                            Find(Of SpinEdit)(dialog, "KilometrajePagadoSpinEdit").Value = 100
                            Click(dialog, "Aceptar")
                        End Sub)
                    ' The second railcar has no type, so its Aceptar is refused with the
                    ' mandatory-field message.
                    For Each type In {"TC01", ""}
                        Open(form, "TFCarrosAgregarSimpleButton",
                            Sub(railcar)
                                If type <> "" Then Open(railcar, "TipoCarroButtonEdit", Sub(lookup) Pick(lookup, type))
                                Find(Of TextEdit)(railcar, "MatriculaCarroTextEdit").Text = "ABCD123456"
                                Find(Of TextEdit)(railcar, "GuiaCarroTextEdit").Text = "G-001"
                                Find(Of SpinEdit)(railcar, "ToneladasNetasCarroSpinEdit").Value = 40
                                Open(railcar, "AgregarSimpleButton",
                                    Sub(container)
                                        Open(container, "TipoContenedorButtonEdit", Sub(lookup) Pick(lookup, "TC02"))
                                        Find(Of SpinEdit)(container, "PesoContenedorVacioSpinEdit").Value = 3
                                        Find(Of SpinEdit)(container, "PesoNetoMercanciaSpinEdit").Value = 25
                                        Click(container, "Aceptar")
                                    End Sub)
                                ' The container row is checked for both railcars, because each
                                ' railcar's container dialog is filled the same way.
                                Assert.Equal({"TC02|3|25"}, Rows(railcar, "ContenedoresGridControl", "TipoContenedor", "PesoContenedorVacio", "PesoNetoMercancia"))
                                Click(railcar, "Aceptar")
                            End Sub)
                    Next
                    Assert.Equal({"CDP001|100"}, Rows(form, "TFDerechosDePasoGridControl", "TipoDerechoDePaso", "KilometrajePagado"))
                    ' Only the railcar that has a type reaches the railcars grid.
                    Assert.Equal({"TC01|ABCD123456|G-001|40"}, Rows(form, "TFCarrosGridControl", "TipoCarro", "MatriculaCarro", "GuiaCarro", "ToneladasNetasCarro"))
                End Sub)
            Assert.Equal({"El campo [Tipo de carro] es obligatorio."}, texts)
        End Using
    End Sub

    <Fact>
    Public Sub EachTransportFigureLandsInItsGrid()
        Using New FreshDatabase()
            Prepare()
            ' Each entry holds the menu key, the button-name prefix, the grid name, the RFC and
            ' the name.
            Dim figures = {({"CPAK", "Oper", "OperadoresGridControl", "XIA190128J61", "Juan Operador"}), ({"CPAL", "Prop", "PropietariosGridControl", "EKU9003173C9", "Kemper Propietario"}),
                           ({"CPAM", "Arre", "ArrendatariosGridControl", "URE180429TM6", "Ursula Arrendadora"}), ({"CPAN", "Noti", "NotificadosGridControl", "KIJ0906199R1", "Kiosko Notificado"})}
            For Each figure In figures
                ' Only operators also get a licence number, which the operators' grid is later
                ' expected to show.
                AddSubsetRow(figure(0), {"RFC=" & figure(3), "Nombre=" & figure(4)}.Concat(If(figure(1) = "Oper", {"NumLicencia=A1234567"}, {})).ToArray())
            Next
            Dim texts = Capture(eTipoTransporte.AutoTransporteFederal,
                Sub(form)
                    For Each figure In figures
                        Open(form, figure(1) & "AgregarSimpleButton",
                            Sub(dialog)
                                Open(dialog, "RFCButtonEdit", Sub(lookup) Pick(lookup, figure(3)))
                                Click(dialog, "Aceptar")
                            End Sub)
                        ' After its dialog, each figure's grid holds exactly its one row.
                        Assert.Equal({figure(3) & "|" & figure(4)}, Rows(form, figure(2), "RFC", "Nombre"))
                    Next
                    Assert.Equal({"A1234567"}, Rows(form, "OperadoresGridControl", "NumLicencia"))
                    ' An operator dialog accepted with nothing picked gives the mandatory-name
                    ' message, the only expected text.
                    Open(form, "OperAgregarSimpleButton", Sub(dialog) Click(dialog, "Aceptar"))
                End Sub)
            Assert.Equal({"El campo [Nombre del operador] es obligatorio."}, texts)
        End Using
    End Sub

End Class
