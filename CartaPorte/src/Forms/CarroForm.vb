' Edits one rail car record (type, registration, guide, net tons and a grid of containers) in a
' modal dialog. On load, SetupCapture shows or hides each field's layout item by the carta porte
' field list and registers its control for validation; on first activation, SetControlsValues
' copies CarroInfo into the controls and binds the grid to CarroInfo.Contenedores. Container add,
' edit and delete act on that bound list directly, while the four scalar fields go back into
' CarroInfo only when Aceptar passes FormIsValid. Handlers share the bEnableEvents flag so that
' one event cannot re-enter another, and help lookups share the ds_helps cache.
Imports CartaPorteCore.General
Imports CartaPorteCore.General.CLS_Enumeradores
Imports CartaPorteCore.EntityObjects
Imports CartaPorteCore.BusinessLayer
Imports CartaPorte.Classes.CLS_Funciones
Imports CartaPorteCore.EntityObjects.CLS_CartaPorteTransporteFerroviarioCarro_Info
Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraLayout

Namespace Forms
Public Class CarroForm

    ''' <summary>
    ''' Filled by ShowHideField with one control per call, then passed to VerifyHelpsValues when the
    ''' form is validated.
    ''' </summary>
    Private FieldsControls As New List(Of Control)
    ''' <summary>
    ''' Loaded lazily by the first ShowHideField call and reused by all later calls.
    ''' </summary>
    Private CamposCartaPorte As List(Of CLS_Field_Info)
    Public Property CarroInfo As CLS_CartaPorteTransporteFerroviarioCarro_Info
    ''' <summary>
    ''' Cache of unfiltered help tables, one per catalog name; see GetHelpTable.
    ''' </summary>
    Public Property ds_helps As DataSet

