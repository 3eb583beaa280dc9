Imports System.Xml.Linq
Imports CartaPorteCore.General
Imports LORVAVEX.MINETRA.Satelites.Dalvatix
Imports LORVAVEX.MINETRA.Satelites.Dalvatix.BusinessLayer

Namespace BusinessLayer

    ''' <summary>The SAT verification QR of a document, kept in CP_QRCode (text and PNG) for the report.</summary>
    Public Class CLS_CP_QRCode_BAL

        ''' <summary>Builds the QR of the document NUM_DOC of book CVE_BLOQ and stores it, replacing an earlier one.</summary>
        Public Sub BuildAndInsertQRCode(cveBloq As String, numDoc As String)
            Dim c = New CLS_ComprobanteBAL().GetComprobante(New CLS_ComprobanteInfo With {.Id = CInt(numDoc)})
            If c Is Nothing OrElse CStr(c.ComprobanteBookId) <> cveBloq Then Throw New Exception(String.Format("No se encontró el comprobante {0} del book {1}.", numDoc, cveBloq))
            Dim text = QRText(c)
            Dim png = New QRCoder.PngByteQRCode(New QRCoder.QRCodeGenerator().CreateQrCode(text, QRCoder.QRCodeGenerator.ECCLevel.M)).GetGraphic(4)
            CLS_Schema.EnsureSchema()
            DeleteQRCode(cveBloq, numDoc)
            CLS_Db.Execute("INSERT INTO " & CLS_Schema.QRTable & " (CVE_BLOQ, NUM_DOC, QRText, QRImage) VALUES (@p0, @p1, @p2, @p3)", cveBloq, numDoc, text, png)
        End Sub

        Public Sub DeleteQRCode(cveBloq As String, numDoc As String)
            CLS_Schema.EnsureSchema()
            CLS_Db.Execute("DELETE FROM " & CLS_Schema.QRTable & " WHERE CVE_BLOQ = @p0 AND NUM_DOC = @p1", cveBloq, numDoc)
        End Sub

        ''' <summary>The SAT verification address: UUID, issuer and receiver RFC, total and the last 8 characters of the seal.</summary>
        Friend Shared Function QRText(c As CLS_ComprobanteInfo) As String
            Dim sello = ""
            If Not String.IsNullOrWhiteSpace(c.CFDXML) Then
                Dim attr = XDocument.Parse(c.CFDXML).Root.Attributes().FirstOrDefault(Function(a) a.Name.LocalName = "Sello")
                If attr IsNot Nothing Then sello = attr.Value
            End If
            Return String.Format("https://verificacfdi.facturaelectronica.sat.gob.mx/default.aspx?id={0}&re={1}&rr={2}&tt={3}&fe={4}",
                                 c.UUID, Uri.EscapeDataString(If(c.EmisorRFC, "")), Uri.EscapeDataString(If(c.ReceptorRfc, "")),
                                 c.Total.ToString("0.######", Globalization.CultureInfo.InvariantCulture), If(sello.Length > 8, sello.Substring(sello.Length - 8), sello))
        End Function

    End Class

End Namespace
