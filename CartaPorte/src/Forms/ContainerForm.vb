' Edits one container record (container type, empty container weight, net merchandise weight) for
' a rail car. On Load, SetupCapture runs ShowHideField for each of the three layout items; this
' loads the field definitions once and collects the editor controls. On the first Activated, the
' values in ContenedorInfo are copied into the editors. Accept validates, copies the edited values
' back into the same object and returns DialogResult.OK. The bEnableEvents flag blocks reentry
' across Accept and the catalog lookup, and ds_helps caches catalog tables between lookups.
Imports CartaPorte.Classes.CLS_Funciones
Imports CartaPorteCore
Imports CartaPorteCore.EntityObjects.CLS_CartaPorteTransporteFerroviarioCarro_Info
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraLayout

Namespace Forms

    Partial Public Class ContainerForm
        Inherits LORVAVEX.MINETRA.WinForms.eBookGeneralRibbonForm

        ''' <summary>
        ''' Filled by ShowHideField, one entry per call, and handed to VerifyHelpsValues when the
        ''' form is validated.
        ''' </summary>
        Private FieldsControls As New List(Of Control)
        ''' <summary>
        ''' Loaded on the first ShowHideField call and reused by the later calls, so the field
        ''' definitions are fetched once per form.
        ''' </summary>
        Private CamposCartaPorte As List(Of EntityObjects.CLS_Field_Info)

        ''' <summary>
        ''' Callers set this before showing the form and read it after OK, because GetControlsValues
        ''' writes into this same instance rather than a copy.
        ''' </summary>
        Public Property ContenedorInfo As CLS_Contenedor_Info
        ''' <summary>
        ''' Public, so a caller can pass in a DataSet whose unfiltered catalog tables are then
        ''' reused instead of fetched again.
        ''' </summary>
        Public Property ds_helps As DataSet

