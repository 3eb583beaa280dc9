' Stand-in for the host ERP: LORVAVEX.MINETRA.WinForms.eBook (the subset window, eBook elements and
' reports). A subset opens as a plain editable list of its book's rows (books and subsets: see
' CoreFoundationBooks.vb); a report is rendered as text from the stored operation it is given and
' shown. Reports are kept in host_Reports(Id, Name UNIQUE).
Imports System.IO
Imports System.Text
Imports LORVAVEX.StandIn

Namespace LORVAVEX.MINETRA.WinForms.eBook

    Public Class CLS_Subset
        ''' <summary>Opens the subset's rows for editing (modal or not).</summary>
        Public Sub PerformSubSet(subsetId As Integer, parameters As Hashtable, modal As Boolean)
            Dim info = New LORVAVEX.MINETRA.CoreFoundation.eBook.BusinessLayer.InternalBooks.CLS_SubSet().GetSubSet(subsetId)
            If info Is Nothing OrElse String.IsNullOrEmpty(info.BookName) Then Throw New Exception(String.Format("No existe el subconjunto {0}.", subsetId))
            Dim frm As New SubsetListForm(info)
            If modal Then
                Using frm
                    frm.ShowDialog(Form.ActiveForm)
                End Using
            Else
                frm.Show()
            End If
        End Sub
    End Class

    Public Class CLS_eBookElement
        ''' <summary>Opens the subset's rows (modal when flag is True).</summary>
        Public Sub ExecuteSubSet(subsetId As Integer, n As Integer, flag As Boolean)
            Call New CLS_Subset().PerformSubSet(subsetId, New Hashtable(), flag)
        End Sub
    End Class

    Public Class CLS_ReportInfo
        Public Property Id As Integer
    End Class

    Public Class CLS_ReportBAL
        ''' <summary>The report of that name; the stand-in renders every report alike, so it is registered on first request.</summary>
        Public Function GetReport(name As String) As CLS_ReportInfo
            If String.IsNullOrWhiteSpace(name) Then Return Nothing
            HostDb.Execute("CREATE TABLE IF NOT EXISTS host_Reports(Id INTEGER PRIMARY KEY AUTOINCREMENT, Name TEXT NOT NULL UNIQUE COLLATE NOCASE)")
            HostDb.Execute("INSERT OR IGNORE INTO host_Reports(Name) VALUES(@p0)", name)
            Return New CLS_ReportInfo With {.Id = CInt(HostDb.Scalar("SELECT Id FROM host_Reports WHERE Name = @p0", name))}
        End Function
    End Class

    Public Class CLS_Report
        ''' <summary>Renders the operation (parameters: operation book id, operation id) as text, writes it to a file and shows it.</summary>
        Public Sub PerformReport(reportId As Integer, parameters As ArrayList, n As Integer)
            If parameters Is Nothing OrElse parameters.Count < 2 Then Throw New ArgumentException("El reporte requiere el libro y el id de la operación.")
            Dim name = CStr(HostDb.Scalar("SELECT Name FROM host_Reports WHERE Id = @p0", reportId))
            If name Is Nothing Then Throw New Exception(String.Format("No existe el reporte {0}.", reportId))
            Dim text = ReportText.Render(name, CInt(parameters(0)), CInt(parameters(1)))
            Dim path = IO.Path.Combine(IO.Path.GetTempPath(), String.Format("{0}_{1}_{2}.txt", name, parameters(0), parameters(1)))
            File.WriteAllText(path, text, Encoding.UTF8)
            FileViewer.ShowText(name, text, path)
        End Sub
    End Class

End Namespace

Namespace LORVAVEX.StandIn

    ''' <summary>Text rendering of a stored operation and of its stamped comprobante.</summary>
    Friend NotInheritable Class ReportText

        Friend Shared Function Render(reportName As String, operationBookId As Integer, operationId As Integer) As String
            Dim op = DalvatixDb.LoadOperacion(operationId)
            If op Is Nothing Then Throw New Exception(String.Format("No existe la operación {0}.", operationId))
            Dim sb As New StringBuilder()
            sb.AppendLine(reportName).AppendLine(New String("="c, 78))
            sb.AppendFormat("Operación: {0} (libro {1})   Serie: {2}   Folio: {3}", operationId, operationBookId, op.FolioSerie, op.FolioNumber).AppendLine()
            sb.AppendFormat("Fecha: {0:dd/MM/yyyy HH:mm}   Moneda: {1}   Uso CFDI: {2}   Método de pago: {3}   Forma de pago: {4}",
                            op.InvoiceDate, op.Moneda, op.UsoCFDI, op.MetodoPago, op.FormaPago).AppendLine()
            If op.Receptor IsNot Nothing Then
                sb.AppendLine().AppendFormat("Receptor: {0}  {1}", op.Receptor.Rfc, If(String.IsNullOrEmpty(op.Receptor.RazonSocial), op.Receptor.NombreComercial, op.Receptor.RazonSocial)).AppendLine()
                Dim d = op.Receptor.DomicilioFical
                If d IsNot Nothing Then sb.AppendFormat("  {0} {1} {2}, {3}, {4}, {5}, {6}, C.P. {7}", d.Calle, d.noExterior, d.noInterior, d.Colonia, d.Municipio, d.Estado, d.Pais, d.CodigoPostal).AppendLine()
            End If
            If op.ExpedidoEn IsNot Nothing Then
                Dim e = op.ExpedidoEn
                sb.AppendFormat("Expedido en: {0}  {1} {2}, {3}, {4}, {5}, C.P. {6}  Lugar de expedición: {7}", e.Nombre, e.Calle, e.NoExterior, e.Colonia, e.Municipio, e.Estado, e.CodigoPostal, e.LugarExpedicion).AppendLine()
            End If
            sb.AppendLine().AppendLine(String.Format("{0,-14}{1,-10}{2,-30}{3,12}{4,14}", "Clave", "Unidad", "Descripción", "Cantidad", "Importe"))
            For Each d In If(op.Detalle, New List(Of LORVAVEX.MINETRA.Satelites.Dalvatix.CLS_OperacionDetalleInfo))
                Dim desc = If(d.Descripcion, "")
                sb.AppendLine(String.Format("{0,-14}{1,-10}{2,-30}{3,12:N2}{4,14:N2}", d.ClaveProdServ, d.ClaveUnidad, If(desc.Length > 29, desc.Substring(0, 29), desc), d.Cantidad, d.Importe))
            Next
            sb.AppendLine().AppendFormat("Subtotal: {0:N2}   Descuento: {1:N2}   IVA: {2:N2}   Total: {3:N2}", op.Subtotal, op.DescuentoImporte, op.TotalIva, op.GranTotal).AppendLine()
            Dim c = DalvatixDb.Query("SELECT Id, UUID, FechaTimbrado, IsCancelled FROM DalvatixComprobante WHERE OperationId = @p0 ORDER BY Id DESC LIMIT 1", operationId)
            If c.Rows.Count > 0 Then
                Dim r = c.Rows(0)
                sb.AppendLine().AppendFormat("UUID: {0}   Timbrado: {1}{2}", r("UUID"), r("FechaTimbrado"), If(Not IsDBNull(r("IsCancelled")) AndAlso CBool(r("IsCancelled")), "   CANCELADO", "")).AppendLine()
                For Each q As DataRow In DalvatixDb.Query("SELECT QRText FROM DalvatixQRCode WHERE NumDoc = @p0", CStr(r("Id"))).Rows
                    sb.Append("QR: ").AppendLine(CStr(q("QRText")))
                Next
            End If
            Return sb.ToString()
        End Function

    End Class

    ''' <summary>The subset window: its book's rows in an editable grid, saved by NUM_DOC.</summary>
    Friend NotInheritable Class SubsetListForm
        Inherits Form

        Private ReadOnly _info As LORVAVEX.MINETRA.CoreFoundation.eBook.EntityObjects.InternalBooks.CLS_SubsetInfo
        Private ReadOnly _grid As New DataGridView With {.Dock = DockStyle.Fill}
        Private ReadOnly _isView As Boolean
        Private ReadOnly _bs As New BindingSource
        Private _table As DataTable

        Public Sub New(info As LORVAVEX.MINETRA.CoreFoundation.eBook.EntityObjects.InternalBooks.CLS_SubsetInfo)
            _info = info
            Text = If(String.IsNullOrEmpty(info.Name), info.Key, info.Name)
            Size = New Size(900, 520)
            StartPosition = FormStartPosition.CenterParent
            _isView = CStr(HostDb.Scalar("SELECT type FROM sqlite_master WHERE name = @p0 COLLATE NOCASE", info.BookName)) = "view"
            Dim buttons As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .FlowDirection = FlowDirection.RightToLeft, .Height = 36}
            Dim closeBtn As New Button With {.Text = "Cerrar"}
            Dim saveBtn As New Button With {.Text = "Guardar", .Enabled = Not _isView}
            Dim addBtn As New Button With {.Text = "Agregar", .Enabled = Not _isView}
            buttons.Controls.AddRange(New Control() {closeBtn, saveBtn, addBtn})
            Controls.AddRange(New Control() {_grid, buttons})
            AddHandler closeBtn.Click, Sub() Me.Close()
            AddHandler saveBtn.Click, Sub() Save()
            AddHandler addBtn.Click, Sub() _table.Rows.Add(_table.NewRow())
            _grid.ReadOnly = _isView
            ' New rows come from Agregar: the grid's own new row misbehaves on Mono when bound.
            _grid.AllowUserToAddRows = False
            _grid.AllowUserToDeleteRows = Not _isView
            LoadRows()
        End Sub

        Private Sub LoadRows()
            Dim where = If(String.IsNullOrWhiteSpace(_info.SqlWhere), "", " WHERE " & _info.SqlWhere)
            _table = HostDb.Query("SELECT * FROM " & BookStore.Q(_info.BookName) & where)
            _table.Constraints.Clear()
            For Each c As DataColumn In _table.Columns
                c.ReadOnly = (c.ColumnName.Equals("NUM_DOC", StringComparison.OrdinalIgnoreCase))
                c.AllowDBNull = True
                c.AutoIncrement = False
            Next
            _table.AcceptChanges()
            _bs.DataSource = _table
            _grid.DataSource = _bs
        End Sub

        Private Sub Save()
            Try
                _grid.EndEdit()
                _bs.EndEdit()
                Dim book = BookStore.Q(_info.BookName)
                For Each r As DataRow In _table.Rows
                    ' A row added with Agregar and left empty is not a record.
                    If r.RowState = DataRowState.Added AndAlso r.ItemArray.All(Function(v) IsDBNull(v)) Then Continue For
                    Select Case r.RowState
                        Case DataRowState.Deleted
                            HostDb.Execute("DELETE FROM " & book & " WHERE NUM_DOC = @p0", r("NUM_DOC", DataRowVersion.Original))
                        Case DataRowState.Added, DataRowState.Modified
                            Dim cols = _table.Columns.Cast(Of DataColumn).Where(Function(c) Not c.ColumnName.Equals("NUM_DOC", StringComparison.OrdinalIgnoreCase)).ToList()
                            Dim values = cols.Select(Function(c) r(c)).ToList()
                            If r.RowState = DataRowState.Added Then
                                HostDb.Insert(String.Format("INSERT INTO {0}({1}) VALUES({2})", book, String.Join(", ", cols.Select(Function(c) BookStore.Q(c.ColumnName))),
                                                            String.Join(", ", cols.Select(Function(c, i) "@p" & i))), values.ToArray())
                            Else
                                values.Add(r("NUM_DOC"))
                                HostDb.Execute(String.Format("UPDATE {0} SET {1} WHERE NUM_DOC = @p{2}", book, String.Join(", ", cols.Select(Function(c, i) BookStore.Q(c.ColumnName) & " = @p" & i)), cols.Count),
                                               values.ToArray())
                            End If
                    End Select
                Next
                LoadRows()
            Catch ex As Exception
                MessageBox.Show(String.Format("Guardar: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Try
        End Sub
    End Class

    ''' <summary>Shows files and texts the stand-in produces.</summary>
    Friend NotInheritable Class FileViewer

        ''' <summary>Opens the file with the system's program for it, or tells its path when there is none.</summary>
        Public Shared Sub Open(path As String)
            Try
                Process.Start(New ProcessStartInfo(path) With {.UseShellExecute = True})
            Catch ex As Exception
                MessageBox.Show(String.Format("Archivo generado: {0}", path), "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Try
        End Sub

        ''' <summary>Shows a text (written at path) in a read-only window.</summary>
        Public Shared Sub ShowText(title As String, text As String, path As String)
            Using frm As New Form With {.Text = String.Format("{0} - {1}", title, path), .Size = New Size(820, 600), .StartPosition = FormStartPosition.CenterParent}
                Dim box As New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both, .WordWrap = False,
                                             .Dock = DockStyle.Fill, .Font = New Font(FontFamily.GenericMonospace, 9), .Text = text}
                frm.Controls.Add(box)
                AddHandler frm.Shown, Sub() box.Select(0, 0)
                frm.ShowDialog(Form.ActiveForm)
            End Using
        End Sub

    End Class

End Namespace
