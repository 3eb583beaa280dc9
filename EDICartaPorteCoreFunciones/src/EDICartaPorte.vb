' The EDI Carta Porte 2.0 document as XmlSerializer classes: the object model FuncionesEDICP fills
' (Serialize) and reads back (Deserialize). Simple values are attributes, nested parts elements;
' each value with an optional occurrence has its XmlSerializer "...Specified" companion.
Imports System.Xml.Serialization

''' <summary>
''' Defines the XML object model for an EDI Carta Porte document, which XmlSerializer turns into
''' nested XML and back. The root carries header and party data plus one Ruta. The Ruta holds stops,
''' goods with per-stop quantities and series or lots, and segments listing vehicles and trailers
''' with their insurance, transport data and figures. A caller builds this graph and sets each
''' "...Specified" flag together with its value before serializing, then checks the flag after
''' reading. Enum members, and their XmlEnum text where given, decide the exact attribute text, and
''' Domicilio is the one type reused under several parents.
''' </summary>
<XmlRoot("EDICartaPorte")>
Public Class EDICartaPorte
    ''' <summary>
    ''' There is no Specified flag here, so the attribute is always written. Item20 is the zero
    ''' value, so a freshly created object writes Version="2.0".
    ''' </summary>
    <XmlAttribute()> Public Property Version As EDICartaPorteVersion
    ''' <summary>
    ''' For String attributes, Nothing omits the attribute, while an empty string writes it with
    ''' empty text.
    ''' </summary>
    <XmlAttribute()> Public Property IdentificadorUUID As String
    <XmlAttribute()> Public Property ReferenciaGuia As String
    <XmlAttribute()> Public Property Instruccion As String
    ''' <summary>
    ''' The value is written only while IDRemitenteSpecified is True. For example, IDRemitente=5
    ''' with the flag False writes nothing. On reading, the flag is True only when the attribute was
    ''' present, so a 0 with the flag False means absent, not zero.
    ''' </summary>
    <XmlAttribute()> Public Property IDRemitente As Integer
    <XmlIgnore()> Public Property IDRemitenteSpecified As Boolean
    <XmlAttribute()> Public Property IDContratante As Integer
    <XmlIgnore()> Public Property IDContratanteSpecified As Boolean
    <XmlAttribute()> Public Property IDPagador As Integer
    <XmlIgnore()> Public Property IDPagadorSpecified As Boolean
    <XmlAttribute()> Public Property RFCContratante As String
    <XmlAttribute()> Public Property RFCPagador As String
    <XmlAttribute()> Public Property SecuenciaEntradaOSalidaDelPais As Integer
    <XmlIgnore()> Public Property SecuenciaEntradaOSalidaDelPaisSpecified As Boolean
    <XmlAttribute()> Public Property S_DescripGuiaIdentificacion As Integer
    <XmlIgnore()> Public Property S_DescripGuiaIdentificacionSpecified As Boolean
    ''' <summary>
    ''' Decimals are written with invariant formatting, so 1234.5 becomes "1234.5" whatever the
    ''' thread culture.
    ''' </summary>
    <XmlAttribute()> Public Property S_PesoGuiaIdentificacion As Decimal
    <XmlIgnore()> Public Property S_PesoGuiaIdentificacionSpecified As Boolean
    <XmlAttribute()> Public Property S_RFCRemitente As String
    <XmlAttribute()> Public Property S_NombreRemitente As String
    <XmlAttribute()> Public Property S_NumRegIdTrib As String
    ''' <summary>
    ''' The text is the member name, for example USA. Check S_ResidenciaFiscalSpecified to tell an
    ''' explicit MEX from an omitted attribute.
    ''' </summary>
    <XmlAttribute()> Public Property S_ResidenciaFiscal As Cat_Pais
    <XmlIgnore()> Public Property S_ResidenciaFiscalSpecified As Boolean
    ''' <summary>
    ''' This has no Specified flag, so it is always written. A fresh object holds No (0) and writes
    ''' S_TranspInternac="No".
    ''' </summary>
    <XmlAttribute()> Public Property S_TranspInternac As EDICartaPorteS_TranspInternac
    ''' <summary>
    ''' The member name is written ("Entrada" or "Salida"), not 1 or 2. The enum's zero value is no
    ''' member, so setting the flag True while leaving the value unset makes serialization fail.
    ''' </summary>
    <XmlAttribute()> Public Property S_EntradaMerc As EDICartaPorteS_EntradaMerc
    <XmlIgnore()> Public Property S_EntradaMercSpecified As Boolean
    ''' <summary>
    ''' This uses the same enum as S_EntradaMerc, so it also writes "Entrada" or "Salida". For
    ''' example, the value Salida writes S_SalidaMerc="Salida".
    ''' </summary>
    <XmlAttribute()> Public Property S_SalidaMerc As EDICartaPorteS_EntradaMerc
    <XmlIgnore()> Public Property S_SalidaMercSpecified As Boolean
    <XmlAttribute()> Public Property S_ViaEntrada As String
    <XmlAttribute()> Public Property S_ViaSalida As String
    <XmlAttribute()> Public Property S_PaisOrigen As Cat_Pais
    <XmlIgnore()> Public Property S_PaisOrigenSpecified As Boolean
    <XmlAttribute()> Public Property S_PaisDestino As Cat_Pais
    <XmlIgnore()> Public Property S_PaisDestinoSpecified As Boolean
    ''' <summary>
    ''' Having no attribute, this becomes a child element named Ruta. Nothing omits it, and a
    ''' document without it reads back as Nothing.
    ''' </summary>
    Public Property Ruta As EDICartaPorteRuta
