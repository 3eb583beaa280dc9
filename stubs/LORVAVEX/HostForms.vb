' Stand-in for the host ERP's generic data-entry screens: the plain pieces the host windows of
' HostFormsEBook.vb and HostFormsFacturas.vb are built from (an editable row list over a table and a
' one-record editor over a book), saving through HostDb with parameterised SQL.
Imports System.ComponentModel
Imports System.Reflection

Namespace LORVAVEX.StandIn

    ''' <summary>Editable list of a table's rows with Guardar / Eliminar (and extra) buttons.</summary>
    Friend Class RowsEditor
        Inherits UserControl

        ' New rows come from "Agregar": the grid's own new row misbehaves on Mono when bound.
        Friend ReadOnly Grid As New DataGridView With {.Dock = DockStyle.Fill, .AutoGenerateColumns = False, .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill, .AllowUserToAddRows = False}
        Friend ReadOnly Tools As New ToolStrip
        Friend Data As DataTable
        ''' <summary>Checks a new or changed row: "" when valid, else the message.</summary>
        Friend RowError As Func(Of DataRow, String) = Function(r) ""
        ''' <summary>Values written on insert (e.g. the book of a series).</summary>
        Friend ReadOnly Fixed As New Dictionary(Of String, Object)
        ''' <summary>What "Agregar" does; by default an empty row to fill in.</summary>
        Friend AddRow As Action = Sub() Data.Rows.Add(Data.NewRow())
        Private ReadOnly _table, _key, _select As String

        Friend Sub New(table As String, key As String, selectSql As String)
            _table = table : _key = key : _select = selectSql
            Dock = DockStyle.Fill
            Controls.Add(Grid)
            Controls.Add(Tools)
            Tools.Items.Add("Agregar", Nothing, Sub() AddRow())
            Tools.Items.Add("Guardar", Nothing, Sub() SaveChanges())
            Tools.Items.Add("Eliminar", Nothing, Sub() DeleteCurrent())
            AddHandler Grid.DataError, Sub(s, e)
                                           e.ThrowException = False
                                           MessageBox.Show(e.Exception.Message, "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                       End Sub
            Reload()
            For Each c As DataColumn In Data.Columns
                Dim column As DataGridViewColumn = If(c.DataType Is GetType(Boolean), New DataGridViewCheckBoxColumn(), New DataGridViewTextBoxColumn())
                column.Name = c.ColumnName : column.DataPropertyName = c.ColumnName : column.HeaderText = c.ColumnName
                column.ReadOnly = c.ColumnName = key
                Grid.Columns.Add(column)
            Next
        End Sub

        Friend Sub Reload()
            Dim fresh = HostDb.Query(_select)
            If Data Is Nothing Then
                Data = fresh.Clone()
                For Each c As DataColumn In Data.Columns
                    c.AllowDBNull = True
                    c.ReadOnly = False
                    c.AutoIncrement = False
                Next
                Data.Constraints.Clear()
                Data.PrimaryKey = Nothing
                Grid.DataSource = Data
            End If
            ' The bound table is refilled rather than replaced (rebinding upsets the grid on Mono).
            Data.Clear()
            For Each r As DataRow In fresh.Rows
                Data.ImportRow(r)
            Next
            Data.AcceptChanges()
        End Sub

        Private Sub DeleteCurrent()
            If Grid.CurrentRow Is Nothing OrElse Grid.CurrentRow.IsNewRow Then Return
            If MessageBox.Show("¿Desea eliminar el registro seleccionado?", "Pregunta", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                Grid.Rows.Remove(Grid.CurrentRow)
            End If
        End Sub

        ''' <summary>Writes the added, changed and removed rows; False (with a message) when a row is invalid.</summary>
        Friend Function SaveChanges() As Boolean
            Try
                Grid.EndEdit()
                BindingContext(Data).EndCurrentEdit()
                ' A new row the user left empty is dropped, not saved.
                For Each r In Data.Rows.Cast(Of DataRow).Where(Function(x) x.RowState = DataRowState.Added AndAlso x.ItemArray.All(Function(v) IsDBNull(v) OrElse v Is Nothing)).ToList()
                    Data.Rows.Remove(r)
                Next
                For Each r As DataRow In Data.Rows
                    If r.RowState = DataRowState.Added OrElse r.RowState = DataRowState.Modified Then
                        Dim message = RowError(r)
                        If message <> "" Then Throw New Exception(message)
                    End If
                Next
                Dim cols = Data.Columns.Cast(Of DataColumn).Where(Function(c) c.ColumnName <> _key).Select(Function(c) c.ColumnName).ToList()
                For Each r As DataRow In Data.Rows
                    Select Case r.RowState
                        Case DataRowState.Deleted
                            HostDb.Execute(String.Format("DELETE FROM {0} WHERE {1} = @p0", BookStore.Q(_table), BookStore.Q(_key)), r(_key, DataRowVersion.Original))
                        Case DataRowState.Added
                            Dim names = cols.Concat(Fixed.Keys.Where(Function(k) Not cols.Contains(k))).ToList()
                            Dim values = names.Select(Function(n) If(Fixed.ContainsKey(n), Fixed(n), r(n))).ToArray()
                            HostDb.Execute(String.Format("INSERT INTO {0}({1}) VALUES({2})", BookStore.Q(_table), String.Join(", ", names.Select(AddressOf BookStore.Q)),
                                                         String.Join(", ", names.Select(Function(n, i) "@p" & i))), values)
                        Case DataRowState.Modified
                            HostDb.Execute(String.Format("UPDATE {0} SET {1} WHERE {2} = @p0", BookStore.Q(_table), String.Join(", ", cols.Select(Function(n, i) BookStore.Q(n) & " = @p" & (i + 1))), BookStore.Q(_key)),
                                           New Object() {r(_key)}.Concat(cols.Select(Function(n) r(n))).ToArray())
                    End Select
                Next
                Reload()
                MessageBox.Show("Cambios guardados correctamente.", "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return True
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End Try
        End Function

        ''' <summary>Shows a column as a list of choices (value column, text column of the source). The list holds the
        ''' values, named in the header: Mono's combo cells neither show nor parse a display text.</summary>
        Friend Sub Choices(column As String, source As DataTable, valueMember As String, displayMember As String)
            Dim index = Grid.Columns(column).Index
            Dim combo As New DataGridViewComboBoxColumn With {.Name = column, .DataPropertyName = column,
                .HeaderText = String.Format("{0} ({1})", column, String.Join(", ", source.Rows.Cast(Of DataRow).Select(Function(r) String.Format("{0} = {1}", r(valueMember), r(displayMember)))))}
            For Each r As DataRow In source.Rows
                combo.Items.Add(r(valueMember))
            Next
            Grid.Columns.RemoveAt(index)
            Grid.Columns.Insert(index, combo)
            combo.AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader
        End Sub

    End Class

    ''' <summary>One record of a book: a text box per field of its table.</summary>
    Friend Class DocumentEditor
        Inherits UserControl

        Friend Property DocumentNumber As Integer
        Private ReadOnly _book As String
        Private ReadOnly _boxes As New Dictionary(Of String, TextBox)

        Friend Sub New(bookName As String)
            _book = bookName
            Dock = DockStyle.Fill
            Dim layout As New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 2, .AutoScroll = True, .Padding = New Padding(8)}
            layout.ColumnStyles.Add(New ColumnStyle(SizeType.AutoSize))
            layout.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100))
            For Each r As DataRow In HostDb.Query(String.Format("PRAGMA table_info({0})", BookStore.Q(bookName))).Rows
                Dim name = CStr(r("name"))
                If String.Equals(name, "NUM_DOC", StringComparison.OrdinalIgnoreCase) Then Continue For
                Dim box As New TextBox With {.Name = name, .Dock = DockStyle.Fill}
                layout.Controls.Add(New Label With {.Text = name, .AutoSize = True, .Anchor = AnchorStyles.Left})
                layout.Controls.Add(box)
                _boxes(name) = box
            Next
            layout.Controls.Add(New Label With {.AutoSize = True}) ' the last row takes the spare height
            Controls.Add(layout)
        End Sub

        ''' <summary>Shows the document; False when it does not exist.</summary>
        Friend Function LoadDocument(number As Integer) As Boolean
            Dim t = HostDb.Query(String.Format("SELECT * FROM {0} WHERE NUM_DOC = @p0", BookStore.Q(_book)), number)
            If t.Rows.Count = 0 Then Return False
            For Each pair In _boxes
                pair.Value.Text = If(IsDBNull(t.Rows(0)(pair.Key)), "", Convert.ToString(t.Rows(0)(pair.Key)))
            Next
            DocumentNumber = number
            Return True
        End Function

        Friend Sub Clear()
            For Each box In _boxes.Values
                box.Text = ""
            Next
            DocumentNumber = 0
        End Sub

        ''' <summary>Inserts or updates the document; returns its number.</summary>
        Friend Function SaveDocument() As Integer
            Dim names = _boxes.Keys.ToList()
            Dim values = names.Select(Function(n) If(_boxes(n).Text.Trim() = "", CObj(DBNull.Value), _boxes(n).Text.Trim())).ToArray()
            If DocumentNumber > 0 AndAlso CLng(HostDb.Scalar(String.Format("SELECT COUNT(*) FROM {0} WHERE NUM_DOC = @p0", BookStore.Q(_book)), DocumentNumber)) > 0 Then
                HostDb.Execute(String.Format("UPDATE {0} SET {1} WHERE NUM_DOC = @p0", BookStore.Q(_book), String.Join(", ", names.Select(Function(n, i) BookStore.Q(n) & " = @p" & (i + 1)))),
                               New Object() {DocumentNumber}.Concat(values).ToArray())
            Else
                DocumentNumber = CInt(HostDb.Insert(String.Format("INSERT INTO {0}({1}) VALUES({2})", BookStore.Q(_book), String.Join(", ", names.Select(AddressOf BookStore.Q)),
                                                                  String.Join(", ", names.Select(Function(n, i) "@p" & i))), values))
            End If
            Return DocumentNumber
        End Function

    End Class

    ''' <summary>Text boxes bound to (nested) properties of an object, by path ("Receptor.Rfc").</summary>
    Friend Class PropertyEditor
        Inherits TableLayoutPanel

        Private ReadOnly _boxes As New Dictionary(Of String, TextBox)

        Friend Sub New(paths As String())
            ColumnCount = 4
            AutoSize = True
            Dock = DockStyle.Top
            Padding = New Padding(8)
            For i = 0 To 3
                ColumnStyles.Add(If(i Mod 2 = 0, New ColumnStyle(SizeType.AutoSize), New ColumnStyle(SizeType.Percent, 50)))
            Next
            For Each path In paths
                Dim box As New TextBox With {.Name = path, .Dock = DockStyle.Fill}
                Controls.Add(New Label With {.Text = path.Replace("DomicilioFical.", "").Replace(".", " "), .AutoSize = True, .Anchor = AnchorStyles.Left})
                Controls.Add(box)
                _boxes(path) = box
            Next
        End Sub

        Friend ReadOnly Property Box(path As String) As TextBox
            Get
                Return _boxes(path)
            End Get
        End Property

        Private Shared Function Owner(obj As Object, path As String, ByRef prop As PropertyInfo) As Object
            Dim parts = path.Split("."c)
            For i = 0 To parts.Length - 2
                obj = obj.GetType().GetProperty(parts(i)).GetValue(obj, Nothing)
            Next
            prop = obj.GetType().GetProperty(parts(parts.Length - 1))
            Return obj
        End Function

        Friend Sub ShowValues(obj As Object)
            For Each pair In _boxes
                Dim prop As PropertyInfo = Nothing
                Dim target = Owner(obj, pair.Key, prop)
                pair.Value.Text = Convert.ToString(prop.GetValue(target, Nothing))
            Next
        End Sub

        Friend Sub StoreValues(obj As Object)
            For Each pair In _boxes
                Dim prop As PropertyInfo = Nothing
                Dim target = Owner(obj, pair.Key, prop)
                prop.SetValue(target, Convert.ChangeType(pair.Value.Text.Trim(), prop.PropertyType), Nothing)
            Next
        End Sub

    End Class

End Namespace
