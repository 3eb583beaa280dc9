' Stand-in for the host ERP's e-invoicing satellite (Dalvatix): the entities and enums the module
' uses. They are stored by LORVAVEX.StandIn.DalvatixDb (see DalvatixDb.vb for the tables).

Namespace LORVAVEX.MINETRA.Satelites.Dalvatix

    ''' <summary>An issued (stamped) CFDI; one row of DalvatixComprobante.</summary>
    Public Class CLS_ComprobanteInfo
        Public Enum eEstatusCancelacion
            SinCancelar = 0
            Cancelado = 1
            EnProcesoDeCancelacion = 6
        End Enum

        ' SAT order: the dialog sends "0" & (index + 1).
        Public Enum eMotivoCancelacion
            ComprobanteEmitidoConErroresConRelacion
            ComprobanteEmitidoConErroresSinRelacion
            NoSeLlevoACaboLaOperacion
            OperacionNominativaRelacionadaEnFacturaGlobal
        End Enum

        Public Property Id As Integer
        Public Property ComprobanteBookId As Integer
        Public Property SerieId As Integer
        Public Property FolioSeries As String
        Public Property FolioNumber As Integer
        Public Property UUID As String
        Public Property Version As String
        Public Property Email As String
        Public Property EmisorRFC As String
        Public Property ReceptorRfc As String
        Public Property Total As Decimal
        Public Property InvoiceDate As Date
        Public Property OperationBookId As Integer
        Public Property OperationId As Integer
        Public Property CFDXML As String
        Public Property AcuseCancelado As String
        Public Property EstatusCancelacion As eEstatusCancelacion
        Public Property IsCancelled As Boolean
        Public Property IsCancelledSAT As Boolean
        Public Property CancelledOn As Date
        Public Property CancelledOnSAT As Date
        Public Property IsCancelledInGuardata As Boolean
    End Class

    ''' <summary>An invoice series with its active folio range (DalvatixSerie + DalvatixFolio).</summary>
    Public Class CLS_SerieInfo
        Public Property Id As Integer
        Public Property Serie As String
        ''' <summary>1 = ingreso, 2 = nota de crédito, 3 = solo traslados, 4 = Mibelix, 5 = traslado (Carta Porte).</summary>
        Public Property OperationType As Integer
        Public Property BookId As Integer
        Public Property OmitirFactura As Boolean
        Public Property LastFolio As Integer
        Public Property NextFolio As Integer
    End Class

    ''' <summary>A pre-invoice ("operación"); one row of DalvatixOperacion plus its detail rows.</summary>
    Public Class CLS_OperacionInfo
        Public Class CLS_DomicilioInfo
            Public Property Pais As String
            Public Property CodigoPostal As String
            Public Property Estado As String
            Public Property Municipio As String
            Public Property Localidad As String
            Public Property Colonia As String
            Public Property Calle As String
            Public Property noExterior As String
            Public Property noInterior As String
            Public Property Referencia As String
        End Class

        Public Class CLS_ReceptorInfo
            Public Property Rfc As String
            Public Property NombreComercial As String
            Public Property RazonSocial As String
            Public Property Email As String
            Public Property ResidenciaFiscal As String
            Public Property NumRegIdTrib As String
            Public Property DomicilioFical As New CLS_DomicilioInfo
        End Class

        Public Class CLS_ExpedidoEnInfo
            Inherits CLS_DomicilioInfo
            Public Property Nombre As String
            Public Property LugarExpedicion As String
        End Class

        Public Property Id As Integer
        Public Property BookId As Integer
        Public Property IDCliente As Integer
        Public Property Serie As CLS_SerieInfo
        Public Property TipoComprobante As CLS_TipoComprobanteInfo
        Public Property Detalle As List(Of CLS_OperacionDetalleInfo)
        Public Property FolioSerie As String
        Public Property FolioNumber As String
        Public Property UUID As String
        Public Property cxcFolioPoliza As String
        Public Property UsoCFDI As String
        Public Property CondicionesPago As String
        Public Property MetodoPago As String
        Public Property FormaPago As String
        Public Property Moneda As String
        Public Property NumeroOrden As String
        Public Property TipoRelacionCFDIRelacionado As String
        Public Property CveCtaContablePago As String
        Public Property Subtotal As Decimal
        Public Property DescuentoImporte As Decimal
        Public Property TotalIva As Decimal
        Public Property TotalImporte As Decimal
        Public Property GranTotal As Decimal
        Public Property InvoiceDate As Date
        Public Property FechaFactura As Date
        Public Property IsDraft As Boolean
        Public Property GenPago As Boolean
        Public Property Receptor As New CLS_ReceptorInfo
        Public Property ExpedidoEn As New CLS_ExpedidoEnInfo
    End Class

    ''' <summary>A concept line of an operation (DalvatixOperacionDetalle).</summary>
    Public Class CLS_OperacionDetalleInfo
        Public Property Identificacion As String
        Public Property ClaveProdServ As String
        Public Property Descripcion As String
        Public Property ClaveUnidad As String
        Public Property Unidades As String
        Public Property Cantidad As Decimal
        Public Property ValorUnitario As Decimal
        Public Property DescuentoImporte As Decimal
        Public Property IvaPorciento As Decimal
        Public Property IvaImporte As Decimal
        Public Property Importe As Decimal
    End Class

    Public Enum TypeCFD
        Ingreso = 1
        NotaDeCredito = 2
        SoloTraslados = 3
        Mibelix = 4
        CartaPorte = 5
    End Enum

    Public Enum TipoOperacion
        Facturas = 1
        Traslado = 5
    End Enum

    Public Class CLS_TipoComprobanteInfo
        Public Property TipoCfd As TypeCFD
        Public Property TipoOperacion As TipoOperacion
    End Class

    Public Class CLS_AddendaInfo
        Public Property AddendaBookId As Integer
    End Class

    ''' <summary>A CSD certificate (DalvatixCertificado).</summary>
    Public Class CLS_CertificadoInfo
        Public Property Id As Integer
        Public Property SerialNumber As String
        Public Property RFC As String
        Public Property Nombre As String
        Public Property ValidFrom As Date
        Public Property ValidTo As Date
        Public Property Active As Boolean
    End Class