#Region " CONTROL EVENTS "

        Private Sub ContainerForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load

            Try
                FormNameBarStaticItem.Caption = Me.Name

                ' Runs during Load so the layout visibility and the FieldsControls list are ready
                ' before the first Activated fills the editors.
                SetupCapture()

            Catch ex As Exception
                MessageBox.Show(String.Format("xCPC280010_Load: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Try

        End Sub

        Private Sub ContainerForm_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated

            ' Activated fires every time the form regains focus; the bStart flag limits loading to
            ' the first activation, so switching windows doesn't overwrite the user's edits.
            If Not bStart Then Return
            bStart = False

            Try
                SetControlsValues()

            Catch ex As Exception
                MessageBox.Show(String.Format("xCPC280010_Activated: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Try

        End Sub

        Private Sub AceptarBarButtonItem_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles AceptarBarButtonItem.ItemClick

            ' Keeps a second click from running while a validation message box is open; the
            ' Finally block always re-enables events.
            If Not bEnableEvents Then Return
            bEnableEvents = False

            Try

                ' When validation fails, DialogResult is left unchanged and the form stays open
                ' for corrections.
                If FormIsValid() Then
                    GetControlsValues()
                    DialogResult = DialogResult.OK
                End If

            Catch ex As Exception
                MessageBox.Show(String.Format("AceptarBarButtonItem_ItemClick: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Finally
                bEnableEvents = True
            End Try

        End Sub

        Private Sub TipoContenedorButtonEdit_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles TipoContenedorButtonEdit.ButtonClick
            ShowHelp(sender, String.Empty)
        End Sub

        Private Sub ButtonEdit_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TipoContenedorButtonEdit.Validating

            Try
                Dim textEdit As ButtonEdit = CType(sender, ButtonEdit)
                ' An empty type is accepted here; the catalog check applies only to editors whose
                ' Tag holds a field definition.
                If String.IsNullOrWhiteSpace(textEdit.Text) Then Return
                If Not (TypeOf textEdit.Tag Is EntityObjects.CLS_Field_Info) Then Return
                ' Cancelling the Validating event keeps focus in the editor until the text matches
                ' a catalog entry.
                e.Cancel = Not ExistsInCatalog(sender)

            Catch ex As Exception
                MessageBox.Show(String.Format("ButtonEdit_Validating: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Try

        End Sub

#End Region

#Region " PRIVATE/FRIEND METHODS "

        Private Sub SetupCapture()
            ShowHideField(TipoContenedorLayoutControlItem, "TipoContenedor", CartaPorteCore.General.CLS_Enumeradores.eCartaPorteSeccion.factransporte_ferroviario_carro_contenedor)
            ShowHideField(PesoContenedorVacioLayoutControlItem, "PesoContenedorVacio", CartaPorteCore.General.CLS_Enumeradores.eCartaPorteSeccion.factransporte_ferroviario_carro_contenedor)
            ShowHideField(PesoNetoMercanciaLayoutControlItem, "PesoNetoMercancia", CartaPorteCore.General.CLS_Enumeradores.eCartaPorteSeccion.factransporte_ferroviario_carro_contenedor)

        End Sub

#Region " DATA MANAGEMENT "

        Private Sub SetControlsValues()

            Try
                ' With no record supplied, a new one is created, so GetControlsValues always has
                ' an object to write into.
                If ContenedorInfo Is Nothing Then ContenedorInfo = New CLS_Contenedor_Info()
                With ContenedorInfo
                    TipoContenedorButtonEdit.Text = .TipoContenedor
                    PesoContenedorVacioSpinEdit.Value = .PesoContenedorVacio
                    PesoNetoMercanciaSpinEdit.Value = .PesoNetoMercancia
                End With

            Catch ex As Exception
                Throw New Exception(String.Format("SetControlsValues: {0}", ex.Message))
            End Try

        End Sub

        Private Sub GetControlsValues()

            Try
                With ContenedorInfo
                    ' Trimmed so stray spaces typed around a catalog key are not stored.
                    .TipoContenedor = TipoContenedorButtonEdit.Text.Trim()
                    .PesoContenedorVacio = PesoContenedorVacioSpinEdit.Value
                    .PesoNetoMercancia = PesoNetoMercanciaSpinEdit.Value
                End With

            Catch ex As Exception
                Throw New Exception(String.Format("GetControlsValues: {0}", ex.Message))
            End Try

        End Sub

#End Region

#Region " HELP CATALOGS "

        Private Function FormIsValid() As Boolean

            Try
                ' ValidationConstraints.None validates every child control, so the catalog
                ' Validating handler runs even for editors the user never focused.
                Me.ValidateChildren(ValidationConstraints.None)

                ' Each check reports a failure by throwing; the first exception's message is shown
                ' and the method returns False, so later checks are skipped.
                VerifyHelpsValues(FieldsControls)
                FieldIsValid(TipoContenedorLayoutControlItem)
                FieldIsValid(PesoContenedorVacioLayoutControlItem)
                FieldIsValid(PesoNetoMercanciaLayoutControlItem)

                Return True

            Catch ex As Exception
                MessageBox.Show(ex.Message, "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End Try

        End Function

        Private Sub ShowHelp(sender As Object, filter As String)
            If Not bEnableEvents Then Return
            bEnableEvents = False

            Try
                ShowHelp_GetData(sender, filter)

            Catch ex As Exception
                MessageBox.Show(ex.Message, "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Finally
                bEnableEvents = True
            End Try

        End Sub

        ''' <summary>
        ''' Returns the chosen row, or Nothing if the user closes the help without choosing; only
        ''' the editor's Text is changed. ShowHelp discards the returned row.
        ''' </summary>
        Private Function ShowHelp_GetData(ByVal sender As Object, filter As String) As DataRow

            Try
                Dim textEdit As ButtonEdit = CType(sender, ButtonEdit)
                ' If the Tag holds no field definition, objFieldInfo is Nothing and the next line
                ' throws; that error reaches the user through ShowHelp's message box.
                Dim objFieldInfo As EntityObjects.CLS_Field_Info = TryCast(textEdit.Tag, EntityObjects.CLS_Field_Info)

                '   obtengo una tabla con los datos solicitados
                Dim dataSource As DataTable = Me.GetHelpTable(objFieldInfo.HelpBookName, filter)

                '   muestro la ventana de ayuda
                Dim drSelected As DataRow = CartaPorte.Classes.CLS_Funciones.ShowHelp(objFieldInfo.HelpBookName, dataSource, textEdit.Text)
                '   valido que haya seleccionado un registro
                If drSelected Is Nothing Then Return Nothing
                '   obtengo el valor del control
                textEdit.Text = CStr(drSelected.Item(objFieldInfo.HelpKeyFieldName))

                Return drSelected

            Catch ex As Exception
                Throw New Exception(String.Format("ShowHelp: {0}", ex.Message))
            End Try

        End Function

        ''' <summary>
        ''' Only unfiltered tables are cached. Example: ("X", "") fetches X and stores it; a second
        ''' ("X", "") returns the stored table; ("X", "a") removes the stored X and returns a fresh
        ''' filtered table without storing it; the next ("X", "") fetches again.
        ''' </summary>
        Private Function GetHelpTable(catalogo As String, filter As String) As DataTable

            If ds_helps Is Nothing Then
                ds_helps = New DataSet("Ayudas")
            End If

            If ds_helps.Tables.Contains(catalogo) Then
                If Not String.IsNullOrWhiteSpace(filter) Then
                    ds_helps.Tables.Remove(catalogo)
                End If
            End If

            If ds_helps.Tables.Contains(catalogo) Then
                Return ds_helps.Tables(catalogo)
            Else
                Dim dataSource As DataTable = BusinessLayer.CLS_Catalogos_BAL.GetSimpleHelpTable(catalogo, filter)
                ' A filtered result is not stored, so it cannot stand in for the full catalog on a
                ' later unfiltered request.
                If String.IsNullOrWhiteSpace(filter) Then ds_helps.Tables.Add(dataSource)
                Return dataSource
            End If

        End Function

        ''' <summary>
        ''' Always applies the rail transport type. Each call appends item.Control, so calling it
        ''' twice for the same item adds that control to FieldsControls twice.
        ''' </summary>
        Public Overloads Sub ShowHideField(item As LayoutControlItem, fieldname As String, section As CartaPorteCore.General.CLS_Enumeradores.eCartaPorteSeccion)
            '   obtengo los atributos del campo
            If CamposCartaPorte Is Nothing Then
                Dim bll As New BusinessLayer.CLS_OperacionCartaPorte_BAL()
                CamposCartaPorte = bll.GetCamposCartaPorte()
            End If

            CartaPorte.Classes.CLS_Funciones.ShowHideField(CartaPorteCore.General.CLS_Enumeradores.eTipoTransporte.ferroviaria, CamposCartaPorte, item, fieldname, section)
            If FieldsControls Is Nothing Then FieldsControls = New List(Of Control)
            Me.FieldsControls.Add(item.Control)
        End Sub

#End Region

#End Region

    End Class

End Namespace
