Imports System.IO
Imports System.Net.Mail
Imports CartaPorteCore.EntityObjects
Imports CartaPorteCore.General
Imports CartaPorteCore.General.CLS_Enumeradores
Imports LORVAVEX.MINETRA.CoreFoundation.Estuder.EntityObjects
Imports LORVAVEX.MINETRA.Satelites.Dalvatix
Imports LORVAVEX.MINETRA.Satelites.Dalvatix.BusinessLayer

Namespace BusinessLayer

    ''' <summary>The issued documents (host table DalvatixComprobante) seen from the Carta Porte module.</summary>
    Public Class CLS_ComprobanteCartaPorte_BAL

        ''' <summary>The comprobantes issued in the month, with the columns of the issued-documents grid.</summary>
        Public Function GetComprobantesEmitidosTable33(year As Integer, month As Integer, filter As String) As DataTable
            Return New CLS_ComprobanteBAL().GetComprobantesEmitidosTable(year, month)
        End Function

        ''' <summary>Copies the pre-invoice of the issued document, with its complement, into a new pending draft.</summary>
        Public Sub CopyAndCreateOperationFromCartaPorte(idFac As Integer, bookId As Integer, serie As String)
            ' The issued document leads to its pre-invoice through OperationBookId and
            ' OperationId. A missing document and a missing pre-invoice both end in the same
            ' exception.
            Dim c = New CLS_ComprobanteBAL().GetComprobante(New CLS_ComprobanteInfo With {.Id = idFac})
            Dim op = If(c Is Nothing, Nothing, New CLS_OperacionBAL().GetOperacionByComprobante(Nothing, c.OperationBookId, c.OperationId))
            If op Is Nothing Then Throw New Exception(String.Format("No se encontró la prefactura del comprobante {0} {1}.", serie, idFac))
            Dim cartaPorteBal As New CLS_OperacionCartaPorte_BAL()
            ' The complement is loaded by the original book and operation Id before op.Id is
            ' cleared below.
            Dim cp = cartaPorteBal.Load(c.OperationBookId, c.OperationId)
            ' An Id of 0, empty folio, UUID and policy folio, IsDraft True and GenPago False mark
            ' the copy as a new draft rather than the issued one. Both dates move to the current
            ' time.
            op.Id = 0 : op.FolioNumber = "" : op.UUID = "" : op.cxcFolioPoliza = "" : op.IsDraft = True : op.GenPago = False
            op.InvoiceDate = Now : op.FechaFactura = Now
            ' Saved into the pre-invoice's own book when it has one, else into the issued
            ' document's operation book.
            cartaPorteBal.Save(If(op.BookId > 0, op.BookId, c.OperationBookId), op, cp)
        End Sub

        Public Function GetComprobante(uuid As String) As CLS_ComprobanteInfo
            Return New LORVAVEX.MINETRA.Satelites.Dalvatix.BusinessLayer.CLS_ComprobanteBAL().GetComprobante(uuid)
        End Function

        ''' <summary>Stores the cancellation state found at the SAT.</summary>
        Public Sub SetComprobanteEmitidoVigente(c As CLS_ComprobanteInfo)
            Call New CLS_ComprobanteBAL().SetEstatusDeComprobanteRespectoASAT(c)
        End Sub

        ''' <summary>Mails the document's XML to c.Email through the host's mail configuration; 1 when sent, 0 without address.</summary>
        Public Function SendByMail(c As CLS_ComprobanteInfo, config As CLS_ClientConfigurationInfo, cc As Object, attachments As Object) As Integer
            ' Returns 0 without building a message when there is no document or no address.
            If c Is Nothing OrElse String.IsNullOrWhiteSpace(c.Email) Then Return 0
            Using msg As New MailMessage()
                ' Email may hold several addresses separated by ";" or ",". Empty entries are
                ' skipped, so a trailing separator adds no recipient; two addresses joined by "; "
                ' give two recipients.
                For Each address In c.Email.Split({";"c, ","c}, StringSplitOptions.RemoveEmptyEntries)
                    msg.To.Add(address.Trim())
                Next
                msg.Subject = String.Format("Comprobante fiscal digital {0}-{1}", c.FolioSeries, c.FolioNumber)
                msg.Body = String.Format("Se adjunta el comprobante {0}-{1} con folio fiscal {2} por un total de {3:N2}.", c.FolioSeries, c.FolioNumber, c.UUID, c.Total)
                ' The XML is attached only when present, named series plus folio: series A and
                ' folio 120 give A120.xml.
                If Not String.IsNullOrEmpty(c.CFDXML) Then msg.Attachments.Add(Attachment.CreateAttachmentFromString(c.CFDXML, String.Format("{0}{1}.xml", c.FolioSeries, c.FolioNumber)))
                ' Sending is left to the host configuration. An exception propagates, so 1 is
                ' returned only after Send completes; the message and its attachment are disposed
                ' on either path.
                config.Send(msg)
            End Using
            Return 1
        End Function

        ''' <summary>Writes &lt;serie&gt;&lt;folio&gt;.pdf, the printed form of the document and its Carta Porte, into folder.</summary>
        Public Function ExportCCPToPDF(c As CLS_ComprobanteInfo, folder As String) As Boolean
            If c Is Nothing Then Return False
            ' op and cp may be Nothing, and each use below checks them. A document without a
            ' pre-invoice still gets its header, QR and a "Sin complemento Carta Porte" section.
            Dim op = New CLS_OperacionBAL().GetOperacionByComprobante(Nothing, c.OperationBookId, c.OperationId)
            Dim cp = New CLS_OperacionCartaPorte_BAL().Load(c.OperationBookId, c.OperationId)
            Dim pdf As New CLS_Pdf()
            ' The QR encodes the same verification text CLS_CP_QRCode_BAL stores, built at error
            ' correction level M and passed to the PDF as its module matrix.
            pdf.QRCode(New QRCoder.QRCodeGenerator().CreateQrCode(CLS_CP_QRCode_BAL.QRText(c), QRCoder.QRCodeGenerator.ECCLevel.M).ModuleMatrix, 100)
            pdf.Line("Comprobante Fiscal Digital con complemento Carta Porte", 13, True)
            pdf.Space()
            pdf.Line(String.Format("Serie y folio: {0}-{1}", c.FolioSeries, c.FolioNumber), 10, True)
            pdf.Line("Folio fiscal (UUID): " & c.UUID)
            pdf.Line(String.Format("Fecha: {0:yyyy-MM-dd HH:mm:ss}    Versión CFDI: {1}", c.InvoiceDate, c.Version))
            pdf.Line("RFC emisor: " & c.EmisorRFC)
            ' The business name is appended only when a pre-invoice was found; the currency on the
            ' next line follows the same rule.
            pdf.Line("RFC receptor: " & c.ReceptorRfc & If(op IsNot Nothing, "  " & op.Receptor.RazonSocial, ""))
            pdf.Line(String.Format("Total: {0:N2} {1}", c.Total, If(op IsNot Nothing, op.Moneda, "")))
            If c.IsCancelled Then pdf.Line("CANCELADO", 11, True)
            If op IsNot Nothing AndAlso op.Detalle IsNot Nothing AndAlso op.Detalle.Count > 0 Then
                Section(pdf, "Conceptos")
                For Each d In op.Detalle
                    pdf.Line(String.Format("{0} {1} {2}  {3}  {4:N2} x {5:N2} = {6:N2}", d.ClaveProdServ, d.Cantidad, d.ClaveUnidad, d.Descripcion, d.Cantidad, d.ValorUnitario, d.Importe), indent:=10)
                Next
            End If
            If cp Is Nothing Then
                Section(pdf, "Sin complemento Carta Porte")
            Else
                WriteCartaPorte(pdf, cp)
            End If
            ' Creates the folder when missing. The file name is series plus folio, as for the
            ' mailed XML.
            Directory.CreateDirectory(folder)
            pdf.Save(Path.Combine(folder, String.Format("{0}{1}.pdf", c.FolioSeries, c.FolioNumber)))
            Return True
        End Function

        ''' <summary>
        ''' Each section is a blank line followed by its title, using the same style arguments as
        ''' the CANCELADO line.
        ''' </summary>
        Private Shared Sub Section(pdf As CLS_Pdf, title As String)
            pdf.Space()
            pdf.Line(title, 11, True)
        End Sub

        ''' <summary>
        ''' Joins the non-blank parts with ", ", with the interior number added to the street as "
        ''' int. ". For example, Calle "X", NumeroExterior "10", Colonia "Y" and CodigoPostal
        ''' "12345" give "X 10, Y, CP 12345". The "CP" part is never blank, so it always appears.
        ''' </summary>
        Private Shared Function Domicilio(d As CLS_Domicilio_Info) As String
            If d Is Nothing Then Return ""
            Return String.Join(", ", {d.Calle & " " & d.NumeroExterior & If(String.IsNullOrEmpty(d.NumeroInterior), "", " int. " & d.NumeroInterior), d.Colonia, d.Localidad, d.Municipio, d.Estado, d.Pais, "CP " & d.CodigoPostal}.
                               Where(Function(s) Not String.IsNullOrWhiteSpace(s)).Select(Function(s) s.Trim()))
        End Function

        Private Shared Sub WriteCartaPorte(pdf As CLS_Pdf, cp As CLS_ComplementoCartaPorte_Info)
            Section(pdf, "Complemento Carta Porte " & cp.Version)
            ' The international details are added only when TransporteInternacional is set, as "
            ' (direction, vía route, país country)".
            pdf.Line(String.Format("Transporte internacional: {0}{1}", If(cp.TransporteInternacional, "Sí", "No"),
                                   If(cp.TransporteInternacional, String.Format("  ({0}, vía {1}, país {2})", cp.EntradaSalidaMercancia, cp.ViaEntradaSalida, cp.PaisOrigenDestino), "")))
            pdf.Line(String.Format("Clave de transporte: {0}    Total distancia recorrida: {1:N2} km", cp.FiguraCveTransporte, cp.TotalDistanciaRecorrida))
            Section(pdf, "Ubicaciones")
            For Each u In cp.Ubicaciones
                ' Foreign locations show their tax registration id and residence instead of the
                ' RFC. The station part appears only with a station number, and the distance only
                ' when it is above zero.
                pdf.Line(String.Format("{0} {1}  {2} {3}{4}  {5:yyyy-MM-dd HH:mm}{6}", u.TipoUbicacion, u.IDUbicacion, If(u.Extranjero, u.NumRegIdTrib & " " & u.ResidenciaFiscal, u.RFC), u.Nombre,
                                       If(String.IsNullOrEmpty(u.NumEstacion), "", "  estación " & u.NumEstacion & " " & u.NombreEstacion), u.FechaHora,
                                       If(u.DistanciaRecorrida > 0, String.Format("  {0:N2} km", u.DistanciaRecorrida), "")), indent:=10)
                ' The address is printed under its location line with the smaller size and deeper
                ' indent used for detail lines.
                If u.Domicilio IsNot Nothing Then pdf.Line(Domicilio(u.Domicilio), 8, indent:=20)
            Next
            Section(pdf, String.Format("Mercancías: {0}   Peso bruto total: {1:N3} {2}   Peso neto total: {3:N3}", cp.NumTotalMercancias, cp.PesoBrutoTotal, cp.UnidadPeso, cp.PesoNetoTotal))
            For Each m In cp.Mercancias
                pdf.Line(String.Format("{0}  {1}  {2} {3}  {4:N3} kg{5}{6}", m.BienesTransportados, m.Descripcion, m.Cantidad, m.ClaveUnidad, m.PesoEnKg,
                                       If(m.MaterialPeligroso, "  Material peligroso " & m.CveMaterialPeligroso & " " & m.Embalaje, ""),
                                       If(m.ValorMercancia > 0, String.Format("  valor {0:N2} {1}", m.ValorMercancia, m.Moneda), "")), indent:=10)
                ' Each merchandise's quantity splits are listed under it, with the origin and
                ' destination location ids.
                For Each q In m.CantidadesTransportadas
                    pdf.Line(String.Format("Cantidad {0} de {1} a {2}", q.CantidadTransporta, q.IDOrigen, q.IDDestino), 8, indent:=20)
                Next
            Next
            ' Every transport mode that is present prints its own section, so a complement with
            ' several modes gets several sections. With no Transporte at all, none is printed.
            Dim t = cp.Transporte
            If t IsNot Nothing AndAlso t.AutotransporteFederal IsNot Nothing Then
                With t.AutotransporteFederal
                    Section(pdf, "Autotransporte federal")
                    pdf.Line(String.Format("Permiso SCT: {0} {1}   Configuración: {2}   Placa: {3}   Año: {4}", .PermisoSCT, .NumPermisoSCT, .ConfigVehicular, .PlacaVM, .AnioModeloVM), indent:=10)
                    pdf.Line(String.Format("Aseguradora: {0}   Póliza: {1}", .NombreAseguradora, .NumPolizaSeguro), indent:=10)
                    For Each r In .Remolques
                        pdf.Line(String.Format("Remolque {0}  placa {1}", r.SubTipoRemolque, r.Placa), indent:=10)
                    Next
                End With
            End If
            If t IsNot Nothing AndAlso t.TransporteMaritimo IsNot Nothing Then
                With t.TransporteMaritimo
                    Section(pdf, "Transporte marítimo")
                    pdf.Line(String.Format("Embarcación: {0} {1}  matrícula {2}  OMI {3}  bandera {4}  carga {5}", .TipoEmbarcacion, .NombreEmbarcacion, .Matricula, .NumeroOMI, .NacionalidadEmbarcacion, .TipoCarga), indent:=10)
                    For Each k In .Contenedores
                        pdf.Line(String.Format("Contenedor {0} {1}  precinto {2}", k.TipoContenedor, k.MatriculaContenedor, k.NumPrecinto), indent:=10)
                    Next
                End With
            End If
            If t IsNot Nothing AndAlso t.TransporteAereo IsNot Nothing Then
                With t.TransporteAereo
                    Section(pdf, "Transporte aéreo")
                    pdf.Line(String.Format("Permiso SCT: {0} {1}  matrícula {2}  guía {3}  transportista {4}", .PermisoSCT, .NumPermisoSCT, .MatriculaAeronave, .NumeroGuia, .CodigoTransportista), indent:=10)
                End With
            End If
            If t IsNot Nothing AndAlso t.TransporteFerroviario IsNot Nothing Then
                With t.TransporteFerroviario
                    Section(pdf, "Transporte ferroviario")
                    pdf.Line(String.Format("Tipo de servicio: {0}  concesionario {1}", .TipoDeServicio, .Concesionario), indent:=10)
                    For Each k In .Carros
                        pdf.Line(String.Format("Carro {0} {1}  guía {2}  {3:N3} t", k.TipoCarro, k.MatriculaCarro, k.GuiaCarro, k.ToneladasNetasCarro), indent:=10)
                    Next
                End With
            End If
            If cp.FiguraTransporte IsNot Nothing Then
                Section(pdf, "Figuras de transporte")
                ' A local lambda keeps all four lists in one format: the enum name of the kind,
                ' the RFC or foreign tax id, the name, and an extra part used only for the
                ' operator's licence.
                Dim figura = Sub(kind As eFiguraTransporte, rfc As String, nombre As String, extra As String)
                                 pdf.Line(String.Format("{0}: {1} {2}{3}", kind, rfc, nombre, extra), indent:=10)
                             End Sub
                For Each f In cp.FiguraTransporte.Operadores
                    figura(eFiguraTransporte.Operador, If(f.Extranjero, f.NumRegIdTrib, f.RFC), f.Nombre, "  licencia " & f.NumLicencia)
                Next
                For Each f In cp.FiguraTransporte.Propietarios
                    figura(eFiguraTransporte.Propietario, If(f.Extranjero, f.NumRegIdTrib, f.RFC), f.Nombre, "")
                Next
                For Each f In cp.FiguraTransporte.Arrendatarios
                    figura(eFiguraTransporte.Arrendatario, If(f.Extranjero, f.NumRegIdTrib, f.RFC), f.Nombre, "")
                Next
                For Each f In cp.FiguraTransporte.Notificados
                    figura(eFiguraTransporte.Notificado, If(f.Extranjero, f.NumRegIdTrib, f.RFC), f.Nombre, "")
                Next
            End If
        End Sub

    End Class

End Namespace