End Class

''' <summary>
''' The single route under the root: its own identifiers plus three repeatable groups.
''' </summary>
Public Class EDICartaPorteRuta
    <XmlAttribute()> Public Property IDRuta As String
    <XmlAttribute()> Public Property IDTarifaConvenio As String
    <XmlAttribute()> Public Property Instruccion As String
    ''' <summary>
    ''' XmlElement flattens the array, so each stop is a UbicacionParada element placed directly
    ''' under Ruta with no wrapper. Three entries give three sibling elements.
    ''' </summary>
    <XmlElement("UbicacionParada")> Public Property UbicacionParada As EDICartaPorteRutaUbicacionParada()
    ''' <summary>
    ''' Unlike its neighbours, this writes a wrapper element named after the property (Mercancias)
    ''' that holds one Mercancia child per entry. A Nothing array writes no wrapper. Renaming the
    ''' property renames the wrapper in the XML.
    ''' </summary>
    <XmlArrayItem("Mercancia", IsNullable:=False)> Public Property Mercancias As EDICartaPorteRutaMercancia()
    ''' <summary>
    ''' This is flattened like UbicacionParada, so each segment is a direct child of Ruta.
    ''' </summary>
    <XmlElement("TramoUnidadVehiculo")> Public Property TramoUnidadVehiculo As EDICartaPorteRutaTramoUnidadVehiculo()
End Class

''' <summary>
''' One stop of the route, with its party, station, timing, action, coordinates and contact.
''' </summary>
Public Class EDICartaPorteRutaUbicacionParada
    ''' <summary>
    ''' This has no flag, so it is always written, as 0 when left unset.
    ''' </summary>
    <XmlAttribute()> Public Property Secuencia As Integer
    <XmlAttribute()> Public Property S_IDUbicacion As String
    <XmlAttribute()> Public Property S_TipoEstacion As String
    <XmlAttribute()> Public Property S_RFCDestinatario As String
    <XmlAttribute()> Public Property S_NombreDestinatario As String
    <XmlAttribute()> Public Property S_NumRegIdTrib As String
    <XmlAttribute()> Public Property S_ResidenciaFiscal As Cat_Pais
    <XmlIgnore()> Public Property S_ResidenciaFiscalSpecified As Boolean
    <XmlAttribute()> Public Property S_NumEstacion As String
    <XmlAttribute()> Public Property S_NombreEstacion As String
    ''' <summary>
    ''' Ninguna maps to empty text. With the flag True, Ninguna writes S_NavegacionTrafico="", and
    ''' an empty attribute reads back as Ninguna. Altura and Cabotaje write their names.
    ''' </summary>
    <XmlAttribute()> Public Property S_NavegacionTrafico As EDICartaPorteRutaUbicacionParadaS_NavegacionTrafico
    <XmlIgnore()> Public Property S_NavegacionTraficoSpecified As Boolean
    ''' <summary>
    ''' Both DateTime attributes lack flags and are always written. An unset value writes
    ''' 0001-01-01T00:00:00.
    ''' </summary>
    <XmlAttribute()> Public Property S_FechaHoraSalida As DateTime
    <XmlAttribute()> Public Property S_FechaHoraLlegada As DateTime
    <XmlAttribute()> Public Property KMDelTramo As Decimal
    <XmlIgnore()> Public Property KMDelTramoSpecified As Boolean
    ''' <summary>
    ''' T80 is the only member and also the zero value, so with the flag True this always writes
    ''' "T80".
    ''' </summary>
    <XmlAttribute()> Public Property AccionRealizar As Cat_AccionRealizar
    <XmlIgnore()> Public Property AccionRealizarSpecified As Boolean
    <XmlAttribute()> Public Property DescripcionDeAccionRealizar As String
    <XmlAttribute()> Public Property Instruccion As String
    ''' <summary>
    ''' Latitud and Longitud have separate flags. Setting only one writes only that coordinate.
    ''' </summary>
    <XmlAttribute()> Public Property Latitud As Decimal
    <XmlIgnore()> Public Property LatitudSpecified As Boolean
    <XmlAttribute()> Public Property Longitud As Decimal
    <XmlIgnore()> Public Property LongitudSpecified As Boolean
    ''' <summary>
    ''' This is written as a DatoContacto child element and omitted when Nothing. The same Domicilio
    ''' type is used under both TipoFigura classes.
    ''' </summary>
    Public Property DatoContacto As Domicilio
