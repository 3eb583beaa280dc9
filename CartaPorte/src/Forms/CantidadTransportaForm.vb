' Edits one quantity-transported record: the number moved, an origin ID, a destination ID and a
' transport key. Callers set CantidadTransportaInfo, Ubicaciones and optionally ds_helps before
' showing the form. On load the form configures fields, copies the record into the editors, and
' builds "Origenes" and "Destinos" tables in ds_helps from the locations. Those tables drive both
' the lookup buttons and the Validating checks. On Accept, FormIsValid runs every validator and
' then the explicit checks. Only then does GetControlsValues write back into
' CantidadTransportaInfo and the dialog close with OK.
Namespace Forms
Public Class CantidadTransportaForm

    ''' <summary>
    ''' Editors registered by ShowHideField, one per call, whether or not the field ends up visible.
    ''' FormIsValid passes this list to VerifyHelpsValues.
    ''' </summary>
    Private FieldsControls As New List(Of Control)
    ''' <summary>
    ''' Field configuration fetched once from the business layer on the first ShowHideField call,
    ''' then reused by later calls on this instance.
    ''' </summary>
    Private CamposCartaPorte As List(Of CartaPorteCore.EntityObjects.CLS_Field_Info)

    ''' <summary>
    ''' Edited in place: GetControlsValues writes into this same object, so the caller reads results
    ''' from it after DialogResult.OK. If left Nothing, SetControlsValues creates a fresh one.
    ''' </summary>
    Public Property CantidadTransportaInfo As CartaPorteCore.EntityObjects.CLS_CartaPorteMercancia_Info.CLS_CantidadTransporta_Info
    ''' <summary>
    ''' Cache of lookup tables. Load replaces its "Origenes" and "Destinos" tables, and GetHelpTable
    ''' adds unfiltered catalogs under their catalog name.
    ''' </summary>
    Public Property ds_helps As DataSet
    ''' <summary>
    ''' Source of the origin/destination lookups. Only locations typed Origen or Destino are used;
    ''' any other type is skipped.
    ''' </summary>
    Public Property Ubicaciones As List(Of CartaPorteCore.EntityObjects.CLS_CartaPorteUbicacion_Info)

    ''' <summary>
    ''' Any exception here is shown in a message box and not rethrown, so the form still opens,
    ''' possibly with an incomplete ds_helps.
    ''' </summary>
    Private Sub CantidadTransportaForm_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            FormNameBarStaticItem.Caption = Me.Name

            ' Runs before SetControlsValues so field visibility and the FieldsControls list are
            ' set up before values are loaded.
            SetupCapture()

            SetControlsValues()

            ' A caller-supplied DataSet is kept, so catalog tables it already holds stay cached
            ' for GetHelpTable.
            If ds_helps Is Nothing Then
                ds_helps = New DataSet("Ayudas")
            End If

            ' Both tables hold untyped columns, so IDs are compared as text by the Select filters
            ' in the Validating handlers.
            Dim dt_origenes As New DataTable("Origenes")
            dt_origenes.Columns.Add("IDUbicacion")
            dt_origenes.Columns.Add("Nombre")

            Dim dt_destinos As New DataTable("Destinos")
            dt_destinos.Columns.Add("IDUbicacion")
            dt_destinos.Columns.Add("Nombre")

            If Ubicaciones IsNot Nothing AndAlso Ubicaciones.Count > 0 Then
                For Each ubicacion In Ubicaciones
                    Select Case ubicacion.TipoUbicacion
                        Case CartaPorteCore.General.CLS_Enumeradores.eTipoUbicacion.Origen
                            dt_origenes.Rows.Add(ubicacion.IDUbicacion, ubicacion.Nombre)
                            Exit Select
                        Case CartaPorteCore.General.CLS_Enumeradores.eTipoUbicacion.Destino
                            dt_destinos.Rows.Add(ubicacion.IDUbicacion, ubicacion.Nombre)
                            Exit Select
                    End Select
                Next
            End If

            ' Removing first avoids the duplicate-name error from Tables.Add when the caller
            ' passes a DataSet already holding these tables. The rebuilt table always reflects the
            ' current Ubicaciones.
            If ds_helps.Tables.Contains("Origenes") Then
                ds_helps.Tables.Remove("Origenes")
            End If
            ds_helps.Tables.Add(dt_origenes)

            If ds_helps.Tables.Contains("Destinos") Then
                ds_helps.Tables.Remove("Destinos")
            End If
            ds_helps.Tables.Add(dt_destinos)
        Catch ex As Exception
            MessageBox.Show(String.Format("CantidadTransportaForm_Load: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' bEnableEvents is cleared for the duration and restored in Finally, so a second click during
    ''' validation or a message box is ignored. On failed validation the dialog stays open.
    ''' </summary>
    Private Sub AceptarBarButtonItem_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles AceptarBarButtonItem.ItemClick

        If bEnableEvents Then
            bEnableEvents = False

            Try
                If FormIsValid() Then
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

    ''' <summary>
    ''' Blank text, or a missing "Origenes" table, leaves ErrorText and e.Cancel as they were. The
    ''' blank case is reported later by FormIsValid.
    ''' </summary>
    Private Sub IDOrigenButtonEdit_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles IDOrigenButtonEdit.Validating
        Try
            If Not String.IsNullOrWhiteSpace(IDOrigenButtonEdit.Text) Then
                If ds_helps.Tables.Contains("Origenes") Then
                    ' Single quotes are doubled so the text is a valid DataTable.Select string
                    ' literal. For example, O'1 becomes the filter [IDUbicacion] = 'O''1'.
                    Dim rowFound = ds_helps.Tables("Origenes").Select(String.Format("[IDUbicacion] = '{0}'", IDOrigenButtonEdit.Text.Trim.Replace("'", "''")))
                    If rowFound.Length <= 0 Then
                        IDOrigenButtonEdit.ErrorText = String.Format("La clave ""{0}"" no existe en la ayuda.", IDOrigenButtonEdit.Text.Trim)
                        ' Cancelling keeps focus in the editor. FormIsValid also reads this
                        ' ErrorText to refuse the form.
                        e.Cancel = True
                    Else
                        IDOrigenButtonEdit.ErrorText = ""
                        e.Cancel = False
                    End If
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(String.Format("ButtonEdit_Validating: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Mirror of the origin check against the "Destinos" table.
    ''' </summary>
    Private Sub IDDestinoButtonEdit_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles IDDestinoButtonEdit.Validating
        Try
            If Not String.IsNullOrWhiteSpace(IDDestinoButtonEdit.Text) Then
                If ds_helps.Tables.Contains("Destinos") Then
                    Dim rowFound = ds_helps.Tables("Destinos").Select(String.Format("[IDUbicacion] = '{0}'", IDDestinoButtonEdit.Text.Trim.Replace("'", "''")))
                    If rowFound.Length <= 0 Then
                        IDDestinoButtonEdit.ErrorText = String.Format("La clave ""{0}"" no existe en la ayuda.", IDDestinoButtonEdit.Text.Trim)
                        e.Cancel = True
                    Else
                        IDDestinoButtonEdit.ErrorText = ""
                        e.Cancel = False
                    End If
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(String.Format("ButtonEdit_Validating: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub ClaveTransporteButtonEdit_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ClaveTransporteButtonEdit.Validating
        Try
            Dim btnedt = DirectCast(sender, DevExpress.XtraEditors.ButtonEdit)
            If Not String.IsNullOrWhiteSpace(btnedt.Text) Then
                ' Only an editor whose Tag carries field info is checked against its catalog.
                ' Otherwise any text is accepted.
                If TypeOf btnedt.Tag Is CartaPorteCore.EntityObjects.CLS_Field_Info Then
                    e.Cancel = Not CartaPorte.Classes.CLS_Funciones.ExistsInCatalog(sender)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(String.Format("ButtonEdit_Validating: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub IDOrigenButtonEdit_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles IDOrigenButtonEdit.ButtonClick

        If bEnableEvents Then
            bEnableEvents = False

            Try
                Dim btnedt = DirectCast(sender, DevExpress.XtraEditors.ButtonEdit)
                If ds_helps.Tables.Contains("Origenes") Then
                    ' Receives the "Origenes" table and the current text. A returned row's
                    ' IDUbicacion replaces the text, and Nothing leaves it unchanged.
                    Dim dr = LORVAVEX.EVRERA.Funciones.ayudaF4x_(ds_helps.Tables("Origenes"), btnedt.Text, "Origen", "IDUbicacion", "IDOrigen", "Nombre", "Nombre", "", "", "", "")
                    If dr IsNot Nothing Then
                        btnedt.Text = dr("IDUbicacion")
                    End If
                End If
            Catch ex As Exception
                MessageBox.Show(String.Format("IDOrigenButtonEdit_ButtonClick: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Finally
                bEnableEvents = True
            End Try
        End If

    End Sub

    Private Sub IDDestinoButtonEdit_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles IDDestinoButtonEdit.ButtonClick

        If bEnableEvents Then
            bEnableEvents = False

            Try
                Dim btnedt = DirectCast(sender, DevExpress.XtraEditors.ButtonEdit)
                If ds_helps.Tables.Contains("Destinos") Then
                    ' Same lookup against "Destinos". The chosen ID is written to the editor and
                    ' is then checked by Validating when focus leaves.
                    Dim dr = LORVAVEX.EVRERA.Funciones.ayudaF4x_(ds_helps.Tables("Destinos"), btnedt.Text, "Destino", "IDUbicacion", "IDDestino", "Nombre", "Nombre", "", "", "", "")
                    If dr IsNot Nothing Then
                        btnedt.Text = dr("IDUbicacion")
                    End If
                End If
            Catch ex As Exception
                MessageBox.Show(String.Format("IDDestinoButtonEdit_ButtonClick: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Finally
                bEnableEvents = True
            End Try
        End If

    End Sub

    Private Sub ClaveTransporteButtonEdit_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ClaveTransporteButtonEdit.ButtonClick
        ' An empty filter makes GetHelpTable use, or load and cache, the full catalog.
        ShowHelp(sender, String.Empty)
    End Sub
    'End: Eventos de Controles.

    Private Sub SetupCapture()
        ' Every field is resolved for the CantidadTransporta section. Each call also appends its
        ' editor to FieldsControls.
        ShowHideField(IDOrigenLayoutControlItem, "IDOrigen", CartaPorteCore.General.CLS_Enumeradores.eCartaPorteSeccion.CantidadTransporta)
        ShowHideField(IDDestinoLayoutControlItem, "IDDestino", CartaPorteCore.General.CLS_Enumeradores.eCartaPorteSeccion.CantidadTransporta)
        ShowHideField(CantidadLayoutControlItem, "Cantidad", CartaPorteCore.General.CLS_Enumeradores.eCartaPorteSeccion.CantidadTransporta)
        ShowHideField(CvesTransporteLayoutControlItem, "CvesTransporte", CartaPorteCore.General.CLS_Enumeradores.eCartaPorteSeccion.CantidadTransporta)
        ' The transport-key field is marked as not mandatory and then hidden always, whatever
        ' ShowHideField decided for it.
        CartaPorte.Classes.CLS_Funciones.ChangeFieldTypeMandatory(CvesTransporteLayoutControlItem, CartaPorteCore.General.CLS_Enumeradores.eTipoObligacion.Ignorar)
        CvesTransporteLayoutControlItem.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
    End Sub

    ''' <summary>
    ''' Failures are signalled by throwing, so only the first failed rule's message is shown. It
    ''' then returns False.
    ''' </summary>
    Private Function FormIsValid()
        Try

            ' ValidationConstraints.None runs Validating on all child controls, including hidden
            ' ones. This refreshes each editor's ErrorText before the checks below read it.
            ValidateChildren(System.Windows.Forms.ValidationConstraints.None)
            CartaPorte.Classes.CLS_Funciones.VerifyHelpsValues(FieldsControls)

            ' Catalog errors are checked before emptiness and format, so an unknown key is
            ' reported with the lookup message first.
            If Not String.IsNullOrWhiteSpace(IDOrigenButtonEdit.ErrorText) Then
                IDOrigenButtonEdit.Focus()
                Throw New Exception(String.Format("El valor del campo [ID Origen] no es válido: {0}", IDOrigenButtonEdit.ErrorText.Trim))
            End If

            If Not String.IsNullOrWhiteSpace(IDDestinoButtonEdit.ErrorText) Then
                IDDestinoButtonEdit.Focus()
                Throw New Exception(String.Format("El valor del campo [ID Destino] no es válido: {0}", IDDestinoButtonEdit.ErrorText.Trim))
            End If

            If String.IsNullOrWhiteSpace(IDOrigenButtonEdit.Text) Then
                Throw New Exception("El campo [IDOrigen] es obligatorio.")
            Else
                ' IsMatch looks for six consecutive digits in the trimmed text. For example,
                ' 123456 passes while 12345 fails.
                Dim regex As New System.Text.RegularExpressions.Regex("[0-9]{6}")
                If Not regex.IsMatch(IDOrigenButtonEdit.Text.Trim) Then
                    Throw New Exception("El campo [IDOrigen] debe ser de 6 dígitos numéricos.")
                End If
            End If

            If String.IsNullOrWhiteSpace(IDDestinoButtonEdit.Text) Then
                Throw New Exception("El campo [IDDestino] es obligatorio.")
            Else
                Dim regex As New System.Text.RegularExpressions.Regex("[0-9]{6}")
                If Not regex.IsMatch(IDDestinoButtonEdit.Text.Trim) Then
                    Throw New Exception("El campo [IDDestino] debe ser de 6 dígitos numéricos.")
                End If
            End If

            ' A quantity of 0 or any negative value is rejected.
            If CantidadSpinEdit.Value <= 0 Then
                Throw New Exception("El campo [Cantidad] es obligatorio. Debe ser un valor mayor a 0.")
            End If

            Return True

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End Try
    End Function

    Private Sub SetControlsValues()
        Try
            If Me.CantidadTransportaInfo Is Nothing Then
                Me.CantidadTransportaInfo = New CartaPorteCore.EntityObjects.CLS_CartaPorteMercancia_Info.CLS_CantidadTransporta_Info
            End If
            ' Values flow only from the record into the editors here. Nothing reaches the record
            ' until GetControlsValues runs on a valid Accept.
            CantidadSpinEdit.Value = Me.CantidadTransportaInfo.CantidadTransporta
            IDOrigenButtonEdit.Text = Me.CantidadTransportaInfo.IDOrigen
            IDDestinoButtonEdit.Text = Me.CantidadTransportaInfo.IDDestino
            ClaveTransporteButtonEdit.Text = Me.CantidadTransportaInfo.CveTransporte
        Catch ex As Exception
            ' The exception is wrapped with the method name. Load catches it and shows the
            ' combined message.
            Throw New Exception(String.Format("SetControlsValues: {0}", ex.Message))
        End Try
    End Sub

    Private Sub GetControlsValues()
        Try
            ' Called only after FormIsValid returns True, so the IDs written here passed the
            ' lookup and format checks.
            Me.CantidadTransportaInfo.CantidadTransporta = CantidadSpinEdit.Value
            Me.CantidadTransportaInfo.IDOrigen = IDOrigenButtonEdit.Text
            Me.CantidadTransportaInfo.IDDestino = IDDestinoButtonEdit.Text
            Me.CantidadTransportaInfo.CveTransporte = ClaveTransporteButtonEdit.Text
        Catch ex As Exception
            Throw New Exception(String.Format("GetControlsValues: {0}", ex.Message))
        End Try
    End Sub

    Private Sub ShowHelp(ByVal sender As Object, ByVal filter As String)
        ' Uses the same bEnableEvents guard as the other handlers. Errors from ShowHelp_GetData,
        ' already prefixed with "ShowHelp:", are shown here.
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

            Dim btnedt As DevExpress.XtraEditors.ButtonEdit = CType(sender, DevExpress.XtraEditors.ButtonEdit)
            ' The Tag supplies HelpBookName and HelpKeyFieldName. A Tag that is not field info
            ' leaves field as Nothing, and the resulting exception goes to ShowHelp's message box.
            Dim field = TryCast(btnedt.Tag, CartaPorteCore.EntityObjects.CLS_Field_Info)

            Dim dt As DataTable = GetHelpTable(field.HelpBookName, filter)
            Dim dr As DataRow = CartaPorte.Classes.CLS_Funciones.ShowHelp(field.HelpBookName, dt, btnedt.Text)
            If dr IsNot Nothing Then
                ' The selected row's key column, named by the field info, becomes the editor text.
                ' Returning the row lets a caller read its other columns.
                btnedt.Text = dr(field.HelpKeyFieldName)
            End If

            Return dr
        Catch ex As Exception
            Throw New Exception(String.Format("ShowHelp: {0}", ex.Message))
        End Try
    End Function

    Public Function GetHelpTable(ByVal catalogo As String, filter As String) As DataTable
        Dim result As DataTable

        ' Public and callable before Load, so the cache is created on demand.
        If Me.ds_helps Is Nothing Then
            Me.ds_helps = New DataSet("Ayudas")
        End If

        ' A non-blank filter discards the cached catalog table and reloads it filtered, without
        ' caching it. A blank filter reuses the whole table cached under that name.
        If Me.ds_helps.Tables.Contains(catalogo) AndAlso Not String.IsNullOrWhiteSpace(filter) Then
            Me.ds_helps.Tables.Remove(catalogo)
        End If

        If Me.ds_helps.Tables.Contains(catalogo) Then
            result = Me.ds_helps.Tables(catalogo)
        Else
            ' Filtered results come straight from the business layer each time and are never
            ' cached.
            Dim dt As DataTable = CartaPorteCore.BusinessLayer.CLS_Catalogos_BAL.GetSimpleHelpTable(catalogo, filter)
            If String.IsNullOrWhiteSpace(filter) Then Me.ds_helps.Tables.Add(dt)
            result = dt
        End If

        Return result
    End Function

    Public Sub ShowHideField(item As DevExpress.XtraLayout.LayoutControlItem, fieldname As String, section As CartaPorteCore.General.CLS_Enumeradores.eCartaPorteSeccion)
        ' Lazy load: the first of the SetupCapture calls pays the fetch cost.
        If CamposCartaPorte Is Nothing Then
            Dim objBL As New CartaPorteCore.BusinessLayer.CLS_OperacionCartaPorte_BAL
            CamposCartaPorte = objBL.GetCamposCartaPorte()
        End If

        ' Transport type is fixed to Carro for this form's field rules.
        CartaPorte.Classes.CLS_Funciones.ShowHideField(CartaPorteCore.General.CLS_Enumeradores.eTipoTransporte.Carro, CamposCartaPorte, item, fieldname, section)
        If FieldsControls Is Nothing Then
            FieldsControls = New List(Of Control)
        End If
        ' Added on every call, so calling ShowHideField twice for one item registers its control
        ' twice.
        Me.FieldsControls.Add(item.Control)
    End Sub
    'End: Metodos y Funciones.

End Class
End Namespace
