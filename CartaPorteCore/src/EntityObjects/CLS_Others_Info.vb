Imports CartaPorteCore.General.CLS_Enumeradores

Namespace EntityObjects

    ''' <summary>One entry of the field registry: a capture field with its SAT rules.</summary>
    Public Class CLS_Field_Info
        Public Sub New(section As eCartaPorteSeccion, fieldName As String, tipo As eTipoObligacion)
            Me.Section = section
            Me.FieldName = fieldName
            Me.TipoObligacion = tipo
        End Sub

        Public Property Section As eCartaPorteSeccion
        Public Property FieldName As String
        Public Property Description As String
        ''' <summary>Transport types the field applies to; Nothing or empty means every type.</summary>
        Public Property TipoTransporte As List(Of eTipoTransporte)
        Public Property TipoObligacion As eTipoObligacion
        ''' <summary>Regular expression the value must match; Nothing means no check.</summary>
        Public Property Pattern As String
        Public Property HelpBookName As String
        Public Property HelpKeyFieldName As String
        Public Property Tag As Object
    End Class

    Public Class CLS_GeneralConfig_Info
        ''' <summary>Same order as the host's CFD version names, whose combo index is stored here.</summary>
        Public Enum eCfdVersion
            CFD = 0
            CFDi = 1
            Version32 = 2
            Version33 = 3
            Version40 = 4
        End Enum

        Public Property CFDVersion As eCfdVersion
        Public Property RegimenFiscal As String
        Public Property EnProduccion As Boolean
        Public Property PSECFDI As Integer
        Public Property EnviarADalvatix As Boolean
        Public Property DalvatixProjectId As Integer
        Public Property SeEnviaAlGenerar As Boolean
        Public Property SeImprimeAlGenerar As Boolean
    End Class

    Public Class CLS_RelacionSerieIntegrador_Info
        Public Property Serie As String
        Public Property ClaveIntegrador As String
    End Class

    ''' <summary>Header of an imported EDI waybill file, with its raw XML text.</summary>
    Public Class CLS_EDICartaPorte_Info
        Public Property Version As String
        Public Property IdentificadorUUID As String
        Public Property S_NumeroGuiaIdentificacion As String
        Public Property S_DescripcionGuiaIdentificacion As String
        Public Property S_PesoGuiaIdentificacion As Decimal
        Public Property Instruccion As String
        Public Property S_RFCRemitente As String
        Public Property RFCContratante As String
        Public Property RFCPagador As String
        Public Property IDRemitente As String
        Public Property IDContratante As String
        Public Property IDPagador As String
        Public Property SecuenciaEntradaOSalidaDelPais As String
        Public Property S_NombreRemitente As String
        Public Property S_NumRegIdTrib As String
        Public Property S_ResidenciaFiscal As String
        Public Property S_TranspInternacional As Boolean
        Public Property S_EntradaMercancia As String
        Public Property S_SalidaMercancia As String
        Public Property S_ViaEntrada As String
        Public Property S_ViaSalida As String
        Public Property S_PaisOrigen As String
        Public Property S_PaisDestino As String
        Public Property EDICPXML As String
    End Class

End Namespace
