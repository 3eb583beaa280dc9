' Runs a DevExpress setup wizard that goes through company data, certificates, general
' configuration, series, captures, folio control and catalog download. Each page's user control is
' loaded when the page is selected. PageValidating handlers block forward moves by setting e.Valid
' and e.ErrorText, and PageCommit handlers save company data and general configuration. A custom
' command button on the captures page starts integrator creation and locks navigation until the
' creation control raises OnFinish. After that, the same button switches the progress view back to
' the capture view.
Imports DevExpress.XtraWizard

Namespace Forms
Public Class CartaPorteWizardForm
    ''' <summary>
    ''' Set True by SimpleButtonDescargarCat_Click before the download call, so it stays True even
    ''' if the download throws. Once True, the catalog page no longer prompts on Next.
    ''' </summary>
    Private DescargarCat As Boolean = False
    ''' <summary>
    ''' Filled only from the captures page when creation starts. The same list is passed to both
    ''' ProcessTableStructure and CrearIntegradores.
    ''' </summary>
    Private Integradores As List(Of String)
    Private Series As DataTable

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Shows the form's Name in the status bar item; any failure only produces a message box.
    ''' </summary>
    Private Sub xCPC410010_Load(ByVal sender As System.Object, ByVal e As EventArgs) Handles MyBase.Load
        Try
            FormNameBarStaticItem.Caption = Name
        Catch ex As Exception
            MessageBox.Show(String.Format("xCPC410010_Load: {0}", ex.Message))
        End Try
    End Sub

    ''' <summary>
    ''' Pages are matched by designer name strings, so renaming a page silently skips its load.
    ''' Series and folio grids initialise only while they have no DataSource, which keeps their
    ''' contents when the user returns to the page; the other pages reload on every visit.
    ''' </summary>
    Private Sub WizardControl1_SelectedPageChanged(sender As Object, e As WizardPageChangedEventArgs) Handles WizardControl1.SelectedPageChanged
        Select Case e.Page.Name
            Case "WizardPageDatosEmpresa"
                CtrL_DatosEmpresa1.loadData()
            Case "WizardPageCertificados"
                CTRL_Certificados.InitData()
                CTRL_Certificados.GridView1.ShowFindPanel()
            Case "WizardPageConfiguracionG"
                CTRL_ConfiguracionGeneral.LoadData()
            Case "WizardPageSeriesFolios"
                If CTRL_Series.GridControl1.DataSource Is Nothing Then
                    CTRL_Series.InitData()
                End If
            Case "WizardPageCapturas"
                CTRL_SeleccionarIntegradores1.InitData()
            Case "WizardPageControlFolios"
                If CTRL_Folios.GridControl1.DataSource Is Nothing Then
                    CTRL_Folios.InitData()
                End If
            Case "WizardPageDescargarCat"
                ' The process table is rebuilt and rebound on every visit to this page.
                CtrL_ImportacionCatalogo1.ProcessTableStructure()
                CtrL_ImportacionCatalogo1.ProcessGridControl.DataSource = CtrL_ImportacionCatalogo1.ProcessTable
        End Select
    End Sub

    ''' <summary>
    ''' A valid form sets Valid to True here; an invalid form sets it to False.
    ''' </summary>
    Private Sub WizardPageDatosEmpresa_PageValidating(sender As Object, e As WizardPageValidatingEventArgs) Handles WizardPageDatosEmpresa.PageValidating
        Try
            ' Back navigation leaves e.Valid untouched, so Back is never blocked. An exception
            ' becomes error text that the wizard shows on the page.
            If e.Direction = Direction.Forward Then
                If CtrL_DatosEmpresa1.FormIsValid Then
                    e.Valid = True
                Else
                    e.Valid = False
                End If
            End If
        Catch ex As Exception
            e.Valid = False
            e.ErrorText = ex.Message
            e.ErrorIconType = MessageBoxIcon.Information
        End Try
    End Sub

    Private Sub WizardPageCertificados_PageValidating(sender As Object, e As WizardPageValidatingEventArgs) Handles WizardPageCertificados.PageValidating
        Try
            If e.Direction = Direction.Forward Then
                ' A False result keeps the wizard on this page with the certificate message.
                If CTRL_Certificados.ValidarCertificadoActivo() = False Then
                    e.Valid = False
                    e.ErrorText = "No existen CERTIFICADOS disponibles para generar CFD. Favor de revisar sus certificados."
                    e.ErrorIconType = MessageBoxIcon.Information
                End If
            End If
        Catch ex As Exception
            e.Valid = False
            ' Here the message box replaces ErrorText and shows the same fixed text whatever the
            ' exception was.
            MessageBox.Show("No existen CERTIFICADOS disponibles para generar CFD. Favor de revisar sus certificados.", "Atencion", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub WizardPageConfiguracionG_PageValidating(sender As Object, e As WizardPageValidatingEventArgs) Handles WizardPageConfiguracionG.PageValidating
        Dim MessageError As String = String.Empty
        Try
            If e.Direction = Direction.Forward Then
                ' Only the first missing field is reported. For example, an empty regime with no
                ' CFDI version selected yields just the regime message.
                If String.IsNullOrWhiteSpace(CTRL_ConfiguracionGeneral.RegimenFiscalButtonEdit.Text) Then
                    MessageError = "Agregue el Régimen Fiscal."
                ElseIf CTRL_ConfiguracionGeneral.VersionCFDIComboBoxEdit.SelectedIndex < 0 Then
                    MessageError = "No ha seleccionado la versión de CFDI a utilizar."
                End If
                If String.IsNullOrWhiteSpace(MessageError) = False Then
                    e.Valid = False
                    e.ErrorText = MessageError
                    e.ErrorIconType = MessageBoxIcon.Information
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(MessageError, "Atencion", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub WizardPageSeriesFolios_PageValidating(sender As Object, e As WizardPageValidatingEventArgs) Handles WizardPageSeriesFolios.PageValidating
        Try
            If e.Direction = Direction.Forward Then
                ' Blocks Next unless the series control reports at least one qualifying series.
                If CTRL_Series.ValidarSeriesFolios = False Then
                    e.Valid = False
                    e.ErrorText = "Debe existir por lo menos una serie de tipo Facturas o Traslados."
                    e.ErrorIconType = MessageBoxIcon.Information
                End If
            End If
        Catch ex As Exception
            e.Valid = False
            MessageBox.Show(String.Format("WizardPageSeriesFolios_PageValidating: {0}", ex.Message), "Atencion", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub WizardPageControlFolios_PageValidating(sender As Object, e As WizardPageValidatingEventArgs) Handles WizardPageControlFolios.PageValidating
        Try
            If e.Direction = Direction.Forward Then
                ' With zero folio rows the user decides: Yes continues and No stays on the page.
                ' With one or more rows, e.Valid is left as the wizard set it.
                If CTRL_Folios.GridView1.RowCount <= 0 Then
                    If MessageBox.Show("Sin folios no podrá emitir facturas, ¿desea continuar?", "Pregunta", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                        e.Valid = True
                    Else
                        e.Valid = False
                    End If
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(String.Format("WizardPageControlFolios_PageValidating: {0}", ex.Message), "Atencion", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub WizardPageDescargarCat_PageValidating(sender As Object, e As WizardPageValidatingEventArgs) Handles WizardPageDescargarCat.PageValidating
        Try
            If e.Direction <> Direction.Forward Then
                Exit Sub
            End If
            If DescargarCat = True Then
                Exit Sub
            End If
            ' Two-step prompt. Yes to the first question continues without catalogs. Otherwise,
            ' Yes to the second clicks the download button and keeps the page (e.Valid False);
            ' that click also sets DescargarCat, so the next Next passes without asking. No to
            ' both continues anyway.
            If MessageBox.Show("Es necesario descargar los catálogos para el funcionamiento correcto del sistema, ¿desea continuar sin descargar los catálogos?", "Pregunta", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                e.Valid = True
            Else
                If MessageBox.Show("¿desea descargar los catálogos?", "Pregunta", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                    SimpleButtonDescargarCat.PerformClick()
                    e.Valid = False
                Else
                    e.Valid = True
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(String.Format("WizardPageDescargarCat_PageValidating: {0}", ex.Message), "Atencion", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub WizardPageConfiguracionG_PageCommit(sender As Object, e As EventArgs) Handles WizardPageConfiguracionG.PageCommit
        Try
            ' A save failure is only reported; navigation has already been allowed by validation.
            Me.CTRL_ConfiguracionGeneral.Guardar()
        Catch ex As Exception
            MessageBox.Show(String.Format("WizardPageConfiguracionG_PageCommit: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub SimpleButtonDescargarCat_Click(sender As Object, e As EventArgs) Handles SimpleButtonDescargarCat.Click
        Try
            ' Set before the download so that the catalog page's reminder is suppressed after any
            ' attempt.
            DescargarCat = True
            CtrL_ImportacionCatalogo1.DescargarCatalogos()
        Catch ex As Exception
            MessageBox.Show(String.Format("SimpleButtonDescargarCat_Click: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub WizardPageDatosEmpresa_PageCommit(sender As Object, e As EventArgs) Handles WizardPageDatosEmpresa.PageCommit
        Try
            ' As with configuration, a failed save is shown but does not stop the wizard.
            Me.CtrL_DatosEmpresa1.Save()
        Catch ex As Exception
            MessageBox.Show(String.Format("WizardPageDatosEmpresa_PageCommit: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' This stays Nothing until the first CustomizeCommandButtons call, and EnableButtons relies on
    ''' it having been created.
    ''' </summary>
    Private CrearIntegradorWizardButton As WizardButton

    ''' <summary>
    ''' The button is created and its Click handler attached once. On each customization pass it is
    ''' moved to x=10 on the Prev button's row and is visible only on the captures page.
    ''' </summary>
    Private Sub WizardControl1_CustomizeCommandButtons(sender As Object, e As CustomizeCommandButtonsEventArgs) Handles WizardControl1.CustomizeCommandButtons
        If CrearIntegradorWizardButton Is Nothing Then
            CrearIntegradorWizardButton = New WizardButton(WizardControl1)
            CrearIntegradorWizardButton.SetText("Crear")
            CrearIntegradorWizardButton.TabIndex = 2
            AddHandler CrearIntegradorWizardButton.Click, AddressOf CrearIntegradorWizardButton_Click
        End If
        If e.Page.Name = "WizardPageCapturas" Then
            CrearIntegradorWizardButton.Location = New Drawing.Point(10, e.PrevButton.Location.Y)
            CrearIntegradorWizardButton.Visible = True
        Else
            CrearIntegradorWizardButton.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The Boolean from the creation control goes straight to EnableButtons, so True restores
    ''' navigation.
    ''' </summary>
    Private Sub CtrL_CrearIntegradores_OnFinish(sender As Object, e As Boolean) Handles CtrL_CrearIntegradores1.OnFinish
        EnableButtons(e)
    End Sub

    ''' <summary>
    ''' Acts on whichever page is selected at call time and requires CrearIntegradorWizardButton to
    ''' exist already. Passing True also renames the button to "Ocultar", so the next click takes
    ''' the hide branch.
    ''' </summary>
    Sub EnableButtons(Value As Boolean)
        WizardControl1.SelectedPage.AllowNext = Value
        WizardControl1.SelectedPage.AllowBack = Value
        WizardControl1.SelectedPage.AllowCancel = Value
        CrearIntegradorWizardButton.Enabled = Value
        If Value = True Then CrearIntegradorWizardButton.SetText("Ocultar")
    End Sub

    Private Sub CrearIntegradorWizardButton_Click(sender As Object, e As EventArgs)
        Try
            ' The button's text holds the state: "Crear" starts creation, and any other text
            ' restores the capture view.
            If CrearIntegradorWizardButton.Text.Equals("Crear") Then
                Integradores = CTRL_SeleccionarIntegradores1.GetIntegrators
                ' An empty or missing selection shows a message and changes nothing.
                If Integradores IsNot Nothing AndAlso Integradores.Count > 0 Then
                    Series = CTRL_SeleccionarIntegradores1.getSeries
                    ' Next, Back, Cancel and this button stay disabled until
                    ' CtrL_CrearIntegradores1 raises OnFinish or creation throws.
                    EnableButtons(False)
                    ' The capture layout item is hidden and the progress item shown while creation
                    ' runs.
                    Me.CapturaSerieLayoutControlItem.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                    Me.ProgresoLayoutControlItem.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
                    Me.CtrL_CrearIntegradores1.ProcessTableStructure(Integradores, Series)
                    Me.CtrL_CrearIntegradores1.ProcessGridControl.DataSource = Me.CtrL_CrearIntegradores1.ProcessTable
                    ' Creation runs after the process grid is bound, so the grid can display the
                    ' progress of this run.
                    Me.CtrL_CrearIntegradores1.CrearIntegradores(Series, Integradores)
                Else
                    MessageBox.Show("Seleccione las capturas que desea crear", "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Else
                ' The hide branch only restores the text and layout; the stored selection is kept
                ' until the next "Crear".
                CrearIntegradorWizardButton.SetText("Crear")
                Me.CapturaSerieLayoutControlItem.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
                Me.ProgresoLayoutControlItem.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
            End If
        Catch ex As Exception
            ' Re-enabling here also sets the text to "Ocultar", so after a failure the next click
            ' first returns to the capture view.
            EnableButtons(True)
            MessageBox.Show(String.Format("CrearIntegradorWizardButton_Click: {0}", ex.Message))
        End Try

    End Sub

End Class
End Namespace
