Imports LORVAVEX.MINETRA.Satelites.Dalvatix
Imports LORVAVEX.MINETRA.Satelites.Dalvatix.BusinessLayer

Namespace Forms
''' <summary>
''' Picks the series of a new pre-invoice among those whose operation type is listed in
''' ViewOperation (and whose name is listed in ViewSeries, when given). On OK, SerieComboBox holds
''' the series Id and OperationBook the book of the series' operations.
''' </summary>
Public Class xCPC110010

    ''' <summary>Operation types allowed, comma separated (for example "5,1").</summary>
    Public Property ViewOperation As String
    ''' <summary>Series allowed, comma separated; empty means all.</summary>
    Public Property ViewSeries As String
    Public Property OperationBook As Integer

    Private Sub xCPC110010_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            FormNameBarStaticItem.Caption = Name
            Dim series = SeriesDe(ViewOperation, ViewSeries)
            SerieComboBox.DisplayMember = "Serie"
            SerieComboBox.ValueMember = "Id"
            SerieComboBox.DataSource = series
            If series.Count = 0 Then
                MessageBox.Show("No existen series configuradas para esta operación.", "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            MessageBox.Show(String.Format("xCPC110010_Load: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>The series whose operation type and name are in the comma-separated lists (empty = any).</summary>
    Friend Shared Function SeriesDe(viewOperation As String, viewSeries As String) As List(Of CLS_SerieInfo)
        Dim tipos = Lista(viewOperation)
        Dim nombres = Lista(viewSeries)
        Return New CLS_SerieBAL().GetSeries().
            Where(Function(s) (tipos.Count = 0 OrElse tipos.Contains(s.OperationType.ToString())) AndAlso
                              (nombres.Count = 0 OrElse nombres.Contains(s.Serie.Trim().ToUpper()))).ToList()
    End Function

    Private Shared Function Lista(valores As String) As List(Of String)
        If String.IsNullOrWhiteSpace(valores) Then Return New List(Of String)
        Return valores.Split(","c).Select(Function(x) x.Trim().ToUpper()).Where(Function(x) x <> "").ToList()
    End Function

    Private Sub AceptarBarButtonItem_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles AceptarBarButtonItem.ItemClick
        Dim serie = TryCast(SerieComboBox.SelectedItem, CLS_SerieInfo)
        If serie Is Nothing Then
            MessageBox.Show("Seleccione la serie.", "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If
        OperationBook = serie.BookId
        DialogResult = DialogResult.OK
    End Sub

End Class
End Namespace
