' Stands in for DevExpress: DevExpress.XtraGrid.Views (BaseView, GridView and its options, RowStyle
' and hit info), on plain System.Windows.Forms. A GridView draws its rows with a DataGridView.
Imports System.ComponentModel
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo

Namespace DevExpress.XtraGrid.Views.Base

    Public MustInherit Class BaseView
        Inherits Component
        Implements ISupportInitialize

        Public Property Name As String = ""
        Public Property GridControl As GridControl

        Public MustOverride Sub BeginInit() Implements ISupportInitialize.BeginInit
        Public MustOverride Sub EndInit() Implements ISupportInitialize.EndInit
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.Grid.ViewInfo

    Public Class GridHitInfo
        Public Property InRow As Boolean
        ''' <summary>
        ''' CalcHitInfo never sets this in this stub, so it stays False; DevExpress sets it when the
        ''' point is over a group row.
        ''' </summary>
        Public Property InGroupRow As Boolean
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.Grid

    Public Class RowStyleEventArgs
        Inherits EventArgs

        Public Sub New(rowHandle As Integer)
            Me.RowHandle = rowHandle
        End Sub

        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Appearance As New DevExpress.Utils.AppearanceObject
    End Class

    Public Class GridOptionsView
        Friend Owner As GridView
        Private _showPreview As Boolean
        Private _showFooter As Boolean
        Private _columnAutoWidth As Boolean = True

        ''' <summary>
        ''' Stored only: no group panel is drawn in this stub, while DevExpress shows one when this
        ''' is True, which is its default.
        ''' </summary>
        Public Property ShowGroupPanel As Boolean = True

        Public Property ShowPreview As Boolean
            Get
                Return _showPreview
            End Get
            Set(value As Boolean)
                _showPreview = value
                Owner.LayoutChanged()
            End Set
        End Property

        Public Property ShowFooter As Boolean
            Get
                Return _showFooter
            End Get
            Set(value As Boolean)
                _showFooter = value
                Owner.LayoutChanged()
            End Set
        End Property

        Public Property ColumnAutoWidth As Boolean
            Get
                Return _columnAutoWidth
            End Get
            Set(value As Boolean)
                _columnAutoWidth = value
                Owner.LayoutChanged()
            End Set
        End Property
    End Class

    Public Class GridOptionsBehavior
        Friend Owner As GridView
        Private _editable As Boolean = True
        Private _readOnly As Boolean

        Public Property Editable As Boolean
            Get
                Return _editable
            End Get
            Set(value As Boolean)
                _editable = value
                Owner.LayoutChanged()
            End Set
        End Property

        Public Property [ReadOnly] As Boolean
            Get
                Return _readOnly
            End Get
            Set(value As Boolean)
                _readOnly = value
                Owner.LayoutChanged()
            End Set
        End Property
    End Class

    Public Class GridOptionsMenu
        Public Property EnableFooterMenu As Boolean = True
    End Class

    ' A table view of the GridControl's DataSource. Row handles are positions in the bound list
    ' (the DataGridView rows in the same order); there is no grouping, so none is negative.
    ' DataGridView is the engine: columns added to it that are not GridColumns (e.g. a check-mark
    ' column) are kept when the view rebuilds its own columns; cell values of such unbound columns
    ' are lost when the rows are re-read (DataBindingComplete tells when to set them again).
    Public Class GridView
        Inherits DevExpress.XtraGrid.Views.Base.BaseView

        Friend ReadOnly Host As New Panel With {.Dock = DockStyle.Fill}
        Private ReadOnly _grid As New DataGridView
        Private ReadOnly _bs As New BindingSource
        Private ReadOnly _findPanel As New Panel With {.Dock = DockStyle.Top, .Height = 28, .Visible = False}
        Private ReadOnly _findBox As New TextBox With {.Location = New Point(60, 4), .Width = 260}
        Private ReadOnly _footer As New Label With {.Dock = DockStyle.Bottom, .Height = 22, .Visible = False, .TextAlign = ContentAlignment.MiddleRight, .BorderStyle = BorderStyle.FixedSingle}
        Private ReadOnly _rowColors As New Dictionary(Of Integer, Color)
        Private ReadOnly _images As New Dictionary(Of Byte(), Image)
        Private _init As Integer
        Private _findText As String = ""

        Public Event DoubleClick As EventHandler
        Public Event RowStyle As EventHandler(Of RowStyleEventArgs)

        Public Sub New()
            Columns = New GridColumnCollection(Me)
            OptionsView = New GridOptionsView With {.Owner = Me}
            OptionsBehavior = New GridOptionsBehavior With {.Owner = Me}
            With _grid
                .Dock = DockStyle.Fill
                .AutoGenerateColumns = False
                .AllowUserToAddRows = False
                .AllowUserToDeleteRows = False
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
                .MultiSelect = False
                .RowHeadersWidth = 24
                .BackgroundColor = SystemColors.Window
                .DataSource = _bs
            End With
            AddHandler _grid.DataError, Sub(s, e) e.ThrowException = False
            AddHandler _grid.DoubleClick, Sub(s, e) RaiseEvent DoubleClick(Me, e)
            AddHandler _grid.RowPrePaint, AddressOf OnRowPrePaint
            AddHandler _grid.CellFormatting, AddressOf OnCellFormatting
            AddHandler _grid.CellPainting, AddressOf OnCellPainting
            AddHandler _bs.ListChanged, Sub(s, e) UpdateFooter()
            AddHandler _findBox.TextChanged, Sub(s, e) Find(0)
            AddHandler _findBox.KeyDown, AddressOf OnFindKeyDown
            _findPanel.Controls.Add(New Label With {.Text = "Buscar:", .Location = New Point(6, 7), .AutoSize = True})
            _findPanel.Controls.Add(_findBox)
            Host.Controls.Add(_grid)
            Host.Controls.Add(_footer)
            Host.Controls.Add(_findPanel)
        End Sub

        Public ReadOnly Property Columns As GridColumnCollection
        Public ReadOnly Property OptionsView As GridOptionsView
        Public ReadOnly Property OptionsBehavior As GridOptionsBehavior
        Public ReadOnly Property OptionsMenu As New GridOptionsMenu
        ''' <summary>
        ''' Kept only: no group rows exist here, so these items are never computed or shown, unlike
        ''' DevExpress.
        ''' </summary>
        Public ReadOnly Property GroupSummary As New List(Of GridSummaryItem)
        Public Property GroupPanelText As String = ""
        Public Property CustomizationFormBounds As Rectangle

        Private _previewFieldName As String = ""
        Public Property PreviewFieldName As String
            Get
                Return _previewFieldName
            End Get
            Set(value As String)
                _previewFieldName = If(value, "")
                LayoutChanged()
            End Set
        End Property

        ' The engine that draws the rows.
        Public ReadOnly Property DataGridView As DataGridView
            Get
                Return _grid
            End Get
        End Property

        ' The GridControl's DataSource while this view is its MainView.
        Public ReadOnly Property DataSource As Object
            Get
                If GridControl Is Nothing OrElse GridControl.MainView IsNot Me Then Return Nothing
                Return GridControl.DataSource
            End Get
        End Property

        ''' <summary>
        ''' Equals DataRowCount in this stub, since there are no group rows; in DevExpress RowCount
        ''' also counts group rows.
        ''' </summary>
        Public ReadOnly Property RowCount As Integer
            Get
                Return _bs.Count
            End Get
        End Property

        Public ReadOnly Property DataRowCount As Integer
            Get
                Return _bs.Count
            End Get
        End Property

        Private ReadOnly Property FocusedHandle As Integer
            Get
                Return If(_bs.Count > 0, _bs.Position, Integer.MinValue)
            End Get
        End Property

        ' The bound item of a row: the list element, or a DataRowView for tables and views.
        Public Function GetRow(rowHandle As Integer) As Object
            If rowHandle < 0 OrElse rowHandle >= _bs.Count Then Return Nothing
            Return _bs(rowHandle)
        End Function

        Public Function GetFocusedRow() As Object
            Return GetRow(FocusedHandle)
        End Function

        Public Function GetRowCellValue(rowHandle As Integer, fieldName As String) As Object
            Dim row = GetRow(rowHandle)
            Dim pd = FindProperty(fieldName)
            If row Is Nothing Then Return Nothing
            If pd IsNot Nothing Then Return pd.GetValue(row)
            ' A complex field name ("Domicilio.Pais") reads the property of the nested object.
            For Each part In If(fieldName, "").Split("."c)
                pd = If(row Is Nothing, Nothing, TypeDescriptor.GetProperties(row).Find(part, True))
                If pd Is Nothing Then Return Nothing
                row = pd.GetValue(row)
            Next
            Return row
        End Function

        Public Function GetRowCellValue(rowHandle As Integer, column As GridColumn) As Object
            If column Is Nothing Then Return Nothing
            Return GetRowCellValue(rowHandle, column.FieldName)
        End Function

        Public Function GetFocusedRowCellValue(fieldName As String) As Object
            Return GetRowCellValue(FocusedHandle, fieldName)
        End Function

        Public Function GetFocusedRowCellValue(column As GridColumn) As Object
            Return GetRowCellValue(FocusedHandle, column)
        End Function

        Public Function GetFocusedDataSourceRowIndex() As Integer
            Return If(_bs.Count > 0, _bs.Position, -1)
        End Function

        ' Single selection: the focused row, if any.
        Public Function GetSelectedRows() As Integer()
            Return If(_bs.Count > 0 AndAlso _bs.Position >= 0, {_bs.Position}, New Integer() {})
        End Function

        ''' <summary>
        ''' Always False in this stub, where rows are never grouped; DevExpress gives True for the
        ''' negative handles of group rows.
        ''' </summary>
        Public Function IsGroupRow(rowHandle As Integer) As Boolean
            Return False
        End Function

        ' Removes the rows' items from the list, or deletes their DataRows.
        Public Sub DeleteSelectedRows()
            For Each h In GetSelectedRows().OrderByDescending(Function(x) x)
                DeleteRow(h)
            Next
        End Sub

        Public Sub DeleteRow(rowHandle As Integer)
            If rowHandle >= 0 AndAlso rowHandle < _bs.Count Then _bs.RemoveAt(rowHandle)
        End Sub

        ' Re-reads the source (a List(Of T) tells nobody about its changes).
        Public Sub RefreshData()
            _rowColors.Clear()
            _bs.ResetBindings(False)
            UpdateFooter()
        End Sub

        ' pt is in GridControl client coordinates.
        Public Function CalcHitInfo(pt As Point) As GridHitInfo
            Dim info As New GridHitInfo
            If GridControl Is Nothing OrElse Not _grid.IsHandleCreated Then Return info
            Dim p = _grid.PointToClient(GridControl.PointToScreen(pt))
            Dim ht = _grid.HitTest(p.X, p.Y)
            info.InRow = ht.RowIndex >= 0 AndAlso (ht.Type = DataGridViewHitTestType.Cell OrElse ht.Type = DataGridViewHitTestType.RowHeader)
            Return info
        End Function

        Public Sub ShowFindPanel()
            _findPanel.Visible = True
            _findBox.Focus()
        End Sub

        ' A preview of the visible columns and all rows as landscape pages, drawn without a printer.
        Public Sub ShowPrintPreview()
            Dim cols = _grid.Columns.Cast(Of DataGridViewColumn)().Where(Function(c) c.Visible AndAlso TypeOf c.Tag Is GridColumn).OrderBy(Function(c) c.DisplayIndex).ToList()
            Dim pages As New List(Of Bitmap)
            Dim row = 0
            Dim lh = _grid.Font.Height + 4
            Dim b As New Rectangle(40, 40, 1020, 770)
            Dim k = b.Width / Math.Max(1, cols.Sum(Function(c) c.Width))
            Using bold As New Font(_grid.Font, FontStyle.Bold)
                Do
                    Dim bmp As New Bitmap(1100, 850)
                    Using g = Graphics.FromImage(bmp)
                        g.Clear(Color.White)
                        Dim y = b.Top
                        Dim x As Single = b.Left
                        For Each c In cols
                            g.DrawString(c.HeaderText, bold, Brushes.Black, New RectangleF(x, y, CSng(c.Width * k), lh))
                            x += CSng(c.Width * k)
                        Next
                        y += lh
                        While row < _bs.Count AndAlso y + lh <= b.Bottom
                            x = b.Left
                            For Each c In cols
                                Dim gc = DirectCast(c.Tag, GridColumn)
                                g.DrawString(gc.DisplayFormat.GetDisplayText(GetRowCellValue(row, gc)), _grid.Font, Brushes.Black, New RectangleF(x, y, CSng(c.Width * k), lh))
                                x += CSng(c.Width * k)
                            Next
                            y += lh
                            row += 1
                        End While
                    End Using
                    pages.Add(bmp)
                Loop While row < _bs.Count
            End Using
            Using f As New Form With {.Text = "Vista previa", .Width = 1000, .Height = 700, .StartPosition = FormStartPosition.CenterScreen}
                Dim flow As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .AutoScroll = True, .FlowDirection = FlowDirection.TopDown, .WrapContents = False, .BackColor = Color.Gray}
                For Each p In pages
                    flow.Controls.Add(New PictureBox With {.Image = p, .SizeMode = PictureBoxSizeMode.AutoSize, .Margin = New Padding(10)})
                Next
                f.Controls.Add(flow)
                f.ShowDialog(GridControl?.FindForm())
            End Using
            pages.ForEach(Sub(p) p.Dispose())
        End Sub

        Public Overrides Sub BeginInit()
            _init += 1
        End Sub

        Public Overrides Sub EndInit()
            _init -= 1
            If _init = 0 Then Bind()
        End Sub

        ' Binds the rows to the current DataSource and rebuilds the columns.
        Friend Sub Bind()
            If _init > 0 Then Return
            RemoveOwnColumns()
            _rowColors.Clear()
            _images.Clear()
            _bs.DataSource = DataSource
            If Columns.Count = 0 AndAlso DataSource IsNot Nothing Then
                _init += 1
                For Each pd As PropertyDescriptor In _bs.GetItemProperties(Nothing)
                    Columns.Add(New GridColumn With {.FieldName = pd.Name, .Caption = pd.Name, .Visible = True})
                Next
                _init -= 1
            End If
            LayoutChanged()
        End Sub

        ' Rebuilds the grid columns from the visible GridColumns, ordered by VisibleIndex.
        Friend Sub LayoutChanged()
            If _init > 0 Then Return
            RemoveOwnColumns()
            Dim props = _bs.GetItemProperties(Nothing)
            Dim canEdit = OptionsBehavior.Editable AndAlso Not OptionsBehavior.ReadOnly
            For Each gc In Columns.Where(Function(c) c.Visible).OrderBy(Function(c) c.VisibleIndex).ToList()
                Dim pd = If(gc.FieldName = "", Nothing, props.Find(gc.FieldName, True))
                Dim t = If(pd Is Nothing, GetType(String), If(Nullable.GetUnderlyingType(pd.PropertyType), pd.PropertyType))
                Dim dc As DataGridViewColumn
                If t Is GetType(Boolean) Then
                    dc = New DataGridViewCheckBoxColumn
                ElseIf TypeOf gc.ColumnEdit Is DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit OrElse t Is GetType(Byte()) OrElse GetType(Image).IsAssignableFrom(t) Then
                    dc = New DataGridViewImageColumn With {.ImageLayout = DataGridViewImageCellLayout.Zoom}
                    dc.DefaultCellStyle.NullValue = Nothing
                Else
                    dc = New DataGridViewTextBoxColumn
                End If
                dc.Tag = gc
                dc.Name = gc.Name
                dc.HeaderText = gc.CaptionText()
                dc.DataPropertyName = If(pd Is Nothing, "", pd.Name)
                dc.ReadOnly = pd Is Nothing OrElse Not canEdit OrElse Not gc.OptionsColumn.AllowEdit OrElse gc.OptionsColumn.ReadOnly
                ' A List(Of T) source is not sortable here because BindingSource reports no
                ' sorting over a plain list, while DevExpress sorts any list source from its
                ' column headers.
                dc.SortMode = If(_bs.SupportsSorting AndAlso pd IsNot Nothing, DataGridViewColumnSortMode.Automatic, DataGridViewColumnSortMode.NotSortable)
                dc.Width = Math.Max(gc.Width, 20)
                dc.FillWeight = Math.Max(gc.Width, 1)
                _grid.Columns.Add(dc)
            Next
            _grid.AutoSizeColumnsMode = If(OptionsView.ColumnAutoWidth, DataGridViewAutoSizeColumnsMode.Fill, DataGridViewAutoSizeColumnsMode.None)
            Dim h = PreviewHeight()
            Dim preview = ShowsPreview()
            _grid.DefaultCellStyle.Padding = If(preview, New Padding(0, 0, 0, h), Padding.Empty)
            _grid.RowTemplate.Height = h + 3 + If(preview, h, 0)
            For Each r As DataGridViewRow In _grid.Rows
                r.Height = _grid.RowTemplate.Height
            Next
            UpdateFooter()
            _grid.Invalidate()
        End Sub

        Private Sub RemoveOwnColumns()
            For i = _grid.Columns.Count - 1 To 0 Step -1
                If TypeOf _grid.Columns(i).Tag Is GridColumn Then _grid.Columns.RemoveAt(i)
            Next
        End Sub

        Private Function FindProperty(fieldName As String) As PropertyDescriptor
            If String.IsNullOrEmpty(fieldName) Then Return Nothing
            Return _bs.GetItemProperties(Nothing).Find(fieldName, True)
        End Function

        Private Function PreviewHeight() As Integer
            Return _grid.Font.Height + 6
        End Function

        Private Function ShowsPreview() As Boolean
            Return OptionsView.ShowPreview AndAlso PreviewFieldName <> "" AndAlso FindProperty(PreviewFieldName) IsNot Nothing
        End Function

        ' Totals of the Sum summaries of the visible columns.
        Private Sub UpdateFooter()
            Dim parts As New List(Of String)
            If OptionsView.ShowFooter Then
                For Each gc In Columns.Where(Function(c) c.Visible).OrderBy(Function(c) c.VisibleIndex)
                    ' Only Sum items are totalled in this stub; Count, Min, Max, Average and
                    ' Custom items show nothing, while DevExpress computes them.
                    For Each s In gc.Summary.Where(Function(x) x.SummaryType = DevExpress.Data.SummaryItemType.Sum)
                        Dim total As Decimal = 0
                        For i = 0 To _bs.Count - 1
                            Dim v = GetRowCellValue(i, If(s.FieldName = "", gc.FieldName, s.FieldName))
                            If v Is Nothing OrElse IsDBNull(v) Then Continue For
                            Try
                                total += Convert.ToDecimal(v)
                            Catch ex As Exception
                            End Try
                        Next
                        parts.Add(gc.CaptionText() & ": " & String.Format(If(s.DisplayFormat = "", "{0}", s.DisplayFormat), total))
                    Next
                Next
            End If
            _footer.Text = String.Join("     ", parts) & "  "
            _footer.Visible = parts.Count > 0
        End Sub

        Private Function RowColor(rowIndex As Integer) As Color
            Dim c As Color
            If Not _rowColors.TryGetValue(rowIndex, c) Then
                Dim e As New RowStyleEventArgs(rowIndex)
                RaiseEvent RowStyle(Me, e)
                ' Only the BackColor set by the handlers is applied; other appearance settings
                ' such as ForeColor or font are ignored in this stub, unlike DevExpress.
                c = e.Appearance.BackColor
                _rowColors(rowIndex) = c
            End If
            Return c
        End Function

        Private Sub OnRowPrePaint(sender As Object, e As DataGridViewRowPrePaintEventArgs)
            _rowColors.Remove(e.RowIndex)
            RowColor(e.RowIndex)
        End Sub

        Private Sub OnCellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs)
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
            Dim back = RowColor(e.RowIndex)
            If Not back.IsEmpty Then e.CellStyle.BackColor = back
            Dim gc = TryCast(_grid.Columns(e.ColumnIndex).Tag, GridColumn)
            If gc Is Nothing Then Return
            Select Case True
                Case TypeOf _grid.Columns(e.ColumnIndex) Is DataGridViewCheckBoxColumn
                    e.Value = IsChecked(e.Value)
                Case TypeOf _grid.Columns(e.ColumnIndex) Is DataGridViewImageColumn
                    e.Value = ToImage(e.Value)
                Case TypeOf gc.ColumnEdit Is DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
                    e.Value = ""
                Case Else
                    If _grid.Columns(e.ColumnIndex).DataPropertyName = "" AndAlso gc.FieldName.Contains(".") Then e.Value = GetRowCellValue(e.RowIndex, gc)
                    e.Value = gc.DisplayFormat.GetDisplayText(e.Value)
                    If _findText <> "" AndAlso CStr(e.Value).IndexOf(_findText, StringComparison.CurrentCultureIgnoreCase) >= 0 Then e.CellStyle.BackColor = Color.Gold
            End Select
            e.FormattingApplied = True
        End Sub

        ' Paints what a DataGridView cell cannot show by itself: check marks of non-Boolean values,
        ' progress bars (0-100), empty pictures and the preview line under each row.
        Private Sub OnCellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs)
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
            Dim gc = TryCast(_grid.Columns(e.ColumnIndex).Tag, GridColumn)
            Dim preview = ShowsPreview()
            Dim edit = gc?.ColumnEdit
            Dim r = e.CellBounds
            If preview Then r.Height -= PreviewHeight()
            If TypeOf edit Is DevExpress.XtraEditors.Repository.RepositoryItemProgressBar Then
                Dim v As Decimal
                Decimal.TryParse(If(e.Value, "").ToString(), v)
                PaintBack(e)
                r.Inflate(-3, -4)
                ' The range is fixed at 0–100 in this stub, whereas a DevExpress progress bar
                ' scales the value between the item's Minimum and Maximum.
                e.Graphics.FillRectangle(SystemBrushes.Highlight, r.X, r.Y, CInt(r.Width * Math.Min(Math.Max(v, 0), 100) / 100), r.Height)
                e.Graphics.DrawRectangle(SystemPens.ControlDark, r)
                TextRenderer.DrawText(e.Graphics, v.ToString("0") & "%", e.CellStyle.Font, r, Color.Black, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
            ElseIf TypeOf edit Is DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit AndAlso TypeOf _grid.Columns(e.ColumnIndex) Is DataGridViewTextBoxColumn Then
                PaintBack(e)
                ControlPaint.DrawCheckBox(e.Graphics, r.X + (r.Width - 13) \ 2, r.Y + (r.Height - 13) \ 2, 13, 13, If(IsChecked(e.Value), ButtonState.Checked, ButtonState.Normal) Or ButtonState.Flat)
            ElseIf TypeOf _grid.Columns(e.ColumnIndex) Is DataGridViewImageColumn AndAlso ToImage(e.Value) Is Nothing Then
                PaintBack(e)
            ElseIf preview Then
                e.Paint(e.ClipBounds, DataGridViewPaintParts.All)
            Else
                Return
            End If
            If preview Then
                Dim v = GetRowCellValue(e.RowIndex, PreviewFieldName)
                Dim selected = (e.State And DataGridViewElementStates.Selected) <> 0
                Dim area As New Rectangle(e.CellBounds.X, e.CellBounds.Bottom - PreviewHeight(), e.CellBounds.Width, PreviewHeight() - 1)
                Dim x0 = If(_grid.RowHeadersVisible, _grid.RowHeadersWidth, 0) - _grid.HorizontalScrollingOffset + 8
                Dim old = e.Graphics.Clip
                e.Graphics.SetClip(area)
                Using b As New SolidBrush(If(selected, e.CellStyle.SelectionForeColor, Color.RoyalBlue))
                    e.Graphics.DrawString(If(v Is Nothing OrElse IsDBNull(v), "", v.ToString()), _grid.Font, b, New RectangleF(x0, area.Y + 2, 4000, area.Height))
                End Using
                e.Graphics.Clip = old
            End If
            e.Handled = True
        End Sub

        Private Shared Sub PaintBack(e As DataGridViewCellPaintingEventArgs)
            Dim selected = (e.State And DataGridViewElementStates.Selected) <> 0
            Using b As New SolidBrush(If(selected, e.CellStyle.SelectionBackColor, e.CellStyle.BackColor))
                e.Graphics.FillRectangle(b, e.CellBounds)
            End Using
            e.Paint(e.ClipBounds, DataGridViewPaintParts.Border)
        End Sub

        Private Shared Function IsChecked(value As Object) As Boolean
            If value Is Nothing OrElse IsDBNull(value) Then Return False
            If TypeOf value Is Boolean Then Return CBool(value)
            Dim d As Decimal
            If Decimal.TryParse(value.ToString(), d) Then Return d <> 0
            Dim b As Boolean
            Return Boolean.TryParse(value.ToString(), b) AndAlso b
        End Function

        Private Function ToImage(value As Object) As Image
            If TypeOf value Is Image Then Return DirectCast(value, Image)
            Dim bytes = TryCast(value, Byte())
            If bytes Is Nothing OrElse bytes.Length = 0 Then Return Nothing
            Dim img As Image = Nothing
            If Not _images.TryGetValue(bytes, img) Then
                Try
                    img = Image.FromStream(New IO.MemoryStream(bytes))
                Catch ex As Exception
                End Try
                _images(bytes) = img
            End If
            Return img
        End Function

        ' Marks the cells that contain the find text and focuses the next matching row.
        Private Sub Find(start As Integer)
            _findText = _findBox.Text.Trim()
            _grid.Invalidate()
            If _findText = "" Then Return
            ' Rows are not hidden here: non-matching rows stay visible, while the DevExpress find
            ' panel by default filters the view to the matching rows.
            For k = 0 To _bs.Count - 1
                Dim i = (start + k) Mod _bs.Count
                For Each gc In Columns.Where(Function(c) c.Visible)
                    If gc.DisplayFormat.GetDisplayText(GetRowCellValue(i, gc)).IndexOf(_findText, StringComparison.CurrentCultureIgnoreCase) >= 0 Then
                        _bs.Position = i
                        Return
                    End If
                Next
            Next
        End Sub

        Private Sub OnFindKeyDown(sender As Object, e As KeyEventArgs)
            If e.KeyCode = Keys.Enter Then
                Find(_bs.Position + 1)
                e.SuppressKeyPress = True
            ElseIf e.KeyCode = Keys.Escape Then
                _findBox.Text = ""
                _findPanel.Visible = False
                _grid.Focus()
            End If
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then
                Host.Dispose()
                _bs.Dispose()
            End If
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace
