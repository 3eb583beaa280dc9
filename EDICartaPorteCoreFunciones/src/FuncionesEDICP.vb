' Converts carta porte data between the system model and the EDI carta porte object graph.
' Serialize loads a carta porte by Id into CCartaPorte and fills ObjectEDICP with the header,
' stops, merchandise and one segment holding one vehicle unit and one trailer/container entry. It
' then writes the XML to a file named after the Id. Deserialize parses an XML file, rebuilds
' CCartaPorte from its merchandise, stops, figures and transport means, and saves it with a header
' entity that holds the raw XML. The private helpers work on those two fields directly, so they
' must run after the current call has set them.
Imports System.Xml.Serialization
Imports System.Xml
Imports System.IO
Imports System.Text
Imports CartaPorteCore.EntityObjects
Imports CartaPorteCore.General.CLS_Enumeradores
Imports LORVAVEX.PROCNASA.BusinessLayer
Imports System.Text.RegularExpressions
Imports System.Linq

''' <summary>
''' Instances keep per-call state in the fields below, so calls on one instance must run one after
''' another; two concurrent calls would overwrite each other's CCartaPorte and ObjectEDICP.
''' </summary>
Public Class FuncionesEDICP

    ''' <summary>
    ''' Built once by the constructor and never replaced, so a second Serialize on the same instance
    ''' starts from the first call's object. Header values that the second call does not reassign
    ''' keep their old values, for example when origin or destination is missing. Route data does
    ''' not carry over because Ruta is replaced on each call.
    ''' </summary>
    Dim ObjectEDICP As EDICartaPorte
    ''' <summary>
    ''' Shared working model. Serialize loads it from the business layer and reads it throughout.
    ''' Deserialize builds a new one, and SetFigurasComplementoCPByEDI and
    ''' SetMedioTransporteComplementoCPByEDI write into it, so it must exist before they run.
    ''' </summary>
    Dim CCartaPorte As CLS_ComplementoCartaPorte_Info
    ''' <summary>
    ''' Business-layer object used to load the carta porte data set for Serialize and to save the
    ''' rebuilt complement in Deserialize.
    ''' </summary>
    Dim CartaPorteCore_BAL As New CartaPorteCore.BusinessLayer.CLS_EDICartaPorte_BAL

    Sub New()
        ' The EDI object is created here rather than in Serialize, which only fills it in.
        ObjectEDICP = New EDICartaPorte()
    End Sub

    ''' <summary>
    ''' Serealiza la carta porte del sistema al formato EDI C.Porte
    ''' </summary>
    Public Sub Serialize(CartaPorteId)

        Try

            ' Everything Serialize writes comes from this loaded object; the same Id also names
            ' the output XML.
            CCartaPorte = CartaPorteCore_BAL.CreateDataSetCartaPorte(CartaPorteId)

            ' Selects the international branch of the header; for national shipments only the
            ' transport flag is set, to No.
            Dim IsInternationalComplementoCP As Boolean = CCartaPorte.TransporteInternacional


            'Obtiene la ubicacion de origen y destino de la carta porte
            Dim UbicacionDestino As CLS_CartaPorteUbicacion_Info
            Dim UbicacionOrigen As CLS_CartaPorteUbicacion_Info
            ' ElementAtOrDefault(0) takes the first location of each type in list order and yields
            ' Nothing when there is none; later entries of the same type are ignored for the
            ' header and for departure times.
            UbicacionDestino =
                  (From t In CCartaPorte.Ubicaciones
                Where t.TipoUbicacion = eTipoUbicacion.Destino).ElementAtOrDefault(0)
            UbicacionOrigen =
                 (From t In CCartaPorte.Ubicaciones
               Where t.TipoUbicacion = eTipoUbicacion.Origen).ElementAtOrDefault(0)

            ' The header is filled only when both an origin and a destination were found;
            ' otherwise it keeps whatever ObjectEDICP already held.
            If UbicacionOrigen IsNot Nothing And UbicacionDestino IsNot Nothing Then

                ' The contracting party RFC comes from the destination, and all sender fields come
                ' from the origin. Each ...Specified flag pairs with its value in the
                ' XmlSerializer style: a false flag leaves that optional value out of the XML.
                ' Entries set to Nothing here are therefore also marked unspecified.
                With ObjectEDICP
                    .IDContratante = Nothing
                    .IDContratanteSpecified = False
                    .IdentificadorUUID = ""
                    .IDPagador = Nothing
                    .IDPagadorSpecified = False
                    .IDRemitente = Nothing
                    .IDRemitenteSpecified = False
                    .Instruccion = ""
                    .ReferenciaGuia = ""
                    .RFCContratante = UbicacionDestino.RFC
                    .RFCPagador = ""
                    .SecuenciaEntradaOSalidaDelPais = Nothing
                    .SecuenciaEntradaOSalidaDelPaisSpecified = False
                    .S_DescripGuiaIdentificacion = Nothing
                    .S_DescripGuiaIdentificacionSpecified = False
                    .S_NombreRemitente = UbicacionOrigen.Nombre
                    .S_NumRegIdTrib = UbicacionOrigen.NumRegIdTrib
                    ' Guide weight is fixed at zero but still marked specified, so it is always
                    ' written.
                    .S_PesoGuiaIdentificacion = 0.0D
                    .S_PesoGuiaIdentificacionSpecified = True
                    ' ResidenciaFiscal must be empty or a Cat_Pais member name, because Enum.Parse
                    ' throws ArgumentException on any other text and that surfaces as a Serialize
                    ' exception. Empty text gives value 0, and the integer 0 on the next line
                    ' converts to False.
                    .S_ResidenciaFiscal = If(Not String.IsNullOrEmpty(UbicacionOrigen.ResidenciaFiscal), [Enum].Parse(GetType(Cat_Pais), UbicacionOrigen.ResidenciaFiscal), 0)
                    .S_ResidenciaFiscalSpecified = If(Not String.IsNullOrEmpty(UbicacionOrigen.ResidenciaFiscal), 1, 0)
                    .S_RFCRemitente = UbicacionOrigen.RFC
                    .Version = EDICartaPorteVersion.Item20

                    If IsInternationalComplementoCP Then
                        ' S_EntradaMerc gets the Entrada member only for incoming goods and 0
                        ' otherwise. Its Specified flag follows the same test, so for outgoing
                        ' goods the element is left out.
                        .S_EntradaMerc = If(CCartaPorte.EntradaSalidaMercancia <> Nothing AndAlso CCartaPorte.EntradaSalidaMercancia = eEntradaSalidaMercancia.Entrada, [Enum].Parse(GetType(EDICartaPorteS_EntradaMerc), "Entrada"), 0)
                        .S_EntradaMercSpecified = If(IsInternationalComplementoCP AndAlso CCartaPorte.EntradaSalidaMercancia = eEntradaSalidaMercancia.Entrada, 1, 0)
                        ' Both domicile countries must be Cat_Pais member names for an
                        ' international shipment, since Enum.Parse runs before the Specified
                        ' checks.
                        .S_PaisDestino = [Enum].Parse(GetType(Cat_Pais), UbicacionDestino.Domicilio.Pais)
                        .S_PaisDestinoSpecified = If(UbicacionDestino.Domicilio.Pais IsNot Nothing, 1, 0)
                        .S_PaisOrigen = [Enum].Parse(GetType(Cat_Pais), UbicacionOrigen.Domicilio.Pais)
                        .S_PaisOrigenSpecified = If(UbicacionOrigen.Domicilio.Pais IsNot Nothing, 1, 0)
                        ' Mirror of the entry pair: the Salida value and its flag are set only
                        ' when EntradaSalidaMercancia is Salida.
                        .S_SalidaMerc = If(CCartaPorte.EntradaSalidaMercancia <> Nothing AndAlso CCartaPorte.EntradaSalidaMercancia = eEntradaSalidaMercancia.Salida, [Enum].Parse(GetType(EDICartaPorteS_EntradaMerc), "Salida"), 0)
                        .S_SalidaMercSpecified = If(CCartaPorte.EntradaSalidaMercancia = eEntradaSalidaMercancia.Salida, 1, 0)
                        .S_TranspInternac = [Enum].Parse(GetType(EDICartaPorteS_TranspInternac), "Si")
                        ' The single ViaEntradaSalida value goes into whichever of ViaEntrada or
                        ' ViaSalida matches the direction; the other gets an empty string.
                        .S_ViaEntrada = If(CCartaPorte.EntradaSalidaMercancia = eEntradaSalidaMercancia.Entrada, CCartaPorte.ViaEntradaSalida, "")
                        .S_ViaSalida = If(CCartaPorte.EntradaSalidaMercancia = eEntradaSalidaMercancia.Salida, CCartaPorte.ViaEntradaSalida, "")
                    Else
                        ' Only the No flag is written here; the other international fields of
                        ' ObjectEDICP are not touched on this path.
                        .S_TranspInternac = [Enum].Parse(GetType(EDICartaPorteS_TranspInternac), "No")
                    End If

                End With

            End If

            'RUTA
            ObjectEDICP.Ruta = New EDICartaPorteRuta
            ' Route identifiers and the route instruction are always empty strings.
            ObjectEDICP.Ruta.IDRuta = ""
            ObjectEDICP.Ruta.IDTarifaConvenio = "" 'Texto libre para interconexiones nacionales
            ObjectEDICP.Ruta.Instruccion = ""


            ' Stops are built only when the carta porte has a location list; with none,
            ' Ruta.UbicacionParada is not assigned.
            If CCartaPorte.Ubicaciones IsNot Nothing Then

                Dim UbicacionParada As New List(Of EDICartaPorteRutaUbicacionParada)()
                Dim IDUbicacion As String = Nothing
                ' Every stop gets this same ID: the first two characters of the text form of
                ' EntradaSalidaMercancia, when that is not empty, followed by the carta porte Id.
                ' Deserialize classifies stops by whether their ID contains DE or OR, so that
                ' classification depends on the prefix produced here.
                IDUbicacion = If(Not String.IsNullOrEmpty(CCartaPorte.EntradaSalidaMercancia), Mid(CCartaPorte.EntradaSalidaMercancia, 1, 2), "") + CCartaPorte.Id

                ' One stop per location, in the order of CCartaPorte.Ubicaciones.
                For Each lU In CCartaPorte.Ubicaciones

                    Dim Ubi As New EDICartaPorteRutaUbicacionParada()

                    With Ubi
                        ' An action code is set, but its flag is False, so it is not emitted.
                        .AccionRealizar = Cat_AccionRealizar.T80
                        .AccionRealizarSpecified = False
                        .DescripcionDeAccionRealizar = ""
                        .Instruccion = ""
                        ' An empty DistanciaRecorrida gives 0 and an unspecified value. Otherwise
                        ' the text converts to Decimal, so "12.5" gives 12.5, and text that is not
                        ' a number throws.
                        .KMDelTramo = If(String.IsNullOrEmpty(lU.DistanciaRecorrida), 0.0D, lU.DistanciaRecorrida)
                        .KMDelTramoSpecified = Not String.IsNullOrEmpty(lU.DistanciaRecorrida)
                        .Latitud = Nothing
                        .LatitudSpecified = False
                        .Longitud = Nothing
                        .LongitudSpecified = False
                        ' Secuencia stays at its default on every stop; Deserialize matches
                        ' quantities to stops by this value.
                        .Secuencia = Nothing
                        ' Arrival time is set only on destination stops and departure time only on
                        ' origin stops; other stops get Nothing in both. Departure always comes
                        ' from UbicacionOrigen, so with two origins both stops carry the first
                        ' origin's time. Deserialize uses the departure time unless it equals
                        ' DateTime.MinValue, which is what Nothing gives a DateTime.
                        .S_FechaHoraLlegada = If(lU.TipoUbicacion = eTipoUbicacion.Destino, lU.FechaHora, Nothing)
                        .S_FechaHoraSalida = If(lU.TipoUbicacion = eTipoUbicacion.Origen, UbicacionOrigen.FechaHora, Nothing)
                        .S_IDUbicacion = IDUbicacion
                        .S_NavegacionTrafico = lU.NavegacionTrafico
                        ' Navigation is marked specified only when the source text is not empty.
                        .S_NavegacionTraficoSpecified = Not String.IsNullOrEmpty(lU.NavegacionTrafico)
                        .S_NombreDestinatario = lU.Nombre
                        .S_NombreEstacion = lU.NombreEstacion
                        .S_NumEstacion = lU.NumEstacion
                        .S_NumRegIdTrib = lU.NumRegIdTrib
                        ' Same country parsing as the header: empty text gives value 0 and an
                        ' unspecified flag, and any name that is not a member throws.
                        .S_ResidenciaFiscal = If(Not String.IsNullOrEmpty(lU.ResidenciaFiscal), [Enum].Parse(GetType(Cat_Pais), lU.ResidenciaFiscal), CType(0, Cat_Pais))
                        .S_ResidenciaFiscalSpecified = If(Not String.IsNullOrEmpty(lU.ResidenciaFiscal), 1, 0)
                        .S_RFCDestinatario = lU.RFC
                        .S_TipoEstacion = lU.TipoEstacion
                    End With


                    'Domicilio del remitente o emisor de la mercancia
                    Dim dom As CLS_Domicilio_Info = UbicacionOrigen.Domicilio
                    Ubi.DatoContacto = New Domicilio
                    ' The contact address of every stop is the origin's domicile, not the stop's
                    ' own. It is built through DatosDomicilio with IsEDI True, so the DirectCast
                    ' to Domicilio matches, and contact, email and phone stay empty.
                    ' UbicacionOrigen must be set here, since it is read without a null check.
                    Ubi.DatoContacto = DirectCast(DatosDomicilio("", "", dom.Calle, dom.CodigoPostal, dom.Colonia, dom.Estado, dom.Localidad, dom.Municipio, dom.NumeroExterior, dom.NumeroInterior, dom.Pais, dom.Referencia, "", True), Domicilio)
                    UbicacionParada.Add(Ubi)

                Next


                ' The array is taken after the loop, so an empty location list gives an empty
                ' array.
                ObjectEDICP.Ruta.UbicacionParada = UbicacionParada.ToArray


            End If


            'CREACION DE MERCANCIAS
            If CCartaPorte.Mercancias IsNot Nothing Then
                ' Cont is the index of the item just appended to Mercancias, used to reach that
                ' item in the rebuilt array.
                Dim Cont As Integer = 0
                Dim Mercancias As New List(Of EDICartaPorteRutaMercancia)
                Dim MercanciasUbicaciones As New List(Of EDICartaPorteRutaMercanciaMercanciaUbicacion)
                Dim SeriesLotes As New List(Of EDICartaPorteRutaMercanciaMercanciaUbicacionSeriesLotes)
                ' Declared once for the loop; both branches below reassign all four on each pass,
                ' so no value leaks from one item to the next.
                Dim UnidadDimension As String = ""
                Dim DimAltDec As Decimal = 0
                Dim DimAncDec As Decimal = 0
                Dim DimLrgDec As Decimal = 0

                For Each lM In CCartaPorte.Mercancias

                    ' An item whose Dimensiones is empty or five characters or fewer gets no
                    ' dimensions. "1/2/3" fails the length test in this way.
                    If Not String.IsNullOrEmpty(lM.Dimensiones) AndAlso lM.Dimensiones.Length > 5 Then
                        ' The expected form is length/height/width, with the unit on the third
                        ' segment: "100/80/50cm" gives length 100, height 80, width 50 and unit
                        ' "cm". The unit filter keeps lowercase letters and capital A only, so
                        ' "50CM" yields an empty unit. The first two segments convert straight to
                        ' Decimal. A string with fewer than three segments passes Nothing to
                        ' Regex.Replace, which throws.
                        UnidadDimension = Regex.Replace(lM.Dimensiones.Split("/"c).ElementAtOrDefault(2), "[^a-zA]", "")
                        DimLrgDec = lM.Dimensiones.Split("/"c).ElementAtOrDefault(0)
                        DimAltDec = lM.Dimensiones.Split("/"c).ElementAtOrDefault(1)
                        ' The unit is stripped: "50cm" gives 50, and "12.5cm" gives 12.5.
                        DimAncDec = Regex.Replace(lM.Dimensiones.Split("/"c).ElementAtOrDefault(2), "[^0-9.]", "")
                    Else
                        UnidadDimension = ""
                        DimLrgDec = 0
                        DimAltDec = 0
                        DimAncDec = 0
                    End If

                    ' Customer, DUN, EAN and supplier codes are always empty.
                    Dim Mer As New EDICartaPorteRutaMercancia()

                    With Mer
                        .CodigoCliente = ""
                        .CodigoDUN = ""
                        .CodigoEAN = ""
                        .CodigoProveedor = ""
                        .DimensionAltura = DimAltDec
                        ' A dimension is marked specified only when it is positive, so the zeros
                        ' from the else branch above leave all three out.
                        .DimensionAlturaSpecified = If(DimAltDec > 0, 1, 0)
                        .DimensionAncho = DimAncDec
                        .DimensionAnchoSpecified = If(DimAncDec > 0, 1, 0)
                        .DimensionLargo = DimLrgDec
                        .DimensionLargoSpecified = If(DimLrgDec > 0, 1, 0)
                        .S_BienesTransp = lM.BienesTransportados
                        .S_ClaveSTCC = lM.ClaveSTCC
                        .S_ClaveUnidad = lM.ClaveUnidad
                        .S_CveMaterialPeligroso = lM.CveMaterialPeligroso
                        .S_Descripcion = lM.Descripcion
                        .S_DescripEmbalaje = lM.DescripcionEmbalaje
                        .S_Embalaje = lM.Embalaje
                        .S_FraccionArancelaria = lM.FraccionArancelaria
                        ' Si or No is chosen from the boolean, but the flag is set only for Si, so
                        ' a non-hazardous item omits the element. Deserialize reads
                        ' MaterialPeligroso back from that flag, which restores the same boolean.
                        .S_MaterialPeligroso = If(lM.MaterialPeligroso, [Enum].Parse(GetType(EDICartaPorteRutaMercanciaS_MaterialPeligroso), "Si"), [Enum].Parse(GetType(EDICartaPorteRutaMercanciaS_MaterialPeligroso), "No"))
                        .S_MaterialPeligrosoSpecified = If(Not lM.MaterialPeligroso, 0, 1)
                        ' Moneda must be a Cat_Moneda member name. Enum.Parse runs before the
                        ' emptiness check on the next line, so empty text throws here.
                        .S_Moneda = [Enum].Parse(GetType(Cat_Moneda), lM.Moneda)
                        .S_MonedaSpecified = If(String.IsNullOrEmpty(lM.Moneda), 0, 1)
                        ' An empty Unidad is replaced by 0, converted to the target property's
                        ' type.
                        .S_Unidad = If(Not String.IsNullOrEmpty(lM.Unidad), lM.Unidad, 0)
                        .S_UUIDComercioExt = If(Not String.IsNullOrEmpty(lM.UUIDComercioExterior), lM.UUIDComercioExterior, "")
                        ' Only a positive value is kept, and anything else becomes 0; the flag is
                        ' set when the value's text form is not empty.
                        .S_ValorMercancia = If(lM.ValorMercancia > 0, lM.ValorMercancia, 0)
                        .S_ValorMercanciaSpecified = If(String.IsNullOrEmpty(lM.ValorMercancia), 0, 1)
                        .UnidadDimension = UnidadDimension

                        ' Piece count, weights and weight unit are filled only for maritime
                        ' transport. CCartaPorte.Transporte is read here without a null check, so
                        ' it must be set whenever there is merchandise. Deserialize sums
                        ' S_PesoBruto and S_PesoNeto into its totals, so for files written here
                        ' those totals come from this branch alone.
                        If CCartaPorte.Transporte.TransporteMaritimo IsNot Nothing Then
                            .S_NumPiezas = If(lM.DetalleMercancia.NumPiezas > 0, lM.DetalleMercancia.NumPiezas, 0)
                            .S_NumPiezasSpecified = If(String.IsNullOrEmpty(lM.DetalleMercancia.NumPiezas), 0, 1)
                            .S_PesoBruto = If(lM.DetalleMercancia.PesoBruto > 0, lM.DetalleMercancia.PesoBruto, 0)
                            .S_PesoBrutoSpecified = If(String.IsNullOrEmpty(lM.DetalleMercancia.PesoBruto), 0, 1)
                            .S_PesoEnKg = If(lM.PesoEnKg > 0, lM.PesoEnKg, 0)
                            .S_PesoNeto = If(lM.DetalleMercancia.PesoNeto > 0, lM.DetalleMercancia.PesoNeto, 0)
                            .S_PesoNetoSpecified = If(String.IsNullOrEmpty(lM.DetalleMercancia.PesoNeto), 0, 1)
                            .S_PesoTara = If(lM.DetalleMercancia.PesoTara > 0, lM.DetalleMercancia.PesoTara, 0)
                            .S_PesoTaraSpecified = If(String.IsNullOrEmpty(lM.DetalleMercancia.PesoTara), 0, 1)
                            ' An empty weight unit becomes the text "0".
                            .S_UnidadPeso = If(Not String.IsNullOrEmpty(lM.DetalleMercancia.UnidadPeso), lM.DetalleMercancia.UnidadPeso, "0")
                        End If
                    End With

                    Dim MerUbi As New EDICartaPorteRutaMercanciaMercanciaUbicacion()
                    ' Only the first transported quantity is carried over; with none, MerUbi keeps
                    ' its defaults but is still attached below. CantidadARecoger is fixed at 99
                    ' and Secuencia at 0, which is the value Deserialize compares against stop
                    ' sequences.
                    If lM.CantidadesTransportadas.Count > 0 Then
                        With MerUbi
                            .CantiadAEntregar = lM.CantidadesTransportadas(0).CantidadTransporta
                            .CantiadAEntregarSpecified = True
                            .CantidadARecoger = 99
                            .CantidadARecogerSpecified = True
                            .Secuencia = 0
                        End With
                    End If

                    ' One series/lot entry per item, carrying the first pedimento with unspecified
                    ' quantities.
                    Dim SerLot As New EDICartaPorteRutaMercanciaMercanciaUbicacionSeriesLotes()
                    With SerLot
                        .SerieLote = ""
                        ' Reads the first pedimento, so each merchandise needs at least one
                        ' entry in Pedimentos or this throws.
                        .S_Pedimento = lM.Pedimentos(0).Pedimento
                        .CantidadAEntregar = 0
                        .CantidadAEntregarSpecified = False
                        .CantidadARecoger = 0
                        .CantidadARecogerSpecified = False
                    End With

                    Mercancias.Add(Mer)
                    ' The lists are cleared and refilled so that each holds only this item's
                    ' single location and series entry before being copied to arrays.
                    MercanciasUbicaciones.Clear()
                    SeriesLotes.Clear()
                    MercanciasUbicaciones.Add(MerUbi)
                    SeriesLotes.Add(SerLot)
                    ' The array is rebuilt from the list on every pass. ToArray copies
                    ' references, so MercanciaUbicacion set on an earlier Mer survives the
                    ' rebuild. Each Mer gets only its own MercanciaUbicacion and SeriesLotes.
                    ObjectEDICP.Ruta.Mercancias = Mercancias.ToArray()
                    ObjectEDICP.Ruta.Mercancias(Cont).MercanciaUbicacion = MercanciasUbicaciones.ToArray()
                    ObjectEDICP.Ruta.Mercancias(Cont).MercanciaUbicacion(0).SeriesLotes = SeriesLotes.ToArray()
                    Cont += 1

                Next
            End If

            ''VEHICULOS 
            'Crea coleccion temporal por tramo para los items
            Dim UnidadesVehiculos As New List(Of EDICartaPorteRutaTramoUnidadVehiculo)()
            ' Exactly one segment is built. All later sections, and
            ' FiguraTransporteUnidadVehiculo, index segment 0, its vehicle 0 and its trailer entry
            ' 0, so these single entries must be created first.
            Dim TramoUnidadesVehiculos As New EDICartaPorteRutaTramoUnidadVehiculo() 'Objeto de la coleccion

            With TramoUnidadesVehiculos
                .SecuenciaDestino = 0
                .SecuenciaOrigen = 0
                ' An empty key or "05" is written as an empty string; Deserialize applies the same
                ' rule, so both come back empty.
                .S_CvesTransporte = If(String.IsNullOrEmpty(CCartaPorte.FiguraCveTransporte) OrElse CCartaPorte.FiguraCveTransporte = "05", "", CCartaPorte.FiguraCveTransporte)
            End With

            UnidadesVehiculos.Add(TramoUnidadesVehiculos)

            ObjectEDICP.Ruta.TramoUnidadVehiculo = UnidadesVehiculos.ToArray()

            Dim EDICPUnidadesVehiculos As New List(Of EDICartaPorteRutaTramoUnidadVehiculoUnidadVehiculo)()

            Dim EDICPUnidadesVehiculosObject As New EDICartaPorteRutaTramoUnidadVehiculoUnidadVehiculo

            With EDICPUnidadesVehiculosObject
                .Tipo = EDICartaPorteRutaTramoUnidadVehiculoUnidadVehiculoTipo.Item01 'Calificador de unidades de trasnporte / camion
                ' The vehicle ID is 0 for every carta porte.
                .IDUnidadVehiculo = 0
            End With

            EDICPUnidadesVehiculos.Add(EDICPUnidadesVehiculosObject)
            ' This single vehicle unit receives the federal or maritime data, the insurance and
            ' the figures below.
            ObjectEDICP.Ruta.TramoUnidadVehiculo(0).UnidadesVehiculos = EDICPUnidadesVehiculos.ToArray


            'Esta funcionalidad se hizo por separado para separar los datos propios del complento carta porte
            If CCartaPorte.Transporte IsNot Nothing AndAlso CCartaPorte.Transporte.AutotransporteFederal IsNot Nothing Then

                Dim transporte As New EDICartaPorteRutaTramoUnidadVehiculoUnidadVehiculoAutotransporteFederal()
                Dim TransporteCP As CLS_CartaPorteAutoTransporteFederal_Info = CCartaPorte.Transporte.AutotransporteFederal

                Dim TransportSeguros As New EDICartaPorteRutaTramoUnidadVehiculoUnidadVehiculoSeguros
                With transporte
                    ' A model year of 0 or less is written as Nothing.
                    .S_AnioModeloVM = If(TransporteCP.AnioModeloVM > 0, TransporteCP.AnioModeloVM, Nothing)
                    .S_ConfigVehicular = TransporteCP.ConfigVehicular
                    .S_NumPermisoSCT = TransporteCP.NumPermisoSCT
                    .S_ParteTransporte = "" ' Fijo. No existe en CP
                    .S_PermSCT = TransporteCP.PermisoSCT
                    .S_PlacaVM = TransporteCP.PlacaVM
                End With

                With TransportSeguros
                    ' Cargo insurer and policy come from the federal block; the environmental and
                    ' civil liability fields are blank, and the premium is omitted.
                    .S_AseguraCarga = CCartaPorte.Transporte.AutotransporteFederal.NombreAseguradora
                    .S_AseguraMedAmbiente = ""
                    .S_AseguraRespCivil = ""
                    .S_PolizaCarga = CCartaPorte.Transporte.AutotransporteFederal.NumPolizaSeguro
                    .S_PolizaMedAmbiente = ""
                    .S_PolizaRespCivil = ""
                    .S_PrimaSeguro = Nothing
                    .S_PrimaSeguroSpecified = False
                End With

                ' When both federal and maritime blocks exist, the maritime section below replaces
                ' these Seguros, while both transport objects stay on the same unit.
                ObjectEDICP.Ruta.TramoUnidadVehiculo(0).UnidadesVehiculos(0).Seguros = TransportSeguros
                ObjectEDICP.Ruta.TramoUnidadVehiculo(0).UnidadesVehiculos(0).AutotransporteFederal = transporte
            End If

            'Esta funcionalidad se hizo por separado para separar los datos propios del complento carta porte
            If CCartaPorte.Transporte IsNot Nothing AndAlso CCartaPorte.Transporte.TransporteMaritimo IsNot Nothing Then

                ' Vessel data and its cargo insurance go onto the same single vehicle unit as the
                ' federal data.
                Dim CPTransporteMaritimo As CLS_CartaPorteTransporteMaritimo_Info = CCartaPorte.Transporte.TransporteMaritimo
                Dim UnidadSeguros As New EDICartaPorteRutaTramoUnidadVehiculoUnidadVehiculoSeguros()
                Dim TransporteMaritimo As New EDICartaPorteRutaTramoUnidadVehiculoUnidadVehiculoTransporteMaritimo()

                With TransporteMaritimo

                    ' Year, draft, length and beam are marked specified only when their text form
                    ' is not empty.
                    .S_AnioEmbarcacion = CPTransporteMaritimo.AnioEmbarcacion
                    .S_AnioEmbarcacionSpecified = Not String.IsNullOrEmpty(CPTransporteMaritimo.AnioEmbarcacion)
                    .S_Calado = CPTransporteMaritimo.Calado
                    .S_CaladoSpecified = Not String.IsNullOrEmpty(CPTransporteMaritimo.Calado)
                    .S_Eslora = CPTransporteMaritimo.Eslora
                    .S_EsloraSpecified = Not String.IsNullOrEmpty(CPTransporteMaritimo.Eslora)
                    .S_LineaNaviera = CPTransporteMaritimo.LineaNaviera
                    .S_Manga = CPTransporteMaritimo.Manga
                    .S_MangaSpecified = Not String.IsNullOrEmpty(CPTransporteMaritimo.Manga)
                    .S_Matricula = CPTransporteMaritimo.Matricula
                    .S_NacionalidadEmbarc = CPTransporteMaritimo.NacionalidadEmbarcacion
                    .S_NombreAgenteNaviero = CPTransporteMaritimo.NombreAgenteNaviero
                    .S_NombreEmbarc = CPTransporteMaritimo.NombreEmbarcacion
                    .S_NumAutorizacionNaviero = CPTransporteMaritimo.NumAutorizacionNaviero
                    .S_NumCertITC = CPTransporteMaritimo.NumeroCertificadoITC
                    .S_NumConocEmbarc = CPTransporteMaritimo.NumConocimientoEmbarque
                    .S_NumeroOMI = CPTransporteMaritimo.NumeroOMI
                    .S_NumPermisoSCT = CPTransporteMaritimo.NumPermisoSCT
                    .S_NumViaje = CPTransporteMaritimo.NumViaje
                    .S_ParteTransporte = ""
                    .S_PermSCT = CPTransporteMaritimo.PermisoSCT
                    ' TipoCarga must be a Cat_ClaveTipoCarga member name, or Enum.Parse throws.
                    .S_TipoCarga = [Enum].Parse(GetType(Cat_ClaveTipoCarga), CPTransporteMaritimo.TipoCarga)
                    .S_TipoEmbarcacion = CPTransporteMaritimo.TipoEmbarcacion
                    .S_UnidadesDeArqBruto = CPTransporteMaritimo.UnidadesArqueoBruto

                End With

                With UnidadSeguros
                    .S_AseguraCarga = CCartaPorte.Transporte.TransporteMaritimo.NombreAseguradora
                    .S_AseguraMedAmbiente = ""
                    .S_AseguraRespCivil = ""
                    .S_PolizaCarga = CCartaPorte.Transporte.TransporteMaritimo.NumPolizaSeguro
                    .S_PolizaMedAmbiente = ""
                    .S_PolizaRespCivil = ""
                    .S_PrimaSeguro = Nothing
                    .S_PrimaSeguroSpecified = False
                End With
                ObjectEDICP.Ruta.TramoUnidadVehiculo(0).UnidadesVehiculos(0).Seguros = UnidadSeguros
                ObjectEDICP.Ruta.TramoUnidadVehiculo(0).UnidadesVehiculos(0).TransporteMaritimo = TransporteMaritimo

            End If


            'FIGURAS UnidadVehiculo.TipoFigura
            FiguraTransporteUnidadVehiculo(CCartaPorte.FiguraTransporte)

            '   REMOLQUES CONTENEDOR BARCAZA

            Dim EDICPUnidadesVehiculosRemolquesContenedoresBarcazaObj As New List(Of EDICartaPorteRutaTramoUnidadVehiculoRemolqueContenedorBarcaza)
            ' One trailer/container entry of type 02 with an empty ID is always created, even when
            ' the carta porte has no trailers or containers. This gives the federal, maritime,
            ' insurance and figure sections below a slot to fill.
            Dim EDICPUnidadesVehiculosRemolquesContenedoresBarcazaItem As New EDICartaPorteRutaTramoUnidadVehiculoRemolqueContenedorBarcaza


            With EDICPUnidadesVehiculosRemolquesContenedoresBarcazaItem

                .IDUnidad = ""
                .Tipo = EDICartaPorteRutaTramoUnidadVehiculoRemolqueContenedorBarcazaTipo.Item02
                .S_ParteTransporte = ""

            End With
            EDICPUnidadesVehiculosRemolquesContenedoresBarcazaObj.Add(EDICPUnidadesVehiculosRemolquesContenedoresBarcazaItem)
            ObjectEDICP.Ruta.TramoUnidadVehiculo(0).RemolquesContenedores = EDICPUnidadesVehiculosRemolquesContenedoresBarcazaObj.ToArray

            'Esta funcionalidad se hizo por separado para separar los datos propios del complento carta porte
            If CCartaPorte.Transporte IsNot Nothing AndAlso CCartaPorte.Transporte.AutotransporteFederal IsNot Nothing Then

                Dim RemolquesAutoTranspFederal As New EDICartaPorteRutaTramoUnidadVehiculoRemolqueContenedorBarcazaRemolqueAutoTransporteFederal
                Dim Cont As Integer = 0

                With RemolquesAutoTranspFederal

                    ' Only the first trailer is written; Remolques must contain at least one entry
                    ' whenever the federal block exists.
                    .S_SubTipoRem = CCartaPorte.Transporte.AutotransporteFederal.Remolques(0).SubTipoRemolque
                    .S_Placa = CCartaPorte.Transporte.AutotransporteFederal.Remolques(0).Placa

                End With

                ObjectEDICP.Ruta.TramoUnidadVehiculo(0).RemolquesContenedores(0).RemolqueAutoTransporteFederal = RemolquesAutoTranspFederal

            End If
            'BarcazaMaritimo
            'Esta funcionalidad se hizo por separado para separar los datos propios del complento carta porte
            If CCartaPorte.Transporte IsNot Nothing AndAlso CCartaPorte.Transporte.TransporteMaritimo IsNot Nothing Then
                ' The barge itself gets an empty registration. Only the first container is copied,
                ' so Contenedores needs at least one entry whenever the maritime block exists.
                Dim TipoTranspRemContBarCont As New EDICartaPorteRutaTramoUnidadVehiculoRemolqueContenedorBarcazaBarcazaMaritimo
                TipoTranspRemContBarCont.Matricula = ""

                Dim TipoTranspRemContBarContCont As New EDICartaPorteRutaTramoUnidadVehiculoRemolqueContenedorBarcazaBarcazaMaritimoContenedorMaritimo
                With TipoTranspRemContBarContCont

                    .S_MatriculaContenedor = CCartaPorte.Transporte.TransporteMaritimo.Contenedores(0).MatriculaContenedor
                    .S_NumPrecinto = CCartaPorte.Transporte.TransporteMaritimo.Contenedores(0).NumPrecinto
                    .S_TipoContenedor = CCartaPorte.Transporte.TransporteMaritimo.Contenedores(0).TipoContenedor

                End With
                TipoTranspRemContBarCont.ContenedorMaritimo = TipoTranspRemContBarContCont
                ObjectEDICP.Ruta.TramoUnidadVehiculo(0).RemolquesContenedores(0).BarcazaMaritimo = TipoTranspRemContBarCont
            End If


            'REMOLQUES CONTENEDOR BARCAZA SEGUROS
            Dim UnidadSegurosVehiculoRemolqueContenedor As New EDICartaPorteRutaTramoUnidadVehiculoRemolqueContenedorBarcazaSeguros

            ' Trailer-level insurance is always blank, with the premium omitted.
            With UnidadSegurosVehiculoRemolqueContenedor
                .S_AseguraCarga = ""
                .S_AseguraMedAmbiente = ""
                .S_AseguraRespCivil = ""
                .S_PolizaCarga = ""
                .S_PolizaMedAmbiente = ""
                .S_PolizaRespCivil = ""
                .S_PrimaSeguro = Nothing
                .S_PrimaSeguroSpecified = False

            End With
            ObjectEDICP.Ruta.TramoUnidadVehiculo(0).RemolquesContenedores(0).Seguros = UnidadSegurosVehiculoRemolqueContenedor

            'REMOLQUES CONTENEDOR BARCAZA TIPO FIGURA 

            Dim ColRCBTipoFig As New List(Of EDICartaPorteRutaTramoUnidadVehiculoRemolqueContenedorBarcazaTipoFigura)
            ' A single placeholder figure with empty text, country MEX and unspecified residency
            ' is always attached to the trailer entry; the real figures go on the vehicle unit.
            Dim ObjRCBTipoFigura As New EDICartaPorteRutaTramoUnidadVehiculoRemolqueContenedorBarcazaTipoFigura
            With ObjRCBTipoFigura
                .S_NombreFigura = ""

                .S_NumLicencia = ""
                .S_NumRegIdTribFigura = ""
                .S_ResidenciaFiscalFigura = Cat_Pais.MEX
                .S_ResidenciaFiscalFiguraSpecified = False
                .S_RFCFigura = ""
                .S_TipoFigura = ""
                .DatoContacto = New Domicilio
                With .DatoContacto
                    .Contacto = ""
                    .ECorreo = ""
                    .S_Calle = ""
                    .S_CodigoPostal = ""
                    .S_Colonia = ""
                    .S_Estado = ""
                    .S_Localidad = ""
                    .S_Municipio = ""
                    .S_NumeroExterior = ""
                    .S_NumeroInterior = ""
                    .S_Pais = Cat_Pais.MEX
                    .S_Referencia = ""
                    .Telefono = ""

                End With
            End With

            ColRCBTipoFig.Add(ObjRCBTipoFigura)
            ObjectEDICP.Ruta.TramoUnidadVehiculo(0).RemolquesContenedores(0).TipoFigura = ColRCBTipoFig.ToArray

            'Serealizacion del xml
            Dim XMLChain As String = CLS_Xml.SerializeObjectIntoXml(ObjectEDICP) 'Genera la cadena XML con los datos del EDICP
            'Guarda el XML en el directorio de ejecución
            File.WriteAllText(Path.Combine(Environment.CurrentDirectory, String.Format("CartaPorte_{0}.xml", CartaPorteId)), XMLChain)

        Catch ex As Exception
            ' Only the message survives: the new exception has no inner exception, so the original
            ' type and stack trace are dropped. Helper errors arrive with a double prefix, such as
            ' "Serialize: FiguraTransporteUnidadVehiculo: ...".
            Throw New Exception(String.Format("Serialize: {0}", ex.Message))
        End Try

    End Sub


    ''' <summary>
    ''' Flattens the four figure groups into one TipoFigura array in a fixed order: operators,
    ''' owners, lessees, then notified parties. The array replaces the figures on vehicle unit 0. A
    ''' group that is Nothing is skipped, and if all are, an empty array is stored. Only operators
    ''' carry a license number.
    ''' </summary>
    Private Sub FiguraTransporteUnidadVehiculo(Figura As CLS_ComplementoCartaPorte_Info.CLS_FiguraTransporte_Info)
        'CREACION TIPOS DE FIGURAS
        Try

            Dim TipoFigura As EDICartaPorteRutaTramoUnidadVehiculoUnidadVehiculoTipoFigura
            Dim EDICPtipoFigura As New List(Of EDICartaPorteRutaTramoUnidadVehiculoUnidadVehiculoTipoFigura)()

            'Recorre los operadores
            If Figura.Operadores IsNot Nothing Then

                For Each itmOperador In Figura.Operadores
                    TipoFigura = New EDICartaPorteRutaTramoUnidadVehiculoUnidadVehiculoTipoFigura()
                    With TipoFigura
                        .S_NombreFigura = itmOperador.Nombre
                        .S_NumRegIdTribFigura = itmOperador.NumRegIdTrib
                        ' Residency is set only for foreign figures, but its flag is always False,
                        ' so it is never emitted. SetFigurasComplementoCPByEDI reads Extranjero
                        ' from this flag, so figures read back come out as not foreign.
                        .S_ResidenciaFiscalFiguraSpecified = False
                        .S_RFCFigura = itmOperador.RFC
                        ' SetFigurasComplementoCPByEDI sorts figures back into the four lists by
                        ' comparing this value with the same eFiguraTransporte members.
                        .S_TipoFigura = eFiguraTransporte.Operador
                        .S_NumLicencia = itmOperador.NumLicencia

                        If itmOperador.Extranjero Then
                            .S_ResidenciaFiscalFigura = itmOperador.ResidenciaFiscal
                        End If

                        With itmOperador.Domicilio
                            ' Each figure's own domicile is used, and it must not be Nothing; its
                            ' Pais must be empty or a Cat_Pais name. Contact, email and phone are
                            ' empty.
                            TipoFigura.DatoContacto = DatosDomicilio("", "", .Calle, .CodigoPostal, .Colonia, .Estado, .Localidad, .Municipio, .NumeroExterior, .NumeroInterior, .Pais, .Referencia, "", True)
                        End With

                        EDICPtipoFigura.Add(TipoFigura)
                    End With
                Next
            End If
            If Figura.Propietarios IsNot Nothing Then

                For Each itmPropietario In Figura.Propietarios
                    TipoFigura = New EDICartaPorteRutaTramoUnidadVehiculoUnidadVehiculoTipoFigura()

                    With TipoFigura
                        .S_NombreFigura = itmPropietario.Nombre
                        .S_NumRegIdTribFigura = itmPropietario.NumRegIdTrib
                        .S_ResidenciaFiscalFiguraSpecified = False
                        .S_RFCFigura = itmPropietario.RFC
                        .S_TipoFigura = eFiguraTransporte.Propietario

                        If itmPropietario.Extranjero Then
                            .S_ResidenciaFiscalFigura = itmPropietario.ResidenciaFiscal
                        End If

                        With itmPropietario.Domicilio
                            TipoFigura.DatoContacto = DatosDomicilio("", "", .Calle, .CodigoPostal, .Colonia, .Estado, .Localidad, .Municipio, .NumeroExterior, .NumeroInterior, .Pais, .Referencia, "", True)
                        End With

                        EDICPtipoFigura.Add(TipoFigura)
                    End With
                Next
            End If
            If Figura.Arrendatarios IsNot Nothing Then

                For Each itmArrendatario In Figura.Arrendatarios
                    TipoFigura = New EDICartaPorteRutaTramoUnidadVehiculoUnidadVehiculoTipoFigura()

                    With TipoFigura
                        .S_NombreFigura = itmArrendatario.Nombre
                        .S_NumRegIdTribFigura = itmArrendatario.NumRegIdTrib
                        .S_ResidenciaFiscalFiguraSpecified = False
                        .S_RFCFigura = itmArrendatario.RFC
                        .S_TipoFigura = eFiguraTransporte.Arrendatario

                        If itmArrendatario.Extranjero Then
                            .S_ResidenciaFiscalFigura = itmArrendatario.ResidenciaFiscal
                        End If

                        With itmArrendatario.Domicilio
                            TipoFigura.DatoContacto = DatosDomicilio("", "", .Calle, .CodigoPostal, .Colonia, .Estado, .Localidad, .Municipio, .NumeroExterior, .NumeroInterior, .Pais, .Referencia, "", True)
                        End With

                        EDICPtipoFigura.Add(TipoFigura)
                    End With
                Next
            End If
            If Figura.Notificados IsNot Nothing Then

                For Each itmNotificado In Figura.Notificados
                    TipoFigura = New EDICartaPorteRutaTramoUnidadVehiculoUnidadVehiculoTipoFigura()

                    With TipoFigura
                        .S_NombreFigura = itmNotificado.Nombre
                        .S_NumRegIdTribFigura = itmNotificado.NumRegIdTrib
                        .S_ResidenciaFiscalFiguraSpecified = False
                        .S_RFCFigura = itmNotificado.RFC
                        .S_TipoFigura = eFiguraTransporte.Notificado

                        If itmNotificado.Extranjero Then
                            .S_ResidenciaFiscalFigura = itmNotificado.ResidenciaFiscal
                        End If

                        With itmNotificado.Domicilio
                            TipoFigura.DatoContacto = DatosDomicilio("", "", .Calle, .CodigoPostal, .Colonia, .Estado, .Localidad, .Municipio, .NumeroExterior, .NumeroInterior, .Pais, .Referencia, "", True)
                        End With

                        EDICPtipoFigura.Add(TipoFigura)
                    End With
                Next
            End If
            ObjectEDICP.Ruta.TramoUnidadVehiculo(0).UnidadesVehiculos(0).TipoFigura = EDICPtipoFigura.ToArray

        Catch ex As Exception
            ' Rethrown with the method name as a prefix; Serialize then adds its own prefix.
            Throw New Exception(String.Format("FiguraTransporteUnidadVehiculo: {0}", ex.Message))
        End Try
    End Sub

    ''' <summary>
    ''' Retorna una clase que funciona como contenedora de datos para poder utilizar los datos del DatoContacto en cualquier lugar sin tener que cambiar la forma en que se crea en esta funcion
    ''' </summary>
    Private Function DatosDomicilio(Contacto As String, Correo As String, calle As String, CP As String, colonia As String, estado As String, localidad As String,
        Municipio As String, NumExt As String, NumInt As String, Pais As String, Referencia As String, Telefono As String, IsEDI As Boolean) As Object
        ' Builds an EDI Domicilio when IsEDI is True and a CLS_Domicilio_Info otherwise. The
        ' result is returned as Object, so callers DirectCast it to the type that matches the
        ' flag; a mismatched cast throws InvalidCastException. The With block binds members at run
        ' time, which requires Option Strict Off.
        Dim Dom As Object
        If IsEDI Then
            Dom = New Domicilio
        Else
            Dom = New CLS_Domicilio_Info
        End If
        With Dom
            ' Contact, email and phone are copied only in the EDI branch; the system address keeps
            ' none of them.
            If IsEDI Then
                .Contacto = Contacto
                .ECorreo = Correo
                .S_Calle = calle
                .S_CodigoPostal = CP
                .S_Colonia = colonia
                .S_Estado = estado
                .S_Localidad = localidad
                .S_Municipio = Municipio
                .S_NumeroExterior = NumExt
                .S_NumeroInterior = NumInt
                ' "MEX" becomes Cat_Pais.MEX, empty text becomes value 0, and a name that is not a
                ' member throws.
                .S_Pais = If(Not String.IsNullOrEmpty(Pais), [Enum].Parse(GetType(Cat_Pais), Pais), CType(0, Cat_Pais))
                .S_Referencia = Referencia
                .Telefono = Telefono
            Else
                .Calle = calle
                .CodigoPostal = CP
                .Colonia = colonia
                .Estado = estado
                .Localidad = localidad
                .Municipio = Municipio
                .NumeroExterior = NumExt
                .NumeroInterior = NumInt
                ' The system address keeps the country as text, unparsed.
                .Pais = Pais
                .Referencia = Referencia
            End If
        End With
        Return Dom
    End Function

    ''' <summary>
    ''' Deserealiza el XML, cuyo historial de deserealiza el objeto de la carta porte y guarda los datos en la DB pertinente
    ''' </summary>
    Public Function Deserialize(PathXML As String) As CLS_ComplementoCartaPorte_Info
        ' Returns Nothing when the XML cannot be parsed, has no Ruta, or CCartaPorte is Nothing at
        ' the save step. On success it returns the saved complement with its new Id. For any other
        ' error, the file is moved to the error folder and an exception is thrown.
        Try
            ' A missing or unreadable file throws here and goes to the outer handler, which tries
            ' to move it to the error folder.
            Dim TextXml As String = File.ReadAllText(PathXML)
            Dim stringReader As StringReader = New StringReader(TextXml)
            Dim CartaPorteDataSet As New DataSet
            Dim EDICP As EDICartaPorte

            Try

                ' Both parses sit in the inner Try, so XML rejected by DataSet.ReadXml or by the
                ' deserializer returns Nothing without moving the file or raising an error.
                CartaPorteDataSet.ReadXml(stringReader)
                EDICP = CLS_Xml.DeserializeXmlIntoObject(TextXml, GetType(EDICartaPorte))

            Catch ex As Exception
                Return Nothing
            End Try

            ' A document without Ruta is also answered with Nothing, and nothing is saved.
            If EDICP.Ruta Is Nothing Then Return Nothing

            '  UBICACIONES ORIGEN Y DESTINO
            If EDICP.Ruta.Mercancias IsNot Nothing Then

                'Inicializacion de totales
                Dim PesBru As Decimal
                Dim PesNet As Decimal
                PesBru = 0
                PesNet = 0
                ' The shipment is treated as international unless S_TranspInternac is empty or
                ' converts to 0.
                Dim IsMercanciaInternacional As Boolean = If(String.IsNullOrEmpty(EDICP.S_TranspInternac) OrElse EDICP.S_TranspInternac = 0, False, True)

                ' Enum.GetName yields Nothing for a value that is not a defined Cat_Pais member.
                Dim PaisDestino As String = [Enum].GetName(GetType(Cat_Pais), EDICP.S_PaisDestino)
                Dim PaisOrig As String = [Enum].GetName(GetType(Cat_Pais), EDICP.S_PaisOrigen)

                ' Uses the destination country when the shipment is international and that country
                ' is named, otherwise the origin country, otherwise "". An international shipment
                ' to a named destination stores that destination's name; a national one stores the
                ' origin's.
                Dim PaisOrigenDestino As String = If(IsMercanciaInternacional AndAlso Not String.IsNullOrEmpty(PaisDestino), PaisDestino, If(Not String.IsNullOrEmpty(PaisOrig), PaisOrig, ""))

                'Obtiene los totales de peso bruto y neto de las mercancias
                For Each itm In EDICP.Ruta.Mercancias
                    ' The totals add every item's gross and net weight.
                    PesBru += (itm.S_PesoBruto)
                    PesNet += (itm.S_PesoNeto)
                Next

                ' UbicacionDestino is the first stop whose ID contains "DE". Its KMDelTramo
                ' becomes TotalDistanciaRecorrida, or 0 when there is no such stop.
                Dim UbicacionDestino As EDICartaPorteRutaUbicacionParada = (From It As EDICartaPorteRutaUbicacionParada In EDICP.Ruta.UbicacionParada
                    Where It.S_IDUbicacion.Contains("DE")).ElementAtOrDefault(0)

                ' CCartaPorte is created only on this path, when the route has merchandise; the
                ' later steps write into it.
                CCartaPorte = New CLS_ComplementoCartaPorte_Info

                With CCartaPorte
                    .FiguraCveTransporte = If(String.IsNullOrEmpty(EDICP.Ruta.TramoUnidadVehiculo(0).S_CvesTransporte) OrElse EDICP.Ruta.TramoUnidadVehiculo(0).S_CvesTransporte = "05", "", EDICP.Ruta.TramoUnidadVehiculo(0).S_CvesTransporte)
                    .PesoBrutoTotal = PesBru
                    .PesoNetoTotal = PesNet
                    ' The distance total is the KMDelTramo of the first destination stop alone,
                    ' not a sum over stops.
                    .TotalDistanciaRecorrida = If(UbicacionDestino IsNot Nothing, UbicacionDestino.KMDelTramo, 0)
                    ' The weight unit comes from the first merchandise item.
                    ' TramoUnidadVehiculo(0) and its UnidadesVehiculos(0) must exist for the
                    ' transport key and the vehicle type.
                    .UnidadPeso = EDICP.Ruta.Mercancias(0).S_UnidadPeso
                    .PaisOrigenDestino = PaisOrigenDestino
                    .TipoTransporte = EDICP.Ruta.TramoUnidadVehiculo(0).UnidadesVehiculos(0).Tipo

                    ' Version is fixed at "2.0", whatever the XML states.
                    .Version = "2.0"

                    If IsMercanciaInternacional Then
                        .TransporteInternacional = IsMercanciaInternacional
                        ' The entry direction wins when its flag is set; otherwise the Salida
                        ' value is used, even if it was not specified.
                        .EntradaSalidaMercancia = If(EDICP.S_EntradaMercSpecified, EDICP.S_EntradaMerc, EDICP.S_SalidaMerc)
                        ' The via is ViaEntrada unless that is empty, in which case ViaSalida is
                        ' used.
                        .ViaEntradaSalida = If(Not String.IsNullOrEmpty(EDICP.S_ViaEntrada), EDICP.S_ViaEntrada, EDICP.S_ViaSalida)
                    End If

                End With

            End If

            '  MERCANCIAS
            Dim ColCPMerCantTransp As New List(Of CLS_CartaPorteMercancia_Info.CLS_CantidadTransporta_Info) 'Coleccion que almacena los items de la CARTA PORTE
            ' These are declared outside the loop but reset for each item below, so pedimentos and
            ' quantities never carry over between items.
            Dim ItmCPMerCantTransp As New CLS_CartaPorteMercancia_Info.CLS_CantidadTransporta_Info 'Objeto temporal del item de CARTA PORTE
            Dim CPCMercancias As New List(Of CLS_CartaPorteMercancia_Info) 'Coleccion de Mercancia
            Dim EDICartaPortePedimentos As New List(Of CLS_CartaPortePedimento_Info.CLS_Pedimento_Info) 'Coleccion de pedimentos
            Dim lPedimento As New CLS_CartaPortePedimento_Info.CLS_Pedimento_Info 'Objeto temporal para la creacion de la coleccion de pedimentos


            If EDICP.Ruta.Mercancias IsNot Nothing Then

                For Each itm As EDICartaPorteRutaMercancia In EDICP.Ruta.Mercancias
                    Dim Merc As New CLS_CartaPorteMercancia_Info
                    Dim DetalleMercancia As New CLS_CartaPorteMercancia_Info.CLS_DetalleMercancia_Info
                    EDICartaPortePedimentos = New List(Of CLS_CartaPortePedimento_Info.CLS_Pedimento_Info)
                    ColCPMerCantTransp = New List(Of CLS_CartaPorteMercancia_Info.CLS_CantidadTransporta_Info)

                    ' One pedimento per SeriesLotes entry, across all of the item's
                    ' MercanciaUbicacion entries. Both arrays must be present, since For Each over
                    ' Nothing throws.
                    For Each Fmerc As EDICartaPorteRutaMercanciaMercanciaUbicacion In itm.MercanciaUbicacion
                        For Each FSeries As EDICartaPorteRutaMercanciaMercanciaUbicacionSeriesLotes In Fmerc.SeriesLotes
                            lPedimento = New CLS_CartaPortePedimento_Info.CLS_Pedimento_Info
                            lPedimento.Pedimento = FSeries.S_Pedimento
                            EDICartaPortePedimentos.Add(lPedimento)
                        Next
                    Next

                    With DetalleMercancia
                        .NumPiezas = itm.S_NumPiezas
                        .PesoBruto = itm.S_PesoBruto
                        .PesoNeto = itm.S_PesoNeto
                        .PesoTara = itm.S_PesoTara
                        .UnidadPeso = itm.S_UnidadPeso
                    End With

                    Dim ciudadDestino As New EDICartaPorteRutaUbicacionParada
                    Dim ciudadOrigen As New EDICartaPorteRutaUbicacionParada
                    Dim cantidad As Decimal = 0
                    Dim NumDestinos As Integer
                    Dim NumOrigenes As Integer

                    ' NumDestinos counts stops whose ID contains "DE", and NumOrigenes counts
                    ' those containing "OR". A quantity entry is built only when either count
                    ' exceeds one: one origin with two destinations builds it, one of each
                    ' does not.
                    NumDestinos = EDICP.Ruta.UbicacionParada.Where(Function(t) t.S_IDUbicacion.Contains("DE")).Count
                    NumOrigenes = EDICP.Ruta.UbicacionParada.Where(Function(t) t.S_IDUbicacion.Contains("OR")).Count

                    If NumDestinos > 1 OrElse NumOrigenes > 1 Then

                        ' Only the last MercanciaUbicacion entry's values survive the loop. With
                        ' two entries delivering 5 and 7, the quantity is 7 and the stops are
                        ' those matching the second entry's Secuencia. If no stop of a kind has
                        ' that sequence, FirstOrDefault gives Nothing and reading its ID below
                        ' throws.
                        For Each cantidadM As EDICartaPorteRutaMercanciaMercanciaUbicacion In itm.MercanciaUbicacion
                            ciudadDestino = EDICP.Ruta.UbicacionParada.Where(Function(t) t.S_IDUbicacion.Contains("DE") And t.Secuencia = cantidadM.Secuencia).FirstOrDefault()
                            ciudadOrigen = EDICP.Ruta.UbicacionParada.Where(Function(t) t.S_IDUbicacion.Contains("OR") And t.Secuencia = cantidadM.Secuencia).FirstOrDefault()
                            cantidad = cantidadM.CantiadAEntregar
                        Next

                        ' One quantity record per item, using the first segment's transport key
                        ' and the IDs of the matched stops.
                        ItmCPMerCantTransp = New CLS_CartaPorteMercancia_Info.CLS_CantidadTransporta_Info
                        With ItmCPMerCantTransp
                            .CantidadTransporta = cantidad
                            .CveTransporte = EDICP.Ruta.TramoUnidadVehiculo(0).S_CvesTransporte
                            .IDDestino = ciudadDestino.S_IDUbicacion
                            .IDOrigen = ciudadOrigen.S_IDUbicacion
                        End With
                        ColCPMerCantTransp.Add(ItmCPMerCantTransp)
                    End If

                    With Merc
                        .BienesTransportados = itm.S_BienesTransp
                        ' Quantity is taken from the piece count.
                        .Cantidad = itm.S_NumPiezas
                        .CantidadesTransportadas = ColCPMerCantTransp
                        .ClaveSTCC = itm.S_ClaveSTCC
                        .ClaveUnidad = itm.S_ClaveUnidad
                        ' Hazardous status is the element's Specified flag, matching how Serialize
                        ' writes it.
                        .MaterialPeligroso = itm.S_MaterialPeligrosoSpecified
                        .CveMaterialPeligroso = itm.S_CveMaterialPeligroso
                        .Descripcion = itm.S_Descripcion
                        .DescripcionEmbalaje = itm.S_DescripEmbalaje
                        .Embalaje = itm.S_Embalaje
                        .FraccionArancelaria = itm.S_FraccionArancelaria
                        .Moneda = itm.S_Moneda
                        .PesoEnKg = itm.S_PesoEnKg
                        .Unidad = itm.S_Unidad
                        .UUIDComercioExterior = itm.S_UUIDComercioExt
                        .ValorMercancia = itm.S_ValorMercancia
                        .DetalleMercancia = DetalleMercancia
                        ' Pedimentos and quantities are the per-item lists built above.
                        .Pedimentos = EDICartaPortePedimentos
                    End With

                    CPCMercancias.Add(Merc)
                Next

                ' Replaces the merchandise list on the shared model.
                CCartaPorte.Mercancias = CPCMercancias
            End If

            '  UBICACIONES ORIGEN Y DESTINO
            Dim Ubicaciones As New List(Of CLS_CartaPorteUbicacion_Info)
            Dim LU As CLS_CartaPorteUbicacion_Info 'Objeto temporal para la creacion de la coleccion de ubicaciones

            If EDICP.Ruta.UbicacionParada IsNot Nothing Then

                For Each itmU As EDICartaPorteRutaUbicacionParada In EDICP.Ruta.UbicacionParada
                    LU = New CLS_CartaPorteUbicacion_Info()
                    ' "DE" is tested first, so an ID containing both markers counts as a
                    ' destination. For example, "DE12" is Destino, "OR12" is Origen and "ST3" is
                    ' OrigenDestino. String.Contains is case-sensitive, so "de12" falls to
                    ' OrigenDestino.
                    Dim tipoUbicacion As eTipoUbicacion = If(itmU.S_IDUbicacion.Contains("DE"), eTipoUbicacion.Destino, If(itmU.S_IDUbicacion.Contains("OR"), eTipoUbicacion.Origen, eTipoUbicacion.OrigenDestino))
                    Dim Dom As New CLS_Domicilio_Info
                    Dim FDom As String
                    Dim FResFiscal As String

                    ' Without DatoContacto, the location keeps an empty CLS_Domicilio_Info.
                    If (itmU.DatoContacto IsNot Nothing) Then
                        ' The country is stored by member name, or as Nothing for an undefined
                        ' value.
                        FDom = [Enum].GetName(GetType(Cat_Pais), itmU.DatoContacto.S_Pais)

                        With Dom
                            .Calle = itmU.DatoContacto.S_Calle
                            .CodigoPostal = itmU.DatoContacto.S_CodigoPostal
                            .Colonia = itmU.DatoContacto.S_Colonia
                            .Estado = itmU.DatoContacto.S_Estado
                            .Localidad = itmU.DatoContacto.S_Localidad
                            .Municipio = itmU.DatoContacto.S_Municipio
                            .NumeroExterior = itmU.DatoContacto.S_NumeroExterior
                            .NumeroInterior = itmU.DatoContacto.S_NumeroInterior
                            .Pais = FDom
                            .Referencia = itmU.DatoContacto.S_Referencia
                        End With

                    End If

                    FResFiscal = [Enum].GetName(GetType(Cat_Pais), itmU.S_ResidenciaFiscal)

                    With LU

                        .DistanciaRecorrida = itmU.KMDelTramo
                        .Domicilio = Dom
                        ' Any residency other than MEX marks the location as foreign.
                        .Extranjero = If(itmU.S_ResidenciaFiscal = Cat_Pais.MEX, False, True)
                        ' Uses the departure time unless it equals DateTime.MinValue, then the
                        ' arrival time; stops that Serialize wrote as destinations therefore get
                        ' their arrival time.
                        .FechaHora = If(itmU.S_FechaHoraSalida.Equals(DateTime.MinValue), itmU.S_FechaHoraLlegada, itmU.S_FechaHoraSalida)
                        ' Station type "02" marks an intermediate stop.
                        .Intermedio = (itmU.S_TipoEstacion = "02")
                        ' Empty navigation text becomes 0.
                        .NavegacionTrafico = If(String.IsNullOrEmpty(itmU.S_NavegacionTrafico), 0, itmU.S_NavegacionTrafico)
                        .Nombre = itmU.S_NombreDestinatario
                        .NombreEstacion = itmU.S_NombreEstacion
                        .NumEstacion = itmU.S_NumEstacion
                        .NumRegIdTrib = itmU.S_NumRegIdTrib
                        .ResidenciaFiscal = FResFiscal
                        .RFC = itmU.S_RFCDestinatario
                        .TipoEstacion = itmU.S_TipoEstacion
                        .TipoUbicacion = tipoUbicacion

                    End With

                    Ubicaciones.Add(LU)

                Next

                CCartaPorte.Ubicaciones = Ubicaciones

            End If


            ' Obtiene los datos restantes para el objeto de carta porte EDI de las figuras involucradas en el proceso
            SetFigurasComplementoCPByEDI(EDICP.Ruta.TramoUnidadVehiculo)

            'Objtiene los datos restantes del medio de transporte
            SetMedioTransporteComplementoCPByEDI(EDICP.Ruta.TramoUnidadVehiculo)

            'GUARDA COMPLEMEMENTO CARTA PORTE
            If CCartaPorte IsNot Nothing Then
                ' The complement and a header entity holding the raw XML are saved together. The
                ' returned Id is then written onto CCartaPorte, so the caller receives the stored
                ' Id.
                Dim ComplementoCPId As Integer = CartaPorteCore_BAL.SaveComplementoCartaPorte(CCartaPorte, SetDataEntityEDICartaPorte(EDICP, PathXML)) 'Guarda los datos parciales del complemento CP y retorna el ID
                CCartaPorte.Id = ComplementoCPId 'Asigna el Id del complemento carta porte con el que se guarda la entidad
            Else
                Return Nothing
            End If

            Return CCartaPorte
        Catch ex As Exception
            ' On any failure after parsing, the business layer moves the XML into
            ' EDICartaPorteXML\Errores under the current directory, and then the exception
            ' carrying the message and path is thrown. If the move itself throws, that exception
            ' propagates instead.
            Dim BCP As New CartaPorteCore.BusinessLayer.CLS_EDICartaPorte_BAL

            BCP.MoveXML(PathXML, System.Environment.CurrentDirectory & "\EDICartaPorteXML\Errores")
            Throw New Exception(String.Format("Deserialize: {0} xml:{1} ", ex.Message, PathXML))
        End Try

    End Function

    ''' <summary>
    ''' Rebuilds the four figure lists from the figures on the first segment's first vehicle unit.
    ''' It returns at once when that unit is Nothing. The lists are replaced with new ones only when
    ''' the unit has a TipoFigura array; otherwise FiguraTransporte is left as it was.
    ''' </summary>
    Private Sub SetFigurasComplementoCPByEDI(EDIFiguras As EDICartaPorteRutaTramoUnidadVehiculo())
        Try

            ' EDIFiguras and its UnidadesVehiculos must each have an element at index 0, or the
            ' indexing throws before this check.
            If EDIFiguras(0).UnidadesVehiculos(0) Is Nothing Then Exit Sub

            'Creacion figuras y figuras vinculadas
            If EDIFiguras(0).UnidadesVehiculos(0).TipoFigura IsNot Nothing Then

                CCartaPorte.FiguraTransporte = New CLS_ComplementoCartaPorte_Info.CLS_FiguraTransporte_Info()

                CCartaPorte.FiguraTransporte.Operadores = New List(Of CLS_CartaPorteOperador_Info)
                CCartaPorte.FiguraTransporte.Propietarios = New List(Of CLS_CartaPortePropietario_Info)
                CCartaPorte.FiguraTransporte.Arrendatarios = New List(Of CLS_CartaPorteArrendatario_Info)
                CCartaPorte.FiguraTransporte.Notificados = New List(Of CLS_CartaPorteNotificado_Info)

                For Each ItmTipoFigura In EDIFiguras(0).UnidadesVehiculos(0).TipoFigura

                    ' A figure whose type matches none of the four values is dropped.
                    If ItmTipoFigura.S_TipoFigura = eFiguraTransporte.Operador Then
                        'operadores
                        Dim CCPOperador As New CLS_CartaPorteOperador_Info()

                        With CCPOperador
                            .CartaPorteId = 0
                            ' DatosDomicilio with IsEDI False gives a CLS_Domicilio_Info, so the
                            ' DirectCast holds; contact, email and phone are passed but not kept.
                            ' DatoContacto must not be Nothing.
                            .Domicilio = DirectCast(DatosDomicilio(ItmTipoFigura.DatoContacto.Contacto, ItmTipoFigura.DatoContacto.ECorreo, ItmTipoFigura.DatoContacto.S_Calle, ItmTipoFigura.DatoContacto.S_CodigoPostal, ItmTipoFigura.DatoContacto.S_Colonia, ItmTipoFigura.DatoContacto.S_Estado, ItmTipoFigura.DatoContacto.S_Localidad, ItmTipoFigura.DatoContacto.S_Municipio, ItmTipoFigura.DatoContacto.S_NumeroExterior, ItmTipoFigura.DatoContacto.S_NumeroInterior, ItmTipoFigura.DatoContacto.S_Pais, ItmTipoFigura.DatoContacto.S_Referencia, ItmTipoFigura.DatoContacto.Telefono, False), CLS_Domicilio_Info)
                            ' Foreign status is read from the residency flag, not from the
                            ' residency value.
                            .Extranjero = ItmTipoFigura.S_ResidenciaFiscalFiguraSpecified
                            .Nombre = ItmTipoFigura.S_NombreFigura
                            .NumLicencia = ItmTipoFigura.S_NumLicencia
                            .NumRegIdTrib = ItmTipoFigura.S_NumRegIdTribFigura
                            .ResidenciaFiscal = ItmTipoFigura.S_ResidenciaFiscalFigura
                            .RFC = ItmTipoFigura.S_RFCFigura
                        End With

                        CCartaPorte.FiguraTransporte.Operadores.Add(CCPOperador)


                    ElseIf ItmTipoFigura.S_TipoFigura = eFiguraTransporte.Propietario Then
                        'propietario
                        Dim CCPPropietario As New CLS_CartaPortePropietario_Info()

                        With CCPPropietario
                            .CartaPorteId = 0
                            .Domicilio = DirectCast(DatosDomicilio(ItmTipoFigura.DatoContacto.Contacto, ItmTipoFigura.DatoContacto.ECorreo, ItmTipoFigura.DatoContacto.S_Calle, ItmTipoFigura.DatoContacto.S_CodigoPostal, ItmTipoFigura.DatoContacto.S_Colonia, ItmTipoFigura.DatoContacto.S_Estado, ItmTipoFigura.DatoContacto.S_Localidad, ItmTipoFigura.DatoContacto.S_Municipio, ItmTipoFigura.DatoContacto.S_NumeroExterior, ItmTipoFigura.DatoContacto.S_NumeroInterior, ItmTipoFigura.DatoContacto.S_Pais, ItmTipoFigura.DatoContacto.S_Referencia, ItmTipoFigura.DatoContacto.Telefono, False), CLS_Domicilio_Info)
                            .Extranjero = ItmTipoFigura.S_ResidenciaFiscalFiguraSpecified
                            .Nombre = ItmTipoFigura.S_NombreFigura
                            .NumRegIdTrib = ItmTipoFigura.S_NumRegIdTribFigura
                            .ResidenciaFiscal = ItmTipoFigura.S_ResidenciaFiscalFigura
                            .RFC = ItmTipoFigura.S_RFCFigura
                        End With

                        CCartaPorte.FiguraTransporte.Propietarios.Add(CCPPropietario)

                    ElseIf ItmTipoFigura.S_TipoFigura = eFiguraTransporte.Arrendatario Then
                        'arrendatarios
                        Dim CCPArrendatarios As New CLS_CartaPorteArrendatario_Info()

                        With CCPArrendatarios
                            .CartaPorteId = 0
                            .Domicilio = DirectCast(DatosDomicilio(ItmTipoFigura.DatoContacto.Contacto, ItmTipoFigura.DatoContacto.ECorreo, ItmTipoFigura.DatoContacto.S_Calle, ItmTipoFigura.DatoContacto.S_CodigoPostal, ItmTipoFigura.DatoContacto.S_Colonia, ItmTipoFigura.DatoContacto.S_Estado, ItmTipoFigura.DatoContacto.S_Localidad, ItmTipoFigura.DatoContacto.S_Municipio, ItmTipoFigura.DatoContacto.S_NumeroExterior, ItmTipoFigura.DatoContacto.S_NumeroInterior, ItmTipoFigura.DatoContacto.S_Pais, ItmTipoFigura.DatoContacto.S_Referencia, ItmTipoFigura.DatoContacto.Telefono, False), CLS_Domicilio_Info)
                            .Extranjero = ItmTipoFigura.S_ResidenciaFiscalFiguraSpecified
                            .Nombre = ItmTipoFigura.S_NombreFigura
                            .NumRegIdTrib = ItmTipoFigura.S_NumRegIdTribFigura
                            .ResidenciaFiscal = ItmTipoFigura.S_ResidenciaFiscalFigura
                            .RFC = ItmTipoFigura.S_RFCFigura
                        End With

                        CCartaPorte.FiguraTransporte.Arrendatarios.Add(CCPArrendatarios)

                    ElseIf ItmTipoFigura.S_TipoFigura = eFiguraTransporte.Notificado Then
                        'notificados
                        Dim CCPNotificado As New CLS_CartaPorteNotificado_Info()

                        With CCPNotificado
                            .CartaPorteId = 0
                            .Domicilio = DirectCast(DatosDomicilio(ItmTipoFigura.DatoContacto.Contacto, ItmTipoFigura.DatoContacto.ECorreo, ItmTipoFigura.DatoContacto.S_Calle, ItmTipoFigura.DatoContacto.S_CodigoPostal, ItmTipoFigura.DatoContacto.S_Colonia, ItmTipoFigura.DatoContacto.S_Estado, ItmTipoFigura.DatoContacto.S_Localidad, ItmTipoFigura.DatoContacto.S_Municipio, ItmTipoFigura.DatoContacto.S_NumeroExterior, ItmTipoFigura.DatoContacto.S_NumeroInterior, ItmTipoFigura.DatoContacto.S_Pais, ItmTipoFigura.DatoContacto.S_Referencia, ItmTipoFigura.DatoContacto.Telefono, False), CLS_Domicilio_Info)
                            .Extranjero = ItmTipoFigura.S_ResidenciaFiscalFiguraSpecified
                            .Nombre = ItmTipoFigura.S_NombreFigura
                            .NumRegIdTrib = ItmTipoFigura.S_NumRegIdTribFigura
                            .ResidenciaFiscal = ItmTipoFigura.S_ResidenciaFiscalFigura
                            .RFC = ItmTipoFigura.S_RFCFigura
                        End With

                        CCartaPorte.FiguraTransporte.Notificados.Add(CCPNotificado)
                    End If

                Next
            End If

        Catch ex As Exception
            Throw New Exception(String.Format("SetFigurasComplementoCPByEDI: {0}", ex.Message))
        End Try
    End Sub

    ''' <summary>
    ''' Collects every trailer and container from all trailer/container entries of the first
    ''' segment. It then builds the federal and maritime blocks from that segment's vehicle units
    ''' and gives both blocks those same collections.
    ''' </summary>
    Private Sub SetMedioTransporteComplementoCPByEDI(EDIMediosTransporte As EDICartaPorteRutaTramoUnidadVehiculo())
        Try
            'Objetos temporales auxiliares
            Dim Remolque As New CLS_CartaPorteAutoTransporteFederal_Info.CLS_Remolque_Info
            Dim ColRemolque As New List(Of CLS_CartaPorteAutoTransporteFederal_Info.CLS_Remolque_Info)
            Dim Contenedor As New CLS_CartaPorteTransporteMaritimo_Info.CLS_Contenedor_Info
            Dim ColContenedor As New List(Of CLS_CartaPorteTransporteMaritimo_Info.CLS_Contenedor_Info)


            'objetos principales
            If EDIMediosTransporte(0).RemolquesContenedores IsNot Nothing Then

                'Obtiene los datos de remolque de EDI
                For Each UMTAF In EDIMediosTransporte(0).RemolquesContenedores

                    ' Entries without federal trailer data are skipped.
                    If UMTAF.RemolqueAutoTransporteFederal IsNot Nothing Then

                        Remolque = New CLS_CartaPorteAutoTransporteFederal_Info.CLS_Remolque_Info
                        With Remolque
                            .Placa = UMTAF.RemolqueAutoTransporteFederal.S_Placa
                            .SubTipoRemolque = UMTAF.RemolqueAutoTransporteFederal.S_SubTipoRem
                        End With

                        ColRemolque.Add(Remolque)

                    End If
                Next

                'Obtener los datos del contenedor de EDI
                For Each UMRCB In EDIMediosTransporte(0).RemolquesContenedores

                    ' Needs both the barge and its container; a barge without a container adds
                    ' nothing.
                    If UMRCB.BarcazaMaritimo IsNot Nothing AndAlso UMRCB.BarcazaMaritimo.ContenedorMaritimo IsNot Nothing Then

                        Contenedor = New CLS_CartaPorteTransporteMaritimo_Info.CLS_Contenedor_Info
                        With Contenedor
                            .MatriculaContenedor = UMRCB.BarcazaMaritimo.ContenedorMaritimo.S_MatriculaContenedor
                            .TipoContenedor = UMRCB.BarcazaMaritimo.ContenedorMaritimo.S_TipoContenedor
                            .NumPrecinto = UMRCB.BarcazaMaritimo.ContenedorMaritimo.S_NumPrecinto
                        End With

                        ColContenedor.Add(Contenedor)
                    End If
                Next

            End If

            'Pringcipal Transporte
            If EDIMediosTransporte(0).UnidadesVehiculos IsNot Nothing Then

                ' Transporte is replaced only when vehicle units exist; otherwise CCartaPorte
                ' keeps its current Transporte.
                CCartaPorte.Transporte = New CLS_ComplementoCartaPorte_Info.CLS_TipoTransporte_Info()

                'Obtiene  los datos de Autotransporte Federal - Unidades de Vehiculo Pesado
                For Each UMTAF In EDIMediosTransporte(0).UnidadesVehiculos

                    If UMTAF.AutotransporteFederal IsNot Nothing Then
                        CCartaPorte.Transporte.AutotransporteFederal = New CLS_CartaPorteAutoTransporteFederal_Info()

                        With CCartaPorte.Transporte.AutotransporteFederal
                            .AnioModeloVM = UMTAF.AutotransporteFederal.S_AnioModeloVM
                            .CartaPorteId = 0
                            .ConfigVehicular = UMTAF.AutotransporteFederal.S_ConfigVehicular
                            .NombreAseguradora = UMTAF.Seguros.S_AseguraCarga
                            .NumPermisoSCT = UMTAF.AutotransporteFederal.S_NumPermisoSCT
                            .NumPolizaSeguro = UMTAF.Seguros.S_PolizaCarga
                            .PermisoSCT = UMTAF.AutotransporteFederal.S_PermSCT
                            .PlacaVM = UMTAF.AutotransporteFederal.S_PlacaVM
                            ' This is the shared list gathered above, not a per-unit copy.
                            .Remolques = ColRemolque
                        End With
                    End If

                    ' TRANSPORTE MARITIMO
                    If UMTAF.TransporteMaritimo IsNot Nothing Then
                        CCartaPorte.Transporte.TransporteMaritimo = New CLS_CartaPorteTransporteMaritimo_Info

                        With CCartaPorte.Transporte.TransporteMaritimo

                            .AnioEmbarcacion = UMTAF.TransporteMaritimo.S_AnioEmbarcacion
                            .Calado = UMTAF.TransporteMaritimo.S_Calado
                            .Eslora = UMTAF.TransporteMaritimo.S_Eslora
                            .LineaNaviera = UMTAF.TransporteMaritimo.S_LineaNaviera
                            .Manga = UMTAF.TransporteMaritimo.S_Manga
                            .Matricula = UMTAF.TransporteMaritimo.S_Matricula
                            .NacionalidadEmbarcacion = UMTAF.TransporteMaritimo.S_NacionalidadEmbarc
                            .NombreAgenteNaviero = UMTAF.TransporteMaritimo.S_NombreAgenteNaviero
                            .NombreAseguradora = UMTAF.Seguros.S_AseguraCarga
                            .NombreEmbarcacion = UMTAF.TransporteMaritimo.S_NombreEmbarc
                            .NumAutorizacionNaviero = UMTAF.TransporteMaritimo.S_NumAutorizacionNaviero
                            .NumConocimientoEmbarque = UMTAF.TransporteMaritimo.S_NumConocEmbarc
                            .NumeroCertificadoITC = UMTAF.TransporteMaritimo.S_NumCertITC
                            .NumeroOMI = UMTAF.TransporteMaritimo.S_NumeroOMI
                            .NumPermisoSCT = UMTAF.TransporteMaritimo.S_NumPermisoSCT
                            .NumPolizaSeguro = UMTAF.Seguros.S_PolizaCarga
                            .NumViaje = UMTAF.TransporteMaritimo.S_NumViaje
                            .PermisoSCT = UMTAF.TransporteMaritimo.S_PermSCT
                            .TipoCarga = UMTAF.TransporteMaritimo.S_TipoCarga
                            .TipoEmbarcacion = UMTAF.TransporteMaritimo.S_TipoEmbarcacion
                            .UnidadesArqueoBruto = UMTAF.TransporteMaritimo.S_UnidadesDeArqBruto
                            ' Likewise the shared container list.
                            .Contenedores = ColContenedor

                        End With
                    End If
                Next
            End If

        Catch ex As Exception
            ' Rethrown with the method name; Deserialize then adds its own prefix and moves the
            ' file.
            Throw New Exception(String.Format("SetMedioTransporteComplementoCPByEDI: {0}", ex.Message))
        End Try

    End Sub

    ''' <summary>
    ''' Builds the EDI header entity that is saved alongside the complement, including the complete
    ''' XML text read again from disk. Returns Nothing when EDICP is Nothing.
    ''' </summary>
    Private Function SetDataEntityEDICartaPorte(EDICP As EDICartaPorte, FileName As String) As Cls_EDICartaPorte_Info
        Dim ECP As New Cls_EDICartaPorte_Info()

        Try

            If EDICP IsNot Nothing Then

                Dim CadenaComplemento As String

                'obtiene cadena del XML completo 
                Using lReader As StreamReader = New StreamReader(FileName, Encoding.GetEncoding(65001))
                    CadenaComplemento = lReader.ReadToEnd
                End Using

                With ECP

                    .Version = EDICP.Version
                    .IdentificadorUUID = EDICP.IdentificadorUUID
                    .S_DescripcionGuiaIdentificacion = EDICP.S_DescripGuiaIdentificacion
                    .S_PesoGuiaIdentificacion = EDICP.S_PesoGuiaIdentificacion
                    .Instruccion = EDICP.Instruccion
                    .S_RFCRemitente = EDICP.S_RFCRemitente
                    .RFCContratante = EDICP.RFCContratante
                    .RFCPagador = EDICP.RFCPagador
                    .IDRemitente = EDICP.IDRemitente
                    .IDContratante = EDICP.IDContratante
                    .IDPagador = EDICP.IDPagador
                    .SecuenciaEntradaOSalidaDelPais = EDICP.SecuenciaEntradaOSalidaDelPais
                    .S_NombreRemitente = EDICP.S_NombreRemitente
                    .S_NumRegIdTrib = EDICP.S_NumRegIdTrib
                    ' Residency and destination country pass through their text form into
                    ' Cat_Pais, or become an empty string when that text is empty.
                    .S_ResidenciaFiscal = If(Not String.IsNullOrEmpty(EDICP.S_ResidenciaFiscal), CType([Enum].Parse(GetType(Cat_Pais), EDICP.S_ResidenciaFiscal), Cat_Pais), "")
                    ' True when S_TranspInternac is empty or not 0. Deserialize's own test treats
                    ' empty as national, so an empty value gives True here but False there.
                    .S_TranspInternacional = If(String.IsNullOrEmpty(EDICP.S_TranspInternac) OrElse EDICP.S_TranspInternac <> 0, True, False)
                    .S_EntradaMercancia = EDICP.S_EntradaMerc
                    .S_SalidaMercancia = EDICP.S_SalidaMerc
                    .S_ViaEntrada = EDICP.S_ViaEntrada
                    .S_ViaSalida = EDICP.S_ViaSalida
                    .S_PaisOrigen = EDICP.S_PaisOrigen
                    .S_PaisDestino = If(Not String.IsNullOrEmpty(EDICP.S_PaisDestino), CType([Enum].Parse(GetType(Cat_Pais), EDICP.S_PaisDestino), Cat_Pais), "")
                    ' The full XML text is kept with the entity.
                    .EDICPXML = CadenaComplemento 'Cadena XML
                End With
                Return ECP
            Else
                ECP = Nothing
            End If

        Catch ex As Exception
            ' Rethrown with the method name; Deserialize's handler then adds its prefix and moves
            ' the file.
            Throw New Exception(String.Format("SetDataEntityEDICartaPorte: {0}", ex.Message))
        End Try

        Return ECP

    End Function

End Class
