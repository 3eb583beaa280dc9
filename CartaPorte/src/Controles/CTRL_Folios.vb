Imports LORVAVEX.MINETRA.Satelites.Dalvatix
Imports LORVAVEX.MINETRA.Satelites.Dalvatix.BusinessLayer

Namespace Controles
''' <summary>
''' The folios in use per series (wizard page Control de folios): next and last folio of the
''' current range. The button opens the host's folio control screen and reloads the grid.
''' </summary>
Public Class CTRL_Folios

    Public Sub InitData()
        Try
            Dim dt As New DataTable("Folios")
            dt.Columns.Add("Serie", GetType(String))
            dt.Columns.Add("FolioSiguiente", GetType(Integer))
            dt.Columns.Add("FolioFinal", GetType(Integer))
            dt.Columns.Add("Disponibles", GetType(Integer))
            For Each serie As CLS_SerieInfo In New CLS_SerieBAL().GetSeries()
                If serie.NextFolio > 0 AndAlso serie.LastFolio >= serie.NextFolio Then
                    dt.Rows.Add(serie.Serie, serie.NextFolio, serie.LastFolio, serie.LastFolio - serie.NextFolio + 1)
                End If
            Next
            GridControl1.DataSource = dt
        Catch ex As Exception
            MessageBox.Show(String.Format("InitData: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub ConfigurarSimpleButton_Click(sender As Object, e As EventArgs) Handles ConfigurarSimpleButton.Click
        Try
            Using frm As New eFacturasWinForms.xFEC260010
                frm.ShowDialog()
            End Using
            InitData()
        Catch ex As Exception
            MessageBox.Show(String.Format("ConfigurarSimpleButton_Click: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

End Class
End Namespace
