' Stands in for DevExpress: DevExpress.XtraGrid (GridControl, levels, summary items) and
' DevExpress.XtraGrid.Columns, on plain System.Windows.Forms. The views are in XtraGridViews.vb.
Imports System.ComponentModel
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid

Namespace DevExpress.XtraGrid

    ' Hosts its MainView (a GridView drawn by a DataGridView) and hands it the DataSource.
    Public Class GridControl
        Inherits Control
        Implements ISupportInitialize

        Private _dataSource As Object
        Private _mainView As BaseView
        Private _init As Integer

        Public ReadOnly Property ViewCollection As New List(Of BaseView)
        Public ReadOnly Property RepositoryItems As New List(Of DevExpress.XtraEditors.Repository.RepositoryItem)
        Public ReadOnly Property LevelTree As New GridLevelTree
        Public Property MenuManager As Object

        Public Property MainView As BaseView
            Get
                Return _mainView
            End Get
            Set(value As BaseView)
                If _mainView Is value Then Return
                Dim old = TryCast(_mainView, GridView)
                If old IsNot Nothing Then Controls.Remove(old.Host)
                _mainView = value
                Dim gv = TryCast(value, GridView)
                If gv IsNot Nothing Then
                    If gv.GridControl Is Nothing Then gv.GridControl = Me
                    Controls.Add(gv.Host)
                    If _init = 0 Then gv.Bind()
                End If
                old?.Bind()
            End Set
        End Property

        ' List(Of T), DataTable, DataView or Nothing; the same object is handed back.
        Public Property DataSource As Object
            Get
                Return _dataSource
            End Get
            Set(value As Object)
                _dataSource = value
                If _init = 0 Then TryCast(_mainView, GridView)?.Bind()
            End Set
        End Property

        Public Sub ShowPrintPreview()
            TryCast(_mainView, GridView)?.ShowPrintPreview()
        End Sub

        Protected Overrides Sub OnGotFocus(e As EventArgs)
            MyBase.OnGotFocus(e)
            TryCast(_mainView, GridView)?.DataGridView.Focus()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _init += 1
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            _init -= 1
            If _init = 0 Then TryCast(_mainView, GridView)?.Bind()
        End Sub
    End Class

    ' Master-detail level; the stand-in keeps it but shows the master rows only.
    Public Class GridLevelNode
        Public Property LevelTemplate As BaseView
        Public Property RelationName As String = ""
    End Class

    Public Class GridLevelTree
        Public ReadOnly Property Nodes As New List(Of GridLevelNode)
    End Class

    Public Class GridSummaryItem
        Public Property SummaryType As DevExpress.Data.SummaryItemType = DevExpress.Data.SummaryItemType.Custom
        Public Property FieldName As String = ""
        Public Property DisplayFormat As String = ""
    End Class

    ' A column footer summary; Sum items are totalled in the view's footer.
    Public Class GridColumnSummaryItem
        Inherits GridSummaryItem

        Public Sub New()
        End Sub

        Public Sub New(summaryType As DevExpress.Data.SummaryItemType, fieldName As String, displayFormat As String)
            Me.SummaryType = summaryType
            Me.FieldName = fieldName
            Me.DisplayFormat = displayFormat
        End Sub
    End Class

    ' A group-row summary; rows are never grouped in the stand-in, so it is only kept.
    Public Class GridGroupSummaryItem
        Inherits GridSummaryItem

        ''' <summary>
        ''' The showInGroupColumnFooter argument is ignored in this stub, while DevExpress keeps it
        ''' as the item's ShowInGroupColumnFooter column.
        ''' </summary>
        Public Sub New(summaryType As DevExpress.Data.SummaryItemType, fieldName As String, showInGroupColumnFooter As DevExpress.XtraGrid.Columns.GridColumn, displayFormat As String)
            Me.SummaryType = summaryType
            Me.FieldName = fieldName
            Me.DisplayFormat = displayFormat
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Columns

    Public Enum AutoFilterCondition
        Contains = 3
    End Enum

    Public Class OptionsColumn
        Friend Owner As GridColumn
        Private _allowEdit As Boolean = True
        Private _readOnly As Boolean

        Public Property AllowEdit As Boolean
            Get
                Return _allowEdit
            End Get
            Set(value As Boolean)
                _allowEdit = value
                Owner.Changed()
            End Set
        End Property

        Public Property [ReadOnly] As Boolean
            Get
                Return _readOnly
            End Get
            Set(value As Boolean)
                _readOnly = value
                Owner.Changed()
            End Set
        End Property

        ''' <summary>
        ''' Stored only in this stub: the column's cells still take focus, whereas in DevExpress
        ''' False keeps the focus off the column.
        ''' </summary>
        Public Property AllowFocus As Boolean = True
    End Class

    Public Class OptionsColumnFilter
        Public Property AutoFilterCondition As AutoFilterCondition
    End Class

    Public Class OptionsColumnEditForm
        Public Property Visible As DevExpress.Utils.DefaultBoolean = DevExpress.Utils.DefaultBoolean.Default
    End Class

    ' A column of a GridView: the data field it shows, its caption, place and format.
    Public Class GridColumn
        Friend View As GridView
        Private _fieldName As String = ""
        Private _caption As String = ""
        Private _width As Integer = 75
        Private _visibleIndex As Integer = -1

        Public Sub New()
            OptionsColumn = New OptionsColumn With {.Owner = Me}
        End Sub

        Public Property Name As String = ""
        Public ReadOnly Property OptionsColumn As OptionsColumn
        Public ReadOnly Property OptionsFilter As New OptionsColumnFilter
        Public ReadOnly Property OptionsEditForm As New OptionsColumnEditForm
        Public ReadOnly Property DisplayFormat As New DevExpress.Utils.FormatInfo
        Public ReadOnly Property Summary As New List(Of GridSummaryItem)

        Public Property FieldName As String
            Get
                Return _fieldName
            End Get
            Set(value As String)
                _fieldName = If(value, "")
                Changed()
            End Set
        End Property

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = If(value, "")
                Changed()
            End Set
        End Property

        Public Property Width As Integer
            Get
                Return _width
            End Get
            Set(value As Integer)
                _width = value
                Changed()
            End Set
        End Property

        ' A new column is hidden; Visible = True puts it after the visible ones.
        Public Property Visible As Boolean
            Get
                Return _visibleIndex >= 0
            End Get
            Set(value As Boolean)
                If value = Visible Then Return
                If Not value Then
                    _visibleIndex = -1
                Else
                    _visibleIndex = 0
                    If View IsNot Nothing Then _visibleIndex = View.Columns.Max(Function(c) c._visibleIndex) + 1
                End If
                Changed()
            End Set
        End Property

        Public Property VisibleIndex As Integer
            Get
                Return _visibleIndex
            End Get
            Set(value As Integer)
                _visibleIndex = Math.Max(value, -1)
                Changed()
            End Set
        End Property

        Private _columnEdit As DevExpress.XtraEditors.Repository.RepositoryItem
        Public Property ColumnEdit As DevExpress.XtraEditors.Repository.RepositoryItem
            Get
                Return _columnEdit
            End Get
            Set(value As DevExpress.XtraEditors.Repository.RepositoryItem)
                _columnEdit = value
                Changed()
            End Set
        End Property

        ' The first footer summary of the column (created on first use).
        Public ReadOnly Property SummaryItem As GridColumnSummaryItem
            Get
                Dim item = Summary.OfType(Of GridColumnSummaryItem).FirstOrDefault()
                If item Is Nothing Then
                    item = New GridColumnSummaryItem With {.FieldName = FieldName}
                    Summary.Add(item)
                End If
                Return item
            End Get
        End Property

        Friend Sub Changed()
            View?.LayoutChanged()
        End Sub

        Friend Function CaptionText() As String
            Return If(_caption = "", _fieldName, _caption)
        End Function
    End Class

    ' Columns of a view; the String indexer finds a column by its FieldName.
    Public Class GridColumnCollection
        Inherits System.Collections.ObjectModel.Collection(Of GridColumn)
        Private ReadOnly _view As GridView

        Friend Sub New(view As GridView)
            _view = view
        End Sub

        Default Public Overloads ReadOnly Property Item(fieldName As String) As GridColumn
            Get
                Return If(Me.FirstOrDefault(Function(c) c.FieldName = fieldName),
                          Me.FirstOrDefault(Function(c) String.Equals(c.FieldName, fieldName, StringComparison.OrdinalIgnoreCase)))
            End Get
        End Property

        Public Sub AddRange(columns As GridColumn())
            For Each c In columns
                Add(c)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As GridColumn)
            MyBase.InsertItem(index, item)
            item.View = _view
            _view.LayoutChanged()
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            Me(index).View = Nothing
            MyBase.RemoveItem(index)
            _view.LayoutChanged()
        End Sub
    End Class

End Namespace
