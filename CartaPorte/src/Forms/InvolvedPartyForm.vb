' Edits one transport party (operator, owner, lessee or notified party, chosen by
' FiguraTransporte) in a DevExpress form. On Load, SetupCapture shows or hides each layout item
' from the field list and marks the tax fields mandatory. On the first Activated,
' SetControlsValues copies the matching Info property into the editors. Editor buttons open
' catalog help lists through ShowHelp_GetData and GetHelpTable, and GetFilter narrows address
' catalogs by the parent value already entered. On Aceptar, FormIsValid runs the checks and
' GetControlsValues writes a new Info object back to the selected party's property before
' DialogResult becomes OK.
Imports CartaPorteCore.General.CLS_Enumeradores
Imports System.ComponentModel
Imports CartaPorteCore.BusinessLayer
Imports CartaPorteCore.EntityObjects
Imports LORVAVEX.PROCNASA.BusinessLayer
Imports CartaPorte.Classes

Namespace Forms
Public Class InvolvedPartyForm

#Region "Variables"

    ''' <summary>
    ''' Editors of every layout item passed through ShowHideField, collected during SetupCapture;
    ''' FormIsValid hands the whole list to VerifyHelpsValues.
    ''' </summary>
    Private FieldsControls As New List(Of Control)
    ''' <summary>
    ''' Field configuration list, loaded once on the first ShowHideField call and reused for every
    ''' later item.
    ''' </summary>
    Private CamposCartaPorte As List(Of CLS_Field_Info)

#End Region