End Class

''' <summary>
''' Contact and address data shared as DatoContacto by stops and by both figure types.
''' </summary>
Public Class Domicilio
    <XmlAttribute()> Public Property Contacto As String
    <XmlAttribute()> Public Property ECorreo As String
    <XmlAttribute()> Public Property Telefono As String
    <XmlAttribute()> Public Property S_Calle As String
    <XmlAttribute()> Public Property S_NumeroExterior As String
    <XmlAttribute()> Public Property S_NumeroInterior As String
    <XmlAttribute()> Public Property S_Colonia As String
    <XmlAttribute()> Public Property S_Localidad As String
    <XmlAttribute()> Public Property S_Referencia As String
    <XmlAttribute()> Public Property S_Municipio As String
    <XmlAttribute()> Public Property S_Estado As String
    ''' <summary>
    ''' This has no flag, so it is always written. An address that never set it writes MEX.
    ''' </summary>
    <XmlAttribute()> Public Property S_Pais As Cat_Pais
    <XmlAttribute()> Public Property S_CodigoPostal As String
End Class

''' <summary>
''' One good carried on the route, with its codes, dimensions, hazard data, weights and value, plus
''' its quantities per stop.
''' </summary>
Public Class EDICartaPorteRutaMercancia
    <XmlAttribute()> Public Property CodigoCliente As String
    <XmlAttribute()> Public Property CodigoProveedor As String
    <XmlAttribute()> Public Property CodigoEAN As String
    <XmlAttribute()> Public Property CodigoDUN As String
    <XmlAttribute()> Public Property S_BienesTransp As String
    <XmlAttribute()> Public Property S_ClaveSTCC As String
    <XmlAttribute()> Public Property S_Descripcion As String
    <XmlAttribute()> Public Property S_ClaveUnidad As String
    <XmlAttribute()> Public Property S_Unidad As String
    ''' <summary>
    ''' Each dimension has its own flag. UnidadDimension, being a String, is written whenever it is
    ''' not Nothing, regardless of these flags.
    ''' </summary>
    <XmlAttribute()> Public Property DimensionLargo As Decimal
    <XmlIgnore()> Public Property DimensionLargoSpecified As Boolean
    <XmlAttribute()> Public Property DimensionAltura As Decimal
    <XmlIgnore()> Public Property DimensionAlturaSpecified As Boolean
    <XmlAttribute()> Public Property DimensionAncho As Decimal
    <XmlIgnore()> Public Property DimensionAnchoSpecified As Boolean
    <XmlAttribute()> Public Property UnidadDimension As String
    ''' <summary>
    ''' This is written only when S_MaterialPeligrosoSpecified is True. Assign the value explicitly,
    ''' because an unset value holds Si.
    ''' </summary>
    <XmlAttribute()> Public Property S_MaterialPeligroso As EDICartaPorteRutaMercanciaS_MaterialPeligroso
    <XmlIgnore()> Public Property S_MaterialPeligrosoSpecified As Boolean
    <XmlAttribute()> Public Property S_CveMaterialPeligroso As String
    <XmlAttribute()> Public Property S_Embalaje As String
    <XmlAttribute()> Public Property S_DescripEmbalaje As String
    ''' <summary>
    ''' This has no flag, so it is always written, as "0" when unset.
    ''' </summary>
    <XmlAttribute()> Public Property S_PesoEnKg As Decimal
    <XmlAttribute()> Public Property S_ValorMercancia As Decimal
    <XmlIgnore()> Public Property S_ValorMercanciaSpecified As Boolean
    ''' <summary>
    ''' This writes the currency code as text. An unset value is MXN and is written only if its flag
    ''' is True.
    ''' </summary>
    <XmlAttribute()> Public Property S_Moneda As Cat_Moneda
    <XmlIgnore()> Public Property S_MonedaSpecified As Boolean
    <XmlAttribute()> Public Property S_FraccionArancelaria As String
    <XmlAttribute()> Public Property S_UUIDComercioExt As String
    <XmlAttribute()> Public Property S_UnidadPeso As String
    <XmlAttribute()> Public Property S_PesoBruto As Decimal
    <XmlIgnore()> Public Property S_PesoBrutoSpecified As Boolean
    <XmlAttribute()> Public Property S_PesoNeto As Decimal
    <XmlIgnore()> Public Property S_PesoNetoSpecified As Boolean
    <XmlAttribute()> Public Property S_PesoTara As Decimal
    <XmlIgnore()> Public Property S_PesoTaraSpecified As Boolean
    <XmlAttribute()> Public Property S_NumPiezas As Integer
    <XmlIgnore()> Public Property S_NumPiezasSpecified As Boolean
    ''' <summary>
    ''' This is flattened, so each stop quantity is a MercanciaUbicacion child of its Mercancia
    ''' element.
    ''' </summary>
    <XmlElement("MercanciaUbicacion")> Public Property MercanciaUbicacion As EDICartaPorteRutaMercanciaMercanciaUbicacion()
End Class

''' <summary>
''' Quantities of one good to pick up or deliver at the stop with this Secuencia, optionally broken
''' into series or lots.
''' </summary>
Public Class EDICartaPorteRutaMercanciaMercanciaUbicacion
    <XmlAttribute()> Public Property Secuencia As Integer
    <XmlAttribute()> Public Property CantidadARecoger As Decimal
    <XmlIgnore()> Public Property CantidadARecogerSpecified As Boolean
    ''' <summary>
    ''' The attribute name follows the property name exactly, so this spelling is the XML name.
    ''' Renaming the property changes the document.
    ''' </summary>
    <XmlAttribute()> Public Property CantiadAEntregar As Decimal
    <XmlIgnore()> Public Property CantiadAEntregarSpecified As Boolean
    ''' <summary>
    ''' Series and lots repeat as direct SeriesLotes children of this element.
    ''' </summary>
    <XmlElement("SeriesLotes")> Public Property SeriesLotes As EDICartaPorteRutaMercanciaMercanciaUbicacionSeriesLotes()
