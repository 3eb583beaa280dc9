' Shows a dialog that edits one trailer record of a federal motor-transport carta porte: its
' subtype and its plate. On load, SetupCapture shows or hides the two layout items according to
' the field catalog for the Figura section and collects their controls. On the first activation,
' SetControlsValues copies RemolqueInfo into the editors. The subtype editor checks its text
' against a catalog when validating and opens a lookup from its button, using tables cached in
' ds_helps. The bEnableEvents flag keeps the accept action and the lookup from running at the same
' time, and accepting writes values back only after FormIsValid returns True.
Imports CartaPorte.Classes
Imports System.ComponentModel
Imports CartaPorteCore.General.CLS_Enumeradores
Imports CartaPorteCore.BusinessLayer
Imports CartaPorteCore.EntityObjects
Imports CartaPorteCore.General
Imports DevExpress.XtraEditors
Imports DevExpress.XtraLayout
Imports CLS_Funciones = CartaPorte.Classes.CLS_Funciones

Namespace Forms
Public Class RemolqueEditForm

#Region " Interfaces y Propiedades  "
    ''' <summary>
    ''' Holds the control of every field passed through ShowHideField, shown or hidden; FormIsValid
    ''' hands this list to VerifyHelpsValues.
    ''' </summary>
    Private FieldsControls As List(Of Control) = New List(Of Control)
    ''' <summary>
    ''' Field catalog loaded on the first ShowHideField call and reused for every later field.
    ''' </summary>
    Private CamposCartaPorte As List(Of CLS_Field_Info)

    ''' <summary>
    ''' The record being edited; when accepted, GetControlsValues writes the trimmed editor values
    ''' into it.
    ''' </summary>
    Private _RemolqueInfo As CLS_CartaPorteAutoTransporteFederal_Info.CLS_Remolque_Info
    Public Property RemolqueInfo() As CLS_CartaPorteAutoTransporteFederal_Info.CLS_Remolque_Info
        Get
            Return _RemolqueInfo
        End Get
        Set(ByVal value As CLS_CartaPorteAutoTransporteFederal_Info.CLS_Remolque_Info)
            _RemolqueInfo = value
        End Set
    End Property

    ''' <summary>
    ''' Lookup tables named by catalog, created on demand by GetHelpTable; a caller may set it to
    ''' share tables across forms.
    ''' </summary>
    Private _ds_helps As DataSet
    Public Property ds_helps() As DataSet
        Get
            Return _ds_helps
        End Get
        Set(value As DataSet)
            _ds_helps = value
        End Set
    End Property

#End Region

#Region "Form"

    Private Sub RemolqueEditForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            FormNameBarStaticItem.Caption = Me.Name

            ' Visibility is settled here at load, before the values are filled in on first
            ' activation.
            SetupCapture()

        Catch ex As Exception
            MessageBox.Show(String.Format("RemolqueEditForm_Load: {0}", ex.Message),
                               "Información",
                               MessageBoxButtons.OK,
                               MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub RemolqueEditForm_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Activated fires each time the form regains focus, for example after a lookup dialog
        ' closes; without this guard, SetControlsValues would overwrite the user's edits.
        If bStart Then
            bStart = False

            Try
                SetControlsValues()

            Catch ex As Exception
                MessageBox.Show(String.Format("RemolqueEditForm_Activated: {0}", ex.Message),
                                "Información",
                               MessageBoxButtons.OK,
                               MessageBoxIcon.Warning)
            End Try
        End If
    End Sub

#End Region

#Region "Events Objects"

#Region "RibbonPageGroup"

    Private Sub AceptarBarButtonItem_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles AceptarBarButtonItem.ItemClick

        ' Blocks a second click or a lookup while acceptance runs; Finally restores the flag even
        ' when an error occurs.
        If bEnableEvents Then
            bEnableEvents = False
            Try

                ' RemolqueInfo stays untouched when validation fails, because GetControlsValues
                ' runs only after FormIsValid returns True.
                If FormIsValid() Then
                    GetControlsValues()
                    DialogResult = Windows.Forms.DialogResult.OK
                End If

            Catch ex As Exception
                MessageBox.Show(String.Format("AceptarBarButtonItem_ItemClick: {0}", ex.Message),
                                   "Información",
                                   MessageBoxButtons.OK,
                                   MessageBoxIcon.Warning)
            Finally
                bEnableEvents = True
            End Try

        End If

    End Sub

#End Region

#Region "EditObjects"

    Private Sub SubTipoRemolqueButtonEdit_Validating(sender As Object, e As CancelEventArgs) Handles SubTipoRemolqueButtonEdit.Validating
        Try
            Dim txt As ButtonEdit = sender
            ' Blank text, or an editor without field info in Tag, skips the catalog check here.
            If Not String.IsNullOrWhiteSpace(txt.Text) AndAlso TypeOf txt.Tag Is CLS_Field_Info Then
                Dim bCancel = Not ExistsInCatalog(sender)
                ' Cancelling keeps focus in the editor until its text is found in the catalog.
                e.Cancel = bCancel
            End If
        Catch ex As Exception
            MessageBox.Show(String.Format("BienesTransportadosButtonEdit_ButtonClick: {0}", ex.Message),
                               "Información",
                               MessageBoxButtons.OK,
                               MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub SubTipoRemolqueButtonEdit_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles SubTipoRemolqueButtonEdit.ButtonClick
        ' An empty filter requests the full catalog, which GetHelpTable caches.
        ShowHelp(sender, String.Empty)
    End Sub

#End Region

#End Region

#Region "Methods"

    Private Sub SetControlsValues()
        Try
            ' Lets the form open for a new trailer when the caller supplied no record.
            If RemolqueInfo Is Nothing Then
                RemolqueInfo = New CLS_CartaPorteAutoTransporteFederal_Info.CLS_Remolque_Info
            End If

            With RemolqueInfo
                SubTipoRemolqueButtonEdit.Text = .SubTipoRemolque
                PlacaTextEdit.Text = .Placa
            End With

        Catch ex As Exception
            Throw New Exception(String.Format("SetControlsValues: {0}", ex.Message))
        End Try
    End Sub

    Private Sub GetControlsValues()

        Try
            With RemolqueInfo
                ' Trimmed so leading and trailing spaces are never stored.
                .SubTipoRemolque = SubTipoRemolqueButtonEdit.Text.Trim
                .Placa = PlacaTextEdit.Text.Trim
            End With
        Catch ex As Exception
            Throw New Exception(String.Format("GetControlsValues: {0}", ex.Message))
        End Try

    End Sub

    Private Sub SetupCapture()
        ' BeginUpdate and EndUpdate batch the visibility changes into one relayout.
        Me.LayoutControl1.BeginUpdate()
        Dim seccion As eCartaPorteSeccion = eCartaPorteSeccion.Figura
        ShowHideField(SubTipoRemolqueLayoutControlItem, "SubTipoRem", seccion)
        ShowHideField(PlacaLayoutControlItem, "Placa", seccion)
        Me.LayoutControl1.EndUpdate()
    End Sub

    Private Function FormIsValid() As Boolean
        Try
            ' Raises Validating on the child controls, so the subtype catalog check runs even if
            ' the user never left that editor.
            ValidateChildren(ValidationConstraints.None)
            ' Any exception from the checks below ends validation: the catch shows its message and
            ' returns False, so only the first failing check is reported.
            VerifyHelpsValues(FieldsControls)

            'SubTipoRemolque
            FieldIsValid(SubTipoRemolqueLayoutControlItem)

            'Placa
            FieldIsValid(PlacaLayoutControlItem, True, "El valor del campo [{0}] no es válido. Se deben registrar solo los caracteres alfanuméricos, sin guiones y espacios, con una longitud de 6 a 7 caracteres.")

            Return True

        Catch ex As Exception
            MessageBox.Show(ex.Message,
                                "Información",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Information)
            Return False
        End Try

    End Function

#Region "Ayudas"

    Private Sub ShowHelp(sender As Object, filter As String)
        ' Uses the same flag as the accept button, so a lookup cannot open during acceptance or
        ' during another lookup.
        If bEnableEvents Then
            bEnableEvents = False
            Try

                ShowHelp_GetData(sender, filter)

            Catch ex As Exception
                MessageBox.Show(ex.Message,
                                "Información",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Warning)
            Finally
                bEnableEvents = True
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Tag supplies the catalog name and key column, and the lookup opens with the editor's current
    ''' text. If a row is chosen, its key value replaces the text and the row is returned; otherwise
    ''' Nothing is returned. If Tag is not field info, info is Nothing and the error surfaces as
    ''' "ShowHelp: ...".
    ''' </summary>
    Private Function ShowHelp_GetData(sender As Object, filter As String) As DataRow
        Try
            Dim txt As ButtonEdit = sender
            Dim info As CLS_Field_Info = TryCast(txt.Tag, CLS_Field_Info)
            Dim catalogo As DataTable = GetHelpTable(info.HelpBookName, filter)
            Dim row As DataRow = CLS_Funciones.ShowHelp(info.HelpBookName, catalogo, txt.Text)
            If row IsNot Nothing Then
                txt.Text = row.Item(info.HelpKeyFieldName)
            End If
            Return row

        Catch ex As Exception
            Throw New Exception(String.Format("ShowHelp: {0}", ex.Message))
        End Try
    End Function

    Public Function GetHelpTable(ByVal catalogo As String, filter As String) As DataTable

        If ds_helps Is Nothing Then ds_helps = New DataSet("Ayudas")

        ' A filtered request drops any cached copy and fetches again, and filtered results are
        ' never cached. For example, filter "A" removes the cached table and returns a filtered
        ' one; a later empty filter finds nothing cached, so it fetches and stores the full table.
        If ds_helps.Tables.Contains(catalogo) AndAlso Not String.IsNullOrWhiteSpace(filter) Then
            ds_helps.Tables.Remove(catalogo)
        End If

        If ds_helps.Tables.Contains(catalogo) Then
            Return ds_helps.Tables(catalogo)
        Else
            Dim tabla As DataTable = CLS_Catalogos_BAL.GetSimpleHelpTable(catalogo, filter)
            If String.IsNullOrWhiteSpace(filter) Then ds_helps.Tables.Add(tabla)
            Return tabla
        End If

    End Function

    Public Sub ShowHideField(item As LayoutControlItem, fieldname As String, section As eCartaPorteSeccion)

        ' The catalog is fetched only once per form instance.
        If CamposCartaPorte Is Nothing Then
            Dim cp_bal As New CLS_OperacionCartaPorte_BAL
            CamposCartaPorte = cp_bal.GetCamposCartaPorte()
        End If

        ' Visibility is decided for the AutoTransporteFederal transport type.
        CLS_Funciones.ShowHideField(eTipoTransporte.AutoTransporteFederal, CamposCartaPorte, item, fieldname, section)
        If FieldsControls Is Nothing Then FieldsControls = New List(Of Control)
        ' The control is added even when its field is hidden.
        FieldsControls.Add(item.Control)
    End Sub

#End Region

#End Region


End Class
End Namespace
