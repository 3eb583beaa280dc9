Imports System.Reflection
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Ribbon

''' <summary>
''' Drives windows as a user would: finds controls by name, clicks ribbon buttons by caption, and
''' answers every message box the code under test shows (its text is kept, then it is closed).
''' </summary>
Public Module UI

    ''' <summary>Runs the action; each message box it shows is read and closed. Returns their texts.</summary>
    Public Function Answering(action As Action, Optional answer As DialogResult = DialogResult.OK) As List(Of String)
        Dim texts As New List(Of String)
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
                    texts.Add(CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)))
                    box.DialogResult = answer
                    box.Close()
                Next
            End Sub
        timer.Start()
        Try
            action()
            Application.DoEvents()
        Finally
            timer.Dispose()
        End Try
        Return texts
    End Function

    Public Function Find(Of T As Control)(root As Control, name As String) As T
        Return DirectCast(root.Controls.Find(name, True).Single(), T)
    End Function

    ''' <summary>Clicks the ribbon item or the visible button that shows the given caption.</summary>
    Public Sub Click(root As Control, caption As String)
        Dim item = All(root).OfType(Of RibbonControl)().SelectMany(Function(r) r.Items.OfType(Of BarItem)()).FirstOrDefault(Function(i) i.Caption = caption)
        If item IsNot Nothing Then
            item.PerformClick()
        Else
            All(root).OfType(Of Button)().First(Function(b) b.Text = caption AndAlso b.Visible).PerformClick()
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

End Module
