' Stand-in for the host ERP: LORVAVEX.MINETRA.WinForms.Common (menu options, command-line
' arguments, permissions, check-mark selection on a grid) and its Classes (Excel export, file and
' folder dialogs).
Imports System.IO
Imports System.Text
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid

Namespace LORVAVEX.MINETRA.WinForms.Common

    ''' <summary>A menu option of the host: its key, its positional parameters (set by the start) and the action.</summary>
    Public MustInherit Class BaseMenuOptions

        Protected Sub New(MenuOptionKeys As String)
            OptionKeys = If(MenuOptionKeys, "")
        End Sub

        Public ReadOnly Property OptionKeys As String
        Public Property ParameterList As List(Of String) = New List(Of String)

        Public Overridable Sub PerformOption()
        End Sub
    End Class

    Public NotInheritable Class CLS_ExecutableArguments
        ''' <summary>Value of a "NAME=value" command-line argument (name without case); "" when absent.</summary>
        Public Shared Function ArgumentRequest(commandLine As IEnumerable(Of String), name As String) As String
            If commandLine Is Nothing OrElse String.IsNullOrEmpty(name) Then Return ""
            For Each arg In commandLine
                If arg IsNot Nothing AndAlso arg.StartsWith(name & "=", StringComparison.OrdinalIgnoreCase) Then Return arg.Substring(name.Length + 1)
            Next
            Return ""
        End Function
    End Class

    ''' <summary>The user's permissions by position; the stand-in grants every one the module asks for.</summary>
    Public Class CLS_PERMISOS
        Default Public ReadOnly Property Item(index As Integer) As Boolean
            Get
                Return True
            End Get
        End Property
    End Class

    ''' <summary>
    ''' A check-mark column in front of a GridView's rows: the rows the user ticks (a click on the
    ''' cell; a click on the header ticks or clears all) are the selection, in the order ticked.
    ''' </summary>
    Public Class GridCheckMarksSelection
        Private ReadOnly _view As GridView
        Private ReadOnly _column As New DataGridViewCheckBoxColumn With {.Name = "CheckMarkSelection", .HeaderText = "", .Width = 30,
            .ReadOnly = True, .SortMode = DataGridViewColumnSortMode.NotSortable, .AutoSizeMode = DataGridViewAutoSizeColumnMode.None}
        Private _selected As New List(Of Object)

        Public Sub New(view As GridView)
            _view = view
            Dim g = view.DataGridView
            g.Columns.Insert(0, _column)
            AddHandler g.CellClick, Sub(s, e) If e.RowIndex >= 0 AndAlso e.ColumnIndex = _column.Index Then Toggle(g.Rows(e.RowIndex).DataBoundItem)
            AddHandler g.ColumnHeaderMouseClick, Sub(s, e) If e.ColumnIndex = _column.Index Then ToggleAll()
            AddHandler g.DataBindingComplete, Sub(s, e) Sync()
            Sync()
        End Sub

        Public ReadOnly Property SelectedCount As Integer
            Get
                Return _selected.Count
            End Get
        End Property

        ''' <summary>The i-th ticked row: a DataRowView for tables and views, else the list item.</summary>
        Public Function GetSelectedRow(index As Integer) As Object
            Return _selected(index)
        End Function

        Public Sub ClearSelection()
            _selected.Clear()
            ShowMarks()
        End Sub

        Private Shared Function KeyOf(item As Object) As Object
            Dim rv = TryCast(item, DataRowView)
            Return If(rv IsNot Nothing, rv.Row, item)
        End Function

        Private Function IndexOf(item As Object) As Integer
            Dim key = KeyOf(item)
            Return _selected.FindIndex(Function(x) KeyOf(x) Is key)
        End Function

        Private Sub Toggle(item As Object)
            If item Is Nothing Then Return
            Dim i = IndexOf(item)
            If i >= 0 Then _selected.RemoveAt(i) Else _selected.Add(item)
            ShowMarks()
        End Sub

        Private Sub ToggleAll()
            Dim all = Enumerable.Range(0, _view.DataRowCount).Select(Function(h) _view.GetRow(h)).ToList()
            _selected = If(_selected.Count = all.Count, New List(Of Object), all)
            ShowMarks()
        End Sub

        ''' <summary>After the rows are re-read: keeps the ticked rows still shown (as their current items).</summary>
        Private Sub Sync()
            Dim current As New Dictionary(Of Object, Object)
            For h = 0 To _view.DataRowCount - 1
                Dim item = _view.GetRow(h)
                If item IsNot Nothing Then current(KeyOf(item)) = item
            Next
            _selected = _selected.Where(Function(x) current.ContainsKey(KeyOf(x))).Select(Function(x) current(KeyOf(x))).ToList()
            ShowMarks()
        End Sub

        Private Sub ShowMarks()
            If _column.DataGridView Is Nothing Then Return
            For Each r As DataGridViewRow In _column.DataGridView.Rows
                r.Cells(_column.Index).Value = IndexOf(r.DataBoundItem) >= 0
            Next
        End Sub
    End Class

End Namespace

Namespace LORVAVEX.MINETRA.WinForms.Common.Classes

    Public NotInheritable Class CLS_Excel
        ''' <summary>Asks for a file, writes the grid's visible columns and rows to it as CSV and opens it.</summary>
        Public Shared Sub ExportAndOpenExcelFile(grid As GridControl)
            Dim path As String
            Using dlg As New SaveFileDialog With {.Filter = "Archivo CSV (*.csv)|*.csv", .DefaultExt = "csv", .FileName = "Exportacion.csv"}
                If dlg.ShowDialog() <> DialogResult.OK Then Return
                path = dlg.FileName
            End Using
            File.WriteAllText(path, LORVAVEX.StandIn.GridExport.ToCsv(grid), New UTF8Encoding(True))
            LORVAVEX.StandIn.FileViewer.Open(path)
        End Sub
    End Class

    Public NotInheritable Class CLS_FileAccess
        ''' <summary>Path chosen in an open-file dialog; "" on cancel.</summary>
        Public Shared Function PerformOpenFileDialog(title As String, filter As String, defaultExt As String) As String
            Using dlg As New OpenFileDialog With {.Title = If(title, ""), .Filter = If(filter, ""), .DefaultExt = If(defaultExt, "").TrimStart("."c)}
                Return If(dlg.ShowDialog() = DialogResult.OK, dlg.FileName, "")
            End Using
        End Function
    End Class

    Public NotInheritable Class CLS_Directory
        ''' <summary>Folder chosen in a folder dialog; "" on cancel.</summary>
        Public Shared Function SelectPath() As String
            Using dlg As New FolderBrowserDialog()
                Return If(dlg.ShowDialog() = DialogResult.OK, dlg.SelectedPath, "")
            End Using
        End Function
    End Class

End Namespace

Namespace LORVAVEX.StandIn

    Friend NotInheritable Class GridExport
        ''' <summary>The grid's visible columns (captions) and rows as CSV text.</summary>
        Friend Shared Function ToCsv(grid As GridControl) As String
            Dim view = TryCast(grid.MainView, GridView)
            If view Is Nothing Then Return ""
            Dim cols = view.Columns.Where(Function(c) c.Visible).OrderBy(Function(c) c.VisibleIndex).ToList()
            Dim sb As New StringBuilder()
            sb.AppendLine(String.Join(",", cols.Select(Function(c) Field(If(c.Caption = "", c.FieldName, c.Caption)))))
            For h = 0 To view.DataRowCount - 1
                Dim row = h
                sb.AppendLine(String.Join(",", cols.Select(Function(c) Field(view.GetRowCellValue(row, c)))))
            Next
            Return sb.ToString()
        End Function

        Private Shared Function Field(value As Object) As String
            Dim s = If(value Is Nothing OrElse IsDBNull(value), "", Convert.ToString(value))
            Return If(s.IndexOfAny({","c, """"c, ControlChars.Cr, ControlChars.Lf}) >= 0, """" & s.Replace("""", """""") & """", s)
        End Function
    End Class

End Namespace
