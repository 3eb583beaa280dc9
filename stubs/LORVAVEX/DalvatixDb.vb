' Stand-in for the host's Dalvatix database and for the servers behind it (PAC stamping and
' cancellation, the SAT status service, mail). The data lives in the shared SQLite file (HostDb);
' every table is created on first use. Other parts of the stand-in may read and write these tables
' directly; the module reaches them only through the host's classes:
'   DalvatixSerie(Id, Serie UNIQUE, OperationType, BookId, OmitirFactura)  OperationType: see CLS_SerieInfo;
'       BookId: the host book that holds the series' operations
'   DalvatixFolio(Id, SerieId, FolioInicial, FolioFinal, FolioSiguiente)   folio ranges; FolioSiguiente NULL = FolioInicial
'   DalvatixCertificado(Id, SerialNumber, RFC, Nombre, ValidFrom, ValidTo, Active, Certificado = base64 DER)
'   DalvatixOperacion(NUM_DOC = CLS_OperacionInfo.Id, SerieId, ComprobanteId, then one column per simple
'       property of CLS_OperacionInfo named as the property; the nested ones prefixed Receptor_,
'       Receptor_DomicilioFical_, ExpedidoEn_)  pre-invoices; FolioNumber and UUID stay empty until
'       stamped. It is also the host book "DalvatixOperacion", the default BookId of a series.
'       Save and load with SaveOperacion/LoadOperacion.
'   DalvatixOperacionDetalle(Id, OperacionId, then the properties of CLS_OperacionDetalleInfo)
'   DalvatixComprobante (see its DDL below; Id is the grid's NUM_DOC, ComprobanteBookId its BookId)
'   DalvatixPoliza, DalvatixPago, DalvatixPagoDocto (accounting and payments), DalvatixGuardata, DalvatixBitacora,
'   DalvatixFacturaFija, DalvatixAddenda, DalvatixAddendaDocumento, DalvatixQRCode, DalvatixGridLayout.
Imports System.Configuration
Imports System.IO
Imports System.Net.Mail
Imports System.Reflection
Imports System.Text
Imports System.Xml.Linq
Imports LORVAVEX.MINETRA.Satelites.Dalvatix