#Region "FORM"

    Private Sub CarroForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            FormNameBarStaticItem.Caption = Name
            SetupCapture()
        Catch ex As Exception
            MessageBox.Show(String.Format("CarroForm_Load: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub CarroForm_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        ' Activated fires every time the form regains focus, so bStart limits loading the values
        ' to the first activation and keeps later activations from overwriting user edits.
        If bStart = False Then Return
        bStart = False
        Try
            SetControlsValues()
        Catch ex As Exception
            MessageBox.Show(String.Format("CarroForm_Activated: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

#End Region

#Region "BARS"

    Private Sub AceptarBarButtonItem_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles AceptarBarButtonItem.ItemClick

        If bEnableEvents = False Then Return

        bEnableEvents = False
        Try
            ' If validation fails, DialogResult stays unset and the dialog remains open with the
            ' user's input intact.
            If FormIsValid() Then
                GetControlsValues()
                ' Setting DialogResult on a modal form closes it, so the caller reads CarroInfo
                ' only after GetControlsValues has filled it.
                DialogResult = DialogResult.OK
            End If

        Catch ex As Exception
            MessageBox.Show(String.Format("AceptarBarButtonItem_ItemClick: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            bEnableEvents = True
        End Try

    End Sub

#End Region

#Region "CONTROLS"

    Private Sub AgregarSimpleButton_Click(sender As Object, e As EventArgs) Handles AgregarSimpleButton.Click
        If bEnableEvents = False Then Return

        bEnableEvents = False
        Try

            Using frm As New ContainerForm

                If frm.ShowDialog = Windows.Forms.DialogResult.OK Then

                    ' The grid's DataSource is the CarroInfo.Contenedores list bound in
                    ' SetControlsValues, so the new container lands in CarroInfo at once, without
                    ' waiting for Aceptar.
                    TryCast(ContenedoresGridView.DataSource, List(Of CLS_Contenedor_Info)).Add(frm.ContenedorInfo)
                    ContenedoresGridView.RefreshData()

                End If

            End Using

        Catch ex As Exception
            MessageBox.Show(String.Format("AgregarSimpleButton_Click: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            bEnableEvents = True
        End Try
    End Sub

    Private Sub EditarSimpleButton_Click(sender As Object, e As EventArgs) Handles EditarSimpleButton.Click
        If bEnableEvents = False Then Return

        bEnableEvents = False
        Try

            Dim contenedor = TryCast(ContenedoresGridView.GetFocusedRow(), CLS_Contenedor_Info)

            If contenedor IsNot Nothing Then

                Using frm As New ContainerForm

                    frm.ContenedorInfo = contenedor

                    If frm.ShowDialog = Windows.Forms.DialogResult.OK Then

                        ' Copying each public property from the dialog's final object onto the
                        ' focused row object updates the element the grid already holds, even if
                        ' the dialog replaced its ContenedorInfo with a new instance.
                        For Each prop In GetType(CLS_Contenedor_Info).GetProperties()

                            Dim value = prop.GetValue(frm.ContenedorInfo)
                            prop.SetValue(contenedor, value)

                        Next

                        ContenedoresGridView.RefreshData()

                    End If

                End Using

            End If

        Catch ex As Exception
            MessageBox.Show(String.Format("EditarSimpleButton_Click: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            bEnableEvents = True
        End Try
    End Sub

    Private Sub BorrarSimpleButton_Click(sender As Object, e As EventArgs) Handles BorrarSimpleButton.Click
        If bEnableEvents = False Then Return

        bEnableEvents = False
        Try

            ' Only the count matters here; group rows are excluded so that selecting a group
            ' header alone does not prompt a delete.
            If GetSelectedRows(ContenedoresGridView).Count > 0 Then

                If MessageBox.Show("¿Borrar el registro seleccionado?", "Información", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
                    ContenedoresGridView.DeleteSelectedRows()
                End If

            End If

        Catch ex As Exception
            MessageBox.Show($": {ex.Message}", "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            bEnableEvents = True
        End Try
    End Sub

    Private Sub TipoCarroButtonEdit_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles TipoCarroButtonEdit.ButtonClick
        ShowHelp(sender, String.Empty)
    End Sub

    Private Sub ButtonEdit_Validating(sender As Object, e As CancelEventArgs) Handles TipoCarroButtonEdit.Validating
        Try

            Dim txt = DirectCast(sender, ButtonEdit)

            ' Blank text and controls whose Tag is not a field definition pass without a catalog
            ' check.
            If Not String.IsNullOrWhiteSpace(txt.Text) Then

                If TypeOf txt.Tag Is CLS_Field_Info Then

                    ' Cancelling keeps focus in the control until its text matches a catalog
                    ' entry.
                    e.Cancel = Not ExistsInCatalog(sender)

                End If

            End If


        Catch ex As Exception
            MessageBox.Show(String.Format("ButtonEdit_Validating: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

#End Region

#Region "FUNCTIONS"
    Private Sub SetupCapture()

        ShowHideField(TipoCarroLayoutControlItem, "TipoCarro", eCartaPorteSeccion.TRANSPORTE_FERROVIARIO_CARRO)
        ShowHideField(MatriculaLayoutControlItem, "MatriculaCarro", eCartaPorteSeccion.TRANSPORTE_FERROVIARIO_CARRO)
        ShowHideField(GuiaLayoutControlItem, "GuiaCarro", eCartaPorteSeccion.TRANSPORTE_FERROVIARIO_CARRO)
        ShowHideField(ToneladasNetasLayoutControlItem, "ToneladasNetasCarro", eCartaPorteSeccion.TRANSPORTE_FERROVIARIO_CARRO)

    End Sub

    Private Sub SetControlsValues()
        Try

            ' A new record is created when the caller supplies none, so GetControlsValues always
            ' has a target.
            If CarroInfo Is Nothing Then CarroInfo = New CLS_CartaPorteTransporteFerroviarioCarro_Info

            With CarroInfo

                TipoCarroButtonEdit.Text = .TipoCarro
                MatriculaCarroTextEdit.Text = .MatriculaCarro
                GuiaCarroTextEdit.Text = .GuiaCarro
                ToneladasNetasCarroSpinEdit.Value = .ToneladasNetasCarro

                ' The grid needs a non-null list, since the add handler casts DataSource to a list
                ' and adds to it.
                If .Contenedores Is Nothing Then .Contenedores = New List(Of CLS_Contenedor_Info)

                ContenedoresGridControl.DataSource = .Contenedores

            End With

        Catch ex As Exception
            Throw New Exception(String.Format("SetControlsValues: {0}", ex.Message))
        End Try
    End Sub

    Private Sub GetControlsValues()
        Try

            With CarroInfo

                .TipoCarro = TipoCarroButtonEdit.Text.Trim
                .MatriculaCarro = MatriculaCarroTextEdit.Text.Trim
                .GuiaCarro = GuiaCarroTextEdit.Text.Trim
                .ToneladasNetasCarro = ToneladasNetasCarroSpinEdit.Value

            End With

        Catch ex As Exception
            Throw New Exception(String.Format("GetControlsValues: {0}", ex.Message))
        End Try
    End Sub
    Private Function FormIsValid() As Boolean
        Try
            ' Raises Validating on all child controls, so the catalog check in
            ' ButtonEdit_Validating also runs for fields the user never focused.
            ValidateChildren(ValidationConstraints.None)

            VerifyHelpsValues(FieldsControls)

            ' Any exception raised by these checks is caught below; its message is shown and the
            ' form counts as invalid.
            FieldIsValid(TipoCarroLayoutControlItem)
            FieldIsValid(MatriculaLayoutControlItem)
            FieldIsValid(GuiaLayoutControlItem)
            FieldIsValid(ToneladasNetasLayoutControlItem)

            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End Try
    End Function

    Private Function GetSelectedRows(gv As DevExpress.XtraGrid.Views.Grid.GridView) As List(Of Integer)

        Dim items As New List(Of Integer)

        For Each item In gv.GetSelectedRows()
            ' Group rows are skipped so the returned handles refer only to data rows.
            If gv.IsGroupRow(item) = False Then items.Add(item)
        Next

        Return items

    End Function
#End Region

#Region "HELPS"
    Private Sub ShowHelp(sender As Object, filter As String)
        If bEnableEvents = False Then Return

        bEnableEvents = False
        Try

            ShowHelp_GetData(sender, filter)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            bEnableEvents = True
        End Try
    End Sub
    Private Function ShowHelp_GetData(sender As Object, filter As String) As DataRow

        Try

            Dim txt = DirectCast(sender, ButtonEdit)
            Dim field = TryCast(txt.Tag, CartaPorteCore.EntityObjects.CLS_Field_Info)
            Dim help = GetHelpTable(field.HelpBookName, filter)

            Dim dr = CartaPorte.Classes.CLS_Funciones.ShowHelp(field.HelpBookName, help, txt.Text)

            ' The chosen row's key column, named by the field definition in the control's Tag,
            ' becomes the control's text.
            If dr IsNot Nothing Then txt.Text = dr(field.HelpKeyFieldName)

            Return dr

        Catch ex As Exception
            Throw New Exception(String.Format("ShowHelp: {0}", ex.Message))
        End Try

    End Function

    Private Function GetHelpTable(catalogo As String, filter As String) As DataTable

        If ds_helps Is Nothing Then ds_helps = New DataSet("Ayudas")

        ' A non-empty filter drops the cached table for that catalog. Example: a call with ""
        ' fetches and caches the full table; a call with "AB" then removes it and fetches a
        ' filtered table; the next call with "" fetches and caches the full table again.
        If ds_helps.Tables.Contains(catalogo) = True AndAlso String.IsNullOrWhiteSpace(filter) = False Then ds_helps.Tables.Remove(catalogo)

        If ds_helps.Tables.Contains(catalogo) Then

            Return ds_helps.Tables(catalogo)

        Else

            Dim dt = CLS_Catalogos_BAL.GetSimpleHelpTable(catalogo, filter)
            ' Filtered results are returned but never cached, so the cache only ever holds full
            ' tables.
            If String.IsNullOrWhiteSpace(filter) Then ds_helps.Tables.Add(dt)

            Return dt

        End If


    End Function

#End Region

    Public Sub ShowHideField(item As LayoutControlItem, fieldname As String, section As eCartaPorteSeccion)

        'Como se estan ocupando los campos fijos es necesario consultar los campos para esta carta porte
        If CamposCartaPorte Is Nothing Then
            Dim op As New CartaPorteCore.BusinessLayer.CLS_OperacionCartaPorte_BAL
            CamposCartaPorte = op.GetCamposCartaPorte
        End If

        ' Visibility is decided for rail transport within the given section, using the field list
        ' loaded above.
        CartaPorte.Classes.CLS_Funciones.ShowHideField(eTipoTransporte.TRANSPORTE_FERROVIARIO, CamposCartaPorte, item, fieldname, section)


        'Relacionar los controles a validar
        If FieldsControls Is Nothing Then FieldsControls = New List(Of Control)
        ' Each call adds one entry, so running SetupCapture more than once would register the same
        ' controls again.
        FieldsControls.Add(item.Control)

    End Sub

End Class
End Namespace
