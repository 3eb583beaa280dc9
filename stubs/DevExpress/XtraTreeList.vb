' Stands in for DevExpress: DevExpress.XtraTreeList (TreeList with check boxes, its nodes, columns
' and events), on plain System.Windows.Forms. A TreeView with CheckBoxes draws the nodes.
Imports System.ComponentModel
Imports DevExpress.XtraTreeList.Columns
Imports DevExpress.XtraTreeList.Nodes

Namespace DevExpress.XtraTreeList

    Public Enum DefaultNodeCheckBoxStyle
        [Default] = 0
        Check = 1
    End Enum

    Public Enum NodeCheckBoxStyle
        [Default] = 0
        Check = 1
        None = 3
    End Enum

    Public Class TreeListOptionsBehavior
        Public Property Editable As Boolean = True
        Public Property [ReadOnly] As Boolean
    End Class

    Public Class TreeListOptionsView
        Friend Owner As TreeList
        Private _checkBoxStyle As DefaultNodeCheckBoxStyle

        ''' <summary>
        ''' RootCheckBoxStyle and ShowIndicator are only stored and change nothing in this stub,
        ''' unlike DevExpress, where ShowIndicator shows the indicator column at the left of the
        ''' rows.
        ''' </summary>
        Public Property RootCheckBoxStyle As NodeCheckBoxStyle
        Public Property ShowIndicator As Boolean = True

        Public Property CheckBoxStyle As DefaultNodeCheckBoxStyle
            Get
                Return _checkBoxStyle
            End Get
            Set(value As DefaultNodeCheckBoxStyle)
                _checkBoxStyle = value
                Owner.View.CheckBoxes = (value = DefaultNodeCheckBoxStyle.Check)
            End Set
        End Property
    End Class

    Public Class CheckNodeEventArgs
        Inherits EventArgs

        Public Sub New(node As TreeListNode, state As CheckState)
            Me.Node = node
            Me.State = state
        End Sub

        Public ReadOnly Property Node As TreeListNode
        ' The state the node gets when CanCheck stays True.
        Public Property State As CheckState
        Public Property CanCheck As Boolean = True
    End Class

    Public Class BeforeExpandEventArgs
        Inherits EventArgs

        Public Sub New(node As TreeListNode)
            Me.Node = node
        End Sub

        Public ReadOnly Property Node As TreeListNode
        Public Property CanExpand As Boolean = True
    End Class

    Public Class ObjectInfoArgs
        Public Property State As DevExpress.Utils.Drawing.ObjectState
    End Class

    Public Class CustomDrawNodeCheckBoxEventArgs
        Inherits EventArgs

        Public Sub New(node As TreeListNode)
            Me.Node = node
        End Sub

        Public ReadOnly Property Node As TreeListNode
        ' State = Disabled greys the node out.
        Public ReadOnly Property ObjectArgs As New ObjectInfoArgs
    End Class

    ' Nodes in a tree with check boxes. Node ids are given 0, 1, 2… in append order.
    ' CustomDrawNodeCheckBox is raised for every node whenever the tree is drawn anew (after
    ' loading, after a check and after check states change).
    Public Class TreeList
        Inherits Control
        Implements ISupportInitialize

        Friend ReadOnly View As New TreeView With {.Dock = DockStyle.Fill, .HideSelection = False}
        Private ReadOnly _header As New Label With {.Dock = DockStyle.Top, .Height = 20, .TextAlign = ContentAlignment.MiddleLeft, .BorderStyle = BorderStyle.FixedSingle}
        Private ReadOnly _all As New List(Of TreeListNode)
        Private ReadOnly _roots As New List(Of TreeListNode)
        Private _sync As Boolean
        Private _loading As Integer
        Private _drawQueued As Boolean
        Private _drawing As Boolean

        Public Event BeforeCheckNode As EventHandler(Of CheckNodeEventArgs)
        Public Event BeforeExpand As EventHandler(Of BeforeExpandEventArgs)
        Public Event CustomDrawNodeCheckBox As EventHandler(Of CustomDrawNodeCheckBoxEventArgs)

        Public Sub New()
            Nodes = New TreeListNodes(_roots)
            OptionsView = New TreeListOptionsView With {.Owner = Me}
            AddHandler View.BeforeCheck, AddressOf OnViewBeforeCheck
            AddHandler View.BeforeExpand, AddressOf OnViewBeforeExpand
            AddHandler View.AfterExpand, Sub(s, e) DrawCheckBoxes()
            Controls.Add(View)
            Controls.Add(_header)
        End Sub

        Public ReadOnly Property Nodes As TreeListNodes
        Public ReadOnly Property Columns As New List(Of TreeListColumn)
        Public ReadOnly Property OptionsBehavior As New TreeListOptionsBehavior
        Public ReadOnly Property OptionsView As TreeListOptionsView

        Public Function AppendNode(nodeData As Object, parentNodeId As Integer, tag As Object) As TreeListNode
            Return AppendNode(nodeData, parentNodeId, -1, -1, -1, CheckState.Unchecked, NodeCheckBoxStyle.Default, tag)
        End Function

        ' nodeData: the column values (Object()) or Nothing; parentNodeId -1 makes a root node.
        Public Function AppendNode(nodeData As Object, parentNodeId As Integer, imageIndex As Integer, selectImageIndex As Integer, stateImageIndex As Integer, checkState As CheckState, checkBoxStyle As NodeCheckBoxStyle, tag As Object) As TreeListNode
            Dim parent = If(parentNodeId >= 0 AndAlso parentNodeId < _all.Count, _all(parentNodeId), Nothing)
            Dim node As New TreeListNode(Me, _all.Count, parent, tag)
            If TypeOf nodeData Is IList Then
                For i = 0 To DirectCast(nodeData, IList).Count - 1
                    node.Values(i) = DirectCast(nodeData, IList)(i)
                Next
            ElseIf nodeData IsNot Nothing Then
                node.Values(0) = nodeData
            End If
            _all.Add(node)
            If parent Is Nothing Then
                _roots.Add(node)
                View.Nodes.Add(node.TreeNode)
            Else
                parent.Children.Add(node)
                parent.TreeNode.Nodes.Add(node.TreeNode)
            End If
            node.UpdateText()
            node.CheckState = checkState
            Return node
        End Function

        Public Sub BeginUnboundLoad()
            _loading += 1
            View.BeginUpdate()
        End Sub

        Public Sub EndUnboundLoad()
            _loading -= 1
            View.EndUpdate()
            If _loading = 0 Then DrawCheckBoxes()
        End Sub

        ' Checked nodes of every level, in tree order.
        Public Function GetAllCheckedNodes() As List(Of TreeListNode)
            Dim result As New List(Of TreeListNode)
            CollectChecked(_roots, result)
            Return result
        End Function

        Private Shared Sub CollectChecked(list As IEnumerable(Of TreeListNode), result As List(Of TreeListNode))
            For Each n In list
                If n.CheckState = CheckState.Checked Then result.Add(n)
                CollectChecked(n.Nodes, result)
            Next
        End Sub

        Public Function FindNodeByFieldValue(fieldName As String, value As Object) As TreeListNode
            Dim col = Columns.FindIndex(Function(c) String.Equals(c.FieldName, fieldName, StringComparison.OrdinalIgnoreCase))
            If col < 0 Then Return Nothing
            Return _all.FirstOrDefault(Function(n) Object.Equals(n.GetValue(col), value))
        End Function

        ' Index (in Columns) of the column whose values the nodes show.
        Friend Function DisplayColumn() As Integer
            Dim shown = Columns.Where(Function(c) c.Visible).OrderBy(Function(c) c.VisibleIndex).FirstOrDefault()
            Return If(shown Is Nothing, 0, Columns.IndexOf(shown))
        End Function

        Friend Sub SyncCheck(node As TreeListNode)
            _sync = True
            ' A TreeView check box has only two states, so Indeterminate shows as unchecked in
            ' this stub, unlike DevExpress, which draws a third, greyed state.
            node.TreeNode.Checked = (node.CheckState = CheckState.Checked)
            _sync = False
            If _loading = 0 AndAlso Not _drawing AndAlso Not _drawQueued AndAlso IsHandleCreated Then
                _drawQueued = True
                BeginInvoke(New MethodInvoker(AddressOf DrawCheckBoxes))
            End If
        End Sub

        ''' <summary>
        ''' Of each handler's result only the Disabled flag is read, and it greys the node's text
        ''' rather than its box, unlike DevExpress, where the handler can paint the check box
        ''' itself.
        ''' </summary>
        Private Sub DrawCheckBoxes()
            _drawQueued = False
            _drawing = True
            Try
                For Each n In _all
                    Dim e As New CustomDrawNodeCheckBoxEventArgs(n)
                    RaiseEvent CustomDrawNodeCheckBox(Me, e)
                    Dim fore = If((e.ObjectArgs.State And DevExpress.Utils.Drawing.ObjectState.Disabled) <> 0, SystemColors.GrayText, Color.Empty)
                    If n.TreeNode.ForeColor <> fore Then n.TreeNode.ForeColor = fore
                Next
            Finally
                _drawing = False
            End Try
        End Sub

        ' A click on a check box: BeforeCheckNode decides the state the node gets.
        Private Sub OnViewBeforeCheck(sender As Object, e As TreeViewCancelEventArgs)
            If _sync Then Return
            e.Cancel = True
            Dim node = TryCast(e.Node.Tag, TreeListNode)
            If node Is Nothing Then Return
            Dim args As New CheckNodeEventArgs(node, If(node.CheckState = CheckState.Checked, CheckState.Unchecked, CheckState.Checked))
            RaiseEvent BeforeCheckNode(Me, args)
            If args.CanCheck Then node.CheckState = args.State
            DrawCheckBoxes()
        End Sub

        Private Sub OnViewBeforeExpand(sender As Object, e As TreeViewCancelEventArgs)
            Dim node = TryCast(e.Node.Tag, TreeListNode)
            If node Is Nothing Then Return
            Dim args As New BeforeExpandEventArgs(node)
            RaiseEvent BeforeExpand(Me, args)
            e.Cancel = Not args.CanExpand
        End Sub

        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            MyBase.OnHandleCreated(e)
            DrawCheckBoxes()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ' Only one column's caption appears as a header and each node shows only that column's
            ' value, unlike DevExpress, which shows a header and a cell for every visible column.
            Dim col = DisplayColumn()
            _header.Text = If(col < Columns.Count, Columns(col).Caption, "")
            _header.Visible = Columns.Count > 0
            For Each n In _all
                n.UpdateText()
            Next
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraTreeList.Columns

    Public Class TreeListColumn
        Public Property Name As String = ""
        Public Property Caption As String = ""
        Public Property FieldName As String = ""
        Public Property Visible As Boolean
        Public Property VisibleIndex As Integer = -1
    End Class