Namespace LORVAVEX.StandIn

    Public NotInheritable Class DalvatixDb

        Private Shared _readyFor As String

        Private Shared ReadOnly Tables As String() = {
            "CREATE TABLE IF NOT EXISTS DalvatixSerie (Id INTEGER PRIMARY KEY AUTOINCREMENT, Serie TEXT NOT NULL UNIQUE, OperationType INTEGER NOT NULL DEFAULT 1, BookId INTEGER NOT NULL DEFAULT 0, OmitirFactura BOOLEAN NOT NULL DEFAULT 0)",
            "CREATE TABLE IF NOT EXISTS DalvatixFolio (Id INTEGER PRIMARY KEY AUTOINCREMENT, SerieId INTEGER NOT NULL, FolioInicial INTEGER NOT NULL, FolioFinal INTEGER NOT NULL, FolioSiguiente INTEGER)",
            "CREATE TABLE IF NOT EXISTS DalvatixCertificado (Id INTEGER PRIMARY KEY AUTOINCREMENT, SerialNumber TEXT, RFC TEXT, Nombre TEXT, ValidFrom DATETIME, ValidTo DATETIME, Active BOOLEAN NOT NULL DEFAULT 1, Certificado TEXT)",
            "CREATE TABLE IF NOT EXISTS DalvatixComprobante (Id INTEGER PRIMARY KEY AUTOINCREMENT, ComprobanteBookId INTEGER, SerieId INTEGER, FolioSeries TEXT, FolioNumber INTEGER, UUID TEXT, Version TEXT, " &
                "Email TEXT, EmisorRFC TEXT, ReceptorRfc TEXT, ReceptorNombre TEXT, Moneda TEXT, SubTotal NUMERIC, IVA NUMERIC, Total NUMERIC, InvoiceDate DATETIME, FechaTimbrado DATETIME, " &
                "OperationBookId INTEGER, OperationId INTEGER, CFDXML TEXT, PdfPath TEXT, IsCancelled BOOLEAN NOT NULL DEFAULT 0, IsCancelledSAT BOOLEAN NOT NULL DEFAULT 0, CancelledOn DATETIME, " &
                "CancelledOnSAT DATETIME, EstatusCancelacion INTEGER NOT NULL DEFAULT 0, MotivoCancelacion TEXT, FolioSustitucion TEXT, CancelRequestedOn DATETIME, AcuseCancelado TEXT, " &
                "IsInGuardata BOOLEAN NOT NULL DEFAULT 0, IsCancelledInGuardata BOOLEAN NOT NULL DEFAULT 0, cxcFolioPoliza TEXT, cxcFolioPolizaCanc TEXT)",
            "CREATE TABLE IF NOT EXISTS DalvatixPoliza (Id INTEGER PRIMARY KEY AUTOINCREMENT, Tipo TEXT, Serie TEXT, Folio TEXT, Cuenta TEXT, Importe NUMERIC, Fecha DATETIME, Concepto TEXT)",
            "CREATE TABLE IF NOT EXISTS DalvatixPago (IdPago INTEGER PRIMARY KEY AUTOINCREMENT, PUUID TEXT NOT NULL DEFAULT '', Tipo TEXT, Fecha DATETIME, Importe NUMERIC, CveCtaContable TEXT, ReceptorRfc TEXT, cxcFolioPoliza TEXT, IsCancelled BOOLEAN NOT NULL DEFAULT 0)",
            "CREATE TABLE IF NOT EXISTS DalvatixPagoDocto (Id INTEGER PRIMARY KEY AUTOINCREMENT, IdPago INTEGER, UUID TEXT, Serie TEXT, Folio TEXT, Importe NUMERIC)",
            "CREATE TABLE IF NOT EXISTS DalvatixGuardata (ID INTEGER PRIMARY KEY AUTOINCREMENT, UUID TEXT UNIQUE, Serie TEXT, Folio TEXT, Origen TEXT, Conexion TEXT, Cancelado BOOLEAN NOT NULL DEFAULT 0, Informacion TEXT, Fecha DATETIME)",
            "CREATE TABLE IF NOT EXISTS DalvatixBitacora (Id INTEGER PRIMARY KEY AUTOINCREMENT, Evento TEXT, Archivo TEXT, Detalle TEXT, Numero INTEGER, Estado TEXT, Origen TEXT, Extra TEXT, Fecha DATETIME)",
            "CREATE TABLE IF NOT EXISTS DalvatixFacturaFija (Id INTEGER PRIMARY KEY AUTOINCREMENT, ComprobanteId INTEGER, OperationId INTEGER, Serie TEXT, Folio TEXT, Fecha DATETIME)",
            "CREATE TABLE IF NOT EXISTS DalvatixAddenda (Id INTEGER PRIMARY KEY AUTOINCREMENT, Rfc TEXT, AddendaBookId INTEGER)",
            "CREATE TABLE IF NOT EXISTS DalvatixAddendaDocumento (Id INTEGER PRIMARY KEY AUTOINCREMENT, AddendaBookId INTEGER, OperacionId INTEGER, BookId INTEGER, DocumentId INTEGER)",
            "CREATE TABLE IF NOT EXISTS DalvatixQRCode (CveBloq TEXT, NumDoc TEXT, QRText TEXT)",
            "CREATE TABLE IF NOT EXISTS DalvatixGridLayout (Form TEXT, FieldName TEXT, Visible BOOLEAN, VisibleIndex INTEGER, Width INTEGER, PRIMARY KEY (Form, FieldName))"}

        Public Shared Sub EnsureTables()
            If _readyFor = HostDb.ConnectionString Then Return
            For Each ddl In Tables
                HostDb.Execute(ddl)
            Next
            HostDb.Execute(TableFor("DalvatixOperacion", "NUM_DOC", New CLS_OperacionInfo, "SerieId INTEGER, ComprobanteId INTEGER"))
            HostDb.Execute(TableFor("DalvatixOperacionDetalle", "Id", New CLS_OperacionDetalleInfo, "OperacionId INTEGER"))
            _readyFor = HostDb.ConnectionString
        End Sub

        Public Shared Function Query(sql As String, ParamArray args As Object()) As DataTable
            EnsureTables()
            Return HostDb.Query(sql, args)
        End Function

        Public Shared Function Execute(sql As String, ParamArray args As Object()) As Integer
            EnsureTables()
            Return HostDb.Execute(sql, args)
        End Function

        Public Shared Function Scalar(sql As String, ParamArray args As Object()) As Object
            EnsureTables()
            Return HostDb.Scalar(sql, args)
        End Function

        Public Shared Function Insert(sql As String, ParamArray args As Object()) As Integer
            EnsureTables()
            Return CInt(HostDb.Insert(sql, args))
        End Function

