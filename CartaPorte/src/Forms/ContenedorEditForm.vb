' Edits one container record for a maritime carta porte in a modal dialog, reading and writing the
' public ContenedorInfo object. Load first decides which of the three fields apply through
' ShowHideField and gathers their editors. The first Activated then copies ContenedorInfo into the
' editors, creating an empty record if none was given. Accept runs FormIsValid and, only on
' success, trims the editor text back into ContenedorInfo and sets DialogResult to OK. The
' container-type field is tied to a catalogue: its button opens a lookup over a help table that
' GetHelpTable caches per catalogue in ds_helps, and its Validating handler rejects typed values
' not found in that catalogue.
Imports CartaPorteCore.EntityObjects
Imports CartaPorteCore.General
Imports DevExpress.XtraEditors
Imports DevExpress.XtraLayout
Imports CartaPorte.Classes
Imports CLS_Funciones = CartaPorte.Classes.CLS_Funciones

Namespace Forms
''' <summary>
''' The caller sets ContenedorInfo, and optionally ds_helps, before showing the form and reads
''' ContenedorInfo after an OK result; a supplied instance is edited in place, otherwise a new one
''' is created and left in the property.
''' </summary>
Public Class ContenedorEditForm
#Region "Constructors"
    Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

    End Sub
#End Region


#Region "Properties"
    ''' <summary>
    ''' Passed to every ShowHideField call so field visibility is decided for maritime transport.
    ''' </summary>
    Private TipoTransporte As CLS_Enumeradores.eTipoTransporte = CLS_Enumeradores.eTipoTransporte.Maritimo
    ''' <summary>
    ''' Collects the editor of each field handled by ShowHideField, whether shown or hidden, for
    ''' VerifyHelpsValues in FormIsValid.
    ''' </summary>
    Private FieldsControls As New List(Of Control)
    ''' <summary>
    ''' Filled lazily on the first ShowHideField call, so the three calls in SetupCapture fetch the
    ''' field definitions once per form instance.
    ''' </summary>
    Private CamposCartaPorte As List(Of CLS_Field_Info)


    Public Property ContenedorInfo() As CLS_CartaPorteTransporteMaritimo_Info.CLS_Contenedor_Info
    ''' <summary>
    ''' Public so a caller can hand the same DataSet to several forms and reuse catalogue tables
    ''' already loaded; GetHelpTable creates it when it is left empty.
    ''' </summary>
    Public Property ds_helps() As DataSet
#End Region

