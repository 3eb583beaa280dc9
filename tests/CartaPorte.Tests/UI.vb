Imports System.Reflection
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraLayout

''' <summary>
''' Drives windows as a user would: finds controls by name, clicks ribbon buttons by caption, and
''' answers every message box the code under test shows (its text is kept, then it is closed).
''' </summary>
Public Module UI

    ''' <summary>
    ''' Runs the action; each message box it shows is read and closed. Returns their texts. Each other
    ''' window the action shows is handed once to onWindow (from within its modal loop, so the message
    ''' boxes it leads to are answered too); a modal one still open when onWindow returns is closed, and
    ''' what onWindow throws closes its window and is thrown again once the action is over.
    ''' </summary>
    Public Function Answering(action As Action, Optional answer As DialogResult = DialogResult.OK, Optional onWindow As Action(Of Form) = Nothing) As List(Of String)
        Dim texts As New List(Of String)
        Dim seen As New HashSet(Of Form)(Application.OpenForms.Cast(Of Form)())
        Dim failure As Exception = Nothing
        Dim look As Action = Nothing
        ' A timer does not tick again while its own Tick runs: each onWindow call gets a timer of its own.
        Dim watch = Function()
                        Dim timer As New Timer With {.Interval = 100}
                        AddHandler timer.Tick, Sub() look()
                        timer.Start()
                        Return timer
                    End Function
        look =
            Sub()
                For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
                    texts.Add(CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)))
                    box.DialogResult = answer
                    box.Close()
                Next
                If onWindow Is Nothing Then Return
                For Each window In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Visible AndAlso f.GetType().Name <> "MessageBoxForm" AndAlso seen.Add(f)).ToList()
                    Using watch()
                        Try
                            onWindow(window)
                        Catch ex As Exception
                            If failure Is Nothing Then failure = ex
                            window.Close()
                        End Try
                    End Using
                    If window.Modal AndAlso window.Visible Then window.Close()
                Next
            End Sub
        Using watch()
            action()
            Application.DoEvents()
            look()
        End Using
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
        Return texts
    End Function

    Public Function Find(Of T As Control)(root As Control, name As String) As T
        Return DirectCast(root.Controls.Find(name, True).Single(), T)
    End Function

    ''' <summary>Clicks the ribbon item, tool strip item or visible button (wizard buttons too) that shows the given caption.</summary>
    Public Sub Click(root As Control, caption As String)
        Dim item = All(root).OfType(Of RibbonControl)().SelectMany(Function(r) r.Items.OfType(Of BarItem)()).FirstOrDefault(Function(i) i.Caption = caption)
        Dim tool = All(root).OfType(Of ToolStrip)().SelectMany(Function(t) t.Items.OfType(Of ToolStripItem)()).FirstOrDefault(Function(i) i.Text = caption)
        If item IsNot Nothing Then
            item.PerformClick()
        ElseIf tool IsNot Nothing Then
            tool.PerformClick()
        Else
            All(root).OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = caption AndAlso b.Visible).PerformClick()
        End If
        Application.DoEvents()
    End Sub

    Private Iterator Function All(root As Control) As IEnumerable(Of Control)
        For Each child As Control In root.Controls
            Yield child
            For Each nested In All(child)
                Yield nested
            Next
        Next
    End Function

    ''' <summary>The one control of that type under root (for the stand-ins' unnamed grids and boxes).</summary>
    Public Function Only(Of T As Control)(root As Control) As T
        Return All(root).OfType(Of T)().Single()
    End Function

    ''' <summary>Raises the window's Activated, which Xvfb without a window manager never does.</summary>
    Public Sub Activate(window As Form)
        GetType(Form).GetMethod("OnActivated", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(window, {EventArgs.Empty})
        Application.DoEvents()
    End Sub

    ''' <summary>Ticks (or unticks) a tree's check box as a click does; the path is the nodes' captions from the root.</summary>
    Public Sub Tick(tree As Control, ParamArray path As String())
        Dim nodes = Only(Of TreeView)(tree).Nodes
        Dim node As TreeNode = Nothing
        For Each caption In path
            node = nodes.Cast(Of TreeNode)().First(Function(n) n.Text = caption)
            nodes = node.Nodes
        Next
        node.Checked = Not node.Checked
        Application.DoEvents()
    End Sub

    ''' <summary>Pumps the message loop until done, failing after the time-out.</summary>
    Public Sub WaitUntil(done As Func(Of Boolean), Optional seconds As Integer = 60)
        Dim limit = Now.AddSeconds(seconds)
        Do Until done()
            If Now > limit Then Throw New TimeoutException("Tiempo de espera agotado.")
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>Clicks the tab of that caption, as a user selects it.</summary>
    Public Sub Tab(root As Control, caption As String)
        For Each host In All(root).Where(Function(c) c.GetType().Name = "LayoutGroupHost")
            Dim headers = DirectCast(host.GetType().GetMethod("Headers", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(host, Nothing), List(Of KeyValuePair(Of Drawing.Rectangle, LayoutControlGroup)))
            For Each hd In headers.Where(Function(h) h.Value.Text = caption)
                Dim at = hd.Key.Location + New Drawing.Size(4, 4)
                host.GetType().GetMethod("OnMouseClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(host, {New MouseEventArgs(MouseButtons.Left, 1, at.X, at.Y, 0)})
                Application.DoEvents()
                Return
            Next
        Next
        Throw New Exception("No existe la pestaña " & caption)
    End Sub

    ''' <summary>In the F4 lookup: types the key in its search box, chooses that row and accepts.</summary>
    Public Sub Pick(lookup As Form, key As String)
        Only(Of TextBox)(lookup).Text = key
        Dim grid = Only(Of DataGridView)(lookup)
        grid.CurrentCell = grid.Rows.Cast(Of DataGridViewRow)().First(Function(r) r.Cells.Cast(Of DataGridViewCell)().Any(Function(c) Convert.ToString(c.Value) = key)).Cells(0)
        Click(lookup, "Aceptar")
    End Sub

    ''' <summary>Ticks the row's check mark (column CheckMarkSelection) as a click on it does.</summary>
    Public Sub TickRow(rows As DataGridView, row As Integer)
        GetType(DataGridView).GetMethod("OnCellClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(rows, {New DataGridViewCellEventArgs(rows.Columns("CheckMarkSelection").Index, row)})
    End Sub

End Module
