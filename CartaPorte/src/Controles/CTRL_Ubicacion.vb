' Captures one origin or destination location of a transport waybill in a form control.
' SetupCapture relabels the fields and shows or hides them by location type and transport type.
' SetControlsValues loads an info object into the editors, and GetControlsValues writes the
' editors back into that same object. Catalog lookups go through ShowHelp or ShowHelp_GetData,
' which take a table from GetHelpTable (cached in ds_helps when unfiltered) and copy the chosen
' key into the editor, while bEnableEvents blocks a second lookup during one in progress.
' CheckMandatoryTipoEstacion is re-run from the TransporteInternacional setter, the country change
' event, setup, GetControlsValues and ControlIsValid, so TipoUbicacion, UbicacionIntermedia and
' TipoTransporte should be set before Load.
Imports System.Text.RegularExpressions
Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraLayout
Imports MinetraPresentation.DXForms.Config
Imports MinetraPresentation.DXForms
Imports System.Text
Imports CartaPorteCore.General
Imports CartaPorteCore.General.CLS_Enumeradores
Imports CartaPorteCore.EntityObjects
Imports CartaPorteCore.BusinessLayer
Imports CartaPorteCore.BusinessLayer.Catalogos
Imports CartaPorte.Classes
Imports CLS_Funciones = CartaPorte.Classes.CLS_Funciones