#Region "Form events"
    Private Sub ContenedorEditForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            'Mostrar el nombre de la forma
            FormNameBarStaticItem.Caption = Name

            '======================================================================================
            '                          CONFIGURAR LA CAPTURA
            '======================================================================================
            SetupCapture()
        Catch ex As Exception
            ' Errors are shown rather than rethrown, so the form still opens with whatever setup
            ' finished before the failure.
            MessageBox.Show(String.Format("ContenedorEditForm_Load: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub ContenedorEditForm_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        ' Activated fires every time the form regains focus, for example after a lookup dialog
        ' closes; the flag limits the copy from ContenedorInfo to the first activation so typed
        ' values are not overwritten.
        If bStart Then
            bStart = False
            Try
                '======================================================================================
                '                          ESTABLECER VALORES DE LOS CONTROLES 
                '======================================================================================
                SetControlsValues()
            Catch ex As Exception
                ' A failure here reads as "ContenedorEditForm_Activated: SetControlsValues: ..."
                ' because SetControlsValues prefixes its own name before rethrowing.
                MessageBox.Show(String.Format("ContenedorEditForm_Activated: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        End If
    End Sub

    Private Sub AceptarBarButtonItem_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles AceptarBarButtonItem.ItemClick
        ' Guard shared with ShowHelp: while it is False a second click or a lookup request is
        ' ignored, and Finally restores it even when validation or copying throws.
        If bEnableEvents Then
            bEnableEvents = False
            Try
                '======================================================================================
                '                          VALIDAR INFORMACIÓN CAPTURADA 
                '======================================================================================
                If FormIsValid() Then
                    '======================================================================================
                    '                          OBTENER VALORES DE LOS CONTROLES 
                    '======================================================================================
                    GetControlsValues()

                    ' On a modal form, setting DialogResult closes it; when FormIsValid returns
                    ' False this line is skipped and the dialog stays open for corrections.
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

#Region "Help buttons events"
    Private Sub TipoContenedorButtonEdit_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles TipoContenedorButtonEdit.ButtonClick
        ' An empty filter lets GetHelpTable serve the cached full catalogue when one is already
        ' loaded.
        ShowHelp(sender, String.Empty)
    End Sub

    Private Sub TipoContenedorButtonEdit_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TipoContenedorButtonEdit.Validating
        Try
            Dim ctrl As ButtonEdit = DirectCast(sender, ButtonEdit)
            ' A blank entry skips the catalogue check, so an empty container type can leave the
            ' field.
            If Not String.IsNullOrWhiteSpace(ctrl.Text()) Then
                If TypeOf ctrl.Tag Is CLS_Field_Info Then
                    ' Cancelling keeps focus in the editor until the typed value exists in the
                    ' catalogue or is cleared.
                    e.Cancel = Not CLS_Funciones.ExistsInCatalog(sender)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(String.Format("TipoContenedorButtonEdit_Validating: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
#End Region

#Region "Functions"
    Private Sub SetupCapture()
        '***********************************************
        '               TIPO DE CONTENEDOR
        '***********************************************
        ShowHideField(TipoContenedorLayoutControlItem, "TipoContenedor", CLS_Enumeradores.eCartaPorteSeccion.Contenedores)

        '***********************************************
        '               MATRICULA CONTENEDOR
        '***********************************************
        ShowHideField(MatriculaLayoutControlItem, "MatriculaContenedor", CLS_Enumeradores.eCartaPorteSeccion.Contenedores)

        '***********************************************
        '               NUM. PRECINTO
        '***********************************************
        ShowHideField(NumPrecintoLayoutControlItem, "NumPrecinto", CLS_Enumeradores.eCartaPorteSeccion.Contenedores)
    End Sub

    Private Sub SetControlsValues()
        '***************************************************************************
        '   ESTABLECER VALORES DE LOS CONTROLES
        '***************************************************************************
        Try
            If ContenedorInfo Is Nothing Then
                ' Creating the record here gives GetControlsValues an object to write into, and
                ' the caller receives this new instance through ContenedorInfo.
                ContenedorInfo = New CLS_CartaPorteTransporteMaritimo_Info.CLS_Contenedor_Info()
            End If

            With ContenedorInfo
                TipoContenedorButtonEdit.Text = .TipoContenedor
                MatriculaContenedorTextEdit.Text = .MatriculaContenedor
                NumPrecintoTextEdit.Text = .NumPrecinto
            End With
        Catch ex As Exception
            ' The method name is prefixed so the message shown by the Activated handler tells
            ' where the failure happened.
            Throw New Exception(String.Format("SetControlsValues: {0}", ex.Message))
        End Try
    End Sub

    Private Sub GetControlsValues()
        '***************************************************************************
        '   OBTENER VALORES DE LOS CONTROLES Y ESTABLECERLOS EN EL OBJETO
        '***************************************************************************
        Try
            With ContenedorInfo
                ' Trimming means text made only of spaces is stored as an empty string.
                .TipoContenedor = TipoContenedorButtonEdit.Text.Trim()
                .MatriculaContenedor = MatriculaContenedorTextEdit.Text.Trim()
                .NumPrecinto = NumPrecintoTextEdit.Text.Trim()
            End With
        Catch ex As Exception
            Throw New Exception(String.Format("GetControlsValues: {0}", ex.Message))
        End Try
    End Sub

    Private Function FormIsValid() As Boolean
        Try
            ' Raises Validating on every child control regardless of visibility or enabled state,
            ' which runs the catalogue check of TipoContenedorButtonEdit before the field checks
            ' below.
            ValidateChildren(ValidationConstraints.None)

            ' True is returned only when this call and the three field checks below all finish
            ' without an exception; the first exception skips the remaining checks, its message is
            ' shown and False is returned.
            CLS_Funciones.VerifyHelpsValues(FieldsControls)

            '***********************************************
            '               TIPO DE CONTENEDOR
            '***********************************************
            CLS_Funciones.FieldIsValid(TipoContenedorLayoutControlItem)

            '===================================================================================
            '   MATRICULA
            '===================================================================================
            CLS_Funciones.FieldIsValid(MatriculaLayoutControlItem)

            '===================================================================================
            '   NUM. PRECINTO
            '===================================================================================
            CLS_Funciones.FieldIsValid(NumPrecintoLayoutControlItem)

            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End Try
    End Function


#Region "Funciones de Help"
    Private Sub ShowHelp(sender As Object, filter As String)
        If bEnableEvents Then
            ' Same flag as the Accept handler, so a lookup cannot start while an acceptance is
            ' running or another lookup is open.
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

    Private Function ShowHelp_GetData(sender As Object, filter As String) As DataRow
        Try
            '===================================================================================
            '   OBTENER INFORMMACION DEL CONTROL
            '===================================================================================
            Dim ctrl As ButtonEdit = DirectCast(sender, ButtonEdit)
            ' The Tag supplies the catalogue name used to fetch and title the lookup, and the key
            ' column whose value is copied into the editor from the chosen row.
            Dim ci As CLS_Field_Info = TryCast(ctrl.Tag, CLS_Field_Info)

            '===================================================================================
            '   OBTENER LA TABLA DE INFORMACION DE AYUDAS
            '===================================================================================
            Dim tb As DataTable = GetHelpTable(ci.HelpBookName, filter)

            '===================================================================================
            '   MOSTRAR LA AYUDA
            '===================================================================================
            Dim r As DataRow = CLS_Funciones.ShowHelp(ci.HelpBookName, tb, ctrl.Text)

            '===================================================================================
            '   ESTABLECER INFORMACION OBTENIDA EN LOS CONTROLES DEL REGISTRO
            '===================================================================================
            If r IsNot Nothing Then
                '===================================================================================
                '   ESTABLECER LA CLAVE EN EL CONTROL
                '===================================================================================
                ctrl.Text = CType(r(ci.HelpKeyFieldName), String)
            End If

            ' The chosen row comes back, or Nothing when the lookup yields none, in which case the
            ' editor text is left as it was; ShowHelp discards this value.
            Return r
        Catch ex As Exception
            ' The "ShowHelp:" prefix lets the message shown by ShowHelp point to the lookup step
            ' that failed.
            Throw New Exception(String.Format("ShowHelp: {0}", ex.Message))
        End Try
    End Function

    ''' <summary>
    ''' Tables are looked up in ds_helps by catalogue name: with an empty filter the full catalogue
    ''' is fetched once and then served from the cache on later calls.
    ''' </summary>
    Public Function GetHelpTable(catalogo As String, filter As String) As DataTable
        '==================================================================================================
        '  REVISAR SI YA SE CREO EL DATASET DE TABLAS DE AYUDA
        '==================================================================================================
        If ds_helps Is Nothing Then
            ' The DataSet is created only on demand, so a form given no shared cache still keeps
            ' its own for the lifetime of the property.
            ds_helps = New DataSet("Ayudas")
        End If

        ' A non-blank filter drops the cached table, so the filtered fetch below replaces it. That
        ' filtered table is not cached, so later calls with an empty filter load the whole
        ' catalogue again.
        If ds_helps.Tables.Contains(catalogo) AndAlso Not String.IsNullOrWhiteSpace(filter) Then
            ds_helps.Tables.Remove(catalogo)
        End If

        '==================================================================================================
        '  REVISAR SI YA SE TIENE LA TABLA PDE AYUDA EN EL DATASET, SI ES ASI, REGRESAR ESA TABLA
        '==================================================================================================
        If ds_helps.Tables.Contains(catalogo) Then
            ' The cached DataTable itself is returned, so every lookup on this catalogue works
            ' with the same table object held in ds_helps.
            Return ds_helps.Tables(catalogo)
        End If

        '==================================================================================================
        '  OBTENER LA TABLA DE AYUDAS, AGREGARLA AL DATASET Y REGRESAR ESA TABLA
        '==================================================================================================
        Dim tb As DataTable = CartaPorteCore.BusinessLayer.CLS_Catalogos_BAL.GetSimpleHelpTable(catalogo, filter)
        ' Only unfiltered results are added, so a table cached by this method holds the whole
        ' catalogue.
        If String.IsNullOrWhiteSpace(filter) Then ds_helps.Tables.Add(tb)

        Return tb
    End Function
#End Region

    Public Sub ShowHideField(item As LayoutControlItem, fieldname As String, section As CartaPorteCore.General.CLS_Enumeradores.eCartaPorteSeccion)
        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '   OBTENER LOS CAMPOS DE LA CARTA PORTE
        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        If CamposCartaPorte Is Nothing Then
            Dim bal As New CartaPorteCore.BusinessLayer.CLS_OperacionCartaPorte_BAL
            ' The business layer is called only while CamposCartaPorte is still empty; later calls
            ' reuse the list already loaded.
            CamposCartaPorte = bal.GetCamposCartaPorte()
        End If

        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '   OCULTAR CONTROL SI NO APLICA
        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        CLS_Funciones.ShowHideField(TipoTransporte, CamposCartaPorte, item, fieldname, section)

        If FieldsControls Is Nothing Then
            FieldsControls = New List(Of Control)
        End If

        ' The editor is recorded even when its field ends up hidden, so VerifyHelpsValues receives
        ' every editor passed through here.
        FieldsControls.Add(item.Control)
    End Sub

#End Region

End Class
End Namespace