#Region "Mapping between entities and rows"

        Private Shared Function IsSimple(t As Type) As Boolean
            Return t.IsPrimitive OrElse t.IsEnum OrElse t Is GetType(String) OrElse t Is GetType(Decimal) OrElse t Is GetType(Date)
        End Function

        Private Shared Function Props(t As Type) As IEnumerable(Of PropertyInfo)
            Return t.GetProperties().Where(Function(p) p.CanRead AndAlso p.CanWrite AndAlso p.GetIndexParameters().Length = 0)
        End Function

        ''' <summary>Column name/value pairs of obj's simple properties; nested entity classes are prefixed.</summary>
        Friend Shared Sub Flatten(obj As Object, prefix As String, into As Dictionary(Of String, Object))
            For Each p In Props(obj.GetType())
                Dim v = p.GetValue(obj, Nothing)
                If IsSimple(p.PropertyType) Then
                    into(prefix & p.Name) = If(TypeOf v Is Date AndAlso CDate(v) = Date.MinValue, Nothing, v)
                ElseIf p.PropertyType.IsNested AndAlso v IsNot Nothing Then
                    Flatten(v, prefix & p.Name & "_", into)
                End If
            Next
        End Sub

        ''' <summary>Sets obj's properties from the row's columns of the same (prefixed) name.</summary>
        Friend Shared Sub Fill(obj As Object, row As DataRow, Optional prefix As String = "")
            For Each p In Props(obj.GetType())
                If IsSimple(p.PropertyType) Then
                    If Not row.Table.Columns.Contains(prefix & p.Name) OrElse IsDBNull(row(prefix & p.Name)) Then Continue For
                    Dim v = row(prefix & p.Name)
                    p.SetValue(obj, If(p.PropertyType.IsEnum, [Enum].ToObject(p.PropertyType, CInt(v)), Convert.ChangeType(v, p.PropertyType)), Nothing)
                ElseIf p.PropertyType.IsNested AndAlso p.GetValue(obj, Nothing) IsNot Nothing Then
                    Fill(p.GetValue(obj, Nothing), row, prefix & p.Name & "_")
                End If
            Next
        End Sub

        Private Shared Function TableFor(name As String, key As String, sample As Object, extra As String) As String
            Dim cols As New Dictionary(Of String, Object)
            Flatten(sample, "", cols)
            Dim sql As New StringBuilder($"CREATE TABLE IF NOT EXISTS {name} ({key} INTEGER PRIMARY KEY AUTOINCREMENT, {extra}")
            For Each p In Props(sample.GetType()).Where(Function(x) IsSimple(x.PropertyType) AndAlso x.Name <> "Id")
                sql.Append($", {p.Name} {SqlType(p.PropertyType)}")
            Next
            For Each c In cols.Keys.Where(Function(k) k.Contains("_"))
                sql.Append($", {c} TEXT")
            Next
            Return sql.Append(")").ToString()
        End Function

        Private Shared Function SqlType(t As Type) As String
            If t Is GetType(Boolean) Then Return "BOOLEAN"
            If t Is GetType(Date) Then Return "DATETIME"
            If t Is GetType(Decimal) Then Return "NUMERIC"
            If t Is GetType(String) Then Return "TEXT"
            Return "INTEGER"
        End Function

        ''' <summary>Inserts (Id &lt;= 0) or updates the row with these columns; returns its Id.</summary>
        Private Shared Function Upsert(table As String, key As String, id As Integer, cols As Dictionary(Of String, Object)) As Integer
            cols.Remove("Id")
            Dim names = cols.Keys.ToList()
            If id > 0 AndAlso Scalar($"SELECT COUNT(*) FROM {table} WHERE {key} = @p0", id) > 0 Then
                Execute($"UPDATE {table} SET {String.Join(", ", names.Select(Function(n, i) $"{n} = @p{i + 1}"))} WHERE {key} = @p0",
                        New Object() {id}.Concat(cols.Values).ToArray())
                Return id
            End If
            Return Insert($"INSERT INTO {table} ({String.Join(", ", names)}) VALUES ({String.Join(", ", names.Select(Function(n, i) "@p" & i))})", cols.Values.ToArray())
        End Function

#End Region

#Region "Operations, series, comprobantes"

        ''' <summary>Stores the pre-invoice with its detail lines; sets and returns op.Id.</summary>
        Public Shared Function SaveOperacion(op As CLS_OperacionInfo) As Integer
            Dim cols As New Dictionary(Of String, Object)
            Flatten(op, "", cols)
            If op.Serie IsNot Nothing Then
                cols("SerieId") = op.Serie.Id
                If op.BookId = 0 Then cols("BookId") = op.Serie.BookId
            End If
            op.Id = Upsert("DalvatixOperacion", "NUM_DOC", op.Id, cols)
            Execute("DELETE FROM DalvatixOperacionDetalle WHERE OperacionId = @p0", op.Id)
            For Each d In If(op.Detalle, New List(Of CLS_OperacionDetalleInfo))
                Dim dc As New Dictionary(Of String, Object) From {{"OperacionId", op.Id}}
                Flatten(d, "", dc)
                Upsert("DalvatixOperacionDetalle", "Id", 0, dc)
            Next
            Return op.Id
        End Function

        ''' <summary>The stored pre-invoice with its series, document type and detail; Nothing if absent.</summary>
        Public Shared Function LoadOperacion(id As Integer) As CLS_OperacionInfo
            Dim t = Query("SELECT *, NUM_DOC AS Id FROM DalvatixOperacion WHERE NUM_DOC = @p0", id)
            If t.Rows.Count = 0 Then Return Nothing
            Dim op As New CLS_OperacionInfo
            Fill(op, t.Rows(0))
            If Not IsDBNull(t.Rows(0)("SerieId")) Then op.Serie = LoadSeries("s.Id = @p0", t.Rows(0)("SerieId")).FirstOrDefault()
            If op.Serie IsNot Nothing Then op.TipoComprobante = New CLS_TipoComprobanteBAL().GetTipoComprobante(op.Serie.OperationType)
            op.Detalle = New List(Of CLS_OperacionDetalleInfo)
            For Each r As DataRow In Query("SELECT * FROM DalvatixOperacionDetalle WHERE OperacionId = @p0 ORDER BY Id", id).Rows
                Dim d As New CLS_OperacionDetalleInfo
                Fill(d, r)
                op.Detalle.Add(d)
            Next
            Return op
        End Function

        ''' <summary>Series with the folio range in use (the first one not exhausted).</summary>
        Friend Shared Function LoadSeries(where As String, ParamArray args As Object()) As List(Of CLS_SerieInfo)
            Const range = "FROM DalvatixFolio f WHERE f.SerieId = s.Id AND COALESCE(f.FolioSiguiente, f.FolioInicial) <= f.FolioFinal ORDER BY f.FolioInicial LIMIT 1"
            Dim list As New List(Of CLS_SerieInfo)
            For Each r As DataRow In Query($"SELECT s.*, IFNULL((SELECT f.FolioFinal {range}), 0) AS LastFolio, IFNULL((SELECT COALESCE(f.FolioSiguiente, f.FolioInicial) {range}), 0) AS NextFolio " &
                                           $"FROM DalvatixSerie s WHERE {where} ORDER BY s.Serie", args).Rows
                Dim s As New CLS_SerieInfo
                Fill(s, r)
                If s.BookId = 0 Then s.BookId = New LORVAVEX.MINETRA.CoreFoundation.eBook.BusinessLayer.CLS_Book().Register("DalvatixOperacion")
                list.Add(s)
            Next
            Return list
        End Function

        ''' <summary>The first comprobante matching the condition, or Nothing.</summary>
        Public Shared Function LoadComprobante(where As String, ParamArray args As Object()) As CLS_ComprobanteInfo
            Dim t = Query($"SELECT * FROM DalvatixComprobante WHERE {where} LIMIT 1", args)
            If t.Rows.Count = 0 Then Return Nothing
            Dim c As New CLS_ComprobanteInfo
            Fill(c, t.Rows(0))
            Return c
        End Function

        ''' <summary>The comprobante of a checked grid row (column num_doc).</summary>
        Friend Shared Function SelectedComprobante(row As Object) As CLS_ComprobanteInfo
            Dim c = LoadComprobante("Id = @p0", CInt(CType(row, DataRowView)("num_doc")))
            If c Is Nothing Then Throw New Exception("No se encontró el comprobante seleccionado.")
            Return c
        End Function

        ''' <summary>A text rendering of the stamped XML: one line per element with its attributes.</summary>
        Friend Shared Function Render(c As CLS_ComprobanteInfo) As String
            Dim sb As New StringBuilder($"Comprobante {c.FolioSeries}-{c.FolioNumber}  UUID {c.UUID}{If(c.IsCancelled, "  CANCELADO", "")}{vbCrLf}")
            If String.IsNullOrEmpty(c.CFDXML) Then Return sb.ToString()
            For Each el In XDocument.Parse(c.CFDXML).Descendants()
                sb.AppendLine(el.Name.LocalName & ": " & String.Join(", ", el.Attributes().Where(Function(a) Not a.IsNamespaceDeclaration).Select(Function(a) a.Name.LocalName & "=" & a.Value)))
            Next
            Return sb.ToString()
        End Function

#End Region

#Region "SAT and PAC replacements"

        ''' <summary>SAT status of a CFDI from the stored state: "Vigente", "Cancelado" or "No Encontrado".
        ''' A cancellation still waiting for the receiver is accepted by the SAT rule after 72 hours.</summary>
        Public Shared Function EstadoSat(rfcEmisor As String, rfcReceptor As String, total As Decimal, uuid As String) As String
            Dim c = LoadComprobante("UUID = @p0 COLLATE NOCASE", If(uuid, "").Trim())
            If c Is Nothing OrElse Not String.Equals(c.EmisorRFC, rfcEmisor, StringComparison.OrdinalIgnoreCase) OrElse
               Not String.Equals(c.ReceptorRfc, rfcReceptor, StringComparison.OrdinalIgnoreCase) OrElse Math.Abs(c.Total - total) > 0.01D Then Return "No Encontrado"
            If c.EstatusCancelacion = CLS_ComprobanteInfo.eEstatusCancelacion.EnProcesoDeCancelacion AndAlso
               CDate(Scalar("SELECT CancelRequestedOn FROM DalvatixComprobante WHERE Id = @p0", c.Id)).AddHours(72) <= Now Then
                c = MarkCancelled(c)
            End If
            Return If(c.IsCancelledSAT, "Cancelado", "Vigente")
        End Function

        ''' <summary>Requests the cancellation of a stamped comprobante (motivo "01".."04"). Following the
        ''' SAT rules it is cancelled at once when the total is at most 1,000, it was stamped less than 24
        ''' hours ago, the receiver is a generic RFC or it carries no amount; otherwise the receiver must
        ''' accept it and it stays EnProcesoDeCancelacion. Returns the updated comprobante.</summary>
        Public Shared Function Cancelar(id As Integer, motivo As String, uuidSustitucion As String) As CLS_ComprobanteInfo
            Dim c = LoadComprobante("Id = @p0", id)
            If c Is Nothing Then Throw New Exception("No se encontró el comprobante a cancelar.")
            If c.IsCancelled Then Throw New Exception($"El comprobante {c.FolioSeries}-{c.FolioNumber} ya está cancelado.")
            If Not {"01", "02", "03", "04"}.Contains(motivo) Then Throw New Exception($"Motivo de cancelación no válido [{motivo}].")
            If motivo = "01" AndAlso String.IsNullOrWhiteSpace(uuidSustitucion) Then Throw New Exception("El motivo 01 requiere el UUID del comprobante que lo sustituye.")
            Execute("UPDATE DalvatixComprobante SET MotivoCancelacion = @p1, FolioSustitucion = @p2, CancelRequestedOn = @p3 WHERE Id = @p0", id, motivo, uuidSustitucion, Now)
            Dim stamped = CDate(Scalar("SELECT COALESCE(FechaTimbrado, InvoiceDate) FROM DalvatixComprobante WHERE Id = @p0", id))
            If c.Total <= 1000D OrElse stamped.AddHours(24) > Now OrElse {"XAXX010101000", "XEXX010101000"}.Contains(UCase(c.ReceptorRfc)) Then Return MarkCancelled(c)
            Execute("UPDATE DalvatixComprobante SET EstatusCancelacion = @p1 WHERE Id = @p0", id, CInt(CLS_ComprobanteInfo.eEstatusCancelacion.EnProcesoDeCancelacion))
            c.EstatusCancelacion = CLS_ComprobanteInfo.eEstatusCancelacion.EnProcesoDeCancelacion
            Return c
        End Function

        Private Shared Function MarkCancelled(c As CLS_ComprobanteInfo) As CLS_ComprobanteInfo
            Dim motivo = Scalar("SELECT MotivoCancelacion FROM DalvatixComprobante WHERE Id = @p0", c.Id)
            Dim acuse = New XElement("Acuse", New XAttribute("Fecha", Now.ToString("s")), New XAttribute("RfcEmisor", c.EmisorRFC),
                                     New XElement("Folios", New XElement("UUID", c.UUID), New XElement("EstatusUUID", "201"), New XElement("Motivo", motivo))).ToString()
            Execute("UPDATE DalvatixComprobante SET IsCancelled = 1, IsCancelledSAT = 1, CancelledOn = COALESCE(CancelledOn, @p1), CancelledOnSAT = COALESCE(CancelledOnSAT, @p1), " &
                    "EstatusCancelacion = @p2, AcuseCancelado = @p3 WHERE Id = @p0", c.Id, Now, CInt(CLS_ComprobanteInfo.eEstatusCancelacion.Cancelado), acuse)
            Return LoadComprobante("Id = @p0", c.Id)
        End Function

        ''' <summary>Adds a CSD certificate from its .cer file (DER); returns its Id.</summary>
        Public Shared Function AddCertificado(der As Byte()) As Integer
            Dim x As New System.Security.Cryptography.X509Certificates.X509Certificate2(der)
            Dim hex = x.SerialNumber
            ' SAT serials are the ASCII codes of the 20-digit certificate number.
            Dim serial = If(hex.Length Mod 2 = 0 AndAlso Enumerable.Range(0, hex.Length \ 2).All(Function(i) hex.Substring(2 * i, 1) = "3"),
                            String.Concat(Enumerable.Range(0, hex.Length \ 2).Select(Function(i) hex.Substring(2 * i + 1, 1))), hex)
            Const rfcPattern = "[A-ZÑ&]{3,4}\d{6}[A-Z0-9]{3}"
            Dim m = System.Text.RegularExpressions.Regex.Match(x.Subject, "(?:2\.5\.4\.45|x500UniqueIdentifier)=""?(" & rfcPattern & ")")
            Dim rfc = If(m.Success, m.Groups(1).Value, System.Text.RegularExpressions.Regex.Match(x.Subject, rfcPattern).Value)
            Dim name = System.Text.RegularExpressions.Regex.Match(x.Subject, "(?:^|, )CN=(""[^""]*""|[^,]*)").Groups(1).Value.Trim(""""c)
            Return Insert("INSERT INTO DalvatixCertificado (SerialNumber, RFC, Nombre, ValidFrom, ValidTo, Active, Certificado) VALUES (@p0, @p1, @p2, @p3, @p4, 1, @p5)",
                          serial, rfc, name, x.NotBefore, x.NotAfter, Convert.ToBase64String(der))
        End Function

#End Region

#Region "Files and mail"

        ''' <summary>The folder an appSetting names (relative to the program), created if missing.</summary>
        Friend Shared Function SettingFolder(setting As String, fallback As String) As String
            Dim dir = ConfigurationManager.AppSettings(setting)
            If String.IsNullOrWhiteSpace(dir) Then dir = fallback
            dir = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, dir))
            Directory.CreateDirectory(dir)
            Return dir
        End Function

        ''' <summary>Sends an e-mail with the host's mail configuration (System.Net.Mail into the pickup folder).</summary>
        Public Shared Sub SendMail(toAddress As String, subject As String, body As String, Optional attachName As String = Nothing,
                                   Optional attachText As String = Nothing, Optional attachPath As String = Nothing)
            If String.IsNullOrWhiteSpace(toAddress) Then Throw New Exception("No hay dirección de correo para enviar.")
            Using msg As New MailMessage With {.Subject = subject, .Body = body}
                msg.To.Add(toAddress.Replace(";", ","))
                If Not String.IsNullOrEmpty(attachText) Then msg.Attachments.Add(Attachment.CreateAttachmentFromString(attachText, attachName))
                If Not String.IsNullOrEmpty(attachPath) AndAlso File.Exists(attachPath) Then msg.Attachments.Add(New Attachment(attachPath))
                Call New LORVAVEX.MINETRA.CoreFoundation.Estuder.BusinessLayer.CLS_ClientConfiguration().GetConfig().Send(msg)
            End Using
        End Sub

        ''' <summary>Sends a comprobante with its XML (and its PDF when stored) to c.Email.</summary>
        Friend Shared Sub SendComprobante(c As CLS_ComprobanteInfo, subject As String, Optional withPdf As Boolean = True)
            Dim pdf = If(withPdf, Scalar("SELECT PdfPath FROM DalvatixComprobante WHERE Id = @p0", c.Id), Nothing)
            SendMail(c.Email, $"{subject} {c.FolioSeries}-{c.FolioNumber}", Render(c), $"{c.FolioSeries}{c.FolioNumber}.xml", c.CFDXML, If(pdf Is Nothing, Nothing, pdf.ToString()))
        End Sub

        ''' <summary>"Prints" the comprobante: its text rendering goes to the folder of appSetting "PrintFolder".</summary>
        Friend Shared Function PrintComprobante(c As CLS_ComprobanteInfo) As String
            Dim target = Path.Combine(SettingFolder("PrintFolder", "Impresion"), $"{c.FolioSeries}{c.FolioNumber}.txt")
            File.WriteAllText(target, Render(c))
            Return target
        End Function

        ''' <summary>Records an accounting entry and returns its folio.</summary>
        Friend Shared Function Poliza(tipo As String, serie As String, folio As String, cuenta As String, importe As Decimal, concepto As String) As String
            Return Insert("INSERT INTO DalvatixPoliza (Tipo, Serie, Folio, Cuenta, Importe, Fecha, Concepto) VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6)",
                          tipo, serie, folio, cuenta, importe, Now, concepto).ToString()
        End Function

#End Region

    End Class

End Namespace