End Class

''' <summary>
''' One series or lot. Its quantities carry their own flags, set independently of the parent's.
''' </summary>
Public Class EDICartaPorteRutaMercanciaMercanciaUbicacionSeriesLotes
    <XmlAttribute()> Public Property SerieLote As String
    <XmlAttribute()> Public Property S_Pedimento As String
    <XmlAttribute()> Public Property CantidadARecoger As Decimal
    <XmlIgnore()> Public Property CantidadARecogerSpecified As Boolean
    <XmlAttribute()> Public Property CantidadAEntregar As Decimal
    <XmlIgnore()> Public Property CantidadAEntregarSpecified As Boolean
End Class

''' <summary>
''' One segment between two sequence numbers, with its vehicles and its trailers or containers.
''' </summary>
Public Class EDICartaPorteRutaTramoUnidadVehiculo
    <XmlAttribute()> Public Property SecuenciaOrigen As Integer
    <XmlAttribute()> Public Property SecuenciaDestino As Integer
    <XmlAttribute()> Public Property S_CvesTransporte As String
    ''' <summary>
    ''' This writes an UnidadesVehiculos wrapper with UnidadVehiculo children. On the next line,
    ''' RemolquesContenedores gets its own wrapper with RemolqueContenedorBarcaza children.
    ''' </summary>
    <XmlArrayItem("UnidadVehiculo", IsNullable:=False)> Public Property UnidadesVehiculos As EDICartaPorteRutaTramoUnidadVehiculoUnidadVehiculo()
    <XmlArrayItem("RemolqueContenedorBarcaza", IsNullable:=False)> Public Property RemolquesContenedores As EDICartaPorteRutaTramoUnidadVehiculoRemolqueContenedorBarcaza()
End Class

''' <summary>
''' One power unit on the segment, with optional insurance, road or maritime data, and its figures.
''' </summary>
Public Class EDICartaPorteRutaTramoUnidadVehiculoUnidadVehiculo
    ''' <summary>
    ''' The only member is Item01 (value 1), written "01". A new object holds 0, which is no member,
    ''' so Tipo must be assigned before serializing or the serializer fails.
    ''' </summary>
    <XmlAttribute()> Public Property Tipo As EDICartaPorteRutaTramoUnidadVehiculoUnidadVehiculoTipo
    <XmlAttribute()> Public Property IDUnidadVehiculo As String
    ''' <summary>
    ''' Seguros, AutotransporteFederal and TransporteMaritimo are single child elements, each
    ''' omitted when Nothing. Nothing in this class limits how many are filled.
    ''' </summary>
    Public Property Seguros As EDICartaPorteRutaTramoUnidadVehiculoUnidadVehiculoSeguros
    Public Property AutotransporteFederal As EDICartaPorteRutaTramoUnidadVehiculoUnidadVehiculoAutotransporteFederal
    Public Property TransporteMaritimo As EDICartaPorteRutaTramoUnidadVehiculoUnidadVehiculoTransporteMaritimo
    ''' <summary>
    ''' Figures repeat as direct TipoFigura children.
    ''' </summary>
    <XmlElement("TipoFigura")> Public Property TipoFigura As EDICartaPorteRutaTramoUnidadVehiculoUnidadVehiculoTipoFigura()
