' Stand-in for the host ERP's e-invoicing satellite (Dalvatix): its business layer. Stamping,
' cancellation, the SAT status, accounting, payments and the Guardata archive are computed here
' from the stored data (DalvatixDb.vb) instead of calling the PAC, SAT, SINF or Guardata servers.
Imports System.Security.Cryptography
Imports System.Text
Imports System.Xml.Linq
Imports LORVAVEX.StandIn
Imports LORVAVEX.MINETRA.CoreFoundation.eBook.BusinessLayer
Imports LORVAVEX.MINETRA.CoreFoundation.eBook.BusinessLayer.DefaultBooks
Imports LORVAVEX.MINETRA.CoreFoundation.eBook.EntityObjects.DefaultBooks

Namespace LORVAVEX.MINETRA.Satelites.Dalvatix

    Public Module MOD_General
        Public gGeneralConfig As LORVAVEX.MINETRA.CoreFoundation.eBook.EntityObjects.Dalvatix.CLS_GeneralConfigInfo
        Public gSinfConnectionString As String
    End Module

    Public Module MOD_Funciones
        ''' <summary>The accounting (SINF) data of the stand-in is kept in the same SQLite file.</summary>
        Public Sub GetSinfConnectionString()
            gSinfConnectionString = HostDb.ConnectionString
        End Sub
    End Module

    Public Class CLS_TipoComprobanteBAL
        ''' <summary>The document type of a series' operation type (see CLS_SerieInfo.OperationType).</summary>
        Public Function GetTipoComprobante(operationType As Integer, Optional detalle As Boolean = False) As CLS_TipoComprobanteInfo
            Dim tipo As TipoOperacion = operationType
            If operationType = 4 Then tipo = TipoOperacion.Facturas
            If operationType = 3 Then tipo = TipoOperacion.Traslado
            Return New CLS_TipoComprobanteInfo With {.TipoCfd = CType(operationType, TypeCFD), .TipoOperacion = tipo}
        End Function
    End Class

    Public Class CLS_CertificadoBAL
        Public Property ConnectionString As String
        Public Property TempPath As String

        Private Shared Function Read(t As DataTable) As List(Of CLS_CertificadoInfo)
            Return t.Rows.Cast(Of DataRow).Select(Function(r)
                                                       Dim c As New CLS_CertificadoInfo
                                                       DalvatixDb.Fill(c, r)
                                                       Return c
                                                   End Function).ToList()
        End Function

        ''' <summary>The active certificate for that date: one valid then, else the latest one already
        ''' issued (so an expired certificate is reported as such); Nothing when there is none.</summary>
        Public Function GetCertificadoActivo(at As Date) As CLS_CertificadoInfo
            Return Read(DalvatixDb.Query("SELECT * FROM DalvatixCertificado WHERE Active = 1")).
                Where(Function(c) c.ValidFrom <= at).OrderByDescending(Function(c) c.ValidTo >= at).ThenByDescending(Function(c) c.ValidTo).FirstOrDefault()
        End Function

        Public Function GetCertificado(id As Integer) As CLS_CertificadoInfo
            Return Read(DalvatixDb.Query("SELECT * FROM DalvatixCertificado WHERE Id = @p0", id)).FirstOrDefault()
        End Function

        Public Sub Delete(cert As CLS_CertificadoInfo)
            If cert Is Nothing Then Throw New Exception("No se encontró el certificado.")
            DalvatixDb.Execute("DELETE FROM DalvatixCertificado WHERE Id = @p0", cert.Id)
        End Sub

        Public Function GetCertificadosTable() As DataTable
            Return DalvatixDb.Query("SELECT Id AS NUM_DOC, SerialNumber, ValidFrom, ValidTo, Active FROM DalvatixCertificado ORDER BY Id")
        End Function

        ''' <summary>Stands in for the SAT list of seals: certificates past their validity are deactivated.</summary>
        Public Function DownloadCertificatesFromSAT() As Boolean
            For Each c In Read(DalvatixDb.Query("SELECT * FROM DalvatixCertificado WHERE Active = 1")).Where(Function(x) x.ValidTo < Now)
                DalvatixDb.Execute("UPDATE DalvatixCertificado SET Active = 0 WHERE Id = @p0", c.Id)
            Next
            Return True
        End Function
    End Class

    Public Class CLS_OperacionBAL
        ''' <summary>Set for a retry: the IVA of each concept is then not checked against its limits.</summary>
        Public m_ErrorLimites As Boolean

        ''' <summary>Id of the series' operation stamped with that folio; "" when none.</summary>
        Public Function GetOperacionByFolioNumber(serie As CLS_SerieInfo, folio As String) As String
            If serie Is Nothing Then Return ""
            Dim id = DalvatixDb.Scalar("SELECT NUM_DOC FROM DalvatixOperacion WHERE SerieId = @p0 AND FolioNumber = @p1", serie.Id, Trim(folio))
            Return If(id Is Nothing, "", id.ToString())
        End Function

        Public Function GetOperacionByComprobante(serie As CLS_SerieInfo, operationBookId As Integer, operationId As Integer) As CLS_OperacionInfo
            Return DalvatixDb.LoadOperacion(operationId)
        End Function

        ''' <summary>A draft by its number (the stand-in numbers drafts by their Id).</summary>
        Public Function GetOperacion(serie As CLS_SerieInfo, folio As Integer) As CLS_OperacionInfo
            Return DalvatixDb.LoadOperacion(folio)
        End Function

        ''' <summary>Stores the operation with its detail (a new one when op.Id is 0); returns op.Id.</summary>
        Public Function SaveOperacion(op As CLS_OperacionInfo) As Integer
            Return DalvatixDb.SaveOperacion(op)
        End Function

        ''' <summary>The operations of the series not stamped yet (of the order numeroOrden, when given), newest first.</summary>
        Public Function GetOperacionesPendientesTable(series As IEnumerable(Of CLS_SerieInfo), numeroOrden As String) As DataTable
            Dim args = series.Select(Function(x) CObj(x.Id)).DefaultIfEmpty(0).ToList()
            Dim sql = "SELECT o.NUM_DOC, o.SerieId, s.Serie, o.FechaFactura, o.Receptor_Rfc, o.Receptor_RazonSocial, ROUND(o.Subtotal - o.DescuentoImporte + o.TotalIva, 2) AS TotalImporte, o.Moneda, o.NumeroOrden, o.IsDraft " &
                      "FROM DalvatixOperacion o JOIN DalvatixSerie s ON s.Id = o.SerieId WHERE IFNULL(o.UUID, '') = '' AND o.SerieId IN (" &
                      String.Join(", ", args.Select(Function(x, i) "@p" & i)) & ")"
            If Not String.IsNullOrEmpty(numeroOrden) Then
                sql &= " AND o.NumeroOrden = @p" & args.Count
                args.Add(numeroOrden)
            End If
            Return DalvatixDb.Query(sql & " ORDER BY o.NUM_DOC DESC", args.ToArray())
        End Function

        ''' <summary>Deletes the operation with its detail, unless it is stamped.</summary>
        Public Sub DeleteOperacion(id As Integer)
            If DalvatixDb.Execute("DELETE FROM DalvatixOperacion WHERE NUM_DOC = @p0 AND IFNULL(UUID, '') = ''", id) > 0 Then
                DalvatixDb.Execute("DELETE FROM DalvatixOperacionDetalle WHERE OperacionId = @p0", id)
            End If
        End Sub

        ''' <summary>Stands in for the PAC: seals and stamps the operation as a CFDI 4.0 with the next
        ''' folio of its series and the active certificate, gives it a new UUID and stamping date and
        ''' stores it. Throws when the operation cannot be stamped.</summary>
        Public Function CreateCfdWithLorvavexLibrary2(op As CLS_OperacionInfo, addenda As CLS_AddendaInfo) As CLS_ComprobanteInfo
            If op Is Nothing Then Throw New ArgumentNullException("op")
            If Not String.IsNullOrEmpty(op.UUID) Then Throw New Exception($"La prefactura ya fue timbrada con el UUID {op.UUID}.")
            Dim serie = DalvatixDb.LoadSeries("s.Id = @p0 OR s.Serie = @p1", If(op.Serie Is Nothing, 0, op.Serie.Id), If(op.Serie Is Nothing, op.FolioSerie, op.Serie.Serie)).FirstOrDefault()
            If serie Is Nothing Then Throw New Exception("La prefactura no tiene una serie configurada.")
            If serie.NextFolio <= 0 Then Throw New Exception($"La serie {serie.Serie} no tiene folios disponibles.")
            Dim cert = New CLS_CertificadoBAL().GetCertificadoActivo(Now)
            If cert Is Nothing OrElse cert.ValidTo < Now Then Throw New Exception("No existe un certificado vigente para sellar el comprobante.")
            If op.Detalle Is Nothing OrElse op.Detalle.Count = 0 Then Throw New Exception("El comprobante no tiene conceptos.")
            Dim fecha = If(op.InvoiceDate = Date.MinValue, Now, op.InvoiceDate)
            If (Now - fecha).TotalHours > 72 OrElse fecha > Now.AddMinutes(5) Then Throw New Exception("La fecha del comprobante debe estar dentro de las 72 horas previas al timbrado.")
            Dim tipo = New CLS_TipoComprobanteBAL().GetTipoComprobante(serie.OperationType).TipoCfd
            Dim letra = If(tipo = TypeCFD.NotaDeCredito, "E", If(tipo = TypeCFD.SoloTraslados OrElse tipo = TypeCFD.CartaPorte, "T", "I"))

            Dim cfdi As XNamespace = "http://www.sat.gob.mx/cfd/4"
            Dim subtotal, descuento, iva As Decimal
            Dim conceptos As New XElement(cfdi + "Conceptos")
            For Each d In op.Detalle
                Dim importe = Math.Round(d.Cantidad * d.ValorUnitario, 2)
                If Not m_ErrorLimites AndAlso Math.Abs(d.IvaImporte - (importe - d.DescuentoImporte) * d.IvaPorciento / 100D) > 0.01D Then
                    Throw New Exception($"Traslado no se encuentra entre el limite inferior y superior (concepto {d.Identificacion}).")
                End If
                subtotal += importe : descuento += d.DescuentoImporte : iva += d.IvaImporte
                conceptos.Add(New XElement(cfdi + "Concepto", A("ClaveProdServ", d.ClaveProdServ), A("NoIdentificacion", d.Identificacion), A("Cantidad", d.Cantidad),
                                           A("ClaveUnidad", d.ClaveUnidad), A("Unidad", d.Unidades), A("Descripcion", d.Descripcion), A("ValorUnitario", d.ValorUnitario),
                                           A("Importe", importe), A("Descuento", d.DescuentoImporte), A("ObjetoImp", If(d.IvaPorciento > 0, "02", "01"))))
            Next
            If letra = "T" Then subtotal = 0 : descuento = 0 : iva = 0
            Dim total = subtotal - descuento + iva
            Dim folio = serie.NextFolio
            Dim xml = New XElement(cfdi + "Comprobante", New XAttribute(XNamespace.Xmlns + "cfdi", cfdi.NamespaceName),
                A("Version", "4.0"), A("Serie", serie.Serie), A("Folio", folio), A("Fecha", fecha.ToString("yyyy-MM-ddTHH:mm:ss")),
                A("FormaPago", If(letra = "T", "", op.FormaPago)), A("NoCertificado", cert.SerialNumber), A("CondicionesDePago", op.CondicionesPago),
                A("SubTotal", subtotal), A("Descuento", descuento), A("Moneda", If(letra = "T", "XXX", op.Moneda)), A("Total", total),
                A("TipoDeComprobante", letra), A("Exportacion", "01"), A("MetodoPago", If(letra = "T", "", op.MetodoPago)),
                A("LugarExpedicion", If(String.IsNullOrEmpty(op.ExpedidoEn.LugarExpedicion), op.ExpedidoEn.CodigoPostal, op.ExpedidoEn.LugarExpedicion)),
                New XElement(cfdi + "Emisor", A("Rfc", cert.RFC), A("Nombre", cert.Nombre)),
                New XElement(cfdi + "Receptor", A("Rfc", op.Receptor.Rfc), A("Nombre", op.Receptor.RazonSocial), A("DomicilioFiscalReceptor", op.Receptor.DomicilioFical.CodigoPostal),
                             A("ResidenciaFiscal", op.Receptor.ResidenciaFiscal), A("NumRegIdTrib", op.Receptor.NumRegIdTrib), A("UsoCFDI", op.UsoCFDI)),
                conceptos)
            If iva > 0 Then xml.Add(New XElement(cfdi + "Impuestos", A("TotalImpuestosTrasladados", iva)))
            ' The seal here is the Base64 SHA-256 hash of the unsealed XML text, with no key
            ' involved; a CFDI 4.0 seal under the SAT standard is instead an RSA-SHA256 signature
            ' of the cadena original, made with the private key of the issuer's certificate.
            Dim sello = Convert.ToBase64String(SHA256.Create().ComputeHash(Encoding.UTF8.GetBytes(xml.ToString(SaveOptions.DisableFormatting))))
            xml.Add(New XAttribute("Sello", sello))
            Dim uuid = Guid.NewGuid().ToString().ToUpperInvariant()
            Dim stamped = Now
            Dim tfd As XNamespace = "http://www.sat.gob.mx/TimbreFiscalDigital"
            ' The TimbreFiscalDigital built here carries only Version, UUID, FechaTimbrado and
            ' SelloCFD; one issued by a PAC under the SAT standard also holds RfcProvCertif,
            ' NoCertificadoSAT and SelloSAT.
            xml.Add(New XElement(cfdi + "Complemento", New XElement(tfd + "TimbreFiscalDigital", New XAttribute(XNamespace.Xmlns + "tfd", tfd.NamespaceName),
                A("Version", "1.1"), A("UUID", uuid), A("FechaTimbrado", stamped.ToString("yyyy-MM-ddTHH:mm:ss")), A("SelloCFD", sello))))
            If addenda IsNot Nothing Then xml.Add(New XElement(cfdi + "Addenda", A("AddendaBookId", addenda.AddendaBookId)))

            If op.Id <= 0 Then DalvatixDb.SaveOperacion(op)
            DalvatixDb.Execute("UPDATE DalvatixFolio SET FolioSiguiente = @p1 + 1 WHERE SerieId = @p0 AND @p1 BETWEEN FolioInicial AND FolioFinal", serie.Id, folio)
            Dim id = DalvatixDb.Insert("INSERT INTO DalvatixComprobante (ComprobanteBookId, SerieId, FolioSeries, FolioNumber, UUID, Version, Email, EmisorRFC, ReceptorRfc, ReceptorNombre, " &
                                       "Moneda, SubTotal, IVA, Total, InvoiceDate, FechaTimbrado, OperationBookId, OperationId, CFDXML) VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, @p10, @p11, @p12, @p13, @p14, @p15, @p16, @p17, @p18)",
                                       serie.BookId, serie.Id, serie.Serie, folio, uuid, "4.0", op.Receptor.Email, cert.RFC, op.Receptor.Rfc, op.Receptor.RazonSocial,
                                       If(letra = "T", "XXX", op.Moneda), subtotal, iva, total, fecha, stamped, op.BookId, op.Id, xml.ToString())
            op.Serie = serie : op.FolioSerie = serie.Serie : op.FolioNumber = folio.ToString() : op.UUID = uuid : op.IsDraft = False : op.InvoiceDate = fecha
            op.Subtotal = subtotal : op.TotalIva = iva : op.TotalImporte = total : op.GranTotal = total
            DalvatixDb.SaveOperacion(op)
            DalvatixDb.Execute("UPDATE DalvatixOperacion SET ComprobanteId = @p1 WHERE NUM_DOC = @p0", op.Id, id)
            If op.GenPago Then
                Dim pago = DalvatixDb.Insert("INSERT INTO DalvatixPago (Tipo, Fecha, Importe, CveCtaContable, ReceptorRfc) VALUES ('PUE', @p0, @p1, @p2, @p3)", Now, total, op.CveCtaContablePago, op.Receptor.Rfc)
                DalvatixDb.Execute("INSERT INTO DalvatixPagoDocto (IdPago, UUID, Serie, Folio, Importe) VALUES (@p0, @p1, @p2, @p3, @p4)", pago, uuid, serie.Serie, folio, total)
            End If
            ' SavePDFInDB: the printed form (the module's PDF, reached by type name) is kept with the comprobante.
            Dim config = New LORVAVEX.MINETRA.CoreFoundation.eBook.BusinessLayer.Dalvatix.CLS_GeneralConfigBAL().LoadGeneralConfiguracion()
            Dim printer = Type.GetType("CartaPorteCore.BusinessLayer.CLS_ComprobanteCartaPorte_BAL, CartaPorteCore", False)
            If config IsNot Nothing AndAlso config.SavePDFInDB AndAlso printer IsNot Nothing Then
                Dim folder = DalvatixDb.SettingFolder("PdfFolder", "Pdf")
                Dim pdf As Object = Activator.CreateInstance(printer)
                pdf.ExportCCPToPDF(DalvatixDb.LoadComprobante("Id = @p0", id), folder)
                DalvatixDb.Execute("UPDATE DalvatixComprobante SET PdfPath = @p1 WHERE Id = @p0", id, IO.Path.Combine(folder, $"{serie.Serie}{folio}.pdf"))
            End If
            Return DalvatixDb.LoadComprobante("Id = @p0", id)
        End Function

        ''' <summary>An XML attribute with invariant formatting, or Nothing (left out) when empty.</summary>
        Private Shared Function A(name As String, value As Object) As XAttribute
            If value Is Nothing Then Return Nothing
            If TypeOf value Is Decimal Then
                If CDec(value) = 0D AndAlso name = "Descuento" Then Return Nothing
                value = CDec(value).ToString("0.00####", Globalization.CultureInfo.InvariantCulture)
            End If
            Return If(String.IsNullOrEmpty(value.ToString()), Nothing, New XAttribute(name, value.ToString()))
        End Function
    End Class

End Namespace

Namespace LORVAVEX.MINETRA.Satelites.Dalvatix.BusinessLayer

    Public Class CLS_SerieBAL
        Public Function GetSerie(id As Object) As CLS_SerieInfo
            If id Is Nothing OrElse IsDBNull(id) Then Return Nothing
            Return DalvatixDb.LoadSeries("s.Id = @p0", CInt(id)).FirstOrDefault()
        End Function

        Public Function GetSeries() As List(Of CLS_SerieInfo)
            Return DalvatixDb.LoadSeries("1 = 1")
        End Function

        Public Function GetSeriesBySerie(serie As String) As CLS_SerieInfo
            Return DalvatixDb.LoadSeries("s.Serie = @p0 COLLATE NOCASE", Trim(serie)).FirstOrDefault()
        End Function

        ''' <summary>The series that issue comprobantes (OmitirFactura off).</summary>
        Public Function GetSeriesComprobantes() As List(Of CLS_SerieInfo)
            Return DalvatixDb.LoadSeries("s.OmitirFactura = 0")
        End Function

        Public Function GetSeriesTable() As DataTable
            Return DalvatixDb.Query("SELECT Id, Serie AS Series, OperationType, BookId FROM DalvatixSerie ORDER BY Serie")
        End Function

        ''' <summary>Creates the view viewName ("CP_" + series) over the series' operations in the book.</summary>
        Public Sub CreateViewSerie(viewName As String, book As LORVAVEX.MINETRA.CoreFoundation.eBook.EntityObjects.CLS_BookInfo, operationType As Integer)
            Dim name = LORVAVEX.EVRERA.Funciones.RemoveSpecialCharacters(viewName)
            DalvatixDb.Execute($"CREATE VIEW IF NOT EXISTS [{name}] AS SELECT o.* FROM DalvatixOperacion o JOIN DalvatixSerie s ON s.Id = o.SerieId " &
                               $"WHERE o.BookId = {CInt(book.Id)} AND s.OperationType = {CInt(operationType)} AND upper('CP_' || s.Serie) = '{name.ToUpperInvariant()}'")
        End Sub

        Public Function GetOrCreateDefaultSubset(bookId As Integer, key As String, name As String, filtersId As Integer) As LORVAVEX.MINETRA.CoreFoundation.eBook.EntityObjects.InternalBooks.CLS_SubsetInfo
            Return New LORVAVEX.MINETRA.CoreFoundation.eBook.BusinessLayer.InternalBooks.CLS_SubSet().GetOrCreate(bookId, key, name, filtersId)
        End Function
    End Class

    Public Class CLS_ComprobanteBAL
        ''' <summary>The stored comprobante with c's Id; Nothing if absent.</summary>
        Public Function GetComprobante(c As CLS_ComprobanteInfo) As CLS_ComprobanteInfo
            Return DalvatixDb.LoadComprobante("Id = @p0", c.Id)
        End Function

        Public Function GetComprobante(uuid As String) As CLS_ComprobanteInfo
            Return DalvatixDb.LoadComprobante("UUID = @p0 COLLATE NOCASE", Trim(uuid))
        End Function

        ''' <summary>"VIGENTE", "CANCELADO" or "NO ENCONTRADO", from the stored state.</summary>
        Public Function EstatusAnteSAT(emisorRfc As String, receptorRfc As String, total As Decimal, uuid As String) As String
            Return DalvatixDb.EstadoSat(emisorRfc, receptorRfc, total, uuid).ToUpperInvariant()
        End Function

        ''' <summary>Printing writes the text rendering into the folder of appSetting "PrintFolder";
        ''' sending mails the XML (and the stored PDF) to c.Email.</summary>
        Public Sub PrintAndSendByMail(c As CLS_ComprobanteInfo, print As Boolean, send As Boolean)
            If print Then DalvatixDb.PrintComprobante(c)
            If send Then DalvatixDb.SendComprobante(c, "Comprobante fiscal digital")
        End Sub

        Public Sub SetEstatusDeComprobanteRespectoAGuardata(c As CLS_ComprobanteInfo)
            DalvatixDb.Execute("UPDATE DalvatixComprobante SET IsCancelledInGuardata = @p1 WHERE Id = @p0", c.Id, c.IsCancelledInGuardata)
        End Sub

        ''' <summary>Stores the cancellation state found at the SAT.</summary>
        Public Sub SetEstatusDeComprobanteRespectoASAT(c As CLS_ComprobanteInfo)
            Dim day = Function(d As Date) If(d = Date.MinValue, CObj(Nothing), d)
            DalvatixDb.Execute("UPDATE DalvatixComprobante SET IsCancelled = @p1, IsCancelledSAT = @p2, CancelledOn = @p3, CancelledOnSAT = @p4 WHERE Id = @p0",
                               c.Id, c.IsCancelled, c.IsCancelledSAT, day(c.CancelledOn), day(c.CancelledOnSAT))
        End Sub

        ''' <summary>The comprobantes issued in the month, with the columns of the issued-documents grid.</summary>
        Public Function GetComprobantesEmitidosTable(year As Integer, month As Integer) As DataTable
            Const paid = "(SELECT SUM(d.Importe) FROM DalvatixPagoDocto d JOIN DalvatixPago p ON p.IdPago = d.IdPago WHERE d.UUID = c.UUID AND p.IsCancelled = 0)"
            Return DalvatixDb.Query(
                "SELECT c.Id AS NUM_DOC, c.Email, c.FolioSeries, c.FolioNumber, c.UUID, c.InvoiceDate, c.FechaTimbrado, c.ReceptorRfc AS ReceptorRFC, " &
                "c.ReceptorNombre AS ReceptorName, c.SubTotal, c.IVA, c.Total, c.IsCancelled AS isCancelled, c.IsCancelledSAT AS isCancelledSAT, " &
                "c.EstatusCancelacion, c.cxcFolioPoliza, c.cxcFolioPolizaCanc, '' AS USUARIO, CAST(c.Id AS TEXT) AS NoControl, o.NumeroOrden AS NoDeOrden, " &
                "'' AS NoRemision, c.Moneda, 1.0 AS Paridad, c.IsInGuardata, '' AS UltimoUsr, c.IsCancelledInGuardata, " &
                "c.Total - COALESCE(" & paid & ", 0) AS Saldo, CASE WHEN c.Total - COALESCE(" & paid & ", 0) <= 0 THEN 1 ELSE 0 END AS Liquidado, " &
                "c.OperationId, c.OperationBookId, CAST(c.ComprobanteBookId AS TEXT) AS CVE_BLOQ, c.ComprobanteBookId AS BookId " &
                "FROM DalvatixComprobante c LEFT JOIN DalvatixOperacion o ON o.NUM_DOC = c.OperationId " &
                "WHERE substr(c.InvoiceDate, 1, 7) = @p0 ORDER BY c.FolioSeries, c.FolioNumber", String.Format("{0:0000}-{1:00}", year, month))
        End Function

        ''' <summary>Copies the comprobante into the Dalvatix database of another project (its table created like
        ''' this one when missing). Returns its Id there (the one already there for its UUID), -1 when it does not exist.</summary>
        Public Function ImportComprobante(id As Integer, comprobanteBookId As Integer, connectionString As String) As Integer
            Dim source = DalvatixDb.Query("SELECT * FROM DalvatixComprobante WHERE Id = @p0 AND ComprobanteBookId = @p1", id, comprobanteBookId)
            If source.Rows.Count = 0 Then Return -1
            Dim row = source.Rows(0)
            Using cnn As New Mono.Data.Sqlite.SqliteConnection(connectionString), cmd = cnn.CreateCommand()
                cnn.Open()
                Dim run = Function(sql As String) As Object
                              cmd.CommandText = sql
                              Return cmd.ExecuteScalar()
                          End Function
                If CInt(run("SELECT COUNT(*) FROM sqlite_master WHERE type = 'table' AND name = 'DalvatixComprobante'")) = 0 Then
                    run(CStr(DalvatixDb.Scalar("SELECT sql FROM sqlite_master WHERE type = 'table' AND name = 'DalvatixComprobante'")))
                End If
                cmd.Parameters.AddWithValue("@uuid", row("UUID"))
                Dim existing = run("SELECT Id FROM DalvatixComprobante WHERE UUID = @uuid")
                If existing IsNot Nothing Then Return CInt(existing)
                cmd.Parameters.Clear()
                cmd.CommandText = "PRAGMA table_info(DalvatixComprobante)"
                Dim target As New DataTable()
                Using r = cmd.ExecuteReader()
                    target.Load(r)
                End Using
                Dim names = source.Columns.Cast(Of DataColumn)().Select(Function(c) c.ColumnName).
                    Where(Function(n) n <> "Id" AndAlso target.Rows.Cast(Of DataRow)().Any(Function(t) CStr(t("name")) = n)).ToList()
                For i = 0 To names.Count - 1
                    cmd.Parameters.AddWithValue("@p" & i, row(names(i)))
                Next
                run($"INSERT INTO DalvatixComprobante ([{String.Join("], [", names)}]) VALUES ({String.Join(", ", names.Select(Function(n, i) "@p" & i))})")
                Return CInt(run("SELECT last_insert_rowid()"))
            End Using
        End Function
    End Class

    Public Class CLS_GeneralConfigBAL
        Public Function LoadGeneralConfiguracion() As LORVAVEX.MINETRA.CoreFoundation.eBook.EntityObjects.Dalvatix.CLS_GeneralConfigInfo
            Return New LORVAVEX.MINETRA.CoreFoundation.eBook.BusinessLayer.Dalvatix.CLS_GeneralConfigBAL().LoadGeneralConfiguracion()
        End Function
    End Class

    Public Class CLS_PermissionBAL
        Public Function GetUserPermissionsOverDalvatix() As LORVAVEX.MINETRA.WinForms.Common.CLS_PERMISOS
            Return New LORVAVEX.MINETRA.WinForms.Common.CLS_PERMISOS()
        End Function
    End Class

    Public Class CLS_CancelacionCFDI
        Public Property Interface2Guardata As eFacturasWinForms.CLS_Interface2Guardata
        ''' <summary>The invoice functions that cancelled (any type; the stand-in mails the receipt itself).</summary>
        Public Property InvoiceFunctions As Object

        ''' <summary>Requests the cancellation of the comprobante with that Id (motivo "01".."04", "01" with the
        ''' substituting UUID); returns it as it is left: cancelled, or waiting for the receiver.</summary>
        Public Function SolicitarCancelacion(id As Integer, motivo As String, uuidSustitucion As String) As CLS_ComprobanteInfo
            Return DalvatixDb.Cancelar(id, motivo, uuidSustitucion)
        End Function

        Public Sub CancelarEnGuardata(uuid As String, projectId As Integer, ByRef wasSent As Boolean, ByRef wasCancelled As Boolean)
            Dim count = 0
            Dim errors = If(Interface2Guardata, New eFacturasWinForms.CLS_Interface2Guardata).StartCancelacion(uuid, $"Proyecto {projectId}", Nothing, "Clientes", count)
            If errors.Count > 0 Then Throw New Exception(errors.Values.Cast(Of Object).First().ToString())
            wasSent = True
            wasCancelled = True
        End Sub

        ''' <summary>Posts the reversal of the comprobante and returns the message to show.</summary>
        Public Function ContabilizarCancelacion(folioSeries As String, folioNumber As Object) As String
            Dim conta As New Procesos.CLS_ContabilizaBAL
            Dim doc = conta.ObtenInfoFACTURA(folioSeries, CInt(folioNumber))
            Dim serie = New CLS_SerieBAL().GetSeriesBySerie(folioSeries)
            Dim nota = serie IsNot Nothing AndAlso New CLS_TipoComprobanteBAL().GetTipoComprobante(serie.OperationType).TipoCfd = TypeCFD.NotaDeCredito
            Return "Contabilización de la cancelación: " & If(nota, conta.ContabilizaNotaDeCredito("C", doc), conta.ContabilizaFactura("C", doc))
        End Function

        ''' <summary>Mails the cancellation receipt to c.Email and returns the message to show.</summary>
        Public Function EnviarAcuse(c As CLS_ComprobanteInfo) As String
            If String.IsNullOrEmpty(c.AcuseCancelado) Then Return "No se encontró el acuse de cancelación."
            DalvatixDb.SendMail(c.Email, $"Acuse de cancelación {c.FolioSeries}-{c.FolioNumber}", $"Se canceló el comprobante {c.UUID}.", $"Acuse_{c.UUID}.xml", c.AcuseCancelado)
            Return $"Acuse de cancelación enviado a {c.Email}."
        End Function
    End Class

    Public Class CLS_AddendaBAL
        Public Function GetAddendaDocumentIdTable(addendaBookId As Integer, operacionId As Integer, bookId As Integer) As DataTable
            Return DalvatixDb.Query("SELECT DocumentId FROM DalvatixAddendaDocumento WHERE AddendaBookId = @p0 AND OperacionId = @p1 AND BookId = @p2", addendaBookId, operacionId, bookId)
        End Function
    End Class

    ''' <summary>Rows for the report: the SAT verification text of the comprobante numDoc.</summary>
    Public Class CLS_QRCodeBAL
        Public Sub BuildAndInsertQRCode(cveBloq As String, numDoc As String)
            Dim c = DalvatixDb.LoadComprobante("Id = @p0", CInt(numDoc))
            If c Is Nothing Then Throw New Exception("No se encontró el comprobante.")
            Dim sello = If(XDocument.Parse(c.CFDXML).Root.Attribute("Sello")?.Value, "")
            Dim text = $"https://verificacfdi.facturaelectronica.sat.gob.mx/default.aspx?id={c.UUID}&re={c.EmisorRFC}&rr={c.ReceptorRfc}" &
                       $"&tt={c.Total.ToString("0000000000.000000", Globalization.CultureInfo.InvariantCulture)}&fe={sello.Substring(Math.Max(0, sello.Length - 8))}"
            DeleteQRCode(cveBloq, numDoc)
            DalvatixDb.Execute("INSERT INTO DalvatixQRCode (CveBloq, NumDoc, QRText) VALUES (@p0, @p1, @p2)", cveBloq, numDoc, text)
        End Sub

        Public Sub DeleteQRCode(cveBloq As String, numDoc As String)
            DalvatixDb.Execute("DELETE FROM DalvatixQRCode WHERE CveBloq = @p0 AND NumDoc = @p1", cveBloq, numDoc)
        End Sub
    End Class

End Namespace

Namespace LORVAVEX.MINETRA.Satelites.Dalvatix.BusinessLayer.Complementos
    Public Class CLS_RecepcionPagosBAL
        ''' <summary>The payments that include the invoice (idPago, PUUID: "" = not stamped, IsCancelled).</summary>
        Public Function GetComprobantesByUUID(uuid As String) As DataTable
            Return DalvatixDb.Query("SELECT p.IdPago AS idPago, p.PUUID, p.IsCancelled FROM DalvatixPago p JOIN DalvatixPagoDocto d ON d.IdPago = p.IdPago " &
                                    "WHERE d.UUID = @p0 COLLATE NOCASE ORDER BY p.IdPago", uuid)
        End Function
    End Class
