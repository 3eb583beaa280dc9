Imports CartaPorteCore.General
Imports CartaPorteCore.General.CLS_Enumeradores

Namespace EntityObjects

    ''' <summary>The Carta Porte complement of one pre-invoice operation.</summary>
    Public Class CLS_ComplementoCartaPorte_Info
        ''' <summary>
        ''' Load(id) in CLS_OperacionCartaPorte_BAL selects by this column, and Insert returns the
        ''' value stored there.
        ''' </summary>
        Public Property Id As Integer
        Public Property Version As String
        ''' <summary>
        ''' VW_CP_ATF_* views compare this column and the next two with the literals 1, 0/1 and 1/2.
        ''' Renumbering eTipoTransporte or eEntradaSalidaMercancia would change which complements
        ''' those views match.
        ''' </summary>
        Public Property TipoTransporte As eTipoTransporte
        Public Property TransporteInternacional As Boolean
        Public Property EntradaSalidaMercancia As eEntradaSalidaMercancia
        Public Property ViaEntradaSalida As String
        Public Property PaisOrigenDestino As String
        Public Property TotalDistanciaRecorrida As Decimal
        Public Property UnidadPeso As String
        Public Property NumTotalMercancias As Decimal
        Public Property PesoBrutoTotal As Decimal
        Public Property PesoNetoTotal As Decimal
        Public Property CargoPorTasacion As Decimal
        Public Property FiguraCveTransporte As String
        ''' <summary>
        ''' Locations and goods are stored as child rows tied back through ParentTable and ParentId.
        ''' VW_CP_ATF_UBICACION and the goods views join them to the complement this way.
        ''' </summary>
        Public Property Ubicaciones As List(Of CLS_CartaPorteUbicacion_Info)
        Public Property Mercancias As List(Of CLS_CartaPorteMercancia_Info)
        Public Property Transporte As CLS_TipoTransporte_Info
        ''' <summary>
        ''' Each of its four lists holds a different figure type with matching identity members.
        ''' </summary>
        Public Property FiguraTransporte As CLS_FiguraTransporte_Info

        ''' <summary>The transport modes; a mode that is Nothing is not part of the waybill.</summary>
        Public Class CLS_TipoTransporte_Info
            Public Property AutotransporteFederal As CLS_CartaPorteAutoTransporteFederal_Info
            Public Property TransporteMaritimo As CLS_CartaPorteTransporteMaritimo_Info
            Public Property TransporteAereo As CLS_CartaPorteTransporteAereo_Info
            Public Property TransporteFerroviario As CLS_CartaPorteTransporteFerroviario_Info
        End Class

        Public Class CLS_FiguraTransporte_Info
            Public Property Operadores As List(Of CLS_CartaPorteOperador_Info)
            Public Property Propietarios As List(Of CLS_CartaPortePropietario_Info)
            Public Property Arrendatarios As List(Of CLS_CartaPorteArrendatario_Info)
            Public Property Notificados As List(Of CLS_CartaPorteNotificado_Info)
        End Class
    End Class

    ''' <summary>
    ''' The property names match DomicilioFields one for one. VW_CP_ATF_UBICACION selects them by
    ''' name from the address table, so renaming one breaks that view.
    ''' </summary>
    Public Class CLS_Domicilio_Info
        Public Property Calle As String
        Public Property NumeroExterior As String
        Public Property NumeroInterior As String
        Public Property Colonia As String
        Public Property Localidad As String
        Public Property Referencia As String
        Public Property Municipio As String
        Public Property Estado As String
        Public Property Pais As String
        Public Property CodigoPostal As String
    End Class

    Public Class CLS_CartaPorteUbicacion_Info
        Public Property IDUbicacion As String
        Public Property TipoUbicacion As eTipoUbicacion
        Public Property Intermedio As Boolean
        Public Property Extranjero As Boolean
        Public Property RFC As String
        Public Property NumRegIdTrib As String
        Public Property ResidenciaFiscal As String
        Public Property Nombre As String
        Public Property NumEstacion As String
        Public Property NombreEstacion As String
        Public Property FechaHora As DateTime
        Public Property NavegacionTrafico As eNavegacionTrafico
        Public Property TipoEstacion As String
        Public Property DistanciaRecorrida As Decimal
        ''' <summary>
        ''' VW_CP_ATF_UBICACION joins the address with LEFT JOIN, so a location may have none and
        ''' its address columns come out null.
        ''' </summary>
        Public Property Domicilio As CLS_Domicilio_Info

        ''' <summary>
        ''' Clone returns Object, so callers cast the copy back to this type. Every Clone in this
        ''' file follows the same pattern.
        ''' </summary>
        Public Function Clone() As Object
            Return EntityCopy.DeepClone(Me)
        End Function
    End Class

    Public Class CLS_CartaPorteMercancia_Info
        ''' <summary>
        ''' The eMercancias help calls this field BienesTransp. Values copied between the help and
        ''' this property must map the two names.
        ''' </summary>
        Public Property BienesTransportados As String
        Public Property ClaveSTCC As String
        Public Property Descripcion As String
        Public Property Cantidad As Decimal
        Public Property ClaveUnidad As String
        Public Property Unidad As String
        ''' <summary>Length/height/width and unit, e.g. "30/40/30cm".</summary>
        Public Property Dimensiones As String
        ''' <summary>
        ''' This matches the help field registered as "PesoEnKg REAL", the same as ValorMercancia.
        ''' </summary>
        Public Property PesoEnKg As Decimal
        Public Property Moneda As String
        Public Property ValorMercancia As Decimal
        Public Property MaterialPeligroso As Boolean
        Public Property CveMaterialPeligroso As String
        Public Property Embalaje As String
        ''' <summary>
        ''' The help field is named DescripEmbalaje, not DescripcionEmbalaje.
        ''' </summary>
        Public Property DescripcionEmbalaje As String
        Public Property FraccionArancelaria As String
        Public Property UUIDComercioExterior As String
        Public Property DetalleMercancia As CLS_DetalleMercancia_Info
        Public Property CantidadesTransportadas As List(Of CLS_CantidadTransporta_Info)
        ''' <summary>
        ''' The element type is the class nested inside CLS_CartaPortePedimento_Info, which has no
        ''' members of its own and only contains it.
        ''' </summary>
        Public Property Pedimentos As List(Of CLS_CartaPortePedimento_Info.CLS_Pedimento_Info)

        Public Function Clone() As Object
            Return EntityCopy.DeepClone(Me)
        End Function

        Public Class CLS_DetalleMercancia_Info
            Public Property UnidadPeso As String
            Public Property PesoBruto As Decimal
            Public Property PesoNeto As Decimal
            Public Property PesoTara As Decimal
            Public Property NumPiezas As Decimal
        End Class

        Public Class CLS_CantidadTransporta_Info
            Public Property CantidadTransporta As Decimal
            Public Property IDOrigen As String
            Public Property IDDestino As String
            Public Property CveTransporte As String
        End Class
    End Class

    Public Class CLS_CartaPortePedimento_Info
        Public Class CLS_Pedimento_Info
            Public Property Pedimento As String
        End Class
    End Class

    Public Class CLS_CartaPorteAutoTransporteFederal_Info
        Public Property Id As Integer
        Public Property CartaPorteId As Integer
        ''' <summary>Key of the vehicle in the eAutoTransporteFederal help.</summary>
        Public Property AutoTransporteFederal As String
        Public Property PermisoSCT As String
        Public Property NumPermisoSCT As String
        Public Property NumPolizaSeguro As String
        Public Property NombreAseguradora As String
        Public Property ConfigVehicular As String
        Public Property PlacaVM As String
        ''' <summary>
        ''' This is an Integer here, while the other numeric fields in this file are Decimal.
        ''' </summary>
        Public Property AnioModeloVM As Integer
        Public Property Remolques As List(Of CLS_Remolque_Info)

        Public Class CLS_Remolque_Info
            Public Property SubTipoRemolque As String
            Public Property Placa As String

            Public Function Clone() As Object
                Return EntityCopy.DeepClone(Me)
            End Function
        End Class
    End Class

    Public Class CLS_CartaPorteTransporteMaritimo_Info
        Public Property Id As Integer
        Public Property PermisoSCT As String
        Public Property NumPermisoSCT As String
        Public Property NumPolizaSeguro As String
        Public Property NombreAseguradora As String
        Public Property TipoEmbarcacion As String
        Public Property Matricula As String
        Public Property NumeroOMI As String
        Public Property AnioEmbarcacion As Decimal
        Public Property NombreEmbarcacion As String
        Public Property NacionalidadEmbarcacion As String
        Public Property UnidadesArqueoBruto As Decimal
        Public Property TipoCarga As String
        Public Property NumeroCertificadoITC As String
        Public Property Eslora As Decimal
        Public Property Manga As Decimal
        Public Property Calado As Decimal
        Public Property LineaNaviera As String
        Public Property NombreAgenteNaviero As String
        Public Property NumAutorizacionNaviero As String
        Public Property NumViaje As String
        Public Property NumConocimientoEmbarque As String
        ''' <summary>
        ''' The list uses the maritime CLS_Contenedor_Info nested just below, which has
        ''' TipoContenedor, MatriculaContenedor and NumPrecinto.
        ''' </summary>
        Public Property Contenedores As List(Of CLS_Contenedor_Info)

        Public Class CLS_Contenedor_Info
            Public Property TipoContenedor As String
            Public Property MatriculaContenedor As String
            Public Property NumPrecinto As String

            Public Function Clone() As Object
                Return EntityCopy.DeepClone(Me)
            End Function
        End Class
    End Class

    Public Class CLS_CartaPorteTransporteAereo_Info
        Public Property Id As Integer
        Public Property PermisoSCT As String
        Public Property NumPermisoSCT As String
        Public Property MatriculaAeronave As String
        Public Property NumPolizaSeguro As String
        Public Property NombreAseguradora As String
        Public Property NumeroGuia As String
        Public Property LugarContrato As String
        Public Property RFCTransportista As String
        Public Property CodigoTransportista As String
        Public Property NumRegIdTribTransportista As String
        Public Property ResidenciaFiscalTransportista As String
        Public Property NombreTransportista As String
        Public Property RFCEmbarcador As String
        Public Property NumRegIdTribEmbarcador As String
        Public Property ResidenciaFiscalEmbarcador As String
        Public Property NombreEmbarcador As String
    End Class

    Public Class CLS_CartaPorteTransporteFerroviario_Info
        Public Property Id As Integer
        Public Property TipoDeServicio As String
        Public Property NombreAseguradora As String
        Public Property NumPolizaSeguro As String
        Public Property Concesionario As String
        Public Property DerechosDePaso As List(Of CLS_DerechoDePaso_Info)
        ''' <summary>
        ''' Cars use the top-level CLS_CartaPorteTransporteFerroviarioCarro_Info, not a nested
        ''' class, and it is also the type behind the eCarros help.
        ''' </summary>
        Public Property Carros As List(Of CLS_CartaPorteTransporteFerroviarioCarro_Info)

        Public Class CLS_DerechoDePaso_Info
            Public Property TipoDerechoDePaso As String
            Public Property KilometrajePagado As Decimal

            Public Function Clone() As Object
                Return EntityCopy.DeepClone(Me)
            End Function
        End Class
    End Class

    Public Class CLS_CartaPorteTransporteFerroviarioCarro_Info
        Public Property TipoCarro As String
        Public Property MatriculaCarro As String
        Public Property GuiaCarro As String
        Public Property ToneladasNetasCarro As Decimal
        ''' <summary>
        ''' The unqualified name resolves to the nested class below, with weights instead of
        ''' matricula and seal. It is a different type from the maritime container of the same name.
        ''' </summary>
        Public Property Contenedores As List(Of CLS_Contenedor_Info)

        Public Function Clone() As Object
            Return EntityCopy.DeepClone(Me)
        End Function

        ''' <summary>
        ''' A copy between a maritime container and a railway one has to go member by member,
        ''' because only TipoContenedor is common to both.
        ''' </summary>
        Public Class CLS_Contenedor_Info
            Public Property TipoContenedor As String
            Public Property PesoContenedorVacio As Decimal
            Public Property PesoNetoMercancia As Decimal
        End Class
    End Class

    ' The four transport figures have the same member names, so JSON converts one into another.
    Public Class CLS_CartaPorteOperador_Info
        ''' <summary>
        ''' CartaPorteId, Extranjero, the identity fields and Domicilio are shared by all four
        ''' figure classes in the same order.
        ''' </summary>
        Public Property CartaPorteId As Integer
        Public Property Extranjero As Boolean
        Public Property RFC As String
        Public Property Nombre As String
        Public Property NumRegIdTrib As String
        Public Property ResidenciaFiscal As String
        Public Property Domicilio As CLS_Domicilio_Info
        ''' <summary>
        ''' This is the only member the other three figures lack. Figura adds it to the eOperadores
        ''' help as its single extra field.
        ''' </summary>
        Public Property NumLicencia As String

        Public Function Clone() As Object
            Return EntityCopy.DeepClone(Me)
        End Function
    End Class

    Public Class CLS_CartaPortePropietario_Info
        Public Property CartaPorteId As Integer
        Public Property Extranjero As Boolean
        Public Property RFC As String
        Public Property Nombre As String
        Public Property NumRegIdTrib As String
        Public Property ResidenciaFiscal As String
        Public Property Domicilio As CLS_Domicilio_Info

        Public Function Clone() As Object
            Return EntityCopy.DeepClone(Me)
        End Function
    End Class

    Public Class CLS_CartaPorteArrendatario_Info
        Public Property CartaPorteId As Integer
        Public Property Extranjero As Boolean
        Public Property RFC As String
        Public Property Nombre As String
        Public Property NumRegIdTrib As String
        Public Property ResidenciaFiscal As String
        Public Property Domicilio As CLS_Domicilio_Info

        Public Function Clone() As Object
            Return EntityCopy.DeepClone(Me)
        End Function
    End Class

    Public Class CLS_CartaPorteNotificado_Info
        Public Property CartaPorteId As Integer
        Public Property Extranjero As Boolean
        Public Property RFC As String
        Public Property Nombre As String
        Public Property NumRegIdTrib As String
        Public Property ResidenciaFiscal As String
        Public Property Domicilio As CLS_Domicilio_Info

        Public Function Clone() As Object
            Return EntityCopy.DeepClone(Me)
        End Function
    End Class

End Namespace