End Class

Public Class EDICartaPorteRutaTramoUnidadVehiculoUnidadVehiculoSeguros
    <XmlAttribute()> Public Property S_AseguraRespCivil As String
    <XmlAttribute()> Public Property S_PolizaRespCivil As String
    <XmlAttribute()> Public Property S_AseguraMedAmbiente As String
    <XmlAttribute()> Public Property S_PolizaMedAmbiente As String
    <XmlAttribute()> Public Property S_AseguraCarga As String
    <XmlAttribute()> Public Property S_PolizaCarga As String
    ''' <summary>
    ''' The premium appears only while S_PrimaSeguroSpecified is True. The String fields appear
    ''' whenever they are not Nothing.
    ''' </summary>
    <XmlAttribute()> Public Property S_PrimaSeguro As Decimal
    <XmlIgnore()> Public Property S_PrimaSeguroSpecified As Boolean
End Class

Public Class EDICartaPorteRutaTramoUnidadVehiculoUnidadVehiculoAutotransporteFederal
    <XmlAttribute()> Public Property S_PermSCT As String
    <XmlAttribute()> Public Property S_NumPermisoSCT As String
    <XmlAttribute()> Public Property S_ConfigVehicular As String
    <XmlAttribute()> Public Property S_PlacaVM As String
    ''' <summary>
    ''' This has no flag, so the model year is always written, as 0 when unset.
    ''' </summary>
    <XmlAttribute()> Public Property S_AnioModeloVM As Integer
    <XmlAttribute()> Public Property S_ParteTransporte As String
End Class

Public Class EDICartaPorteRutaTramoUnidadVehiculoUnidadVehiculoTransporteMaritimo
    <XmlAttribute()> Public Property S_PermSCT As String
    <XmlAttribute()> Public Property S_NumPermisoSCT As String
    <XmlAttribute()> Public Property S_TipoEmbarcacion As String
    <XmlAttribute()> Public Property S_Matricula As String
    <XmlAttribute()> Public Property S_NumeroOMI As String
    ''' <summary>
    ''' Unlike S_AnioModeloVM, this year has a flag and is omitted unless it is set.
    ''' </summary>
    <XmlAttribute()> Public Property S_AnioEmbarcacion As Integer
    <XmlIgnore()> Public Property S_AnioEmbarcacionSpecified As Boolean
    <XmlAttribute()> Public Property S_NombreEmbarc As String
    <XmlAttribute()> Public Property S_NacionalidadEmbarc As String
    ''' <summary>
    ''' This has no flag, so it is always written.
    ''' </summary>
    <XmlAttribute()> Public Property S_UnidadesDeArqBruto As Decimal
    ''' <summary>
    ''' This has no flag, so it is always written. An unset value writes CGS, the enum's zero
    ''' member.
    ''' </summary>
    <XmlAttribute()> Public Property S_TipoCarga As Cat_ClaveTipoCarga
    <XmlAttribute()> Public Property S_NumCertITC As String
    ''' <summary>
    ''' Eslora, Manga and Calado each have their own flag.
    ''' </summary>
    <XmlAttribute()> Public Property S_Eslora As Decimal
    <XmlIgnore()> Public Property S_EsloraSpecified As Boolean
    <XmlAttribute()> Public Property S_Manga As Decimal
    <XmlIgnore()> Public Property S_MangaSpecified As Boolean
    <XmlAttribute()> Public Property S_Calado As Decimal
    <XmlIgnore()> Public Property S_CaladoSpecified As Boolean
    <XmlAttribute()> Public Property S_LineaNaviera As String
    <XmlAttribute()> Public Property S_NombreAgenteNaviero As String
    <XmlAttribute()> Public Property S_NumAutorizacionNaviero As String
    <XmlAttribute()> Public Property S_NumViaje As String
    <XmlAttribute()> Public Property S_NumConocEmbarc As String
    <XmlAttribute()> Public Property S_ParteTransporte As String
End Class

