' Edits one right-of-way entry of rail transport in a dialog, and a caller may set
' DerechoDePasoInfo and ds_helps before showing it. On load, SetupCapture passes each of the two
' layout items through ShowHideField, which applies the field configuration for rail transport and
' collects each editor in FieldsControls. On the first activation, SetControlsValues copies the
' record into the editors and creates an empty record if none was given. The type editor's button
' opens a catalog help backed by tables cached in ds_helps, and Validating checks typed text
' against that catalog. Accept validates everything and only then writes the editors back into the
' record and closes with OK.
Imports CartaPorte.Classes
Imports CartaPorteCore.BusinessLayer
Imports CartaPorteCore.EntityObjects
Imports CartaPorteCore.General
Imports System.ComponentModel
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors.Controls
Imports CLS_Funciones = CartaPorte.Classes.CLS_Funciones

Namespace Forms
Public Class DerechoDePasoEditForm
    ''' <summary>
    ''' Editors registered by ShowHideField; FormIsValid hands them to VerifyHelpsValues.
    ''' </summary>
    Private FieldsControls As New List(Of Control)
    ''' <summary>
    ''' Field configuration, fetched on the first ShowHideField call and reused for every later
    ''' field.
    ''' </summary>
    Private CamposCartaPorte As List(Of CLS_Field_Info)

    Private _DerechoDePasoInfo As CLS_CartaPorteTransporteFerroviario_Info.CLS_DerechoDePaso_Info
    Public Property DerechoDePasoInfo() As CLS_CartaPorteTransporteFerroviario_Info.CLS_DerechoDePaso_Info
        Get
            Return _DerechoDePasoInfo
        End Get
        Set(ByVal value As CLS_CartaPorteTransporteFerroviario_Info.CLS_DerechoDePaso_Info)
            _DerechoDePasoInfo = value
        End Set
    End Property

    ''' <summary>
    ''' Catalog tables keyed by catalog name; if the caller supplies a set, tables added here remain
    ''' in that same object after the dialog closes.
    ''' </summary>
    Private _ds_helps As DataSet
    Public Property ds_helps() As DataSet
        Get
            Return _ds_helps
        End Get
        Set(ByVal value As DataSet)
            _ds_helps = value
        End Set
    End Property

    Private Sub DerechoDePasoEditForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            FormNameBarStaticItem.Caption = Me.Name
            SetupCapture()
        Catch ex As Exception
            MessageBox.Show(String.Format("DerechoDePasoEditForm_Load: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub DerechoDePasoEditForm_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' bStart limits loading to the first activation, so coming back to the form from another
        ' window does not overwrite the user's edits.
        If bStart Then
            bStart = False
            Try
                SetControlsValues()
            Catch ex As Exception
                MessageBox.Show(String.Format("DerechoDePasoEditForm_Activated: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        End If
    End Sub

#Region "Menú Principal"
    Private Sub AceptarBarButtonItem_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles AceptarBarButtonItem.ItemClick
        ' bEnableEvents blocks re-entry while accepting, and Finally restores it even after an
        ' error.
        If bEnableEvents Then
            bEnableEvents = False
            Try
                ' On failed validation the record is untouched and the dialog stays open.
                If Me.FormIsValid Then
                    GetControlsValues()
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                End If
            Catch ex As Exception
                MessageBox.Show(String.Format("AceptarBarButtonItem_ItemClick: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Finally
                bEnableEvents = True
            End Try
        End If
    End Sub
#End Region

#Region "Eventos de Captura"
    Private Sub TipoDerechoDePasoButtonEdit_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles TipoDerechoDePasoButtonEdit.ButtonClick
        ShowHelp(sender)
    End Sub

    Private Sub ButtonEdit_Validating(sender As Object, e As CancelEventArgs) Handles TipoDerechoDePasoButtonEdit.Validating
        Try
            Dim oControl As DevExpress.XtraEditors.ButtonEdit = CType(sender, DevExpress.XtraEditors.ButtonEdit)
            ' Empty text passes; only non-empty text in an editor whose Tag holds field info must
            ' exist in the catalog, and a miss cancels validation so focus stays in the editor.
            If Not String.IsNullOrWhiteSpace(oControl.Text) Then
                Dim oField As CLS_Field_Info = TryCast(oControl.Tag, CLS_Field_Info)

                If oField IsNot Nothing Then
                    e.Cancel = Not CLS_Funciones.ExistsInCatalog(sender)
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(String.Format("ButtonEdit_Validating: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub


#End Region

#Region "Métodos"

    Private Sub SetupCapture()
        ' Each call both applies visibility and registers the editor, so only fields passed here
        ' are checked by VerifyHelpsValues.
        ShowHideField(TipoDerechoDePasoLayoutControlItem, "TipoDerechoDePaso", CLS_Enumeradores.eCartaPorteSeccion.TranporteFerroviario)
        ShowHideField(KilometrajePagadoLayoutControlItem, "KilometrajePagado", CLS_Enumeradores.eCartaPorteSeccion.TranporteFerroviario)
    End Sub

    Private Sub SetControlsValues()
        Try
            ' A missing record is created here, so GetControlsValues later writes into it and the
            ' caller can read it back through the property.
            If DerechoDePasoInfo Is Nothing Then
                DerechoDePasoInfo = New CLS_CartaPorteTransporteFerroviario_Info.CLS_DerechoDePaso_Info
            End If

            With DerechoDePasoInfo
                TipoDerechoDePasoButtonEdit.Text = .TipoDerechoDePaso
                KilometrajePagadoSpinEdit.Value = .KilometrajePagado
            End With
        Catch ex As Exception
            Throw New Exception(String.Format("SetControlsValues: {0}", ex.Message))
        End Try
    End Sub

    Private Sub GetControlsValues()
        Try
            With DerechoDePasoInfo
                .TipoDerechoDePaso = TipoDerechoDePasoButtonEdit.Text.Trim
                .KilometrajePagado = KilometrajePagadoSpinEdit.Value
            End With

        Catch ex As Exception
            Throw New Exception(String.Format("GetControlsValues: {0}", ex.Message))
        End Try
    End Sub

    Private Function FormIsValid() As Boolean
        Try
            ' ValidationConstraints.None runs Validating on every child control; the returned
            ' Boolean is ignored and the checks below decide.
            Me.ValidateChildren(ValidationConstraints.None)
            ' These helpers are treated as reporting a problem by throwing, so the first failing
            ' check shows its message, skips the rest and returns False.
            CLS_Funciones.VerifyHelpsValues(FieldsControls)
            CLS_Funciones.FieldIsValid(TipoDerechoDePasoLayoutControlItem)
            CLS_Funciones.FieldIsValid(KilometrajePagadoLayoutControlItem)

            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Información", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Return False
        End Try
    End Function

#Region "HELP"
    ''' <summary>
    ''' Shares bEnableEvents with accept, so the help cannot open while another guarded handler
    ''' runs, nor twice at once.
    ''' </summary>
    Private Sub ShowHelp(ByVal sender As Object, Optional ByVal filter As String = "")
        If bEnableEvents Then
            bEnableEvents = False
            Try
                ShowHelp_GetData(sender, filter)
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Finally
                bEnableEvents = True
            End Try
        End If
    End Sub

    Private Function ShowHelp_GetData(ByVal sender As Object, ByVal filter As String) As DataRow
        Try
            Dim oControl As DevExpress.XtraEditors.ButtonEdit = CType(sender, DevExpress.XtraEditors.ButtonEdit)
            Dim oField As CLS_Field_Info = TryCast(oControl.Tag, CLS_Field_Info)
            Dim dt As DataTable
            ' If Tag holds no field info, oField is Nothing and this line throws, and the wrapped
            ' message is shown by ShowHelp.
            dt = GetHelpTable(oField.HelpBookName, filter)

            ' The current text is passed to the help; a chosen row replaces the text with its key
            ' column, while Nothing leaves the text unchanged.
            Dim dr As DataRow = CLS_Funciones.ShowHelp(oField.HelpBookName, dt, oControl.Text)
            If dr IsNot Nothing Then
                oControl.Text = CStr(dr.Item(oField.HelpKeyFieldName))
            End If

            Return dr

        Catch ex As Exception
            Throw New Exception(String.Format("ShowHelp: {0}", ex.Message))
        End Try
    End Function

    Private Function GetHelpTable(ByVal catalogo As String, ByVal filter As String) As DataTable
        If ds_helps Is Nothing Then
            ds_helps = New DataSet("Ayudas")
        End If

        ' Filtered results are never cached. Example: an unfiltered call loads and caches a
        ' catalog; a call with filter "A" removes it, queries again and returns the filtered table
        ' uncached; the next unfiltered call reloads the full table.
        If ds_helps.Tables.Contains(catalogo) AndAlso Not String.IsNullOrWhiteSpace(filter) Then
            ds_helps.Tables.Remove(catalogo)
        End If

        If ds_helps.Tables.Contains(catalogo) Then
            Return ds_helps.Tables.Item(catalogo)
        Else
            Dim dt As DataTable = CLS_Catalogos_BAL.GetSimpleHelpTable(catalogo, filter)
            ' Only unfiltered tables are added, so the cache always holds full catalogs.
            If String.IsNullOrWhiteSpace(filter) Then ds_helps.Tables.Add(dt)

            Return dt
        End If
    End Function
#End Region


    Private Sub ShowHideField(ByVal item As DevExpress.XtraLayout.LayoutControlItem, ByVal fieldname As String, ByVal section As CartaPorteCore.General.CLS_Enumeradores.eCartaPorteSeccion)
        If CamposCartaPorte Is Nothing Then
            Dim oOperacionCartaPorteBAL As New CLS_OperacionCartaPorte_BAL

            CamposCartaPorte = oOperacionCartaPorteBAL.GetCamposCartaPorte()
        End If

        CLS_Funciones.ShowHideField(CLS_Enumeradores.eTipoTransporte.Ferroviario, CamposCartaPorte, item, fieldname, section)

        ' Recreates the list if it was reset to Nothing before this call.
        If FieldsControls Is Nothing Then
            FieldsControls = New List(Of Control)
        End If

        ' The editor is added on every call, so registering the same item twice lists its editor
        ' twice.
        FieldsControls.Add(item.Control)
    End Sub
#End Region

End Class
End Namespace
