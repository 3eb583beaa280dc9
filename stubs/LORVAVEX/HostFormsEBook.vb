' Stand-in for the host ERP's eBook screens the module opens: the document editor xEBC110014 (company
' data and any other book record) and the integrator capture xEBC850020 (a new pre-invoice of the
' integrator's series, stored through DalvatixDb.SaveOperacion, or a new record of its book).
Imports System.ComponentModel
Imports LORVAVEX.StandIn
Imports LORVAVEX.MINETRA.Satelites.Dalvatix

Namespace LORVAVEX.MINETRA.WinForms.eBook

    ''' <summary>Editor of one document of a book.</summary>
    Public Class xEBC110014
        Inherits Form

        Public Property BookId As Integer
        Public Property DocumentNumber As Integer
        Public Property UrlDocumentation As String
        Public Property OnlyOneDocument As Boolean

        Private _editor As DocumentEditor

        Public Sub New()
            Text = "Documento"
            Size = New Size(640, 560)
            StartPosition = FormStartPosition.CenterParent
        End Sub

        Protected Overrides Sub OnLoad(e As EventArgs)
            MyBase.OnLoad(e)
            Try
                Dim book = BookStore.BookName(BookId)
                If book Is Nothing Then Throw New Exception(String.Format("No existe el book {0}.", BookId))
                Text = book
                _editor = New DocumentEditor(book)
                Dim tools As New ToolStrip
                tools.Items.Add("Guardar", Nothing, Sub() Save())
                If Not OnlyOneDocument Then tools.Items.Add("Nuevo", Nothing, Sub() _editor.Clear())
                If Not String.IsNullOrEmpty(UrlDocumentation) Then tools.Items.Add("Ayuda", Nothing, Sub() Process.Start(UrlDocumentation))
                Controls.Add(_editor)
                Controls.Add(tools)
                If DocumentNumber > 0 AndAlso Not _editor.LoadDocument(DocumentNumber) Then
                    MessageBox.Show(String.Format("No existe el documento {0}; se capturará uno nuevo.", DocumentNumber), "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Catch ex As Exception
                MessageBox.Show(String.Format("xEBC110014: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        End Sub

        Private Sub Save()
            Try
                DocumentNumber = _editor.SaveDocument()
                MessageBox.Show(String.Format("Documento {0} guardado.", DocumentNumber), "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch ex As Exception
                MessageBox.Show(String.Format("Guardar: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        End Sub

    End Class

End Namespace

Namespace LORVAVEX.MINETRA.WinForms.eBook.Forms

    ''' <summary>
    ''' Capture through an integrator. SelectedId is the book the capture goes into (the module passes
    ''' the book of the series' operations); when it names no book, the integrator's book is used. In
    ''' the operations book (DalvatixOperacion) a new pre-invoice of the integrator's series is captured
    ''' with its concept lines; in any other book, a new document of that book.
    ''' </summary>
    Public Class xEBC850020
        Inherits Form

        Public Property IntegratorId As Integer
        Public Property SelectedId As Integer

        Private ReadOnly _series As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Dock = DockStyle.Top}
        Private ReadOnly _header As New PropertyEditor({"Receptor.Rfc", "Receptor.RazonSocial", "Receptor.NombreComercial", "Receptor.Email",
                                                       "Receptor.DomicilioFical.CodigoPostal", "Receptor.ResidenciaFiscal", "Receptor.NumRegIdTrib", "UsoCFDI",
                                                       "MetodoPago", "FormaPago", "Moneda", "CondicionesPago", "NumeroOrden"})
        Private ReadOnly _lines As New BindingList(Of CLS_OperacionDetalleInfo)
        Private _operacion As CLS_OperacionInfo
        Private _grid As DataGridView
        Private _document As DocumentEditor

        Public Sub New()
            Text = "Captura"
            Size = New Size(900, 640)
            StartPosition = FormStartPosition.CenterParent
        End Sub

        Protected Overrides Sub OnLoad(e As EventArgs)
            MyBase.OnLoad(e)
            Try
                Dim integrator = New LORVAVEX.MINETRA.CoreFoundation.eBook.BusinessLayer.InternalBooks.CLS_IntegratorConfig_BAL().GetIntegratorConfig(IntegratorId)
                If integrator Is Nothing Then Throw New Exception(String.Format("No existe el integrador {0}.", IntegratorId))
                Dim book = If(SelectedId > 0, BookStore.BookName(SelectedId), Nothing)
                If book Is Nothing Then book = BookStore.BookName(integrator.BookId)
                Dim tools As New ToolStrip
                tools.Items.Add("Guardar", Nothing, Sub() Save())
                If book IsNot Nothing AndAlso Not String.Equals(book, "DalvatixOperacion", StringComparison.OrdinalIgnoreCase) Then
                    Text = String.Format("{0} ({1})", integrator.Name, book)
                    _document = New DocumentEditor(book)
                    tools.Items.Add("Nuevo", Nothing, Sub() _document.Clear())
                    Controls.Add(_document)
                    Controls.Add(tools)
                    Return
                End If

                _operacion = New CLS_OperacionInfo With {.Moneda = "MXN", .UsoCFDI = "S01", .IsDraft = True}
                _operacion.Receptor.DomicilioFical.Pais = "MEX"
                ' Lines are added with "Agregar concepto": the grid's own new row misbehaves on Mono when bound.
                _grid = New DataGridView With {.Dock = DockStyle.Fill, .DataSource = _lines, .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill, .AllowUserToAddRows = False}
                tools.Items.Add("Agregar concepto", Nothing, Sub() _lines.Add(New CLS_OperacionDetalleInfo))
                Controls.Add(_grid)
                Controls.Add(_header)
                Controls.Add(_series)
                Controls.Add(New Label With {.Text = "Serie", .Dock = DockStyle.Top, .AutoSize = True})
                Controls.Add(tools)
                AddHandler _header.Box("Receptor.Rfc").Leave, AddressOf FillFromClient
                _series.DataSource = DalvatixDb.Query("SELECT Id, Serie FROM DalvatixSerie ORDER BY Serie")
                _series.ValueMember = "Id"
                _series.DisplayMember = "Serie"
                Dim serieId = IntegratorSerieId(integrator)
                If serieId > 0 Then _series.SelectedValue = CLng(serieId)
                _header.ShowValues(_operacion)
                Text = String.Format("{0}: prefactura nueva", integrator.Name)
            Catch ex As Exception
                MessageBox.Show(String.Format("xEBC850020: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        End Sub

        ''' <summary>The series of the integrator: from its subset PREF_&lt;SERIE&gt; or its key …_&lt;SERIE&gt;_I/_T.</summary>
        Private Function IntegratorSerieId(integrator As LORVAVEX.MINETRA.CoreFoundation.eBook.EntityObjects.InternalBooks.CLS_IntegratorConfig_Info) As Integer
            Dim subset = New LORVAVEX.MINETRA.CoreFoundation.eBook.BusinessLayer.InternalBooks.CLS_SubSet().GetSubSet(integrator.SubsetId)
            Dim key = System.Text.RegularExpressions.Regex.Match(integrator.Key, "_([^_]+)_[IT]$").Groups(1).Value
            If subset IsNot Nothing AndAlso subset.Key.StartsWith("PREF_", StringComparison.OrdinalIgnoreCase) Then key = subset.Key.Substring(5)
            For Each r As DataRow In DalvatixDb.Query("SELECT Id, Serie FROM DalvatixSerie").Rows
                If String.Equals(LORVAVEX.EVRERA.Funciones.RemoveSpecialCharacters(CStr(r("Serie"))), key, StringComparison.OrdinalIgnoreCase) Then Return CInt(r("Id"))
            Next
            Return 0
        End Function

        ''' <summary>Fills the receiver's empty fields from the client book (eClient) by RFC.</summary>
        Private Sub FillFromClient(sender As Object, e As EventArgs)
            Dim rfc = _header.Box("Receptor.Rfc").Text.Trim()
            If rfc = "" Then Return
            BookStore.EnsureSchema()
            Dim t = HostDb.Query("SELECT * FROM [eClient] WHERE RFC = @p0 LIMIT 1", rfc)
            If t.Rows.Count = 0 Then Return
            For Each pair In {({"Receptor.RazonSocial", "RazonSocial"}), ({"Receptor.NombreComercial", "NombreComercial"}), ({"Receptor.Email", "Email"}),
                              ({"Receptor.DomicilioFical.CodigoPostal", "CodigoPostal"}), ({"Receptor.ResidenciaFiscal", "ResidenciaFiscal"}),
                              ({"Receptor.NumRegIdTrib", "NumRegIdTrib"}), ({"UsoCFDI", "UsoCFDI"})}
                If _header.Box(pair(0)).Text = "" AndAlso Not IsDBNull(t.Rows(0)(pair(1))) Then _header.Box(pair(0)).Text = CStr(t.Rows(0)(pair(1)))
            Next
            _operacion.IDCliente = CInt(t.Rows(0)("NUM_DOC"))
        End Sub

        Private Sub Save()
            Try
                If _document IsNot Nothing Then
                    MessageBox.Show(String.Format("Documento {0} guardado.", _document.SaveDocument()), "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Return
                End If
                _grid.EndEdit()
                If _series.SelectedValue Is Nothing Then Throw New Exception("Seleccione la serie de la prefactura.")
                _header.StoreValues(_operacion)
                If _operacion.Receptor.Rfc = "" Then Throw New Exception("Capture el RFC del receptor.")
                If _lines.Count = 0 Then Throw New Exception("Capture al menos un concepto.")
                _operacion.Serie = DalvatixDb.LoadSeries("s.Id = @p0", _series.SelectedValue).First()
                _operacion.BookId = _operacion.Serie.BookId
                _operacion.FolioSerie = _operacion.Serie.Serie
                _operacion.TipoComprobante = New CLS_TipoComprobanteBAL().GetTipoComprobante(_operacion.Serie.OperationType)
                Dim company = New LORVAVEX.MINETRA.CoreFoundation.eBook.BusinessLayer.DefaultBooks.CLS_CompaniaBAL().GetCompaniaInfo()
                If company IsNot Nothing Then
                    _operacion.ExpedidoEn.Nombre = company.RazonSocial
                    _operacion.ExpedidoEn.CodigoPostal = company.CodigoPostal
                    _operacion.ExpedidoEn.LugarExpedicion = company.CodigoPostal
                End If
                For Each d In _lines
                    d.Importe = Math.Round(d.Cantidad * d.ValorUnitario, 2)
                    d.IvaImporte = Math.Round((d.Importe - d.DescuentoImporte) * d.IvaPorciento / 100D, 2)
                Next
                _operacion.Detalle = _lines.ToList()
                _operacion.Subtotal = _lines.Sum(Function(d) d.Importe)
                _operacion.DescuentoImporte = _lines.Sum(Function(d) d.DescuentoImporte)
                _operacion.TotalIva = _lines.Sum(Function(d) d.IvaImporte)
                _operacion.TotalImporte = _operacion.Subtotal - _operacion.DescuentoImporte
                _operacion.GranTotal = _operacion.TotalImporte + _operacion.TotalIva
                If _operacion.FechaFactura = Date.MinValue Then _operacion.FechaFactura = Now
                DalvatixDb.SaveOperacion(_operacion)
                Text = String.Format("Prefactura {0} de la serie {1}", _operacion.Id, _operacion.Serie.Serie)
                MessageBox.Show(String.Format("Prefactura {0} guardada en la serie {1}.", _operacion.Id, _operacion.Serie.Serie), "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch ex As Exception
                MessageBox.Show(String.Format("Guardar: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        End Sub

    End Class

End Namespace
