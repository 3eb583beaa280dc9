''' <summary>
''' Dialog that asks for a cancellation reason and, only for the first reason, the fiscal folio
''' (UUID) of the voucher. On load it fills the reason list from the names of the eMotivoCancelacion
''' enum. Choosing a reason enables the UUID field only for the first entry. On accept it validates
''' the input, stores the results in the public properties and closes with OK. A shared
''' bEnableEvents flag keeps the handlers from running while another handler or the load is working.
''' </summary>
Public Class xFEC830010

    ''' <summary>
    ''' Two-digit reason code built from the selected index plus one, e.g. index 2 gives "03".
    ''' </summary>
    Public Property MotivoCancelacion As String

    ''' <summary>
    ''' Holds the trimmed folio only when the first reason was chosen, otherwise Nothing.
    ''' </summary>
    Public Property UUID As String

    ''' <summary>
    ''' Valida los valores de la forma
    ''' </summary>
    ''' <returns>True, cuando la forma es válida</returns>
    ''' <remarks></remarks>
    Private Function FormIsValid() As Boolean
        Try
            If String.IsNullOrEmpty(MotivoCancelacionComboBoxEdit.Text) Then Throw New Exception("Debe seleccionar el motivo de la cancelación.")
            ' Reasons other than the first need no folio, so validation ends here.
            If MotivoCancelacionComboBoxEdit.SelectedIndex > 0 Then Return True
            If String.IsNullOrEmpty(UUIDTextEdit.Text.Trim) Then Throw New Exception("Debe ingresar el folio fiscal del comprobante.")
            ' The whole trimmed text must be hex groups of 8-4-4-4-12 separated by hyphens, in any
            ' letter case.
            If Not System.Text.RegularExpressions.Regex.IsMatch(UUIDTextEdit.Text.Trim, "\A[a-f0-9A-F]{8}-[a-f0-9A-F]{4}-[a-f0-9A-F]{4}-[a-f0-9A-F]{4}-[a-f0-9A-F]{12}\z") Then Throw New Exception("La estructura del folio fiscal no es válido.")
            Return True
        Catch ex As Exception
            ' Failures are rethrown with the method name so the caller's handler shows them.
            Throw New Exception(String.Format("FormIsValid: {0}", ex.Message))
        End Try
    End Function

    Private Sub xFEC830010_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Suppresses SelectedIndexChanged while the list is filled and index 0 is set.
            bEnableEvents = False
            Cursor = Cursors.WaitCursor
            FormNameBarStaticItem.Caption = Name
            SetProgramMessage("Iniciando...")

            MotivoCancelacionComboBoxEdit.Properties.Items.AddRange([Enum].GetNames(GetType(CLS_ComprobanteInfo.eMotivoCancelacion)))
            MotivoCancelacionComboBoxEdit.SelectedIndex = 0
        Catch ex As Exception
            MessageBox.Show(String.Format("xFEC830010_Load: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            SetProgramMessage("")
            bEnableEvents = True
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub AceptarButtonItem_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles AceptarButtonItem.ItemClick
        If Not bEnableEvents Then Exit Sub
        Try
            bEnableEvents = False
            Cursor = Cursors.WaitCursor
            SetProgramMessage("Validando datos...")
            If Not FormIsValid() Then Exit Sub

            UUID = If(MotivoCancelacionComboBoxEdit.SelectedIndex = 0, UUIDTextEdit.Text.Trim, Nothing)
            MotivoCancelacion = String.Format("0{0}", MotivoCancelacionComboBoxEdit.SelectedIndex + 1)

            ' Setting DialogResult closes the modal dialog with OK for the caller.
            DialogResult = DialogResult.OK
        Catch ex As Exception
            MessageBox.Show(String.Format("AceptarButtonItem_ItemClick: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            SetProgramMessage("")
            bEnableEvents = True
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub MotivoCancelacionComboBoxEdit_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MotivoCancelacionComboBoxEdit.SelectedIndexChanged
        If Not bEnableEvents Then Exit Sub
        Try
            bEnableEvents = False
            Dim oComboBoxEdit As DevExpress.XtraEditors.ComboBoxEdit = TryCast(sender, DevExpress.XtraEditors.ComboBoxEdit)
            ' Only the first reason takes a folio, so the UUID field is enabled only for index 0.
            UUIDControlItem.Enabled = oComboBoxEdit.SelectedIndex = 0
        Catch ex As Exception
            MessageBox.Show(String.Format("MotivoCancelacionComboBoxEdit_SelectedIndexChanged: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            bEnableEvents = True
            Cursor = Cursors.Default
        End Try
    End Sub
End Class