#Region "Propiedades"

    ''' <summary>
    ''' Selects which of the four Info properties the form reads and writes, which section's field
    ''' rules apply, and whether the license number is shown. It must be set before the form loads.
    ''' </summary>
    Public Property FiguraTransporte As eFiguraTransporte

    ''' <summary>
    ''' Read by SetControlsValues when FiguraTransporte is Operador and replaced by
    ''' GetControlsValues on Aceptar; the other three Info properties follow the same pattern for
    ''' their own party.
    ''' </summary>
    Public Property OperadorInfo As CLS_CartaPorteOperador_Info

    Public Property PropietarioInfo As CLS_CartaPortePropietario_Info

    Public Property ArrendatarioInfo As CLS_CartaPorteArrendatario_Info

    Public Property NotificadoInfo As CLS_CartaPorteNotificado_Info

    ''' <summary>
    ''' Cache of unfiltered help tables keyed by catalog name; created on first use if the caller
    ''' leaves it Nothing, so a caller can pass one in to share it.
    ''' </summary>
    Public Property ds_helps As DataSet

#End Region

#Region "Inicio Forma"

    ''' <summary>
    ''' Layout setup has to run here, before Activated fills values, so hidden and mandatory items
    ''' are settled before data appears.
    ''' </summary>
    Private Sub InvolvedPartyForm_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            FormNameBarStaticItem.Caption = Me.Name
            SetupCapture()
        Catch ex As Exception
            MessageBox.Show(String.Format("InvolvedPartyForm_Load: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Values are loaded only while bStart is True, and this handler clears it, so re-activating
    ''' the form later does not overwrite what the user typed.
    ''' </summary>
    Private Sub InvolvedPartyForm_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If bStart Then
            bStart = False
            Try
                SetControlsValues()
            Catch ex As Exception
                MessageBox.Show(String.Format("InvolvedPartyForm_Activated: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        End If
    End Sub

#End Region

#Region "Botones"

    ''' <summary>
    ''' bEnableEvents blocks this and the other guarded handlers while one is running. The Finally
    ''' clause restores it even after an error. When validation fails, DialogResult stays unset and
    ''' the form stays open.
    ''' </summary>
    Private Sub AceptarBarButtonItem_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles AceptarBarButtonItem.ItemClick
        If bEnableEvents Then
            bEnableEvents = False
            Try
                If FormIsValid() Then
                    GetControlsValues()
                    DialogResult = DialogResult.OK
                End If
            Catch ex As Exception
                MessageBox.Show(String.Format("AceptarBarButtonItem_ItemClick: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Finally
                bEnableEvents = True
            End Try
        End If
    End Sub

#End Region

#Region "Controles"

    ''' <summary>
    ''' Every address editor follows this one check box. When it is unchecked, GetControlsValues
    ''' drops the whole Domicilio, and FormIsValid skips the address checks.
    ''' </summary>
    Private Sub DomicilioCheckEdit_CheckedChanged(sender As Object, e As EventArgs) Handles DomicilioCheckEdit.CheckedChanged
        PaisButtonEdit.Enabled = DomicilioCheckEdit.Checked
        EstadoButtonEdit.Enabled = DomicilioCheckEdit.Checked
        LocalidadButtonEdit.Enabled = DomicilioCheckEdit.Checked
        MunicipioButtonEdit.Enabled = DomicilioCheckEdit.Checked
        ColoniaButtonEdit.Enabled = DomicilioCheckEdit.Checked
        CalleTextEdit.Enabled = DomicilioCheckEdit.Checked
        NumeroExteriorTextEdit.Enabled = DomicilioCheckEdit.Checked
        NumeroInteriorTextEdit.Enabled = DomicilioCheckEdit.Checked
        CodigoPostalButtonEdit.Enabled = DomicilioCheckEdit.Checked
        ReferenciaTextEdit.Enabled = DomicilioCheckEdit.Checked
    End Sub

    ''' <summary>
    ''' A foreign party is identified by tax registration number and fiscal residence instead of
    ''' RFC. GetControlsValues blanks whichever side is disabled here, so the enabled editors decide
    ''' what is saved.
    ''' </summary>
    Private Sub ExtranjeroCheckEdit_CheckedChanged(sender As Object, e As EventArgs) Handles ExtranjeroCheckEdit.CheckedChanged
        If ExtranjeroCheckEdit.Checked Then
            RFCButtonEdit.Enabled = False
            NumeroRegistroTributarioTextEdit.Enabled = True
            ResidenciaFiscalButtonEdit.Enabled = True
        Else
            RFCButtonEdit.Enabled = True
            NumeroRegistroTributarioTextEdit.Enabled = False
            ResidenciaFiscalButtonEdit.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Opens the RFC help list with no filter. All four party cases make the same call, and any
    ''' other FiguraTransporte value leaves dr as Nothing, so nothing is filled in.
    ''' </summary>
    Private Sub RFCButtonEdit_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RFCButtonEdit.ButtonClick
        If bEnableEvents Then
            bEnableEvents = False
            Try
                Dim dr As DataRow = Nothing
                Select Case FiguraTransporte
                    Case eFiguraTransporte.Operador
                        dr = ShowHelp_GetData(sender, String.Empty)
                    Case eFiguraTransporte.Propietario
                        dr = ShowHelp_GetData(sender, String.Empty)
                    Case eFiguraTransporte.Arrendatario
                        dr = ShowHelp_GetData(sender, String.Empty)
                    Case eFiguraTransporte.Notificado
                        dr = ShowHelp_GetData(sender, String.Empty)
                End Select
                ' Copies the chosen row into the name, tax and address editors by column name. The
                ' RFC text set by ShowHelp_GetData from the help key is overwritten here by the
                ' row's RFC column.
                If dr IsNot Nothing Then
                    RFCButtonEdit.Text = dr.Item("RFC").ToString.Trim()
                    NombreTextEdit.Text = dr.Item("Nombre").ToString.Trim()
                    NumeroRegistroTributarioTextEdit.Text = dr.Item("NumRegIdTrib").ToString.Trim()
                    ResidenciaFiscalButtonEdit.Text = dr.Item("ResidenciaFiscal").ToString.Trim()
                    ' Only the operator row is read for NumLicencia, because that editor is used
                    ' only for Operador.
                    If FiguraTransporte = eFiguraTransporte.Operador Then
                        NumeroLicenciaTextEdit.Text = dr.Item("NumLicencia").ToString.Trim()
                    End If
                    CalleTextEdit.Text = dr.Item("Calle").ToString.Trim()
                    NumeroExteriorTextEdit.Text = dr.Item("NumeroExterior").ToString.Trim()
                    NumeroInteriorTextEdit.Text = dr.Item("NumeroInterior").ToString.Trim()
                    ColoniaButtonEdit.Text = dr.Item("Colonia").ToString.Trim()
                    LocalidadButtonEdit.Text = dr.Item("Localidad").ToString.Trim()
                    ReferenciaTextEdit.Text = dr.Item("Referencia").ToString.Trim()
                    MunicipioButtonEdit.Text = dr.Item("Municipio").ToString.Trim()
                    EstadoButtonEdit.Text = dr.Item("Estado").ToString.Trim()
                    PaisButtonEdit.Text = dr.Item("Pais").ToString.Trim()
                    CodigoPostalButtonEdit.Text = dr.Item("CodigoPostal").ToString.Trim()
                End If

            Catch ex As Exception
                MessageBox.Show(String.Format("RFCButtonEdit_ButtonClick: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Finally
                bEnableEvents = True
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Shared handler for the catalog editors. GetFilter returns an empty string for editors
    ''' without a parent field, such as Pais, so those show the full catalog.
    ''' </summary>
    Private Sub ButtonEdit_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ResidenciaFiscalButtonEdit.ButtonClick, PaisButtonEdit.ButtonClick, EstadoButtonEdit.ButtonClick, CodigoPostalButtonEdit.ButtonClick, MunicipioButtonEdit.ButtonClick, ColoniaButtonEdit.ButtonClick, LocalidadButtonEdit.ButtonClick
        ShowHelp(sender, GetFilter(sender))
    End Sub

    ''' <summary>
    ''' Runs only for non-blank text on an editor whose Tag holds field info. Setting e.Cancel keeps
    ''' focus in the editor when ExistsInCatalog reports the text is not in its catalog.
    ''' </summary>
    Private Sub ButtonEdit_Validating(sender As Object, e As CancelEventArgs) Handles RFCButtonEdit.Validating, ResidenciaFiscalButtonEdit.Validating, PaisButtonEdit.Validating
        Try
            Dim be As DevExpress.XtraEditors.ButtonEdit = DirectCast(sender, DevExpress.XtraEditors.ButtonEdit)
            If Not String.IsNullOrWhiteSpace(be.Text) Then
                If TypeOf be.Tag Is CLS_Field_Info Then
                    e.Cancel = Not CLS_Funciones.ExistsInCatalog(sender)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(String.Format("ButtonEdit_Validating: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Address catalogs below country are checked only for MEX, compared without case after
    ''' trimming: a Pais of "mex" is checked, while "USA" exits with no catalog lookup and the value
    ''' is accepted.
    ''' </summary>
    Private Sub DomicilioButtonEdit_Validating(sender As Object, e As CancelEventArgs) Handles EstadoButtonEdit.Validating, CodigoPostalButtonEdit.Validating, MunicipioButtonEdit.Validating, ColoniaButtonEdit.Validating, LocalidadButtonEdit.Validating
        Try
            Dim be As DevExpress.XtraEditors.ButtonEdit = DirectCast(sender, DevExpress.XtraEditors.ButtonEdit)
            If Not String.IsNullOrWhiteSpace(be.Text) Then
                If TypeOf be.Tag Is CLS_Field_Info Then
                    'Si el pais es diferente MEX no seguir hacia abajo
                    If Not PaisButtonEdit.Text.Trim.Equals("MEX", StringComparison.OrdinalIgnoreCase) Then
                        Exit Sub
                    End If
                    ' The lookup is narrowed by the parent field. For example, Colonia is checked
                    ' only among rows whose CODIGO_POSTAL equals the postal code editor's text.
                    Dim filter As New Text.StringBuilder
                    filter.Append(GetFilter(sender))
                    e.Cancel = Not CLS_Funciones.ExistsInCatalog(sender, filter)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(String.Format("ButtonEdit_Validating: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

#End Region

#Region "Funciones"

    ''' <summary>
    ''' Each party has its own section for its identity fields and a separate address section. The
    ''' default is replaced in every listed case and is used for the address items only if
    ''' FiguraTransporte matches none of them.
    ''' </summary>
    Private Sub SetupCapture()
        Dim eSeccion As eCartaPorteSeccion = eCartaPorteSeccion.FiguraTransporte_Operador_Domicilio 'default
        Select Case FiguraTransporte
            Case eFiguraTransporte.Operador
                eSeccion = eCartaPorteSeccion.FiguraTransporte_Operador_Domicilio
                ' Field names carry the party suffix for identity fields, while the address fields
                ' further down use plain names and differ only by section.
                ShowHideField(RFCLayoutControlItem, "RFCOperador", eCartaPorteSeccion.FiguraTransporte_Operador)
                ShowHideField(NumLicenciaLayoutControlItem, "NumLicencia", eCartaPorteSeccion.FiguraTransporte_Operador)
                ShowHideField(NombreLayoutControlItem, "NombreOperador", eCartaPorteSeccion.FiguraTransporte_Operador)
                ShowHideField(NumRegIdTribLayoutControlItem, "NumRegIdTribOperador", eCartaPorteSeccion.FiguraTransporte_Operador)
                ShowHideField(ResidenciaFiscalLayoutControlItem, "ResidenciaFiscalOperador", eCartaPorteSeccion.FiguraTransporte_Operador)
            Case eFiguraTransporte.Propietario
                eSeccion = eCartaPorteSeccion.FiguraTransporte_Propietario_Domicilio
                ShowHideField(RFCLayoutControlItem, "RFCPropietario", eCartaPorteSeccion.FiguraTransporte_Propietario)
                ShowHideField(NombreLayoutControlItem, "NombrePropietario", eCartaPorteSeccion.FiguraTransporte_Propietario)
                ShowHideField(NumRegIdTribLayoutControlItem, "NumRegIdTribPropietario", eCartaPorteSeccion.FiguraTransporte_Propietario)
                ShowHideField(ResidenciaFiscalLayoutControlItem, "ResidenciaFiscalPropietario", eCartaPorteSeccion.FiguraTransporte_Propietario)
            Case eFiguraTransporte.Arrendatario
                eSeccion = eCartaPorteSeccion.FiguraTransporte_Arrendatario_Domicilio
                ShowHideField(RFCLayoutControlItem, "RFCArrendatario", eCartaPorteSeccion.FiguraTransporte_Arrendatario)
                ShowHideField(NombreLayoutControlItem, "NombreArrendatario", eCartaPorteSeccion.FiguraTransporte_Arrendatario)
                ShowHideField(NumRegIdTribLayoutControlItem, "NumRegIdTribArrendatario", eCartaPorteSeccion.FiguraTransporte_Arrendatario)
                ShowHideField(ResidenciaFiscalLayoutControlItem, "ResidenciaFiscalArrendatario", eCartaPorteSeccion.FiguraTransporte_Arrendatario)
            Case eFiguraTransporte.Notificado
                eSeccion = eCartaPorteSeccion.FiguraTransporte_Notificado_Domicilio
                ShowHideField(RFCLayoutControlItem, "RFCNotificado", eCartaPorteSeccion.FiguraTransporte_Notificado)
                ShowHideField(NombreLayoutControlItem, "NombreNotificado", eCartaPorteSeccion.FiguraTransporte_Notificado)
                ShowHideField(NumRegIdTribLayoutControlItem, "NumRegIdTribNotificado", eCartaPorteSeccion.FiguraTransporte_Notificado)
                ShowHideField(ResidenciaFiscalLayoutControlItem, "ResidenciaFiscalNotificado", eCartaPorteSeccion.FiguraTransporte_Notificado)
        End Select
        'Domicilio
        ShowHideField(CalleLayoutControlItem, "Calle", eSeccion)
        ShowHideField(NumExteriorLayoutControlItem, "NumeroExterior", eSeccion)
        ShowHideField(NumInteriorLayoutControlItem, "NumeroInterior", eSeccion)
        ShowHideField(ColoniaLayoutControlItem, "Colonia", eSeccion)
        ShowHideField(LocalidadLayoutControlItem, "Localidad", eSeccion)
        ShowHideField(ReferenciaLayoutControlItem, "Referencia", eSeccion)
        ShowHideField(MunicipioLayoutControlItem, "Municipio", eSeccion)
        ShowHideField(EstadoLayoutControlItem, "Estado", eSeccion)
        ShowHideField(PaisLayoutControlItem, "Pais", eSeccion)
        ShowHideField(CodigoPostalLayoutControlItem, "CodigoPostal", eSeccion)

        ' These items are marked mandatory regardless of the field configuration. FormIsValid
        ' still checks only the side that matches the foreign-party check box.
        CLS_Funciones.ChangeFieldTypeMandatory(RFCLayoutControlItem, eTipoObligacion.Mandatorio)
        CLS_Funciones.ChangeFieldTypeMandatory(NumRegIdTribLayoutControlItem, eTipoObligacion.Mandatorio)
        CLS_Funciones.ChangeFieldTypeMandatory(ResidenciaFiscalLayoutControlItem, eTipoObligacion.Mandatorio)
        If FiguraTransporte = eFiguraTransporte.Operador Then
            CLS_Funciones.ChangeFieldTypeMandatory(NumLicenciaLayoutControlItem, eTipoObligacion.Mandatorio)
        End If
    End Sub

    ''' <summary>
    ''' Ensures the selected party's Info exists, then serializes it and reads it back as operator
    ''' info so the shared fields are read through one type. NumLicencia is read only for Operador.
    ''' </summary>
    Private Sub SetControlsValues()
        Try
            Dim Json As String = String.Empty
            Select Case FiguraTransporte
                Case eFiguraTransporte.Operador
                    If OperadorInfo Is Nothing Then
                        OperadorInfo = New CLS_CartaPorteOperador_Info
                    End If
                    ' The license item is forced visible for the operator even if the field
                    ' configuration hid it during SetupCapture.
                    NumLicenciaLayoutControlItem.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
                    Json = CLS_Json.SerializeObject(OperadorInfo)
                Case eFiguraTransporte.Propietario
                    If PropietarioInfo Is Nothing Then
                        PropietarioInfo = New CLS_CartaPortePropietario_Info
                    End If
                    Json = CLS_Json.SerializeObject(PropietarioInfo)
                Case eFiguraTransporte.Arrendatario
                    If ArrendatarioInfo Is Nothing Then
                        ArrendatarioInfo = New CLS_CartaPorteArrendatario_Info
                    End If
                    Json = CLS_Json.SerializeObject(ArrendatarioInfo)
                Case eFiguraTransporte.Notificado
                    If NotificadoInfo Is Nothing Then
                        NotificadoInfo = New CLS_CartaPorteNotificado_Info
                    End If
                    Json = CLS_Json.SerializeObject(NotificadoInfo)
            End Select
            Dim figuraInfo As CLS_CartaPorteOperador_Info
            figuraInfo = TryCast(CLS_Json.DeserializeObject(Json, GetType(CLS_CartaPorteOperador_Info)), CLS_CartaPorteOperador_Info)
            ExtranjeroCheckEdit.Checked = figuraInfo.Extranjero
            RFCButtonEdit.Text = figuraInfo.RFC
            NombreTextEdit.Text = figuraInfo.Nombre
            NumeroRegistroTributarioTextEdit.Text = figuraInfo.NumRegIdTrib
            ResidenciaFiscalButtonEdit.Text = figuraInfo.ResidenciaFiscal
            If FiguraTransporte = eFiguraTransporte.Operador Then
                NumeroLicenciaTextEdit.Text = figuraInfo.NumLicencia
            End If
            ' A stored address turns on the address check box, which enables the address editors
            ' through its CheckedChanged handler; no address leaves them disabled.
            If figuraInfo.Domicilio IsNot Nothing Then
                DomicilioCheckEdit.Checked = True
                With figuraInfo.Domicilio
                    CalleTextEdit.Text = .Calle
                    NumeroExteriorTextEdit.Text = .NumeroExterior
                    NumeroInteriorTextEdit.Text = .NumeroInterior
                    ColoniaButtonEdit.Text = .Colonia
                    LocalidadButtonEdit.Text = .Localidad
                    ReferenciaTextEdit.Text = .Referencia
                    MunicipioButtonEdit.Text = .Municipio
                    EstadoButtonEdit.Text = .Estado
                    PaisButtonEdit.Text = .Pais
                    CodigoPostalButtonEdit.Text = .CodigoPostal
                End With
            Else
                DomicilioCheckEdit.Checked = False
            End If
        Catch ex As Exception
            ' Rethrows with the method name prefixed; the Activated handler shows the message.
            Throw New Exception(String.Format("SetControlsValues: {0}", ex.Message))
        End Try
    End Sub

    ''' <summary>
    ''' Builds operator-shaped info from the editors, serializes it, then deserializes it into the
    ''' Info type of the selected party, so only that party's property is replaced. The other three
    ''' are left untouched.
    ''' </summary>
    Private Sub GetControlsValues()
        Try
            Dim figuraInfo As New CLS_CartaPorteOperador_Info
            With figuraInfo
                .Extranjero = ExtranjeroCheckEdit.Checked
                .Nombre = NombreTextEdit.Text
                ' Foreign parties get a blank RFC, and domestic parties get blank tax registration
                ' and residence, whatever those disabled editors still contain.
                If .Extranjero Then
                    .RFC = ""
                    .NumRegIdTrib = NumeroRegistroTributarioTextEdit.Text
                    .ResidenciaFiscal = ResidenciaFiscalButtonEdit.Text
                Else
                    .RFC = RFCButtonEdit.Text
                    .NumRegIdTrib = ""
                    .ResidenciaFiscal = ""
                End If
                If FiguraTransporte = eFiguraTransporte.Operador Then
                    figuraInfo.NumLicencia = NumeroLicenciaTextEdit.Text
                End If
                ' The object is new, so Domicilio is created whenever the check box is on and is
                ' Nothing when it is off.
                If DomicilioCheckEdit.Checked Then
                    If .Domicilio Is Nothing Then
                        .Domicilio = New CLS_Domicilio_Info()
                    End If
                Else
                    .Domicilio = Nothing
                End If
                If .Domicilio IsNot Nothing Then
                    With .Domicilio
                        .Calle = CalleTextEdit.Text
                        .NumeroExterior = NumeroExteriorTextEdit.Text
                        .NumeroInterior = NumeroInteriorTextEdit.Text
                        .Colonia = ColoniaButtonEdit.Text
                        .Localidad = LocalidadButtonEdit.Text
                        .Referencia = ReferenciaTextEdit.Text
                        .Municipio = MunicipioButtonEdit.Text
                        .Estado = EstadoButtonEdit.Text
                        .Pais = PaisButtonEdit.Text
                        .CodigoPostal = CodigoPostalButtonEdit.Text
                    End With
                End If
            End With
            Dim Json As String = CLS_Json.SerializeObject(figuraInfo)
            Select Case FiguraTransporte
                Case eFiguraTransporte.Operador
                    OperadorInfo = TryCast(CLS_Json.DeserializeObject(Json, GetType(CLS_CartaPorteOperador_Info)), CLS_CartaPorteOperador_Info)
                Case eFiguraTransporte.Propietario
                    PropietarioInfo = TryCast(CLS_Json.DeserializeObject(Json, GetType(CLS_CartaPortePropietario_Info)), CLS_CartaPortePropietario_Info)
                Case eFiguraTransporte.Arrendatario
                    ArrendatarioInfo = TryCast(CLS_Json.DeserializeObject(Json, GetType(CLS_CartaPorteArrendatario_Info)), CLS_CartaPorteArrendatario_Info)
                Case eFiguraTransporte.Notificado
                    NotificadoInfo = TryCast(CLS_Json.DeserializeObject(Json, GetType(CLS_CartaPorteNotificado_Info)), CLS_CartaPorteNotificado_Info)
            End Select
        Catch ex As Exception
            Throw New Exception(String.Format("GetControlsValues: {0}", ex.Message))
        End Try
    End Sub

    ''' <summary>
    ''' Each check reports a problem by throwing; the first exception's message is shown and the
    ''' form returns False. Only fields relevant to the current check boxes and party are checked.
    ''' </summary>
    Private Function FormIsValid() As Boolean
        Try
            ' Raises Validating on all child editors, so the catalog handlers above run even for
            ' editors the user never left.
            Me.ValidateChildren(ValidationConstraints.None)
            CLS_Funciones.VerifyHelpsValues(FieldsControls)
            CLS_Funciones.FieldIsValid(NombreLayoutControlItem)
            If ExtranjeroCheckEdit.Checked Then
                CLS_Funciones.FieldIsValid(NumRegIdTribLayoutControlItem)
                CLS_Funciones.FieldIsValid(ResidenciaFiscalLayoutControlItem)
            Else
                CLS_Funciones.FieldIsValid(RFCLayoutControlItem)
            End If
            If FiguraTransporte = eFiguraTransporte.Operador Then
                CLS_Funciones.FieldIsValid(NumLicenciaLayoutControlItem)
            End If
            If DomicilioCheckEdit.Checked Then
                CLS_Funciones.FieldIsValid(ColoniaLayoutControlItem)
                CLS_Funciones.FieldIsValid(LocalidadLayoutControlItem)
                CLS_Funciones.FieldIsValid(PaisLayoutControlItem)
                CLS_Funciones.FieldIsValid(EstadoLayoutControlItem)
                CLS_Funciones.FieldIsValid(MunicipioLayoutControlItem)
                CLS_Funciones.FieldIsValid(CodigoPostalLayoutControlItem)
                CLS_Funciones.FieldIsValid(CalleLayoutControlItem)
                CLS_Funciones.FieldIsValid(NumExteriorLayoutControlItem)
                CLS_Funciones.FieldIsValid(NumInteriorLayoutControlItem)
                CLS_Funciones.FieldIsValid(ReferenciaLayoutControlItem)
            End If
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Help entry for the address and residence editors; the chosen key is written into the editor
    ''' by ShowHelp_GetData, and nothing else is filled in from the row.
    ''' </summary>
    Private Sub ShowHelp(ByVal sender As Object, filter As String)
        If bEnableEvents Then
            bEnableEvents = False
            Try
                Dim dr As DataRow = ShowHelp_GetData(sender, filter)
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Finally
                bEnableEvents = True
            End Try
        End If
    End Sub

    ''' <summary>
    ''' The editor's Tag must hold field info naming the help catalog and its key column. The
    ''' current text is passed as the starting value, and the editor receives the chosen row's key.
    ''' Any failure, including a missing Tag, is rethrown with a "ShowHelp:" prefix.
    ''' </summary>
    Private Function ShowHelp_GetData(ByVal sender As Object, filter As String) As DataRow
        Try
            Dim be As DevExpress.XtraEditors.ButtonEdit = CType(sender, DevExpress.XtraEditors.ButtonEdit)
            Dim fieldInfo As CLS_Field_Info = TryCast(be.Tag, CLS_Field_Info)
            Dim dt As DataTable = GetHelpTable(fieldInfo.HelpBookName, filter)
            Dim dr As DataRow = CLS_Funciones.ShowHelp(fieldInfo.HelpBookName, dt, be.Text)
            If dr IsNot Nothing Then
                Dim keyvalue As String = CStr(dr(fieldInfo.HelpKeyFieldName))
                be.Text = keyvalue
            End If
            Return dr
        Catch ex As Exception
            Throw New Exception(String.Format("ShowHelp: {0}", ex.Message))
        End Try
    End Function

    ''' <summary>
    ''' Unfiltered tables are cached by catalog name. A filtered request first drops any cached copy
    ''' and never stores its result. For example, "Estado" with no filter is fetched and cached, a
    ''' later "Estado" with "[Pais] = 'MEX'" removes it and fetches fresh, and the next unfiltered
    ''' call fetches again.
    ''' </summary>
    Public Function GetHelpTable(ByVal catalogo As String, filter As String) As DataTable
        If ds_helps Is Nothing Then
            ds_helps = New DataSet("Ayudas")
        Else
            'si hay un filtro
            If ds_helps.Tables.Contains(catalogo) AndAlso Not String.IsNullOrWhiteSpace(filter) Then
                ds_helps.Tables.Remove(catalogo)
            End If
        End If
        ' A hit here happens only for unfiltered calls, because a filtered call has already
        ' removed any cached copy.
        If ds_helps.Tables.Contains(catalogo) Then
            Return ds_helps.Tables(catalogo)
        Else
            Dim dt As DataTable = CLS_Catalogos_BAL.GetSimpleHelpTable(catalogo, filter)
            ' Only unfiltered results are stored, so a filtered subset can't be served later as
            ' the full catalog.
            If String.IsNullOrWhiteSpace(filter) Then ds_helps.Tables.Add(dt)
            Return dt
        End If
    End Function

    ''' <summary>
    ''' Applies the configuration for one field and section to a layout item and records its editor.
    ''' Each call adds an entry, so calling SetupCapture again would add each editor a second time.
    ''' </summary>
    Public Sub ShowHideField(item As DevExpress.XtraLayout.LayoutControlItem, fieldname As String, ByVal section As eCartaPorteSeccion)
        If CamposCartaPorte Is Nothing Then
            Dim BAL As New CLS_OperacionCartaPorte_BAL
            CamposCartaPorte = BAL.GetCamposCartaPorte()
        End If
        CLS_Funciones.ShowHideField(eTipoTransporte.Ninguno, CamposCartaPorte, item, fieldname, section)
        If FieldsControls Is Nothing Then
            FieldsControls = New List(Of Control)
        End If
        FieldsControls.Add(item.Control)
    End Sub

    ''' <summary>
    ''' Builds a row filter from the parent editor, with quotes doubled. For example, Estado with
    ''' Pais "MEX" gives "[Pais] = 'MEX'", and Colonia with postal code O'1 gives "[CODIGO_POSTAL] =
    ''' 'O''1'". Unknown fields or a sender without field info give an empty string, meaning no
    ''' filter.
    ''' </summary>
    Private Function GetFilter(ByVal sender As Object) As String
        Dim fi As CLS_Field_Info = TryCast(sender.tag, CLS_Field_Info)
        If fi IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(fi.FieldName) Then
            ' Field names are trimmed and upper-cased, so a Tag field name of "Colonia " still
            ' matches.
            Select Case fi.FieldName.Trim.ToUpper
                Case "COLONIA"
                    Return String.Format("[{0}] = '{1}'", "CODIGO_POSTAL", CodigoPostalButtonEdit.Text.Trim.Replace("'", "''"))
                Case "LOCALIDAD"
                    Return String.Format("[{0}] = '{1}'", "ESTADO", EstadoButtonEdit.Text.Trim.Replace("'", "''"))
                Case "MUNICIPIO"
                    Return String.Format("[{0}] = '{1}'", "ESTADO", EstadoButtonEdit.Text.Trim.Replace("'", "''"))
                Case "ESTADO"
                    Return String.Format("[{0}] = '{1}'", "Pais", PaisButtonEdit.Text.Trim.Replace("'", "''"))
                Case "CODIGOPOSTAL"
                    Return String.Format("[{0}] = '{1}'", "Estado", EstadoButtonEdit.Text.Trim.Replace("'", "''"))
            End Select
        End If
        Return ""
    End Function

#End Region

End Class
End Namespace
