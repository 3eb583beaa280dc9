Imports LORVAVEX.MINETRA.Satelites.Dalvatix
Imports LORVAVEX.MINETRA.Satelites.Dalvatix.BusinessLayer

Namespace Controles
''' <summary>
''' The invoice series (wizard page Series/Folios): a read-only grid filled by InitData, and a
''' button that opens the host's series screen and reloads the grid.
''' </summary>
Public Class CTRL_Series

    Public Sub InitData()
        Try
            Dim dt As New DataTable("Series")
            dt.Columns.Add("Series", GetType(String))
            dt.Columns.Add("TipoOperacion", GetType(String))
            dt.Columns.Add("OmitirFactura", GetType(Boolean))
            Dim tipos As New CLS_TipoComprobanteBAL
            For Each serie As CLS_SerieInfo In New CLS_SerieBAL().GetSeries()
                ' Each series becomes one row. Its operation type is looked up through
                ' OperationType and shown as the enum's text.
                dt.Rows.Add(serie.Serie, tipos.GetTipoComprobante(serie.OperationType).TipoOperacion.ToString(), serie.OmitirFactura)
            Next
            ' The grid is bound only after the whole table is built, so a failure in the loop
            ' leaves the previous data showing.
            GridControl1.DataSource = dt
        Catch ex As Exception
            MessageBox.Show(String.Format("InitData: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>True when at least one series issues invoices (Facturas) or transfers (Traslado).</summary>
    Public Function ValidarSeriesFolios() As Boolean
        Dim tipos As New CLS_TipoComprobanteBAL
        ' The series are read fresh from the business layer, not from the grid. Any stops at the
        ' first match and returns False when there are no series.
        Return New CLS_SerieBAL().GetSeries().Any(Function(s)
                                                     Dim tipo = tipos.GetTipoComprobante(s.OperationType).TipoOperacion
                                                     Return tipo = TipoOperacion.Facturas OrElse tipo = TipoOperacion.Traslado
                                                 End Function)
    End Function

    Private Sub ConfigurarSimpleButton_Click(sender As Object, e As EventArgs) Handles ConfigurarSimpleButton.Click
        Try
            ' ShowDialog blocks until the host screen closes, and Using disposes it. The InitData
            ' call after it picks up any series changed there.
            Using frm As New eFacturasWinForms.xFEC240012
                frm.ShowDialog()
            End Using
            InitData()
        Catch ex As Exception
            MessageBox.Show(String.Format("ConfigurarSimpleButton_Click: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

End Class
End Namespace
