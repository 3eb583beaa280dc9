Namespace General

    ''' <summary>
    ''' The module's enumerations. Several members are aliases of one value because the callers
    ''' spell the same meaning in several ways (VB names ignore case, so MARITIMO is Maritimo).
    ''' </summary>
    Public Class CLS_Enumeradores

        ''' <summary>Transport mode, numbered as the menu parameters 1..4 (AT, TM, TA, TF).</summary>
        Public Enum eTipoTransporte
            None = 0
            NoAsignado = 0
            Ninguno = 0
            AutoTransporteFederal = 1
            Autotransporte = 1
            TransporteMaritimo = 2
            Maritimo = 2
            TransporteAereo = 3
            AEREO = 3
            TransporteFerroviario = 4
            Ferroviario = 4
            TRANSPORTE_FERROVIARIO = 4
            ferroviaria = 4
            Ducto = 5
            Carro = 6
        End Enum

        Public Enum eTipoUbicacion
            Origen = 1
            Destino = 2
            OrigenDestino = 3
            ' Every destination counts in the total distance (CartaPorteForm sums DestinoFinal).
            DestinoFinal = 2
        End Enum

        Public Enum eCartaPorteSeccion
            eCartaPorte
            eMercancias
            eAutotransporteFederal
            eIdentificacionVehicular
            eTransporteMaritimo
            eTransporteAereo
            eTransporteFerroviario
            eTransporte
            Operacion
            CartaPorte
            Ubicacion
            Origen
            Destino
            Domicilio
            Detalles
            CantidadTransporta
            Contenedores
            TranporteFerroviario
            TRANSPORTE_FERROVIARIO_CARRO
            factransporte_ferroviario_carro_contenedor
            Figura
            FiguraTransporte_Operador
            FiguraTransporte_Operador_Domicilio
            FiguraTransporte_Propietario
            FiguraTransporte_Propietario_Domicilio
            FiguraTransporte_Arrendatario
            FiguraTransporte_Arrendatario_Domicilio
            FiguraTransporte_Notificado
            FiguraTransporte_Notificado_Domicilio
        End Enum

        Public Enum eTipoObligacion
            Obligatorio = 1
            Mandatory = 1
            Mandatorio = 1
            Opcional = 2
            [Optional] = 2
            Condicionado = 3
            Prohibido = 4
            Ignorar = 5
        End Enum

        ''' <summary>Transport figure, numbered as the SAT figure codes 01..04.</summary>
        Public Enum eFiguraTransporte
            Operador = 1
            Propietario = 2
            Arrendatario = 3
            Notificado = 4
        End Enum

        Public Enum eEntradaSalidaMercancia
            NoAsignado = 0
            Entrada = 1
            Salida = 2
        End Enum

        Public Enum eNavegacionTrafico
            [Default] = 0
            Altura = 1
            Cabotaje = 2
        End Enum

        ''' <summary>Step state; the value is the index of its image (none, wait, check, error).</summary>
        Public Enum eStatusStepType
            None = 0
            X = 1
            OK = 2
            [Error] = 3
        End Enum

    End Class

End Namespace
