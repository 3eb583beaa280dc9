Imports LORVAVEX.MINETRA.Satelites.Dalvatix
Imports LORVAVEX.MINETRA.Satelites.CartaPorte

Namespace Forms
Partial Public Class CartaPorteForm
    Inherits LORVAVEX.MINETRA.WinForms.eBookGeneralRibbonForm

    ''' <summary>
    ''' Copies the screen into operation_info and cartaporte_info, creating cartaporte_info when
    ''' missing. Any failure is rethrown with the prefix "GetControlsValues: " and the original
    ''' exception kept as InnerException.
    ''' </summary>
    Private Sub GetControlsValues()
        ' Precondition: operation_info and its ExpedidoEn, Receptor and DomicilioFical objects
        ' must already exist, because this method creates none of them. A missing one throws a
        ' NullReferenceException, which the outer Catch wraps with the method-name prefix.
        Try
            With operation_info
                ' Nombre is always taken from the typed text, even when no branch was picked from
                ' the catalog. The address fields below are only filled when the Tag carries a
                ' catalog row.
                .ExpedidoEn.Nombre = ExpedidoEnButtonEdit.Text.Trim
                ' Si viene el Tag con info del Catalog de Sucursales entonces setamos los datos
                If ExpedidoEnButtonEdit.Tag IsNot Nothing Then
                    ' Precondition: the edit's Tag holds a CLS_Field_Info whose own Tag is the
                    ' branch's DataRow. When that inner Tag is not a DataRow, TryCast yields
                    ' Nothing and only Nombre is set.
                    Dim row As DataRow = TryCast(TryCast(ExpedidoEnButtonEdit.Tag, CartaPorteCore.EntityObjects.CLS_Field_Info).Tag, DataRow)
                    ' Only a catalog row fills the address. Typed text without a selection leaves
                    ' the earlier ExpedidoEn address values as they were and replaces only Nombre.
                    If row IsNot Nothing Then
                        ' A missing column raises an exception here. It passes through the outer
                        ' Catch, so the caller sees it as "GetControlsValues: " followed by the
                        ' indexer's message.
                        Try
                            ' Every column read here must exist in the row, or the indexer throws.
                            ' A DBNull value becomes an empty string through ToString.
                            .ExpedidoEn.Pais = row("Pais").ToString.Trim
                            .ExpedidoEn.CodigoPostal = row("CodigoPostal").ToString.Trim
                            .ExpedidoEn.Estado = row("Estado").ToString.Trim
                            .ExpedidoEn.Municipio = row("Municipio").ToString.Trim
                            .ExpedidoEn.Localidad = row("Localidad").ToString.Trim
                            .ExpedidoEn.Colonia = row("Colonia").ToString.Trim
                            .ExpedidoEn.Calle = row("Calle").ToString.Trim
                            .ExpedidoEn.NoExterior = row("NoExterior").ToString.Trim
                            .ExpedidoEn.NoInterior = row("NoInterior").ToString.Trim
                            .ExpedidoEn.Referencia = row("Referencia").ToString.Trim
                            ' LugarExpedicion comes only from the branch row. No control on the
                            ' screen feeds it, so it stays unchanged unless a catalog branch is
                            ' selected.
                            .ExpedidoEn.LugarExpedicion = row("LugarExpedicion").ToString.Trim
                        Catch ex As Exception
                            Throw ex
                        End Try
                    End If
                End If

                ' Receiver data is copied as trimmed text with no checks; required fields are
                ' enforced in FormIsValid.
                .Receptor.Rfc = RFCReceptorButtonEdit.Text.Trim
                ' NombreComercial, noInterior, Referencia and NumRegIdTrib are copied here, but
                ' FormIsValid checks none of them, so they may be empty.
                .Receptor.NombreComercial = NombreComercialTextEdit.Text.Trim
                .Receptor.RazonSocial = RazonSocialTextEdit.Text.Trim
                .Receptor.Email = CorreoTextEdit.Text.Trim
                ' Fiscal address parts come straight from the button edits' Text. No catalog Tag
                ' is read here, unlike ExpedidoEn above.
                .Receptor.DomicilioFical.Pais = PaisButtonEdit.Text.Trim
                .Receptor.DomicilioFical.CodigoPostal = CodigoPostalButtonEdit.Text.Trim
                .Receptor.DomicilioFical.Estado = EstadoButtonEdit.Text.Trim
                .Receptor.DomicilioFical.Municipio = MunicipioButtonEdit.Text.Trim
                .Receptor.DomicilioFical.Localidad = LocalidadButtonEdit.Text.Trim
                .Receptor.DomicilioFical.Colonia = ColoniaButtonEdit.Text.Trim
                .Receptor.DomicilioFical.Calle = CalleTextEdit.Text.Trim
                .Receptor.DomicilioFical.noExterior = NumExteriorTextEdit.Text.Trim
                .Receptor.DomicilioFical.noInterior = NumInteriorTextEdit.Text.Trim
                .Receptor.DomicilioFical.Referencia = ReferenciaTextEdit.Text.Trim
                .Receptor.ResidenciaFiscal = ResidenciaFiscalButtonEdit.Text.Trim
                .Receptor.NumRegIdTrib = NumRegIdTribTextEdit.Text.Trim
                ' UsoCFDI, MetodoPago, FormaPago and Moneda take the visible text of their button
                ' edits. FormIsValid requires the last three only when the document type isn't
                ' CartaPorte.
                .UsoCFDI = UsoCFDIButtonEdit.Text.Trim
                .CondicionesPago = CondPagoTextEdit.Text.Trim
                .MetodoPago = MetodoPagoButtonEdit.Text.Trim
                .FormaPago = FormaPagoButtonEdit.Text.Trim
                .Moneda = MonedaButtonEdit.Text.Trim
                .NumeroOrden = NumOrdenTextEdit.Text.Trim
                ' Totales
                .Subtotal = CDec(SubtotalTextEdit.Text)
                ' The totals are parsed from text with CDec, which uses the current culture. Empty
                ' or non-numeric text, such as "", throws InvalidCastException and stops the copy
                ' before Detalle and the whole complement are filled.
                .DescuentoImporte = CDec(DescuentoTextEdit.Text)
                .TotalIva = CDec(IVACalculadoTextEdit.Text)
                ' Detalle holds the same list instance the concepts grid is bound to. Later grid
                ' edits change it as well, and a DataSource of any other type leaves Detalle as
                ' Nothing.
                .TotalImporte = CDec(TotalAPagarTextEdit.Text)
                ' Detalle de Conceptos
                .Detalle = TryCast(ConceptosGridView.DataSource, List(Of CLS_OperacionDetalleInfo))
            End With
            ' Cartas Porte
            If cartaporte_info Is Nothing Then cartaporte_info = New CartaPorteCore.EntityObjects.CLS_ComplementoCartaPorte_Info
            ' TipoTransporte is copied before any section is read. It also decides below whether
            ' the transport key is looked up again from the catalog.
            cartaporte_info.TipoTransporte = TipoTransporte
            With cartaporte_info
                ' The flag is read from the check box on every call, and the reset on the next
                ' line relies on it to pick the entry/exit value.
                .TransporteInternacional = TranspInternacionalCheckEdit.Checked
                ' Reset on every call so a value from an earlier international trip doesn't
                ' survive after the box is unchecked.
                .EntradaSalidaMercancia = CartaPorteCore.General.CLS_Enumeradores.eEntradaSalidaMercancia.NoAsignado
                ' With the box unchecked the combo is ignored entirely. For example, a combo left
                ' at index 1 still yields NoAsignado when TransporteInternacional is False.
                If .TransporteInternacional Then
                    ' Combo index 0 means Entrada and 1 means Salida. Any other index, including
                    ' -1 for no selection, leaves NoAsignado.
                    Select Case EntradaSalidaComboBoxEdit.SelectedIndex
                        Case 0
                            .EntradaSalidaMercancia = CartaPorteCore.General.CLS_Enumeradores.eEntradaSalidaMercancia.Entrada
                        Case 1
                            .EntradaSalidaMercancia = CartaPorteCore.General.CLS_Enumeradores.eEntradaSalidaMercancia.Salida
                    End Select
                End If
                ' ViaEntradaSalida is copied whatever the international flag is, so text left in
                ' the edit travels with a domestic trip. FormIsValid requires it only for
                ' international transport.
                .ViaEntradaSalida = ViaEntradaSalidaButtonEdit.Text.Trim
                ' The spin edits give Decimal values and need no parsing, unlike the totals above.
                .TotalDistanciaRecorrida = TotalDIstanciaRecorridaSpinEdit.Value
                .UnidadPeso = MercUnidadPesoButtonEdit.Text.Trim
                .NumTotalMercancias = MercNumTotalMercanciaSpinEdit.Value
                .PesoBrutoTotal = MercPesoBrutoTotalSpinEdit.Value
                .PesoNetoTotal = MercPesoNetoTotalSpinEdit.Value
                .CargoPorTasacion = MercCargoPorTasacionSpinEdit.Value
                ' When a transport type is set, the key is looked up from the catalog and written
                ' back into the visible edit. This overrides whatever the user typed, so the next
                ' line reads the catalog value.
                If TipoTransporte <> CartaPorteCore.General.CLS_Enumeradores.eTipoTransporte.NoAsignado Then
                    CveTransporteButtonEdit.Text = CartaPorteCore.BusinessLayer.Catalogos.CLS_CveTransporte_BAL.GetClaveTransporte(TipoTransporte)
                End If
                ' When TipoTransporte is NoAsignado, the edit keeps the user's text and that text
                ' is stored unchanged.
                .FiguraCveTransporte = CveTransporteButtonEdit.Text.Trim
                ' Ubicaciones
                If .Ubicaciones Is Nothing Then .Ubicaciones = New List(Of CartaPorteCore.EntityObjects.CLS_CartaPorteUbicacion_Info)
                ' Only non-intermediate origin and destination entries are dropped, so every
                ' intermediate stop survives repeated calls. For example, [Origen, Intermedio,
                ' Destino] becomes [Intermedio] here, and then becomes [Origen', Intermedio,
                ' Destino'] after the two inserts. An Origen flagged Intermedio is kept.
                .Ubicaciones.RemoveAll(Function(x) Not x.Intermedio AndAlso (x.TipoUbicacion = CartaPorteCore.General.CLS_Enumeradores.eTipoUbicacion.Origen OrElse x.TipoUbicacion = CartaPorteCore.General.CLS_Enumeradores.eTipoUbicacion.Destino))
                ' Origin must be first and destination last. Inserting at index Count appends at
                ' the end.
                .Ubicaciones.Insert(0, CtrL_UbicacionOrigen.GetControlsValues())
                ' Each call asks the location control for its current values. Calling the method
                ' twice therefore replaces the ends and never duplicates them.
                .Ubicaciones.Insert(.Ubicaciones.Count, CtrL_UbicacionDestino.GetControlsValues())
                ' Transporte is rebuilt on every call, so data from a section the user has since
                ' unchecked does not carry over.
                .Transporte = New CartaPorteCore.EntityObjects.CLS_ComplementoCartaPorte_Info.CLS_TipoTransporte_Info
                ' Aut. Federal
                If AutotransporteFederalCheckEdit.Checked Then
                    ' The section object is created only if the freshly built Transporte lacks
                    ' one. The fields below are then written onto that object.
                    If .Transporte.AutotransporteFederal Is Nothing Then .Transporte.AutotransporteFederal = New CartaPorteCore.EntityObjects.CLS_CartaPorteAutoTransporteFederal_Info
                    With .Transporte.AutotransporteFederal
                        .AutoTransporteFederal = ATFButtonEdit.Text.Trim
                        .PermisoSCT = ATFPermSCTButtonEdit.Text.Trim
                        .NumPermisoSCT = ATFNumPermSCTTextEdit.Text.Trim
                        .NumPolizaSeguro = ATFNumPolizaSeguroTextEdit.Text.Trim
                        .NombreAseguradora = ATFNombreAsegTextEdit.Text.Trim
                        .ConfigVehicular = ATFConfigVehicularButtonEdit.Text.Trim
                        .PlacaVM = ATFPlacaVMTextEdit.Text.Trim
                        ' The model year is the spin edit's Value, taken without range checks
                        ' here.
                        .AnioModeloVM = ATFAnioModeloSpinEdit.Value
                        ' Remolques
                        .Remolques = TryCast(ATFRemolquesGridView.DataSource, List(Of CartaPorteCore.EntityObjects.CLS_CartaPorteAutoTransporteFederal_Info.CLS_Remolque_Info))
                    End With
                Else
                    ' Unchecked sections are set to Nothing explicitly so they stay absent from
                    ' the complement.
                    .Transporte.AutotransporteFederal = Nothing
                End If
                ' Transporte Maritimo
                If TransporteMaritimoCheckEdit.Checked Then
                    ' The maritime section follows the same pattern as the federal one: it is
                    ' created when absent, filled from the TM-prefixed controls, and otherwise set
                    ' to Nothing.
                    If .Transporte.TransporteMaritimo Is Nothing Then .Transporte.TransporteMaritimo = New CartaPorteCore.EntityObjects.CLS_CartaPorteTransporteMaritimo_Info
                    With .Transporte.TransporteMaritimo
                        .PermisoSCT = TMPermisoSCTButtonEdit.Text.Trim
                        .NumPermisoSCT = TMNumPermisoSCTTextEdit.Text.Trim
                        .NumPolizaSeguro = TMNumPolizaSeguroTextEdit.Text.Trim
                        .NombreAseguradora = TMNombreAseguradoraTextEdit.Text.Trim
                        .LineaNaviera = TMLineaNavieraTextEdit.Text.Trim
                        .NombreAgenteNaviero = TMNombreAgenteNavieroTextEdit.Text.Trim
                        .NumAutorizacionNaviero = TMNumAutorizacionNavieroButtonEdit.Text.Trim
                        .NumViaje = TMNumViajeTextEdit.Text.Trim
                        .NumConocimientoEmbarque = TMNumConocimientoEmbarcacionTextEdit.Text.Trim
                        .NumeroOMI = TMNumeroOMITextEdit.Text.Trim
                        .Matricula = TMMatriculaTextEdit.Text.Trim
                        ' The year and the dimensions below (arqueo, eslora, manga, calado) are
                        ' spin-edit Values, so they need no parsing and can be zero.
                        .AnioEmbarcacion = TMAnioEmbarcacionSpinEdit.Value
                        .TipoEmbarcacion = TMTipoEmbarcacionButtonEdit.Text.Trim
                        .NacionalidadEmbarcacion = TMNacionalidadEmbarcacionButtonEdit.Text.Trim
                        .NombreEmbarcacion = TMNombreEmbarcacionTextEdit.Text.Trim
                        .NumeroCertificadoITC = TMNumCertificadoITCTextEdit.Text.Trim
                        .UnidadesArqueoBruto = TMUnidadesDeArqueoBrutoSpinEdit.Value
                        .TipoCarga = TMTipoCargaButtonEdit.Text.Trim
                        .Eslora = TMEsloraSpinEdit.Value
                        .Manga = TMMangaSpinEdit.Value
                        .Calado = TMCaladoSpinEdit.Value
                        ' Contenedores
                        .Contenedores = TryCast(TMContenedoresGridView.DataSource, List(Of CartaPorteCore.EntityObjects.CLS_CartaPorteTransporteMaritimo_Info.CLS_Contenedor_Info))
                    End With
                Else
                    ' Clearing this section keeps maritime data out of a complement whose maritime
                    ' box is unchecked.
                    .Transporte.TransporteMaritimo = Nothing
                End If
                ' Transporte Aereo
                If TransporteAereoCheckEdit.Checked Then
                    ' The air section holds both carrier and shipper identity fields. None of them
                    ' is checked here; FormIsValid requires them only when TipoTransporte is
                    ' TransporteAereo.
                    If .Transporte.TransporteAereo Is Nothing Then .Transporte.TransporteAereo = New CartaPorteCore.EntityObjects.CLS_CartaPorteTransporteAereo_Info
                    With .Transporte.TransporteAereo
                        .PermisoSCT = TAPermisoSCTButtonEdit.Text.Trim
                        .NumPermisoSCT = TANumPermisoSCTTextEdit.Text.Trim
                        .MatriculaAeronave = TAMatriculaAeronaveTextEdit.Text.Trim
                        .NumPolizaSeguro = TANumPolizaSeguroTextEdit.Text.Trim
                        .NombreAseguradora = TANombreAseguradoraTextEdit.Text.Trim
                        .NumeroGuia = TANumeroGuiaTextEdit.Text.Trim
                        .LugarContrato = TALugarContratoTextEdit.Text.Trim
                        .RFCTransportista = TARFCTransportistaButtonEdit.Text.Trim
                        .NombreTransportista = TANombreTransportistaTextEdit.Text.Trim
                        .NumRegIdTribTransportista = TANumRegTribTransportistaTextEdit.Text.Trim
                        .ResidenciaFiscalTransportista = TAResidenciaFiscalTransportistaButtonEdit.Text.Trim
                        .CodigoTransportista = TACodigoTransportistaButtonEdit.Text.Trim
                        .RFCEmbarcador = TARFCEmbarcadorButtonEdit.Text.Trim
                        .NombreEmbarcador = TANombreEmbarcadorTextEdit.Text.Trim
                        .NumRegIdTribEmbarcador = TANumRegTribEmbarcadorTextEdit.Text.Trim
                        .ResidenciaFiscalEmbarcador = TAResidenciaFiscalEmbarcadorButtonEdit.Text.Trim
                    End With
                Else
                    ' Clearing this section keeps air data out of a complement whose air box is
                    ' unchecked.
                    .Transporte.TransporteAereo = Nothing
                End If
                ' The rail section is filled only when its box is checked. Its two lists,
                ' DerechosDePaso and Carros, are taken from their grids by reference.
                If TransporteFerroviarioCheckEdit.Checked Then
                    If .Transporte.TransporteFerroviario Is Nothing Then .Transporte.TransporteFerroviario = New CartaPorteCore.EntityObjects.CLS_CartaPorteTransporteFerroviario_Info
                    With .Transporte.TransporteFerroviario
                        .TipoDeServicio = TFTipoDeServicioButtonEdit.Text.Trim
                        .NumPolizaSeguro = TFNumPolizaSeguroTextEdit.Text.Trim
                        .NombreAseguradora = TFNombreAseguradoraTextEdit.Text.Trim
                        .Concesionario = TFConcecionarioButtonEdit.Text.Trim
                        ' Derechos de Paso
                        .DerechosDePaso = TryCast(TFDerechosDePasoGridView.DataSource, List(Of CartaPorteCore.EntityObjects.CLS_CartaPorteTransporteFerroviario_Info.CLS_DerechoDePaso_Info))
                        ' Carros
                        .Carros = TryCast(TFCarrosGridView.DataSource, List(Of CartaPorteCore.EntityObjects.CLS_CartaPorteTransporteFerroviarioCarro_Info))
                    End With
                Else
                    ' Clearing this section keeps rail data out of a complement whose rail box is
                    ' unchecked.
                    .Transporte.TransporteFerroviario = Nothing
                End If
                ' Figuras
                With .FiguraTransporte
                    ' Precondition: FiguraTransporte already exists on cartaporte_info, because it
                    ' is never created here. Each party list is the grid's own list, or Nothing
                    ' for another source type.
                    .Operadores = TryCast(OperadoresGridView.DataSource, List(Of CartaPorteCore.EntityObjects.CLS_CartaPorteOperador_Info))
                    ' Each party list stays bound to its grid, so changing a grid after this call
                    ' also changes the complement's list.
                    .Propietarios = TryCast(PropietariosGridView.DataSource, List(Of CartaPorteCore.EntityObjects.CLS_CartaPortePropietario_Info))
                    .Arrendatarios = TryCast(ArrendatariosGridView.DataSource, List(Of CartaPorteCore.EntityObjects.CLS_CartaPorteArrendatario_Info))
                    .Notificados = TryCast(NotificadosGridView.DataSource, List(Of CartaPorteCore.EntityObjects.CLS_CartaPorteNotificado_Info))
                End With
            End With
        Catch ex As Exception
            ' All failures share the prefix, so a CDec error on the totals reaches the caller as
            ' "GetControlsValues: " plus the conversion message, with the original exception kept
            ' as InnerException.
            Throw New Exception(String.Format("GetControlsValues: {0}", ex.Message), ex)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only if every check passes. The first failure raised as an exception is shown
    ''' to the user, False is returned, and later checks don't run.
    ''' </summary>
    Private Function FormIsValid()
        ' Each check reports failure by throwing, and return values are discarded. A check that
        ' only returned False would therefore not stop validation. Checks run in a fixed order,
        ' and only the first failure is reported.
        Try
            ' ValidationConstraints.None raises Validating on every child control, whatever its
            ' visibility or enabled state. The Boolean result is ignored, so only the handlers'
            ' side effects count.
            Call Me.ValidateChildren(ValidationConstraints.None)
            ' Verificamos que los valores de las ayudas de captura sean los mismos que se ven
            Call Classes.CLS_Funciones.VerifyHelpsValues(FieldsControls)
            Classes.CLS_Funciones.FieldIsValid(ExpedidoEnLayoutControlItem)
            ' DATOS GENERALES
            Call Classes.CLS_Funciones.FieldIsValid(ExpedidoEnLayoutControlItem)
            ' Among the receiver fields only RFC, razón social and correo are required. The
            ' fiscal-address checks that follow skip noInterior and Referencia.
            Call Classes.CLS_Funciones.FieldIsValid(RFCReceptorLayoutControlItem)
            Call Classes.CLS_Funciones.FieldIsValid(RazonSocialLayoutControlItem)
            Call Classes.CLS_Funciones.FieldIsValid(CorreoLayoutControlItem)
            Call Classes.CLS_Funciones.FieldIsValid(UsoCFDILayoutControlItem)
            Call Classes.CLS_Funciones.FieldIsValid(ResidenciaFiscalLayoutControlItem)
            Call Classes.CLS_Funciones.FieldIsValid(PaisLayoutControlItem)
            Call Classes.CLS_Funciones.FieldIsValid(CodigoPostalLayoutControlItem)
            Call Classes.CLS_Funciones.FieldIsValid(EstadoLayoutControlItem)
            Call Classes.CLS_Funciones.FieldIsValid(MunicipioLayoutControlItem)
            Call Classes.CLS_Funciones.FieldIsValid(CalleLayoutControlItem)
            Call Classes.CLS_Funciones.FieldIsValid(NumeroExteriorLayoutControlItem)
            Call Classes.CLS_Funciones.FieldIsValid(LocalidadLayoutControlItem)
            Call Classes.CLS_Funciones.FieldIsValid(ColoniaLayoutControlItem)
            ' Payment method, payment form and currency are required only when the document type
            ' isn't CartaPorte.
            If TipoComprobanteinfo.TipoCfd <> TypeCFD.CartaPorte Then
                ' These three are skipped for a CartaPorte document, so a CartaPorte may have
                ' empty payment method, form and currency.
                Call Classes.CLS_Funciones.FieldIsValid(MetodoPagoLayoutControlItem)
                Call Classes.CLS_Funciones.FieldIsValid(FormaPagoLayoutControlItem)
                Call Classes.CLS_Funciones.FieldIsValid(MonedaLayoutControlItem)
            End If
            ' An empty concept list is rejected. Focus moves to the grid first so the user lands
            ' where data is missing.
            If TryCast(ConceptosGridControl.DataSource, List(Of CLS_OperacionDetalleInfo)).Count <= 0 Then
                ' Focus moves before the exception is thrown, so the grid is already selected when
                ' the message box appears. A DataSource of another type makes TryCast return
                ' Nothing, and reading Count then throws, which also ends in the message box and
                ' False.
                ConceptosGridControl.Focus()
                Throw New Exception("No se ha capturado ningún concepto.")
            End If
            ' Entry/exit data is required only for international transport, the same condition
            ' GetControlsValues uses to set EntradaSalidaMercancia.
            If TranspInternacionalCheckEdit.Checked Then
                Classes.CLS_Funciones.FieldIsValid(EntradaSalidaLayoutControlItem)
                Classes.CLS_Funciones.FieldIsValid(ViaEntradaSalidaLayoutControlItem)
            End If
            ' UBICACIONES
            Try
                ' Each location check has its own Try so the message names the failing control:
                ' "Origen Inicial" for this one and "Destino Final" for the next.
                CtrL_UbicacionOrigen.ControlIsValid()
            Catch ex As Exception
                Throw New Exception(String.Format("Origen Inicial: {0}", ex.Message), ex)
            End Try
            Try
                ' The destination is validated only after the origin passes. With both locations
                ' incomplete, only the "Origen Inicial" message is shown.
                CtrL_UbicacionDestino.ControlIsValid()
            Catch ex2 As Exception
                Throw New Exception(String.Format("Destino Final: {0}", ex2.Message), ex2)
            End Try
            ' The merchandise totals are checked after the locations and before the goods list, so
            ' a missing total is reported even when no goods have been entered.
            Classes.CLS_Funciones.FieldIsValid(MercPesoBrutoTotalLayoutControlItem)
            Classes.CLS_Funciones.FieldIsValid(MercUnidadPesoLayoutControlItem)
            Classes.CLS_Funciones.FieldIsValid(MercPesoNetoTotalLayoutControlItem)
            Classes.CLS_Funciones.FieldIsValid(MercCargoPorTasacionLayoutControlItem)
            ' Mercancias
            If TryCast(MercanciasGridControl.DataSource, List(Of CartaPorteCore.EntityObjects.CLS_CartaPorteMercancia_Info)).Count <= 0 Then
                ' The same empty-list rule as the concepts applies. Zero goods fail, and so does a
                ' grid bound to another type, through the Count read on Nothing.
                MercanciasGridControl.Focus()
                Throw New Exception("No se ha capturado ninguna mercancía.")
            End If
            ' Figura Transporte
            If TipoTransporte = CartaPorteCore.General.CLS_Enumeradores.eTipoTransporte.AutotransporteFederal Then
                Call Classes.CLS_Funciones.FieldIsValid(ATFPermisoSCTLayoutControlItem)
                Call Classes.CLS_Funciones.FieldIsValid(ATFNumPermisoSCTLayoutControlItem)
                Call Classes.CLS_Funciones.FieldIsValid(ATFNombreAseguradoraLayoutControlItem)
                Call Classes.CLS_Funciones.FieldIsValid(ATFNumPolizaSeguroLayoutControlItem)
                Call Classes.CLS_Funciones.FieldIsValid(ATFConfigVehicularLayoutControlItem)
                Call Classes.CLS_Funciones.FieldIsValid(ATFPlacaVMLayoutControlItem)
                Call Classes.CLS_Funciones.FieldIsValid(ATFAnioModeloVMLayoutControlItem)
                ' Operadores
                If TryCast(OperadoresGridControl.DataSource, List(Of CartaPorteCore.EntityObjects.CLS_CartaPorteOperador_Info)).Count <= 0 Then
                    OperadoresGridControl.Focus()
                    Throw New Exception("No se ha capturado ningún Operador en la sección Figura Transporte.")
                End If
            End If
            ' The required section depends on TipoTransporte alone, while GetControlsValues copies
            ' every section whose check box is ticked. A ticked section of another type is copied
            ' but not validated here.
            If TipoTransporte = CartaPorteCore.General.CLS_Enumeradores.eTipoTransporte.TransporteMaritimo Then
                ' All maritime fields shown on the form are required for maritime transport,
                ' including the vessel dimensions and the voyage and bill-of-lading numbers.
                Call Classes.CLS_Funciones.FieldIsValid(TMPermisoSCTLayoutControlItem)
                Call Classes.CLS_Funciones.FieldIsValid(TMNumPermisoSCTLayoutControlItem)
                Call Classes.CLS_Funciones.FieldIsValid(TMNombreAseguradoraLayoutControlItem)
                Call Classes.CLS_Funciones.FieldIsValid(TMNumPolizaSeguroLayoutControlItem)
                Call Classes.CLS_Funciones.FieldIsValid(TMTipoEmbarcacionLayoutControlItem)
                Call Classes.CLS_Funciones.FieldIsValid(TMMatriculaLayoutControlItem)
                Call Classes.CLS_Funciones.FieldIsValid(TMNumeroOMILayoutControlItem)
                Call Classes.CLS_Funciones.FieldIsValid(TMAnioEmbarcacionLayoutControlItem)
                Call Classes.CLS_Funciones.FieldIsValid(TMNombreEmbarcacionLayoutControlItem)
                Call Classes.CLS_Funciones.FieldIsValid(TMNacionalidadEmbarcacionLayoutControlItem)
                Call Classes.CLS_Funciones.FieldIsValid(TMUnidadesDeAqueoBrutoLayoutControlItem)
                Call Classes.CLS_Funciones.FieldIsValid(TMTipoCargaLayoutControlItem)
                Call Classes.CLS_Funciones.FieldIsValid(TMNumeroCertificadoITCLayoutControlItem)
                Call Classes.CLS_Funciones.FieldIsValid(TMEsloraLayoutControlItem)
                Call Classes.CLS_Funciones.FieldIsValid(TMMangaLayoutControlItem)
                Call Classes.CLS_Funciones.FieldIsValid(TMCaladoLayoutControlItem)
                Call Classes.CLS_Funciones.FieldIsValid(TMLineaNavieraLayoutControlItem)
                Call Classes.CLS_Funciones.FieldIsValid(TMNombreAgenteNavieroLayoutControlItem)
                Call Classes.CLS_Funciones.FieldIsValid(TMNumAutorizacionNavieroLayoutControlItem)
                Call Classes.CLS_Funciones.FieldIsValid(TMNumViajeLayoutControlItem)
                Call Classes.CLS_Funciones.FieldIsValid(TMNumConocEmbarcacionLayoutControlItem)
            End If
            ' Every air-transport field, for both carrier and shipper, is required for this type.
            If TipoTransporte = CartaPorteCore.General.CLS_Enumeradores.eTipoTransporte.TransporteAereo Then
                Classes.CLS_Funciones.FieldIsValid(TAPermisoSCTLayoutControlItem)
                Call Classes.CLS_Funciones.FieldIsValid(TANumPermisoSCTLayoutControlItem)
                Call Classes.CLS_Funciones.FieldIsValid(TAMatriculaAeronaveLayoutControlItem)
                Call Classes.CLS_Funciones.FieldIsValid(TANombreAseguradoraLayoutControlItem)
                Call Classes.CLS_Funciones.FieldIsValid(TANumPolizaSeguroLayoutControlItem)
                Call Classes.CLS_Funciones.FieldIsValid(TANumeroGuiaLayoutControlItem)
                Call Classes.CLS_Funciones.FieldIsValid(TALugarContratoLayoutControlItem)
                Call Classes.CLS_Funciones.FieldIsValid(TARFCTranLayoutControlItem)
                Call Classes.CLS_Funciones.FieldIsValid(TACodigoTransportistaLayoutControlItem)
                Call Classes.CLS_Funciones.FieldIsValid(TANumRegIdTribTranLayoutControlItem)
                Call Classes.CLS_Funciones.FieldIsValid(TAResidenciaFiscalTranLayoutControlItem)
                Call Classes.CLS_Funciones.FieldIsValid(TANombreTranLayoutControlItem)
                Call Classes.CLS_Funciones.FieldIsValid(TARFCEmbLayoutControlItem)
                Call Classes.CLS_Funciones.FieldIsValid(TANumRegIdTribEmbLayoutControlItem)
                Call Classes.CLS_Funciones.FieldIsValid(TAResidenciaFiscalEmbLayoutControlItem)
                Call Classes.CLS_Funciones.FieldIsValid(TANombreEmbLayoutControlItem)
            End If
            If TipoTransporte = CartaPorteCore.General.CLS_Enumeradores.eTipoTransporte.TransporteFerroviario Then
                ' Rail requires only service type, insurer, policy and concessionaire. Its
                ' DerechosDePaso and Carros lists are not checked for content.
                Call Classes.CLS_Funciones.FieldIsValid(TFTipoServicioLayoutControlItem)
                Call Classes.CLS_Funciones.FieldIsValid(TFNombreAseguradoraLayoutControlItem)
                Call Classes.CLS_Funciones.FieldIsValid(TFNumPolizaSeguroLayoutControlItem)
                Call Classes.CLS_Funciones.FieldIsValid(TFConcecionarioLayoutControlItem)
            End If
            ' The transport key is checked last, after all type-specific sections.
            Call Classes.CLS_Funciones.FieldIsValid(ClaveTransporteLayoutControlItem)
            ' This is reached only when no check threw. Note that ValidateChildren's own result
            ' has no effect on it.
            Return True
        Catch ex As Exception
            ' Validation failures are shown as information, not errors, and the exception is
            ' consumed here, so callers only see the Boolean.
            MessageBox.Show(ex.Message, "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' The caller gets False after the user has dismissed the message. The exception object
            ' isn't passed on, so callers cannot tell which check failed.
            Return False
        End Try
    End Function
End Class
End Namespace