''' <summary>
''' The fields match the trailer's TipoFigura, but the types are distinct, so values move between
''' them only field by field.
''' </summary>
Public Class EDICartaPorteRutaTramoUnidadVehiculoUnidadVehiculoTipoFigura
    <XmlAttribute()> Public Property S_TipoFigura As String
    <XmlAttribute()> Public Property S_RFCFigura As String
    <XmlAttribute()> Public Property S_NumLicencia As String
    <XmlAttribute()> Public Property S_NombreFigura As String
    <XmlAttribute()> Public Property S_NumRegIdTribFigura As String
    ''' <summary>
    ''' The figure's fiscal residence is written only when its flag is True.
    ''' </summary>
    <XmlAttribute()> Public Property S_ResidenciaFiscalFigura As Cat_Pais
    <XmlIgnore()> Public Property S_ResidenciaFiscalFiguraSpecified As Boolean
    Public Property DatoContacto As Domicilio
End Class

''' <summary>
''' One trailer, container or barge on the segment, with optional insurance, road and maritime data,
''' and figures.
''' </summary>
Public Class EDICartaPorteRutaTramoUnidadVehiculoRemolqueContenedorBarcaza
    ''' <summary>
    ''' The only member is Item02 (value 2), written "02". As with the vehicle Tipo, a fresh object
    ''' holds 0 and must be assigned before serializing.
    ''' </summary>
    <XmlAttribute()> Public Property Tipo As EDICartaPorteRutaTramoUnidadVehiculoRemolqueContenedorBarcazaTipo
    <XmlAttribute()> Public Property IDUnidad As String
    <XmlAttribute()> Public Property S_ParteTransporte As String
    ''' <summary>
    ''' This has the same fields as the vehicle's Seguros but is a separate type, so copying between
    ''' them is done property by property.
    ''' </summary>
    Public Property Seguros As EDICartaPorteRutaTramoUnidadVehiculoRemolqueContenedorBarcazaSeguros
    Public Property RemolqueAutoTransporteFederal As EDICartaPorteRutaTramoUnidadVehiculoRemolqueContenedorBarcazaRemolqueAutoTransporteFederal
    Public Property BarcazaMaritimo As EDICartaPorteRutaTramoUnidadVehiculoRemolqueContenedorBarcazaBarcazaMaritimo
    <XmlElement("TipoFigura")> Public Property TipoFigura As EDICartaPorteRutaTramoUnidadVehiculoRemolqueContenedorBarcazaTipoFigura()
End Class

Public Class EDICartaPorteRutaTramoUnidadVehiculoRemolqueContenedorBarcazaSeguros
    <XmlAttribute()> Public Property S_AseguraRespCivil As String
    <XmlAttribute()> Public Property S_PolizaRespCivil As String
    <XmlAttribute()> Public Property S_AseguraMedAmbiente As String
    <XmlAttribute()> Public Property S_PolizaMedAmbiente As String
    <XmlAttribute()> Public Property S_AseguraCarga As String
    <XmlAttribute()> Public Property S_PolizaCarga As String
    <XmlAttribute()> Public Property S_PrimaSeguro As Decimal
    <XmlIgnore()> Public Property S_PrimaSeguroSpecified As Boolean
End Class

''' <summary>
''' Trailer data for road transport: two optional string attributes.
''' </summary>
Public Class EDICartaPorteRutaTramoUnidadVehiculoRemolqueContenedorBarcazaRemolqueAutoTransporteFederal
    <XmlAttribute()> Public Property S_SubTipoRem As String
    <XmlAttribute()> Public Property S_Placa As String
End Class

''' <summary>
''' Matricula here has no S_ prefix, unlike S_MatriculaContenedor in the nested container.
''' </summary>
Public Class EDICartaPorteRutaTramoUnidadVehiculoRemolqueContenedorBarcazaBarcazaMaritimo
    <XmlAttribute()> Public Property Matricula As String
    ''' <summary>
    ''' The container is a single nested element under the barge, omitted when Nothing.
    ''' </summary>
    Public Property ContenedorMaritimo As EDICartaPorteRutaTramoUnidadVehiculoRemolqueContenedorBarcazaBarcazaMaritimoContenedorMaritimo
End Class

Public Class EDICartaPorteRutaTramoUnidadVehiculoRemolqueContenedorBarcazaBarcazaMaritimoContenedorMaritimo
    <XmlAttribute()> Public Property S_TipoContenedor As String
    <XmlAttribute()> Public Property S_MatriculaContenedor As String
    <XmlAttribute()> Public Property S_NumPrecinto As String
End Class