End Namespace

Namespace LORVAVEX.MINETRA.Satelites.Dalvatix.Entity
    ''' <summary>A document recorded in the Guardata archive (DalvatixGuardata).</summary>
    Public Class CLS_gMaestraInfo
        Public Property ID As Integer
        Public Property Serie As String
        Public Property Folio As String
        Public Property Origen As String
        Public Property Cancelado As Boolean
        Public Property Informacion As String
    End Class
End Namespace

Namespace LORVAVEX.MINETRA.Satelites.Dalvatix.EntityObjects
    Public Class CLS_SurcursalInfo
    End Class
End Namespace

Namespace LORVAVEX.MINETRA.Satelites.Dalvatix.EntityObjects.Complementos
    Public Class CLS_Pago
    End Class
End Namespace

Namespace LORVAVEX.MINETRA.Satelites.Dalvatix.ConsultaCFDI
    Public Class Acuse
        Public Property Estado As String
    End Class

    ''' <summary>The SAT status query, answered from the stored comprobantes.</summary>
    Public Class ConsultaCFDIServiceClient
        Implements IDisposable

        ''' <summary>expresion: "?re=…&amp;rr=…&amp;tt=…&amp;id=…" (an &amp; inside re is written &amp;amp;).</summary>
        Public Function Consulta(expresion As String) As Acuse
            ' Consulta never reaches SAT's public CFDI status web service. It splits the
            ' expression with a regular expression that expects re, rr, tt and id in that order,
            ' and it answers any string that does not match with "No Encontrado" without looking
            ' anything up.
            Dim m = System.Text.RegularExpressions.Regex.Match(expresion, "re=(.*?)&rr=(.*?)&tt=(.*?)&id=(.*)$")
            If Not m.Success Then Return New Acuse With {.Estado = "No Encontrado"}
            Dim total As Decimal
            Decimal.TryParse(m.Groups(3).Value, total)
            Return New Acuse With {.Estado = LORVAVEX.StandIn.DalvatixDb.EstadoSat(m.Groups(1).Value.Replace("&amp;", "&"), m.Groups(2).Value, total, m.Groups(4).Value)}
        End Function

        ''' <summary>
        ''' Dispose does nothing in this stub. A generated WCF client closes its channel when it is
        ''' disposed.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class
End Namespace
