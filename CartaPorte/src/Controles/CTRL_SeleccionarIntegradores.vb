' Lets the user pick capture entries in TreeListCapturas and series in TreeListSeries, and
' combines the two choices into integrator strings. InitData loads the series table into dtSERIES
' and fills TreeListSeries under its first two root nodes. getSeries returns the table rows for
' the checked series leaves, and GetIntegrators pairs each checked capture leaf with each of those
' rows. InitData must run before getSeries or GetIntegrators, because both depend on dtSERIES. The
' check and draw handlers keep capture nodes tagged "IE", and capture leaves without "_ATF_",
' unchecked.
Imports LORVAVEX.MINETRA.Satelites.Dalvatix.BusinessLayer
Imports LORVAVEX.MINETRA.Satelites.Dalvatix.Entities
Imports LORVAVEX.MINETRA.CoreFoundation.eBOOK.BusinessLayer
Imports LORVAVEX.PROCNASA
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.XtraTreeList


Namespace Controles
Public Class CTRL_SeleccionarIntegradores

    Public Property TreeList As DevExpress.XtraTreeList.Nodes.TreeListNode

    ''' <summary>
    ''' Series table from the last InitData call; it stays Nothing until then, and also when the
    ''' load returns no table.
    ''' </summary>
    Dim dtSERIES As DataTable

    Private Sub CTRL_SeleccionarIntegradores_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Assumes the designer gives TreeListCapturas at least three root nodes; fewer would throw
        ' an index error.
        TreeListCapturas.Nodes(0).Expand()
        TreeListCapturas.Nodes(1).Expand()
        TreeListCapturas.Nodes(2).Expand()
    End Sub

    ''' <summary>
    ''' Runs before the toggle, so Checked still holds the old state: a checked node clears its
    ''' subtree, and an unchecked one checks its subtree and then drops leaves that the tag rules
    ''' disallow.
    ''' </summary>
    Private Sub TreeListCapturas_BeforeCheckNode(sender As Object, e As CheckNodeEventArgs) Handles TreeListCapturas.BeforeCheckNode
        Try
            Dim root = e.Node

            If root.Checked = True Then
                root.UncheckAll()
            Else
                root.CheckAll()

                ' Scans every checked node in the whole tree, not only the clicked subtree. Leaves
                ' without "_ATF_" are cleared, and so are "_ATF_" leaves whose tag also holds
                ' "IE_".
                For Each _node In TreeListCapturas.GetAllCheckedNodes()
                    If _node.HasChildren = False Then
                        If Not _node.Tag.ToString.Contains("_ATF_") Then
                            _node.CheckState = CheckState.Unchecked
                        ElseIf _node.Tag.ToString.Contains("IE_") Then
                            _node.CheckState = CheckState.Unchecked
                        End If
                    End If
                Next
            End If

            ' Recomputes each ancestor up to the root. An ancestor with no checked child is
            ' cleared. One with a checked child is set Checked only when the clicked tag holds
            ' "ATF" and not "IE"; otherwise it keeps its current state.
            Do Until root.ParentNode Is Nothing
                root = root.ParentNode
                If OneOfChildsIsChecked(root) Then
                    If e.Node.Tag.ToString.Contains("ATF") Then
                        If e.Node.Tag.ToString.Contains("IE") Then
                        Else
                            root.CheckState = CheckState.Checked
                        End If

                    End If
                Else
                    root.CheckState = CheckState.Unchecked
                End If
            Loop

            If e.Node.HasChildren = False Then
                If Not e.Node.Tag.ToString.Contains("_ATF_") Then
                    If e.Node.Tag.ToString.Contains("IE") Then
                        e.State = CheckState.Unchecked
                        e.CanCheck = True
                    End If
                End If
            End If

            ' Any node tagged "IE" has its pending state forced to Unchecked, so a click leaves it
            ' unchecked even though CanCheck stays True.
            If e.Node.Tag.ToString.Contains("IE") Then
                e.State = CheckState.Unchecked
                e.CanCheck = True
            End If

        Catch ex As Exception
            MessageBox.Show($"TreeListCapturas_BeforeCheckNode: {ex.Message}")
        End Try
    End Sub

    ''' <summary>
    ''' Runs on every repaint: it draws the box disabled and resets the check state, so these nodes
    ''' cannot stay checked even when set from code.
    ''' </summary>
    Private Sub TreeListCapturas_CustomDrawNodeCheckBox(sender As Object, e As CustomDrawNodeCheckBoxEventArgs) Handles TreeListCapturas.CustomDrawNodeCheckBox
        Try
            If e.Node.HasChildren = False Then
                If Not e.Node.Tag.ToString.Contains("_ATF_") Then
                    e.ObjectArgs.State = DevExpress.Utils.Drawing.ObjectState.Disabled
                    e.Node.CheckState = CheckState.Unchecked
                End If
            End If
            If e.Node.Tag.ToString.Contains("IE") Then
                e.ObjectArgs.State = DevExpress.Utils.Drawing.ObjectState.Disabled
                e.Node.CheckState = CheckState.Unchecked
            End If
        Catch ex As Exception
            MessageBox.Show($"TreeListCapturas_CustomDrawNodeCheckBox: {ex.Message}")
        End Try
    End Sub

    Private Sub TreeListCapturas_BeforeExpand(sender As Object, e As BeforeExpandEventArgs) Handles TreeListCapturas.BeforeExpand
        Try
            ' Nodes tagged "IE" can never be expanded.
            If e.Node.Tag.ToString.Contains("IE") Then e.CanExpand = False
        Catch ex As Exception
            MessageBox.Show($"TreeListCapturas_BeforeExpand: {ex.Message}")
        End Try
    End Sub

    ''' <summary>
    ''' Same downward and upward cascade as the captures tree, but with no tag rules: a parent is
    ''' Checked exactly when one of its direct children is Checked.
    ''' </summary>
    Private Sub TreeListSeries_BeforeCheckNode(sender As Object, e As CheckNodeEventArgs) Handles TreeListSeries.BeforeCheckNode
        Try
            Dim root = e.Node

            If root.Checked = True Then
                root.UncheckAll()
            Else
                root.CheckAll()
            End If

            Do Until root.ParentNode Is Nothing
                root = root.ParentNode
                If OneOfChildsIsChecked(root) Then
                    root.CheckState = CheckState.Checked
                Else
                    root.CheckState = CheckState.Unchecked
                End If
            Loop

        Catch ex As Exception
            MessageBox.Show($"TreeListSeries_BeforeCheckNode: {ex.Message}")
        End Try
    End Sub

    Public Sub InitData()
        Try
            Dim NCLS_Serie_BAL = New CLS_SerieBAL
            dtSERIES = NCLS_Serie_BAL.GetSeriesTable

            If dtSERIES Is Nothing OrElse dtSERIES.Rows.Count <= 0 Then Exit Sub

            For Each _row As DataRow In dtSERIES.Rows
                Dim _serieCaption = _row("Series").ToString
                ' Rows with a blank caption are skipped, as are captions already in the tree, so
                ' calling InitData again adds only new series.
                If String.IsNullOrWhiteSpace(_serieCaption) Then Continue For

                If NodeExists("Series", _serieCaption) Then Continue For

                Dim _node As DevExpress.XtraTreeList.Nodes.TreeListNode = Nothing

                ' OperationType 1 goes under the first root and 5 under the second; for example,
                ' row ("A1", 5) becomes a child of the second root. Any other type gets no node.
                Select Case CInt(_row("OperationType"))
                    Case 1
                        _node = TreeListSeries.AppendNode(Nothing, TreeListSeries.Nodes(0).Id, _serieCaption)
                    Case 5
                        _node = TreeListSeries.AppendNode(Nothing, TreeListSeries.Nodes(1).Id, _serieCaption)
                End Select

                ' Column 0 holds the caption that getSeries later uses to find the row again.
                If _node IsNot Nothing Then _node.SetValue(0, _serieCaption)
            Next

        Catch ex As Exception
            MessageBox.Show($"InitData: {ex.Message}")
        End Try
    End Sub

    Public Function getSeries() As DataTable
        Try
            ' Clone copies only the schema, so the result starts empty with dtSERIES's columns.
            Dim NDT_Resultado As DataTable = dtSERIES.Clone
            For Each _node As DevExpress.XtraTreeList.Nodes.TreeListNode In TreeListSeries.GetAllCheckedNodes()
                If _node.CheckState = CheckState.Checked Then
                    ' Root nodes and parents are skipped, leaving only series leaves.
                    If _node.HasChildren OrElse _node.ParentNode Is Nothing Then Continue For

                    ' Single quotes are doubled for the Select filter, so O'Neil becomes
                    ' 'O''Neil'. First throws when no row matches, and that error is rethrown with
                    ' a "getSeries" prefix.
                    Dim _row As DataRow = dtSERIES.Select($"Series = '{_node.GetValue(0).ToString.Replace("'", "''")}'").First
                    NDT_Resultado.Rows.Add(_row.ItemArray)
                End If
            Next
            Return NDT_Resultado
        Catch ex As Exception
            Throw New Exception($"getSeries: {ex.Message}")
        End Try
    End Function

    ''' <summary>
    ''' Looks only at direct children, and only the Checked state counts, not Indeterminate. A node
    ''' with no children returns False.
    ''' </summary>
    Private Function OneOfChildsIsChecked(node As TreeListNode) As Boolean
        Dim ret As Boolean = False
        For Each childNode As TreeListNode In node.Nodes
            If childNode.CheckState = CheckState.Checked Then
                ret = True
            End If
        Next

        Return ret
    End Function

    Public Function GetIntegrators() As List(Of String)
        Try
            Dim _data As DataTable = getSeries()
            Dim _selected As List(Of TreeListNode) = TreeListCapturas.GetAllCheckedNodes()

            ' Returns Nothing, not an empty list, when no capture node is checked.
            If _selected Is Nothing OrElse _selected.Count <= 0 Then Return Nothing

            Dim _CPAFBal = New CartaPorteCore.BusinessLayer.CLS_CartaPorteAutoTransporteFederal_BAL
            Dim Resultado As New List(Of String)

            For Each _Row As DataRow In _data.Rows
                Dim BookId As Integer = CInt(_Row("BookId"))
                Dim _book = New CLS_Book().GetBook(BookId)

                ' A single missing book aborts the whole call with Nothing, dropping any strings
                ' already built.
                If _book Is Nothing Then Return Nothing

                Dim opType As Integer = CInt(_Row("OperationType"))
                Dim serieCaption = Funciones.RemoveSpecialCharacters(_Row("Series").ToString).ToUpper

                For Each _node As TreeListNode In _selected
                    If _node.HasChildren Then Continue For
                    If _node.Tag.ToString.Contains("_PPL_") Then Continue For

                    ' The string is tag, underscore, the cleaned upper-case series, underscore,
                    ' then the type letter. For example, tag "X_ATF_1" with series "AB1" and type
                    ' 1 gives "X_ATF_1_AB1_I". A type other than 1 or 5 leaves the trailing
                    ' underscore with no letter.
                    Dim integrator As String = $"{_node.Tag}_{serieCaption}_"

                    Select Case opType
                        Case 1
                            integrator &= "I"
                        Case 5
                            integrator &= "T"
                    End Select

                    If String.IsNullOrWhiteSpace(integrator) Then Continue For

                    Resultado.Add(integrator)
                Next
            Next

            ' "_PPL_" leaves are added once each with their raw tag, after all series-based
            ' strings. They do not depend on the selected series, so they still appear when no
            ' series is checked.
            For Each _node As TreeListNode In _selected
                If _node.HasChildren Then Continue For
                If Not _node.Tag.ToString.Contains("_PPL_") Then Continue For

                Dim _ppl = CStr(_node.Tag)
                If String.IsNullOrWhiteSpace(_ppl) Then Continue For

                Resultado.Add(_ppl)
            Next

            Return Resultado
        Catch ex As Exception
            ' The rethrown message carries the prefix "CrearIntegradores" rather than this
            ' method's name.
            Throw New Exception($"CrearIntegradores: {ex.Message}")
        End Try
    End Function

    Private Function NodeExists(fieldName As String, Value As String) As Boolean
        ' Matches on the cell value in the named column, so duplicate detection is by caption
        ' only, whatever the operation type.
        Dim _node = TreeListSeries.FindNodeByFieldValue(fieldName, Value)
        If _node Is Nothing Then Return False
        Return True
    End Function
End Class
End Namespace
