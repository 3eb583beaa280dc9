' A settings control that loads the general configuration through the business layer, shows it in
' editors and writes it back on save. LoadData sets the field holding the business object, binds
' the project lookup's Enabled to the send checkbox, fills the project list and copies config
' values into the controls. Guardar validates, copies control values into the same info object and
' saves it, so it needs LoadData to have run first. The Load handler fills the PSECFDI combo,
' whose selected index is then stored as the numeric setting, so item position must match the
' stored value.
Namespace Controles
Public Class CTRL_ConfiguracionGeneral

    Private GeneralConfigBal As CartaPorteCore.BusinessLayer.CLS_GeneralConfig_BAL
    Private GeneralConfigInfo As CartaPorteCore.EntityObjects.CLS_GeneralConfig_Info

    Private Sub CTRL_ConfiguracionGeneral_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Setup CFDI Section
            Dim tmpPSECFDINames As String() = [Enum].GetNames(GetType(LORVAVEX.MINETRA.CoreFoundation.eBOOK.EntityObjects.Dalvatix.CLS_GeneralConfigInfo.ePSECFDI))
            If (tmpPSECFDINames IsNot Nothing) AndAlso (tmpPSECFDINames.Length > 0) Then
                For Each CurrentName As String In tmpPSECFDINames
                    PSECFDIComboBoxEdit.Properties.Items.Add(CurrentName)
                Next
            End If
            ' Preselects the eighth name as a default, which needs at least eight enum names; if
            ' there are fewer, the exception is caught and shown. SetControlsValues later replaces
            ' this with the stored value.
            PSECFDIComboBoxEdit.SelectedIndex = 7
        Catch ex As Exception
            MessageBox.Show($"CTRL_ConfiguracionGeneral_Load: {ex.Message}", "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Public Sub LoadData()
        Try
            GeneralConfigBal = New CartaPorteCore.BusinessLayer.CLS_GeneralConfig_BAL()
            ' When nothing is stored, a blank info object is used, so the later steps never see
            ' Nothing.
            GeneralConfigInfo = GeneralConfigBal.GetGeneralConfig
            If GeneralConfigInfo Is Nothing Then
                GeneralConfigInfo = New CartaPorteCore.EntityObjects.CLS_GeneralConfig_Info()
            End If
            ' GetProjects fills the lookup's data source before SetControlsValues assigns
            ' EditValue, so the saved id can match a row.
            SetupForm()
            GetProjects()
            SetControlsValues()
        Catch ex As Exception
            MessageBox.Show($"Load: {ex.Message}", "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Public Function Guardar() As Boolean
        Try
            If FormIsValid() Then
                GetControlsValues()

                ' GeneralConfigBal is created only in LoadData, so calling Guardar before LoadData
                ' fails here.
                GeneralConfigBal.Save(GeneralConfigInfo)

                Return True
            End If
        Catch ex As Exception
            ' Validation messages from FormIsValid also reach the caller through this wrapper,
            ' prefixed with "Guardar: ".
            Throw New Exception($"Guardar: {ex.Message}")
        End Try
        Return False
    End Function

    Private Sub SetControlsValues()
        Try
            VersionCFDIComboBoxEdit.Properties.Items.Clear()
            VersionCFDIComboBoxEdit.Properties.Items.AddRange([Enum].GetNames(GetType(LORVAVEX.MINETRA.CoreFoundation.eBOOK.EntityObjects.Dalvatix.CLS_GeneralConfigInfo.eCFDVersion)))
            ' The combo index is the stored number, so the enum names must be listed in value
            ' order starting at 0.
            VersionCFDIComboBoxEdit.SelectedIndex = GeneralConfigInfo.CFDVersion
            ' Any stored version below 4 is displayed as index 4, for example a stored 2 shows as
            ' 4. Saving then writes 4 back.
            If (GeneralConfigInfo.CFDVersion < 4) Then
                VersionCFDIComboBoxEdit.SelectedIndex = 4
            End If
            RegimenFiscalButtonEdit.Text = GeneralConfigInfo.RegimenFiscal
            EnProduccionCheckEdit.Checked = GeneralConfigInfo.EnProduccion
            PSECFDIComboBoxEdit.SelectedIndex = GeneralConfigInfo.PSECFDI

            EnviarADalvatixCheckEdit.Checked = GeneralConfigInfo.EnviarADalvatix
            ' An id of 0 or less becomes Nothing, so the lookup shows no project.
            DalvatixProjectIdLookUpEdit.EditValue = If(GeneralConfigInfo.DalvatixProjectId > 0, CObj(GeneralConfigInfo.DalvatixProjectId), Nothing)

            EnviarAlGenerarCheckEdit.Checked = GeneralConfigInfo.SeEnviaAlGenerar
            ImprimirAlGenerarCheckEdit.Checked = GeneralConfigInfo.SeImprimeAlGenerar
        Catch ex As Exception
            Throw New Exception($"SetControlsValues: {ex.Message}", ex)
        End Try
    End Sub

    Private Sub GetControlsValues()
        Try
            GeneralConfigInfo.CFDVersion = VersionCFDIComboBoxEdit.SelectedIndex
            GeneralConfigInfo.RegimenFiscal = RegimenFiscalButtonEdit.Text.Trim()
            GeneralConfigInfo.EnProduccion = EnProduccionCheckEdit.Checked
            GeneralConfigInfo.PSECFDI = PSECFDIComboBoxEdit.SelectedIndex

            GeneralConfigInfo.EnviarADalvatix = EnviarADalvatixCheckEdit.Checked
            ' CInt(Nothing) gives 0, so an empty lookup saves 0, and SetControlsValues turns that
            ' back into no selection.
            GeneralConfigInfo.DalvatixProjectId = CInt(DalvatixProjectIdLookUpEdit.EditValue)

            GeneralConfigInfo.SeEnviaAlGenerar = EnviarAlGenerarCheckEdit.Checked
            GeneralConfigInfo.SeImprimeAlGenerar = ImprimirAlGenerarCheckEdit.Checked
        Catch ex As Exception
            Throw New Exception($"GetControlsValues: {ex.Message}", ex)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True or throws after focusing the offending editor, so callers receive the reason as
    ''' the exception message.
    ''' </summary>
    Public Function FormIsValid()
        Try
            If (VersionCFDIComboBoxEdit.SelectedIndex < 0) Then
                VersionCFDIComboBoxEdit.Focus()
                Throw New Exception("No ha seleccionado la versión de CFDI a utilizar.")
            End If
            ' A project is required only while sending to Dalvatix is enabled.
            If EnviarADalvatixCheckEdit.Checked Then
                ' A value that is not Nothing but prints as blank is also treated as no project.
                If (DalvatixProjectIdLookUpEdit.EditValue Is Nothing) OrElse String.IsNullOrWhiteSpace(DalvatixProjectIdLookUpEdit.EditValue.ToString()) Then
                    DalvatixProjectIdLookUpEdit.Focus()
                    Throw New Exception("No ha seleccionado el proyecto de dalvatix para hacer el envió de comprobantes.")
                End If
            End If

            Return True
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Sub SetupForm()
        DalvatixProjectIdLookUpEdit.DataBindings.Clear()
        ' Clearing first keeps repeated LoadData calls from adding a second binding for the same
        ' property, which WinForms rejects. Once bound, unchecking the box disables the lookup.
        DalvatixProjectIdLookUpEdit.DataBindings.Add("Enabled", EnviarADalvatixCheckEdit, "Checked")
    End Sub

    Sub GetProjects()
        Dim tmpProjectBal As LORVAVEX.MINETRA.CoreFoundation.Chk_Net.BusinessLayer.CLS_Project = New LORVAVEX.MINETRA.CoreFoundation.Chk_Net.BusinessLayer.CLS_Project()
        ' If no project list is returned, the data source is left as it was.
        Dim tmpInfos As Generic.List(Of LORVAVEX.MINETRA.CoreFoundation.CHK_NET.EntityObjects.CLS_ProjectInfo) = tmpProjectBal.DeserializeProjects()
        If Not tmpInfos Is Nothing Then
            Dim tmpDataTable As DataTable = New DataTable()
            tmpDataTable.Columns.Add("ProjectId", GetType(Integer))
            tmpDataTable.Columns.Add("ConfigurationName", GetType(String))

            For Each CurrentInfo As LORVAVEX.MINETRA.CoreFoundation.CHK_NET.EntityObjects.CLS_ProjectInfo In tmpInfos
                ' Each project adds a row of its id and name. The ValueMember below makes
                ' EditValue the integer id that is read in GetControlsValues.
                tmpDataTable.Rows.Add(CurrentInfo.Id, CurrentInfo.ConfigurationName)
            Next

            DalvatixProjectIdLookUpEdit.Properties.ValueMember = "ProjectId"
            DalvatixProjectIdLookUpEdit.Properties.DisplayMember = "ConfigurationName"
            DalvatixProjectIdLookUpEdit.Properties.DataSource = tmpDataTable
        End If
    End Sub
End Class
End Namespace