End Namespace

Namespace LORVAVEX.MINETRA.Satelites.Dalvatix.BusinessLayer.Procesos

    ''' <summary>Accounts-receivable posting: each entry gets a folio in DalvatixPoliza and a line in
    ''' the receivable ledger (charge for an invoice, credit for a cancellation or credit note).</summary>
    Public Class CLS_ContabilizaBAL
        ''' <summary>The invoice's header row (dtEnc) from the stored comprobante.</summary>
        Public Function ObtenInfoFACTURA(serie As String, folio As Integer) As CLS_Book_Document
            Dim doc As New CLS_Book_Document(New LORVAVEX.MINETRA.CoreFoundation.eBook.EntityObjects.CLS_BookInfo With {.Name = "DalvatixComprobante"})
            doc.dtEnc = DalvatixDb.Query("SELECT * FROM DalvatixComprobante WHERE FolioSeries = @p0 COLLATE NOCASE AND FolioNumber = @p1", Trim(serie), folio)
            Return doc
        End Function

        ''' <summary>tipo "F" posts the invoice, "C" its cancellation; returns the poliza text.</summary>
        Public Function ContabilizaFactura(tipo As String, doc As CLS_Book_Document) As String
            Return Contabiliza(tipo, doc)
        End Function

        ''' <summary>tipo "N" posts the credit note, "C" its cancellation.</summary>
        Public Function ContabilizaNotaDeCredito(tipo As String, doc As CLS_Book_Document, Optional extra As Object = Nothing, Optional concepto As String = "") As String
            Return Contabiliza(If(tipo = "C", "C", "N"), doc)
        End Function

        Private Function Contabiliza(tipo As String, doc As CLS_Book_Document) As String
            If doc Is Nothing OrElse doc.dtEnc Is Nothing OrElse doc.dtEnc.Rows.Count = 0 Then Return "No se encontró la factura a contabilizar."
            Dim r = doc.dtEnc.Rows(0)
            Dim serie = r("FolioSeries").ToString(), folio = r("FolioNumber").ToString(), total = CDec(r("Total"))
            Dim cliente = New Client().GetClient(r("ReceptorRfc").ToString())
            Dim cuenta = If(cliente Is Nothing, "", cliente.CveCtaContable)
            Dim poliza = DalvatixDb.Poliza(tipo, serie, folio, cuenta, total, $"{tipo} {serie}-{folio}")
            ' An invoice is a charge; its cancellation and a credit note are credits.
            CLS_PolizaBAL.Registrar(cuenta, folio, If(tipo = "F", total, 0D), If(tipo = "F", 0D, total), $"Póliza {poliza}")
            DalvatixDb.Execute($"UPDATE DalvatixComprobante SET {If(tipo = "C", "cxcFolioPolizaCanc", "cxcFolioPoliza")} = @p1 WHERE Id = @p0", r("Id"), poliza)
            If tipo <> "C" Then DalvatixDb.Execute("UPDATE DalvatixOperacion SET cxcFolioPoliza = @p1 WHERE NUM_DOC = @p0", r("OperationId"), poliza)
            Return $"Póliza {poliza}"
        End Function
    End Class

End Namespace

Namespace LORVAVEX.MINETRA.Satelites.Dalvatix.BusinessLayer.Procesos.DorlaTix

    ''' <summary>The customer-specific posting process: the same entries, with the client looked up
    ''' by RFC and trade name and its accounts checked first.</summary>
    Public Class CLS_ContabilizaBAL
        Inherits Procesos.CLS_ContabilizaBAL

        Public Function GetClient(rfc As String, nombreComercial As String) As CLS_ClientInfo
            Dim c = New Client().GetClient(rfc)
            If c Is Nothing OrElse (Not String.IsNullOrEmpty(nombreComercial) AndAlso Not String.Equals(Trim(c.NombreComercial), Trim(nombreComercial), StringComparison.OrdinalIgnoreCase)) Then Return Nothing
            Return c
        End Function

        Public Function ValidaCuentasConfiguradasDolares(rfc As String, nombreComercial As String) As String
            Return If(String.IsNullOrEmpty(ObtenClienteCveCtaContableMonedaExtranjera(rfc, nombreComercial)), "El cliente no tiene cuenta contable configurada.", "")
        End Function

        Public Function ValidaProductosSin2cuentas(clave As String) As String
            Return If(CLS_ProductoBAL.cxc_ObtenProductosSinCuenta().Select($"Clave = '{clave.Replace("'", "''")}'").Length > 0, "El producto no tiene cuentas contables configuradas.", "")
        End Function

        Public Function ObtenClienteCveCtaContableMonedaExtranjera(rfc As String, nombreComercial As String) As String
            Dim c = GetClient(rfc, nombreComercial)
            Return If(c Is Nothing, "", c.CveCtaContable)
        End Function
    End Class

End Namespace

Namespace LORVAVEX.MINETRA.Satelites.Dalvatix.Business

    Public Class CLS_IoXMLBAL
        Public Class CLS_Interface2GuardataCore
        End Class
    End Class

    ''' <summary>The Guardata archive's master records (DalvatixGuardata).</summary>
    Public Class CLS_gMaestraBAL
        Public Function GetEntityObjectsByUUID(uuid As String, cnn As String) As Entity.CLS_gMaestraInfo
            Dim t = DalvatixDb.Query("SELECT * FROM DalvatixGuardata WHERE UUID = @p0 COLLATE NOCASE", uuid)
            If t.Rows.Count = 0 Then Return Nothing
            Dim info As New Entity.CLS_gMaestraInfo
            DalvatixDb.Fill(info, t.Rows(0))
            Return info
        End Function

        Public Sub Save(info As Entity.CLS_gMaestraInfo, a As Object, b As Object, cnn As String)
            DalvatixDb.Execute("UPDATE DalvatixGuardata SET Cancelado = @p1, Informacion = @p2, Fecha = @p3 WHERE ID = @p0", info.ID, info.Cancelado, info.Informacion, Now)
        End Sub
    End Class

    Public Class CLS_BitacoraBAL
        Public Shared Sub PushBitacora(evento As String, archivo As String, detalle As String, numero As Integer, estado As String, origen As String, extra As String)
            DalvatixDb.Execute("INSERT INTO DalvatixBitacora (Evento, Archivo, Detalle, Numero, Estado, Origen, Extra, Fecha) VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7)",
                               evento, archivo, detalle, numero, estado, origen, extra, Now)
        End Sub
    End Class

End Namespace