''' <summary>
''' A figure attached to a trailer, container or barge, with an optional DatoContacto.
''' </summary>
Public Class EDICartaPorteRutaTramoUnidadVehiculoRemolqueContenedorBarcazaTipoFigura
    <XmlAttribute()> Public Property S_TipoFigura As String
    <XmlAttribute()> Public Property S_RFCFigura As String
    <XmlAttribute()> Public Property S_NumLicencia As String
    <XmlAttribute()> Public Property S_NombreFigura As String
    <XmlAttribute()> Public Property S_NumRegIdTribFigura As String
    <XmlAttribute()> Public Property S_ResidenciaFiscalFigura As Cat_Pais
    <XmlIgnore()> Public Property S_ResidenciaFiscalFiguraSpecified As Boolean
    Public Property DatoContacto As Domicilio
End Class

''' <summary>
''' Only "2.0" maps to a member, so reading any other Version text makes deserialization fail.
''' </summary>
Public Enum EDICartaPorteVersion
    <XmlEnum("2.0")> Item20
End Enum

''' <summary>
''' Without XmlEnum, the text is the member name ("No" or "Si"). The numbers 0 and 1 matter only for
''' defaults and integer casts.
''' </summary>
Public Enum EDICartaPorteS_TranspInternac
    No = 0
    Si = 1
End Enum

' Numbered as the module's eEntradaSalidaMercancia; also the type of S_SalidaMerc.
Public Enum EDICartaPorteS_EntradaMerc
    Entrada = 1
    Salida = 2
End Enum

' Numbered as the module's eNavegacionTrafico.
Public Enum EDICartaPorteRutaUbicacionParadaS_NavegacionTrafico
    ''' <summary>
    ''' The empty XmlEnum text lets an empty attribute round-trip to Ninguna.
    ''' </summary>
    <XmlEnum("")> Ninguna = 0
    Altura = 1
    Cabotaje = 2
End Enum

''' <summary>
''' Implicit numbering makes Si 0 and No 1, the reverse of EDICartaPorteS_TranspInternac. The
''' written text is "Si" or "No".
''' </summary>
Public Enum EDICartaPorteRutaMercanciaS_MaterialPeligroso
    Si
    No
End Enum

' Numbered as the module's eTipoTransporte (01 = autotransporte).
Public Enum EDICartaPorteRutaTramoUnidadVehiculoUnidadVehiculoTipo
    ''' <summary>
    ''' The explicit value 1 lets CType(1, ...) produce Item01, while 0 maps to no member.
    ''' </summary>
    <XmlEnum("01")> Item01 = 1
End Enum

Public Enum EDICartaPorteRutaTramoUnidadVehiculoRemolqueContenedorBarcazaTipo
    <XmlEnum("02")> Item02 = 2
End Enum

''' <summary>
''' The single member is the zero value, so any instance of this enum is T80.
''' </summary>
Public Enum Cat_AccionRealizar
    T80
End Enum

' c_ClaveTipoCarga keys.
Public Enum Cat_ClaveTipoCarga
    ''' <summary>
    ''' The first member gets the value 0, so CGS is what an unset S_TipoCarga writes.
    ''' </summary>
    CGS
    CGC
    GMN
    GAG
    OFL
    PYD
End Enum

' c_Moneda keys (ISO 4217); MXN is the zero value.
Public Enum Cat_Moneda
    ''' <summary>
    ''' Each member's integer value is its position here. For example, AED is 1. Inserting a member
    ''' shifts later integers but not the XML text.
    ''' </summary>
    MXN
    AED
    AFN
    ALL
    AMD
    ANG
    AOA
    ARS
    AUD
    AWG
    AZN
    BAM
    BBD
    BDT
    BGN
    BHD
    BIF
    BMD
    BND
    BOB
    BOV
    BRL
    BSD
    BTN
    BWP
    BYN
    BZD
    CAD
    CDF
    CHE
    CHF
    CHW
    CLF
    CLP
    CNY
    COP
    COU
    CRC
    CUC
    CUP
    CVE
    CZK
    DJF
    DKK
    DOP
    DZD
    EGP
    ERN
    ETB
    EUR
    FJD
    FKP
    GBP
    GEL
    GHS
    GIP
    GMD
    GNF
    GTQ
    GYD
    HKD
    HNL
    HRK
    HTG
    HUF
    IDR
    ILS
    INR
    IQD
    IRR
    ISK
    JMD
    JOD
    JPY
    KES
    KGS
    KHR
    KMF
    KPW
    KRW
    KWD
    KYD
    KZT
    LAK
    LBP
    LKR
    LRD
    LSL
    LYD
    MAD
    MDL
    MGA
    MKD
    MMK
    MNT
    MOP
    MRU
    MUR
    MVR
    MWK
    MXV
    MYR
    MZN
    NAD
    NGN
    NIO
    NOK
    NPR
    NZD
    OMR
    PAB
    PEN
    PGK
    PHP
    PKR
    PLN
    PYG
    QAR
    RON
    RSD
    RUB
    RWF
    SAR
    SBD
    SCR
    SDG
    SEK
    SGD
    SHP
    ''' <summary>
    ''' Both SLE and SLL are members, so either code is read and written.
    ''' </summary>
    SLE
    SLL
    SOS
    SRD
    SSP
    STN
    SVC
    SYP
    SZL
    THB
    TJS
    TMT
    TND
    TOP
    ''' <summary>
    ''' The brackets escape a Visual Basic keyword. The serialized text is TRY.
    ''' </summary>
    [TRY]
    TTD
    TWD
    TZS
    UAH
    UGX
    USD
    USN
    UYI
    UYU
    UYW
    UZS
    VED
    VES
    VND
    VUV
    WST
    XAF
    XAG
    XAU
    XBA
    XBB
    XBC
    XBD
    XCD
    XDR
    XOF
    XPD
    XPF
    XPT
    XSU
    XTS
    XUA
    XXX
    YER
    ZAR
    ZMW
    ZWL
