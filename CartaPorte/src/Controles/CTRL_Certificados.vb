' A WinForms user control that lists certificates in a grid and lets the user add, delete, export,
' print and search them, or download the SAT's list of registered digital seals. InitData fills
' the grid from CLS_CertificadoBAL, and both dialog handlers call it after their dialog closes so
' the grid shows the new data. Deletion goes through the business layer and then removes the
' focused grid row in place, without a reload. Exceptions end in a message box.
' ValidarCertificadoActivo stands apart from the grid and only reports whether a certificate is
' active at the current time.
Imports LORVAVEX.MINETRA.Satelites.Dalvatix
Imports LORVAVEX.MINETRA.Satelites.Dalvatix.eFacturasWinForms
Imports LORVAVEX.MINETRA.WinForms.Common.Classes


Namespace Controles
Public Class CTRL_Certificados

    ''' <summary>
    ''' The dialog is modal with this control as owner, so InitData runs only after it closes,
    ''' whatever the user did there.
    ''' </summary>
    Private Sub bbtnAgregar_Click(sender As Object, e As EventArgs) Handles bbtnAgregar.Click
        Try
            Dim FrmDetail As New xFEC230110
            FrmDetail.ShowDialog(Me)
            InitData()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub bbtnActivar_Click(sender As Object, e As EventArgs) Handles bbtnActivar.Click
        Try
            Dim resultado As DialogResult
            ' With nothing bound or zero rows, no prompt is shown and nothing happens.
            If GridControl1.DataSource IsNot Nothing AndAlso GridView1.DataRowCount > 0 Then
                resultado = MessageBox.Show("¿Desea cambiar estado del Certificado seleccionado?", "Seleccione una opción para continuar", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If resultado = DialogResult.Yes Then
                    Dim id As Integer = GridView1.GetFocusedRowCellValue("NUM_DOC")
                    Dim serial As String = GridView1.GetFocusedRowCellValue("SerialNumber")
                    Dim CertificadoBal As New CLS_CertificadoBAL()
                    Dim cert = CertificadoBal.GetCertificado(id)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub bbtnEliminar_Click(sender As Object, e As EventArgs) Handles bbtnEliminar.Click
        Try
            Dim resultado As DialogResult
            If GridControl1.DataSource IsNot Nothing AndAlso GridView1.DataRowCount > 0 Then
                resultado = MessageBox.Show("¿Desea eliminar el registro seleccionado?", "Seleccione una opción para continuar", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If resultado = DialogResult.Yes Then
                    ' NUM_DOC from the focused row is the integer key passed to GetCertificado.
                    Dim id As Integer = GridView1.GetFocusedRowCellValue("NUM_DOC")
                    Dim serial As String = GridView1.GetFocusedRowCellValue("SerialNumber")
                    Dim CertificadoBal As New CLS_CertificadoBAL()
                    Dim cert = CertificadoBal.GetCertificado(id)
                    ' The business-layer delete runs first. If it throws, the grid row stays and
                    ' only the message appears.
                    CertificadoBal.Delete(cert)
                    ' Removes the row by its data-source index so the grid matches the store
                    ' without calling InitData again.
                    GridView1.DeleteRow(GridView1.GetFocusedDataSourceRowIndex)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub btnCertfSAT_Click(sender As Object, e As EventArgs)
        Try
            Dim dr As DialogResult = MessageBox.Show("Este proceso se conectará al Sitio Web del SAT y descargará la consulta de los Sellos Digitales dados de Alta fiscalmente (esta consulta puede tardar hasta un minuto) ¿Desea ejecutar el proceso?", "Aviso", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If dr = Windows.Forms.DialogResult.Yes Then
                ' The wait cursor covers the download, which may take up to a minute. Finally
                ' restores it on success, on a False result or on an exception.
                Cursor = Cursors.WaitCursor
                Dim CertificadoBal As New CLS_CertificadoBAL()
                Dim resp As Boolean = CertificadoBal.DownloadCertificatesFromSAT()
                ' A False result shows no message at all.
                If resp = True Then
                    MessageBox.Show("Consulta de Sellos del FTP SAT descargados correctamente.", "Informacion", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show($"btnCertfSAT_ItemClick: {ex.Message}")
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub BarLargeButtonItemListadoSAT_Click(sender As Object, e As EventArgs)
        Try
            Dim f As New xFEC230210
            f.ShowDialog(Me)
            ' Reloads after the SAT list dialog closes, as the add handler does.
            InitData()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub bbtnExportar_Click(sender As Object, e As EventArgs) Handles bbtnExportar.Click
        ' The grid control itself is handed to the helper, which both writes and opens the file.
        CLS_Excel.ExportAndOpenExcelFile(GridControl1)
    End Sub

    Private Sub CTRL_xFEC230011_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub PreviewBarButtonItem_Click(sender As Object, e As EventArgs) Handles PreviewBarButtonItem.Click
        Me.GridControl1.ShowPrintPreview()
    End Sub

    Private Sub SearchBarButtonItem_Click(sender As Object, e As EventArgs) Handles SearchBarButtonItem.Click
        Me.GridView1.ShowFindPanel()
    End Sub

    Public Sub InitData()
        Try
            Dim Certificados As New CLS_CertificadoBAL
            Dim dt As DataTable = Certificados.GetCertificadosTable
            ' Wrapping the table in a DataView gives the grid a sortable, filterable source over
            ' the same rows.
            Dim dv As New DataView(dt)
            GridControl1.DataSource = dv
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Public Function ValidarCertificadoActivo() As Boolean
        Dim BOC As New CartaPorteCore.BusinessLayer.CLS_OperacionCartaPorte_BAL
        ' The temp directory is created when missing, before the same path is handed to the
        ' certificate layer.
        If Not System.IO.Directory.Exists(BOC.TempPath) Then System.IO.Directory.CreateDirectory(BOC.TempPath)
        Dim bc As New CLS_CertificadoBAL With {.ConnectionString = BOC.ConnectionString, .TempPath = BOC.TempPath}
        ' Returns False only when no certificate is found for DateTime.Now. Any found certificate
        ' gives True.
        If bc.GetCertificadoActivo(DateTime.Now) Is Nothing Then
            Return False
        End If
        Return True
    End Function
End Class
End Namespace