End Namespace

Namespace DevExpress.XtraTreeList.Nodes

    Public Class TreeListNodes
        Inherits System.Collections.ObjectModel.ReadOnlyCollection(Of TreeListNode)

        Friend Sub New(list As IList(Of TreeListNode))
            MyBase.New(list)
        End Sub
    End Class

    Public Class TreeListNode
        Private ReadOnly _owner As TreeList
        Private _checkState As CheckState
        Friend ReadOnly TreeNode As New TreeNode
        Friend ReadOnly Children As New List(Of TreeListNode)
        Friend ReadOnly Values As New Dictionary(Of Integer, Object)

        Friend Sub New(owner As TreeList, id As Integer, parent As TreeListNode, tag As Object)
            _owner = owner
            Me.Id = id
            ParentNode = parent
            Me.Tag = tag
            Nodes = New TreeListNodes(Children)
            TreeNode.Tag = Me
        End Sub

        Public ReadOnly Property Id As Integer
        Public ReadOnly Property ParentNode As TreeListNode
        Public ReadOnly Property Nodes As TreeListNodes
        Public Property Tag As Object

        Public ReadOnly Property HasChildren As Boolean
            Get
                Return Children.Count > 0
            End Get
        End Property

        Public Property CheckState As CheckState
            Get
                Return _checkState
            End Get
            Set(value As CheckState)
                If value = _checkState AndAlso TreeNode.Checked = (value = CheckState.Checked) Then Return
                _checkState = value
                _owner.SyncCheck(Me)
            End Set
        End Property

        Public ReadOnly Property Checked As Boolean
            Get
                Return _checkState = CheckState.Checked
            End Get
        End Property

        ' Checks the node and all its descendants.
        Public Sub CheckAll()
            CheckState = CheckState.Checked
            For Each n In Children
                n.CheckAll()
            Next
        End Sub

        Public Sub UncheckAll()
            CheckState = CheckState.Unchecked
            For Each n In Children
                n.UncheckAll()
            Next
        End Sub

        Public Sub Expand()
            TreeNode.Expand()
        End Sub

        Public Function GetValue(columnIndex As Integer) As Object
            Dim v As Object = Nothing
            Values.TryGetValue(columnIndex, v)
            Return v
        End Function

        Public Sub SetValue(columnIndex As Integer, value As Object)
            Values(columnIndex) = value
            UpdateText()
        End Sub

        Friend Sub UpdateText()
            TreeNode.Text = If(GetValue(_owner.DisplayColumn()), "").ToString()
        End Sub
    End Class

End Namespace