End Enum

' c_Pais keys (ISO 3166 alpha-3, ZZZ = other); MEX is the zero value, read back for an omitted country.
Public Enum Cat_Pais
    ''' <summary>
    ''' Each member's integer value is its position. For example, ABW is 1 and AFG is 2. Inserting
    ''' or reordering members changes these integers but not the alpha-3 text written to XML.
    ''' </summary>
    MEX
    ABW
    AFG
    AGO
    AIA
    ALA
    ALB
    ''' <summary>
    ''' The brackets escape a Visual Basic keyword. The serialized text is AND.
    ''' </summary>
    [AND]
    ARE
    ARG
    ARM
    ASM
    ATA
    ATF
    ATG
    AUS
    AUT
    AZE
    BDI
    BEL
    BEN
    BES
    BFA
    BGD
    BGR
    BHR
    BHS
    BIH
    BLM
    BLR
    BLZ
    BMU
    BOL
    BRA
    BRB
    BRN
    BTN
    BVT
    BWA
    CAF
    CAN
    CCK
    CHE
    CHL
    CHN
    CIV
    CMR
    COD
    COG
    COK
    COL
    COM
    CPV
    CRI
    CUB
    CUW
    CXR
    CYM
    CYP
    CZE
    DEU
    DJI
    DMA
    DNK
    DOM
    DZA
    ECU
    EGY
    ERI
    ESH
    ESP
    EST
    ETH
    FIN
    FJI
    FLK
    FRA
    FRO
    FSM
    GAB
    GBR
    GEO
    GGY
    GHA
    GIB
    GIN
    GLP
    GMB
    GNB
    GNQ
    GRC
    GRD
    GRL
    GTM
    GUF
    GUM
    GUY
    HKG
    HMD
    HND
    HRV
    HTI
    HUN
    IDN
    IMN
    IND
    IOT
    IRL
    IRN
    IRQ
    ISL
    ISR
    ITA
    JAM
    JEY
    JOR
    JPN
    KAZ
    KEN
    KGZ
    KHM
    KIR
    KNA
    KOR
    KWT
    LAO
    LBN
    LBR
    LBY
    LCA
    LIE
    LKA
    LSO
    LTU
    LUX
    LVA
    MAC
    MAF
    MAR
    MCO
    MDA
    MDG
    MDV
    MHL
    MKD
    MLI
    MLT
    MMR
    MNE
    MNG
    MNP
    MOZ
    MRT
    MSR
    MTQ
    MUS
    MWI
    MYS
    MYT
    NAM
    NCL
    NER
    NFK
    NGA
    NIC
    NIU
    NLD
    NOR
    NPL
    NRU
    NZL
    OMN
    PAK
    PAN
    PCN
    PER
    PHL
    PLW
    PNG
    POL
    PRI
    PRK
    PRT
    PRY
    PSE
    PYF
    QAT
    REU
    ROU
    RUS
    RWA
    SAU
    SDN
    SEN
    SGP
    SGS
    SHN
    SJM
    SLB
    SLE
    SLV
    SMR
    SOM
    SPM
    SRB
    SSD
    STP
    SUR
    SVK
    SVN
    SWE
    SWZ
    SXM
    SYC
    SYR
    TCA
    TCD
    TGO
    THA
    TJK
    TKL
    TKM
    TLS
    TON
    TTO
    TUN
    TUR
    TUV
    TWN
    TZA
    UGA
    UKR
    UMI
    URY
    USA
    UZB
    VAT
    VCT
    VEN
    VGB
    VIR
    VNM
    VUT
    WLF
    WSM
    YEM
    ZAF
    ZMB
    ZWE
    ''' <summary>
    ''' ZZZ is last, so adding members before it changes its integer value.
    ''' </summary>
    ZZZ
End Enum