Namespace Controles
Public Class CTRL_Ubicacion

    ''' <summary>
    ''' Guard for the lookup buttons: it is set False while a help dialog is open and restored in
    ''' Finally, so a click during a lookup does nothing.
    ''' </summary>
    Private bEnableEvents As Boolean = True
    ''' <summary>
    ''' Holds the info object last passed to SetControlsValues; GetControlsValues writes into this
    ''' same instance, so members it never assigns keep the values loaded earlier.
    ''' </summary>
    Dim m_ubicacion_info As CLS_CartaPorteUbicacion_Info

    Private m_TransporteInternacional As Boolean
    ''' <summary>
    ''' Field configuration, loaded on the first ShowHideField call and reused by every later call.
    ''' </summary>
    Private CamposCartaPorte As List(Of CLS_Field_Info)
    ''' <summary>
    ''' Controls of the layout items passed to ShowHideField, in call order; setup adds to the list
    ''' without clearing it, and ControlIsValid passes it to VerifyHelpsValues.
    ''' </summary>
    Private FieldsControls As List(Of Control)

    ''' <summary>
    ''' Raised with the spin editor as sender whenever the distance value changes, including when
    ''' SetControlsValues assigns a different value.
    ''' </summary>
    Public Event OnDistanciaChanged As EventHandler

    Public Property TipoUbicacion As eTipoUbicacion

    ''' <summary>
    ''' When True, CheckMandatoryTipoEstacion hides the station-type item and writes "02" into it,
    ''' and GetControlsValues stores "02" as the station type.
    ''' </summary>
    Property UbicacionIntermedia As Boolean

    ''' <summary>
    ''' Catalog tables keyed by catalog name; being public it can be assigned from outside so
    ''' several controls share one cache, and it is created on first use if still Nothing.
    ''' </summary>
    Public Property ds_helps As DataSet

    Property TipoTransporte As eTipoTransporte

    ''' <summary>
    ''' Setting this re-evaluates the station-type field immediately, so it changes editor state
    ''' even when set before Load.
    ''' </summary>
    Property TransporteInternacional As Boolean
        Get
            Return m_TransporteInternacional
        End Get
        Set(value As Boolean)
            m_TransporteInternacional = value
            CheckMandatoryTipoEstacion()
        End Set
    End Property

    Private Sub CTRL_Ubicacion_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Any exception from setup is shown, the layout update begun by setup is ended, and the
        ' control is shown as far as setup got.
        Try
            SetupCapture()
        Catch ex As Exception
            LayoutControl1.EndUpdate()
            MessageBox.Show(String.Format("CTRL_Ubicacion_Load: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' The country feeds the station-type rule: for international maritime, air or rail transport
    ''' the station-type editor is enabled only while the country text is MEX.
    ''' </summary>
    Private Sub PaisButtonEdit_EditValueChanged(sender As Object, e As EventArgs) Handles PaisButtonEdit.EditValueChanged
        CheckMandatoryTipoEstacion()
    End Sub

    Private Sub DistanciaRecorridaSpinEdit_EditValueChanged(sender As Object, e As EventArgs) Handles DistanciaRecorridaSpinEdit.EditValueChanged
        RaiseEvent OnDistanciaChanged(sender, New EventArgs)
    End Sub

    ''' <summary>
    ''' Picks a location from its catalog and copies the address and tax columns of the chosen row
    ''' into the editors; the help row must contain every column named here, or Item throws and the
    ''' message box shows the error. Assigning PaisButtonEdit.Text fires its EditValueChanged
    ''' handler, so the station-type rule re-runs with the new country.
    ''' </summary>
    Private Sub IDUbicacionButtonEdit_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles IDUbicacionButtonEdit.ButtonClick
        If bEnableEvents = False Then
            Exit Sub
        End If
        bEnableEvents = False
        Try

            ' An empty filter lets GetHelpTable return the whole catalog from its cache.
            Dim row As DataRow = ShowHelp_GetData(sender, String.Empty)
            If row IsNot Nothing Then
                RFCButtonEdit.Text = row.Item("RFC").ToString
                NombreTextEdit.Text = row.Item("Nombre").ToString
                NumRegIdTribTextEdit.Text = row.Item("NumRegIdTrib").ToString
                ResidenciaFiscalButtonEdit.Text = row.Item("ResidenciaFiscal").ToString
                NumEstacionButtonEdit.Text = row.Item("NumEstacion").ToString
                NombreEstacionTextEdit.Text = row.Item("NombreEstacion").ToString
                TipoEstacionButtonEdit.Text = row.Item("TipoEstacion").ToString
                PaisButtonEdit.Text = row.Item("Pais").ToString
                EstadoButtonEdit.Text = row.Item("Estado").ToString
                CodigoPostalButtonEdit.Text = row.Item("CodigoPostal").ToString
                MunicipioButtonEdit.Text = row.Item("Municipio").ToString
                LocalidadButtonEdit.Text = row.Item("Localidad").ToString
                ColoniaButtonEdit.Text = row.Item("Colonia").ToString
                CalleTextEdit.Text = row.Item("Calle").ToString
                NumExteriorTextEdit.Text = row.Item("NumeroExterior").ToString
                NumInteriorTextEdit.Text = row.Item("NumeroInterior").ToString
                ReferenciaTextEdit.Text = row.Item("Referencia").ToString
            End If
        Catch ex As Exception
            MessageBox.Show(String.Format("NumEstacionButtonEdit_ButtonClick: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            bEnableEvents = True
        End Try
    End Sub

    Private Sub RFCButtonEdit_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles RFCButtonEdit.ButtonClick

    End Sub

    ''' <summary>
    ''' Offers only stations of the current transport mode: the mode is mapped to its transport key
    ''' and used as a row filter, and the chosen row's DESCRIPCION fills the station name, while
    ''' ShowHelp_GetData has already written the key column into this editor.
    ''' </summary>
    Private Sub NumEstacionButtonEdit_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles NumEstacionButtonEdit.ButtonClick
        If bEnableEvents = False Then
            Exit Sub
        End If
        bEnableEvents = False
        Try

            Dim clave_transporte As String = CLS_CveTransporte_BAL.GetClaveTransporte(TipoTransporte)
            ' If GetClaveTransporte returns K the filter reads [CLAVE_TRANSPORTE] = 'K'; being
            ' non-empty, it makes GetHelpTable reload the catalog instead of using the cache.
            Dim row As DataRow = ShowHelp_GetData(sender, String.Format("[{0}] = '{1}'", "CLAVE_TRANSPORTE", clave_transporte))
            If row IsNot Nothing Then
                NombreEstacionTextEdit.Text = row.Item("DESCRIPCION")
            End If

        Catch ex As Exception
            MessageBox.Show(String.Format("NumEstacionButtonEdit_ButtonClick: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            bEnableEvents = True
        End Try
    End Sub

    ''' <summary>
    ''' Shared click handler for the address, country and residence catalogs; each lookup is
    ''' narrowed through GetFilter by the field above it in the address hierarchy.
    ''' </summary>
    Private Sub ButtonEdit_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles EstadoButtonEdit.ButtonClick, CodigoPostalButtonEdit.ButtonClick, ColoniaButtonEdit.ButtonClick, LocalidadButtonEdit.ButtonClick, MunicipioButtonEdit.ButtonClick, PaisButtonEdit.ButtonClick, ResidenciaFiscalButtonEdit.ButtonClick
        ShowHelp(sender, GetFilter(sender))
    End Sub

    ''' <summary>
    ''' Builds a DataTable row-filter expression from the Tag's field name and the parent editor's
    ''' current text. Single quotes are doubled so the text stays one string literal, e.g. a state
    ''' typed as D'Or gives [ESTADO] = 'D''Or'. A missing Tag or any field name other than the five
    ''' listed gives an empty string, meaning no filter.
    ''' </summary>
    Private Function GetFilter(sender As Object) As String
        Dim field As CLS_Field_Info = TryCast(sender.tag, CLS_Field_Info)
        If field IsNot Nothing AndAlso String.IsNullOrWhiteSpace(field.FieldName) = False Then
            ' The field name is compared trimmed and upper-cased, so Tag casing does not matter.
            Select Case field.FieldName.Trim.ToUpper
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

    ''' <summary>
    ''' Catalog check for editors whose value stands on its own: non-empty text must exist in the
    ''' editor's catalog, otherwise e.Cancel keeps focus in the editor. Empty text and editors
    ''' without a field Tag pass, and an exception is shown while leaving Cancel False.
    ''' </summary>
    Private Sub ButtonEdit_Validating(sender As Object, e As CancelEventArgs) Handles IDUbicacionButtonEdit.Validating, PaisButtonEdit.Validating, ResidenciaFiscalButtonEdit.Validating, TipoEstacionButtonEdit.Validating, NumEstacionButtonEdit.Validating
        Try
            Dim edit As ButtonEdit = CType(sender, ButtonEdit)
            If String.IsNullOrWhiteSpace(edit.Text) = False Then
                Dim infoF As CLS_Field_Info = TryCast(edit.Tag, CLS_Field_Info)
                If infoF IsNot Nothing Then
                    e.Cancel = Not ExistsInCatalog(sender)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(String.Format("ButtonEdit_Validating: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub

    ''' <summary>
    ''' Address editors are checked against their catalog only when the country is MEX; for any
    ''' other country any text is accepted. The check uses the same parent filter as GetFilter, so
    ''' for example a colony must belong to the entered postal code.
    ''' </summary>
    Private Sub DomicilioButtonEdit_Validating(sender As Object, e As CancelEventArgs) Handles EstadoButtonEdit.Validating, ColoniaButtonEdit.Validating, CodigoPostalButtonEdit.Validating, LocalidadButtonEdit.Validating, MunicipioButtonEdit.Validating
        Try
            Dim edit As ButtonEdit = CType(sender, ButtonEdit)
            If String.IsNullOrWhiteSpace(edit.Text) = False Then
                Dim infoF As CLS_Field_Info = TryCast(edit.Tag, CLS_Field_Info)
                If infoF IsNot Nothing Then

                    If Not PaisButtonEdit.Text.Trim.Equals("MEX", StringComparison.OrdinalIgnoreCase) Then
                        Exit Sub
                    End If

                    Dim filter As New StringBuilder
                    filter.Append(GetFilter(sender))
                    e.Cancel = Not (ExistsInCatalog(sender, filter))
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(String.Format("ButtonEdit_Validating: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub

    ''' <summary>
    ''' Called from Load; labels and visibility follow TipoUbicacion and TipoTransporte as they are
    ''' at that moment. A TipoUbicacion other than Origen or Destino keeps the designer labels and
    ''' takes the destination branch for field visibility.
    ''' </summary>
    Sub SetupCapture()
        LayoutControl1.BeginUpdate()
        ' Default timestamp; SetControlsValues overwrites it when called.
        FechaHoraDateEdit.DateTime = Now


        Dim es_origen As Boolean = False
        Select Case TipoUbicacion
            Case eTipoUbicacion.Origen
                es_origen = True
                IDUbicacionLayoutControlItem.Text = "ID Origen (OR)"
                RFCLayoutControlItem.Text = "RFC del Remitente"
                NombreLayoutControlItem.Text = "Nombre del Remitente"
                FechaHoraLayoutControlItem.Text = "Fecha/Hora Salida"
                ExtranjeroCheckEdit.Text = "¿Remitente extranjero?"
            Case eTipoUbicacion.Destino
                es_origen = False
                IDUbicacionLayoutControlItem.Text = "ID Destino (DE)"
                RFCLayoutControlItem.Text = "RFC del Destinatario"
                NombreLayoutControlItem.Text = "Nombre del Destinatario"
                FechaHoraLayoutControlItem.Text = "Fecha/Hora llegada"
                ExtranjeroCheckEdit.Text = "¿Destinatario extranjero?"
        End Select

        ' These two items use the Ubicacion section for both sides, while the identity items below
        ' use the Origen or Destino section, so their configuration can differ per side.
        ShowHideField(TipoEstacionLayoutControlItem, "TipoEstacion", eCartaPorteSeccion.Ubicacion)

        ShowHideField(DistanciaRecorridaLayoutControlItem, "DistanciaRecorrida", eCartaPorteSeccion.Ubicacion)


        If es_origen Then
            ShowHideField(IDUbicacionLayoutControlItem, "IDOrigen", eCartaPorteSeccion.Origen)
            ShowHideField(RFCLayoutControlItem, "RFCRemitente", eCartaPorteSeccion.Origen)
            ShowHideField(NombreLayoutControlItem, "NombreRemitente", eCartaPorteSeccion.Origen)
            ShowHideField(NumRegIdTribLayoutControlItem, "NumRegIdTrib", eCartaPorteSeccion.Origen)
            ShowHideField(ResidenciaFiscalLayoutControlItem, "ResidenciaFiscal", eCartaPorteSeccion.Origen)
            ShowHideField(NumEstacionLayoutControlItem, "NumEstacion", eCartaPorteSeccion.Origen)
            ShowHideField(NombreEstacionLayoutControlItem, "NombreEstacion", eCartaPorteSeccion.Origen)
            ShowHideField(NavegacionTraficoLayoutControlItem, "NavegacionTrafico", eCartaPorteSeccion.Origen)
            ShowHideField(FechaHoraLayoutControlItem, "FechaHoraSalida", eCartaPorteSeccion.Origen)

        Else
            ShowHideField(IDUbicacionLayoutControlItem, "IDDestino", eCartaPorteSeccion.Destino)
            ShowHideField(RFCLayoutControlItem, "RFCDestinatario", eCartaPorteSeccion.Destino)
            ShowHideField(NombreLayoutControlItem, "NombreDestinatario", eCartaPorteSeccion.Destino)
            ShowHideField(NumRegIdTribLayoutControlItem, "NumRegIdTrib", eCartaPorteSeccion.Destino)
            ShowHideField(ResidenciaFiscalLayoutControlItem, "ResidenciaFiscal", eCartaPorteSeccion.Destino)
            ShowHideField(NumEstacionLayoutControlItem, "NumEstacion", eCartaPorteSeccion.Destino)
            ShowHideField(NombreEstacionLayoutControlItem, "NombreEstacion", eCartaPorteSeccion.Destino)
            ShowHideField(NavegacionTraficoLayoutControlItem, "NavegacionTrafico", eCartaPorteSeccion.Destino)
            ShowHideField(FechaHoraLayoutControlItem, "FechaHoraProgLlegada", eCartaPorteSeccion.Destino)


        End If

        ' Dirección
        ShowHideField(CalleLayoutControlItem, "Calle", eCartaPorteSeccion.Domicilio)
        ShowHideField(NumeroExteriorLayoutControlItem, "NumeroExterior", eCartaPorteSeccion.Domicilio)
        ShowHideField(NumeroInteriorLayoutControlItem, "NumeroInterior", eCartaPorteSeccion.Domicilio)
        ShowHideField(ColoniaLayoutControlItem, "Colonia", eCartaPorteSeccion.Domicilio)
        ShowHideField(LocalidadLayoutControlItem, "Localidad", eCartaPorteSeccion.Domicilio)
        ShowHideField(ReferenciaLayoutControlItem, "Referencia", eCartaPorteSeccion.Domicilio)
        ShowHideField(MunicipioLayoutControlItem, "Municipio", eCartaPorteSeccion.Domicilio)
        ShowHideField(EstadoLayoutControlItem, "Estado", eCartaPorteSeccion.Domicilio)
        ShowHideField(PaisLayoutControlItem, "Pais", eCartaPorteSeccion.Domicilio)
        ShowHideField(CodigoPostalLayoutControlItem, "CodigoPostal", eCartaPorteSeccion.Domicilio)

        ' The ID, RFC, tax-registration and fiscal-residence items are marked optional after their
        ' ShowHideField calls; whether RFC or the foreign pair is checked depends on the foreign
        ' check box in ControlIsValid.
        CLS_Funciones.ChangeFieldTypeMandatory(IDUbicacionLayoutControlItem, eTipoObligacion.Opcional)
        CLS_Funciones.ChangeFieldTypeMandatory(RFCLayoutControlItem, eTipoObligacion.Opcional)
        CLS_Funciones.ChangeFieldTypeMandatory(NumRegIdTribLayoutControlItem, eTipoObligacion.Opcional)
        CLS_Funciones.ChangeFieldTypeMandatory(ResidenciaFiscalLayoutControlItem, eTipoObligacion.Opcional)


        ' An origin has no traveled distance: the item is marked prohibited and hidden regardless
        ' of what ShowHideField set above.
        If es_origen Then
            CLS_Funciones.ChangeFieldTypeMandatory(DistanciaRecorridaLayoutControlItem, eTipoObligacion.Prohibido)
            DistanciaRecorridaLayoutControlItem.Visibility = LayoutVisibility.Never
        End If

        ' Ocultamos el botón del RFC
        RFCButtonEdit.Properties.Buttons.Clear()
        ' Applies the station-type rule while the layout update is still open, before EndUpdate.
        CheckMandatoryTipoEstacion()
        LayoutControl1.EndUpdate()
    End Sub

    ''' <summary>
    ''' Loads an info object into the editors and keeps it for GetControlsValues; Nothing is
    ''' replaced by a new object stamped with the current time. Errors are rethrown with the method
    ''' name prefixed and the original as inner exception.
    ''' </summary>
    Sub SetControlsValues(ubicacion_info As CLS_CartaPorteUbicacion_Info)
        Try
            If ubicacion_info Is Nothing Then
                ubicacion_info = New CLS_CartaPorteUbicacion_Info
                ubicacion_info.FechaHora = Now
            End If
            m_ubicacion_info = ubicacion_info

            With ubicacion_info
                ' Only digits of the stored ID are shown, e.g. a stored "OR000123" appears as
                ' "000123", and GetControlsValues stores the editor text as shown.
                Dim rgx As New Regex("[^0-9]")
                IDUbicacionButtonEdit.Text = rgx.Replace(If(String.IsNullOrWhiteSpace(.IDUbicacion), "", .IDUbicacion), "")
                ExtranjeroCheckEdit.Checked = .Extranjero
                RFCButtonEdit.Text = .RFC
                NombreTextEdit.Text = .Nombre
                NumRegIdTribTextEdit.Text = .NumRegIdTrib
                ResidenciaFiscalButtonEdit.Text = .ResidenciaFiscal
                NumEstacionButtonEdit.Text = .NumEstacion
                NombreEstacionTextEdit.Text = .NombreEstacion
                FechaHoraDateEdit.DateTime = .FechaHora

                ' Combo index 0 is Altura and 1 is Cabotaje, and GetControlsValues maps back with
                ' the same indexes, so the combo's item order must match; any other value clears
                ' the selection.
                Select Case .NavegacionTrafico
                    Case eNavegacionTrafico.Altura
                        NavegacionTraficoComboBoxEdit.SelectedIndex = 0
                    Case eNavegacionTrafico.Cabotaje
                        NavegacionTraficoComboBoxEdit.SelectedIndex = 1
                    Case Else
                        NavegacionTraficoComboBoxEdit.SelectedIndex = -1
                End Select

                TipoEstacionButtonEdit.Text = .TipoEstacion
                DistanciaRecorridaSpinEdit.Value = .DistanciaRecorrida

                ' Without a Domicilio the address editors keep whatever text they already held.
                If .Domicilio IsNot Nothing Then
                    PaisButtonEdit.Text = .Domicilio.Pais
                    CodigoPostalButtonEdit.Text = .Domicilio.CodigoPostal
                    EstadoButtonEdit.Text = .Domicilio.Estado
                    MunicipioButtonEdit.Text = .Domicilio.Municipio
                    LocalidadButtonEdit.Text = .Domicilio.Localidad
                    ColoniaButtonEdit.Text = .Domicilio.Colonia
                    CalleTextEdit.Text = .Domicilio.Calle
                    NumInteriorTextEdit.Text = .Domicilio.NumeroInterior
                    NumExteriorTextEdit.Text = .Domicilio.NumeroExterior
                    ReferenciaTextEdit.Text = .Domicilio.Referencia
                End If
            End With
        Catch ex As Exception
            Throw New Exception(String.Format("SetControlsValues: {0}", ex.Message), ex)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the editor values into m_ubicacion_info, creating it if SetControlsValues was never
    ''' called, and returns that same instance, so repeated calls return one shared object.
    ''' </summary>
    Function GetControlsValues() As CLS_CartaPorteUbicacion_Info
        Try
            If m_ubicacion_info Is Nothing Then
                m_ubicacion_info = New CLS_CartaPorteUbicacion_Info
            End If
            m_ubicacion_info.TipoUbicacion = TipoUbicacion
            With m_ubicacion_info
                .IDUbicacion = IDUbicacionButtonEdit.Text
                .TipoUbicacion = TipoUbicacion
                .Intermedio = UbicacionIntermedia
                .Extranjero = ExtranjeroCheckEdit.Checked
                ' Foreign parties get tax registration and residence but no RFC; domestic ones get
                ' the RFC and blanks for the other two, even if the unused editors still hold
                ' text.
                If .Extranjero Then
                    .RFC = String.Empty
                    .NumRegIdTrib = NumRegIdTribTextEdit.Text.Trim
                    .ResidenciaFiscal = ResidenciaFiscalButtonEdit.Text.Trim
                Else
                    .RFC = RFCButtonEdit.Text.Trim
                    .NumRegIdTrib = String.Empty
                    .ResidenciaFiscal = String.Empty
                End If

                .Nombre = NombreTextEdit.Text.Trim
                .NumEstacion = NumEstacionButtonEdit.Text.Trim
                .NombreEstacion = NombreEstacionTextEdit.Text.Trim
                .FechaHora = FechaHoraDateEdit.DateTime

                Select Case NavegacionTraficoComboBoxEdit.SelectedIndex
                    Case 0
                        .NavegacionTrafico = eNavegacionTrafico.Altura
                    Case 1
                        .NavegacionTrafico = eNavegacionTrafico.Cabotaje
                    Case Else
                        .NavegacionTrafico = eNavegacionTrafico.Default
                End Select

                ' The station type is stored only when the rule requires it, and an intermediate
                ' location gets "02" instead of the editor text; each call also updates the
                ' station-type editor's state.
                If CheckMandatoryTipoEstacion() Then
                    If EsOrigenDestinoIntermedio() Then
                        .TipoEstacion = "02"
                    Else
                        .TipoEstacion = TipoEstacionButtonEdit.Text.Trim
                    End If
                Else
                    .TipoEstacion = String.Empty
                End If
                .DistanciaRecorrida = DistanciaRecorridaSpinEdit.Value


                ' Reuses an existing address object, so address members not assigned here keep
                ' their loaded values.
                If .Domicilio Is Nothing Then
                    .Domicilio = New CLS_Domicilio_Info
                End If
                .Domicilio.Pais = PaisButtonEdit.Text.Trim
                .Domicilio.CodigoPostal = CodigoPostalButtonEdit.Text.Trim
                .Domicilio.Estado = EstadoButtonEdit.Text.Trim
                .Domicilio.Municipio = MunicipioButtonEdit.Text.Trim
                .Domicilio.Localidad = LocalidadButtonEdit.Text.Trim
                .Domicilio.Colonia = ColoniaButtonEdit.Text.Trim
                .Domicilio.Calle = CalleTextEdit.Text.Trim
                .Domicilio.NumeroInterior = NumInteriorTextEdit.Text.Trim
                .Domicilio.NumeroExterior = NumExteriorTextEdit.Text.Trim
                .Domicilio.Referencia = ReferenciaTextEdit.Text.Trim
            End With
            Return m_ubicacion_info
        Catch ex As Exception
            Throw New Exception(String.Format("GetControlsValues: {0}", ex.Message), ex)
        End Try
    End Function

    ''' <summary>
    ''' Opens the catalog help for a button editor and ignores the returned row, because
    ''' ShowHelp_GetData already wrote the chosen key into the editor; errors are shown, not thrown.
    ''' </summary>
    Private Sub ShowHelp(sender As Object, filter As String)
        If bEnableEvents = False Then
            Exit Sub
        End If
        bEnableEvents = False
        Try
            ShowHelp_GetData(sender, filter)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            bEnableEvents = True
        End Try
    End Sub

    ''' <summary>
    ''' Loads the catalog named by the editor's Tag, shows the selection dialog starting from the
    ''' current text, and writes the row's key column into the editor. Returns Nothing when no row
    ''' is chosen; any failure, including a Tag that is not a field info, is rethrown with
    ''' "ShowHelp:" prefixed.
    ''' </summary>
    Private Function ShowHelp_GetData(sender As Object, filter As String) As DataRow
        Try
            Dim edit As ButtonEdit = CType(sender, ButtonEdit)
            Dim infoF As CLS_Field_Info = TryCast(edit.Tag, CLS_Field_Info)

            Dim dt As DataTable = GetHelpTable(infoF.HelpBookName, filter)
            Dim row As DataRow = CLS_Funciones.ShowHelp(infoF.HelpBookName, dt, edit.Text)
            If row IsNot Nothing Then
                edit.Text = row(infoF.HelpKeyFieldName)
            End If
            Return row
        Catch ex As Exception
            Throw New Exception(String.Format("ShowHelp: {0}", ex.Message))
        End Try
    End Function

    ''' <summary>
    ''' Returns a catalog table from the cache or from the business layer. Example: two unfiltered
    ''' calls for the same catalog load it once, while a filtered call between them removes the
    ''' cached table, so the next unfiltered call loads it again.
    ''' </summary>
    Public Function GetHelpTable(catalogo As String, filter As String) As DataTable
        If ds_helps Is Nothing Then
            ds_helps = New DataSet("Ayudas")
        End If
        ' A filtered request always drops the cached table and reloads it, because a filter
        ' narrows the rows, and does not cache it. An unfiltered request returns the whole table
        ' cached under that catalog name.
        If ds_helps.Tables.Contains(catalogo) AndAlso String.IsNullOrWhiteSpace(filter) = False Then
            ds_helps.Tables.Remove(catalogo)
        End If
        If ds_helps.Tables.Contains(catalogo) Then
            Return ds_helps.Tables(catalogo)
        Else
            Dim dt_temp As DataTable = CLS_Catalogos_BAL.GetSimpleHelpTable(catalogo, filter)
            If String.IsNullOrWhiteSpace(filter) Then ds_helps.Tables.Add(dt_temp)
            Return dt_temp
        End If
    End Function

    ''' <summary>
    ''' Decides whether the station type applies, enabling or disabling its editor or hiding its
    ''' item. Returns True for maritime, air or rail transport, and for international transport only
    ''' while the country is MEX. Example: international air transport with country USA disables the
    ''' editor and returns False, while any other transport type hides the item.
    ''' </summary>
    Public Function CheckMandatoryTipoEstacion() As Boolean
        Try


            If TransporteInternacional Then
                If TipoTransporte = eTipoTransporte.MARITIMO OrElse _
                TipoTransporte = eTipoTransporte.AEREO OrElse TipoTransporte = eTipoTransporte.FERROVIARIO Then
                    If PaisButtonEdit.Text.Trim.ToUpper = "MEX" Then
                        TipoEstacionButtonEdit.Enabled = True
                        Return True
                    Else
                        TipoEstacionButtonEdit.Enabled = False

                        Return False
                    End If


                Else
                    TipoEstacionLayoutControlItem.Visibility = LayoutVisibility.Never
                    Return False
                End If
            Else
                If TipoTransporte = eTipoTransporte.MARITIMO OrElse _
                TipoTransporte = eTipoTransporte.AEREO OrElse TipoTransporte = eTipoTransporte.FERROVIARIO Then
                    TipoEstacionButtonEdit.Enabled = True
                    Return True
                Else
                    TipoEstacionLayoutControlItem.Visibility = LayoutVisibility.Never
                    Return False
                End If
            End If
        Catch ex As Exception
            Throw ex
        Finally
            ' Runs on every exit, after the Return value is set: an intermediate location gets the
            ' item hidden and the text "02" whatever the result.
            If EsOrigenDestinoIntermedio() Then
                TipoEstacionLayoutControlItem.Visibility = LayoutVisibility.Never
                TipoEstacionButtonEdit.Text = "02"
            End If
        End Try
    End Function

    ''' <summary>
    ''' Runs all child Validating handlers, then the catalog checks over FieldsControls, then
    ''' FieldIsValid on each item. The station type is checked only when required, and either RFC or
    ''' the foreign pair is checked, according to the foreign check box.
    ''' </summary>
    Sub ControlIsValid()
        ' ValidationConstraints.None validates every child control, hidden and disabled ones
        ' included.
        ValidateChildren(ValidationConstraints.None)
        VerifyHelpsValues(FieldsControls)
        If CheckMandatoryTipoEstacion() Then
            FieldIsValid(TipoEstacionLayoutControlItem)
        End If
        FieldIsValid(DistanciaRecorridaLayoutControlItem)
        FieldIsValid(IDUbicacionLayoutControlItem)
        If ExtranjeroCheckEdit.Checked Then
            FieldIsValid(NumRegIdTribLayoutControlItem)
            FieldIsValid(ResidenciaFiscalLayoutControlItem)
        Else
            FieldIsValid(RFCLayoutControlItem)
        End If
        FieldIsValid(NombreLayoutControlItem)
        FieldIsValid(NumEstacionLayoutControlItem)
        FieldIsValid(NombreEstacionLayoutControlItem)
        FieldIsValid(NavegacionTraficoLayoutControlItem)
        FieldIsValid(FechaHoraLayoutControlItem)

        FieldIsValid(CalleLayoutControlItem)
        FieldIsValid(NumeroExteriorLayoutControlItem)
        FieldIsValid(NumeroInteriorLayoutControlItem)
        FieldIsValid(ColoniaLayoutControlItem)
        FieldIsValid(LocalidadLayoutControlItem)
        FieldIsValid(ReferenciaLayoutControlItem)
        FieldIsValid(MunicipioLayoutControlItem)
        FieldIsValid(EstadoLayoutControlItem)
        FieldIsValid(PaisLayoutControlItem)
        FieldIsValid(CodigoPostalLayoutControlItem)
    End Sub

    ''' <summary>
    ''' Keeps the enabled editors in line with what GetControlsValues stores: RFC for domestic
    ''' parties, tax ID and residence for foreign ones. No event fires when SetControlsValues
    ''' assigns an unchanged value, so the editors then keep their current state.
    ''' </summary>
    Private Sub ExtranjeroCheckEdit_CheckedChanged(sender As Object, e As EventArgs) Handles ExtranjeroCheckEdit.CheckedChanged
        If ExtranjeroCheckEdit.Checked Then
            RFCButtonEdit.Enabled = False
            NumRegIdTribTextEdit.Enabled = True
            ResidenciaFiscalButtonEdit.Enabled = True
        Else
            RFCButtonEdit.Enabled = True
            NumRegIdTribTextEdit.Enabled = False
            ResidenciaFiscalButtonEdit.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Any location type other than Origen counts as not an origin.
    ''' </summary>
    Private Function EsOrigen() As Boolean
        Select Case TipoUbicacion
            Case eTipoUbicacion.Origen
                Return True
            Case eTipoUbicacion.Destino
                Return False
            Case Else
                Return False
        End Select
    End Function

    ''' <summary>
    ''' Intermediate status comes only from the UbicacionIntermedia property, not from
    ''' TipoUbicacion.
    ''' </summary>
    Private Function EsOrigenDestinoIntermedio() As Boolean
        Return UbicacionIntermedia
    End Function

    ''' <summary>
    ''' Returns the spin value, so a parent handling OnDistanciaChanged can read the current
    ''' distance.
    ''' </summary>
    Function GetDistanciaRecorrida() As Decimal
        Return DistanciaRecorridaSpinEdit.Value
    End Function

    ''' <summary>
    ''' Loads the field configuration on first use, passes the item to CLS_Funciones.ShowHideField
    ''' with the current transport type and section, and records the item's control for the catalog
    ''' checks in ControlIsValid.
    ''' </summary>
    Sub ShowHideField(item As LayoutControlItem, fieldname As String, section As eCartaPorteSeccion)
        If CamposCartaPorte Is Nothing Then
            Dim bal As New CLS_OperacionCartaPorte_BAL
            CamposCartaPorte = bal.GetCamposCartaPorte
        End If
        CLS_Funciones.ShowHideField(TipoTransporte, CamposCartaPorte, item, fieldname, section)
        If FieldsControls Is Nothing Then
            FieldsControls = New List(Of Control)
        End If
        FieldsControls.Add(item.Control)

    End Sub


End Class
End Namespace
