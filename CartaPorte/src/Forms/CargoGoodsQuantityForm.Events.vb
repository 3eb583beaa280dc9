' Edits the quantities and catalog keys of one cargo goods item in a modal form. On Load the
' caption and capture setup run, and on the first Activated the values are loaded into the
' controls. Accept validates, reads the controls back and closes with OK. The quantity grid is
' bound to a List of CLS_CantidadTransporta_Info that the Add, Edit and Delete buttons change in
' place, passing Ubicaciones on to a CantidadTransportaForm dialog. Most handlers share the
' bEnableEvents flag as a re-entry guard and always restore it in Finally.
Imports System.ComponentModel
Imports System.Reflection
Imports CartaPorte.Classes
Imports CartaPorteCore.EntityObjects
Imports CartaPorteCore.General
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports LORVAVEX.MINETRA.Satelites
Imports CLS_Funciones = CartaPorte.Classes.CLS_Funciones

Namespace Forms
Partial Public Class CargoGoodsQuantityForm
    Inherits LORVAVEX.MINETRA.WinForms.eBookGeneralRibbonForm

    Public Property MercanciaInfo As CLS_CartaPorteMercancia_Info
    Public Property ds_helps As DataSet
    Public Property TipoTransporte As CLS_Enumeradores.eTipoTransporte
    Public Property TransporteInternacional As Boolean
    Public Property EntradaSalida As CLS_Enumeradores.eEntradaSalidaMercancia
    Public Property TipoComprobante As Dalvatix.TypeCFD
    ''' <summary>
    ''' Handed unchanged to every CantidadTransportaForm opened from the Add and Edit buttons.
    ''' </summary>
    Public Property Ubicaciones As List(Of CLS_CartaPorteUbicacion_Info)

#Region "Form events"
    ''' <summary>
    ''' Errors are shown to the user instead of propagating, so a failed setup still leaves the form
    ''' open.
    ''' </summary>
    Private Sub CargoGoodsQuantityForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            FormNameBarStaticItem.Caption = Name
            SetupCapture()
        Catch ex As Exception
            MessageBox.Show($"CargoGoodsQuantityForm_Load: {ex.Message}", "Información",
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub CargoGoodsQuantityForm_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Activated fires whenever the form regains focus, so bStart limits SetControlsValues to
        ' the first activation after Load, when the controls have already been set up.
        If Not bStart Then Return

        bStart = False

        Try
            SetControlsValues()
        Catch ex As Exception
            MessageBox.Show($"CargoGoodsQuantityForm_Activated: {ex.Message}", "Información",
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
#End Region

#Region "Buttons events"
    Private Sub AgregarSimpleButton_Click(sender As Object, e As EventArgs) Handles AgregarSimpleButton.Click
        ' Clearing the flag blocks nested handlers while the dialog is open. Finally restores it
        ' even after an exception.
        If Not bEnableEvents Then Return

        bEnableEvents = False

        Try
            Using frm As New CantidadTransportaForm
                frm.Ubicaciones = Ubicaciones

                If frm.ShowDialog() = DialogResult.OK Then
                    ' Adds straight to the grid's bound list. RefreshData is needed because a
                    ' plain List raises no change notifications, so the new row would not appear
                    ' otherwise.
                    TryCast(CantidadTransportaGridView.DataSource,
                            List(Of CLS_CartaPorteMercancia_Info.CLS_CantidadTransporta_Info)).Add(frm.CantidadTransportaInfo)
                    CantidadTransportaGridView.RefreshData()
                End If
            End Using
        Catch ex As Exception
            MessageBox.Show($"AgregarSimpleButton_Click: {ex.Message}", "Información",
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            bEnableEvents = True
        End Try
    End Sub

    Private Sub EditarSimpleButton_Click(sender As Object, e As EventArgs) Handles EditarSimpleButton.Click
        If Not bEnableEvents Then Return

        bEnableEvents = False

        Try
            ' The focused row is the bound object itself, and this is Nothing when no row is
            ' focused. The early Return still passes through Finally, so the flag is restored.
            Dim info = TryCast(CantidadTransportaGridView.GetFocusedRow,
                               CLS_CartaPorteMercancia_Info.CLS_CantidadTransporta_Info)
            If info Is Nothing Then Return

            Using frm As New CantidadTransportaForm
                frm.Ubicaciones = Ubicaciones
                frm.CantidadTransportaInfo = info

                If frm.ShowDialog() = DialogResult.OK Then
                    Dim properties As PropertyInfo()

                    ' Copies every property from the dialog's result onto the existing object
                    ' instead of swapping it, so the same instance keeps its place in the bound
                    ' list and RefreshData only redraws it.
                    properties = GetType(CLS_CartaPorteMercancia_Info.CLS_CantidadTransporta_Info).GetProperties()

                    For Each prop In properties
                        Dim value = prop.GetValue(frm.CantidadTransportaInfo)
                        prop.SetValue(info, value)
                    Next

                    CantidadTransportaGridView.RefreshData()
                End If
            End Using
        Catch ex As Exception
            MessageBox.Show($"EditarSimpleButton_Click: {ex.Message}", "Información",
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            bEnableEvents = True
        End Try
    End Sub

    Private Sub BorrarSimpleButton_Click(sender As Object, e As EventArgs) Handles BorrarSimpleButton.Click
        If Not bEnableEvents Then Return

        bEnableEvents = False

        Try
            ' AndAlso short-circuits, so the confirmation appears only when at least one row is
            ' selected. Answering No leaves the rows untouched.
            If (GetSelectedRows(CantidadTransportaGridView).Count > 0 AndAlso
                MessageBox.Show("¿Borrar el registro seleccionado?", "Información", MessageBoxButtons.YesNo,
                                MessageBoxIcon.Information) = DialogResult.Yes) Then
                CantidadTransportaGridView.DeleteSelectedRows()
            End If
        Catch ex As Exception
            MessageBox.Show($"BorrarSimpleButton_Click: {ex.Message}", "Información",
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            bEnableEvents = True
        End Try
    End Sub

    Private Sub CantidadTransportaGridView_DoubleClick(sender As Object, e As EventArgs) _
        Handles CantidadTransportaGridView.DoubleClick
        Try
            ' Double-clicks that IsRow rejects for this view are ignored. PerformClick routes
            ' through the Edit handler, including its own bEnableEvents guard, since this handler
            ' has none.
            If Not CLS_Funciones.IsRow(CantidadTransportaGridView) Then Return

            EditarSimpleButton.PerformClick()
        Catch ex As Exception
            MessageBox.Show($"CantidadTransportaGridView_DoubleClick: {ex.Message}", "Información",
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub AceptarBarButtonItem_ItemClick(sender As Object, e As ItemClickEventArgs) _
        Handles AceptarBarButtonItem.ItemClick
        If Not bEnableEvents Then Return

        bEnableEvents = False

        Try
            ' An invalid form returns here with DialogResult unset, so the dialog stays open for
            ' correction. Finally still re-enables events.
            If Not FormIsValid() Then Return

            GetControlsValues()
            ' Setting DialogResult on a modal form closes it and returns OK to the caller only
            ' after GetControlsValues has run.
            DialogResult = DialogResult.OK
        Catch ex As Exception
            MessageBox.Show($"BorrarSimpleButton_Click: {ex.Message}", "Información",
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            bEnableEvents = True
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves eight button edits. Blank text passes, and only editors whose Tag holds a
    ''' CLS_Field_Info are checked. Setting e.Cancel when ExistsInCatalog is false keeps focus in
    ''' the editor until the value is fixed or cleared.
    ''' </summary>
    Private Sub ButtonEdit_Validating(sender As Object, e As CancelEventArgs) _
        Handles UnidadPesoButtonEdit.Validating, FraccionArancelariaButtonEdit.Validating,
        MonedaButtonEdit.Validating, EmbalajeButtonEdit.Validating,
        ClaveMaterialPeligrosoButtonEdit.Validating, ClaveSTCCButtonEdit.Validating,
        BienesTransportadosButtonEdit.Validating, ClaveUnidadButtonEdit.Validating
        Try
            Dim btn = CType(sender, ButtonEdit)

            If Not String.IsNullOrWhiteSpace(btn.Text) AndAlso TypeOf btn.Tag Is CLS_Field_Info Then _
                e.Cancel = Not CLS_Funciones.ExistsInCatalog(sender)
        Catch ex As Exception
            MessageBox.Show($"ButtonEdit_Validating: {ex.Message}", "Información", MessageBoxButtons.OK,
                            MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub BienesTransportadosButtonEdit_ButtonClick(sender As Object, e As ButtonPressedEventArgs) _
        Handles BienesTransportadosButtonEdit.ButtonClick
        If Not bEnableEvents Then Return

        bEnableEvents = False

        Try
            ' Returns the chosen row, or Nothing when nothing was picked, which leaves every
            ' control unchanged.
            Dim row = ShowHelp_GetData(sender, String.Empty)
            If row Is Nothing Then Return

            DescripcionTextEdit.Text = row("DESCRIPCION").ToString().Trim()

            ' The flag text decides the check box. With both "0" and "1" the user chooses.
            ' Otherwise it is locked, unchecked when a "0" is present and checked when not. For
            ' example, "0,1" enables it, "0" locks it unchecked, and "1" or an empty value locks
            ' it checked.
            Dim materialPeligroso = row("MATERIAL_PELIGROSO").ToString().Trim()
            If materialPeligroso.Contains("0") AndAlso materialPeligroso.Contains("1") Then
                MaterialPeligrosoCheckEdit.Enabled = True
            Else
                MaterialPeligrosoCheckEdit.Enabled = False

                If materialPeligroso.Contains("0") Then
                    MaterialPeligrosoCheckEdit.Checked = False
                Else
                    MaterialPeligrosoCheckEdit.Checked = True
                End If
            End If
        Catch ex As Exception
            MessageBox.Show($"BienesTransportadosButtonEdit_ButtonClick: {ex.Message}", "Información",
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            bEnableEvents = True
        End Try
    End Sub

    Private Sub ClaveSTCCButtonEdit_ButtonClick(sender As Object, e As ButtonPressedEventArgs) _
        Handles ClaveSTCCButtonEdit.ButtonClick
        ' Only opens the lookup. Unlike the handlers that fill a companion text box, these plain
        ' calls do not toggle bEnableEvents.
        ShowHelp(sender, String.Empty)
    End Sub

    Private Sub ClaveUnidadButtonEdit_ButtonClick(sender As Object, e As ButtonPressedEventArgs) _
        Handles ClaveUnidadButtonEdit.ButtonClick
        If Not bEnableEvents Then Return

        bEnableEvents = False

        Try
            Dim row = ShowHelp_GetData(sender, String.Empty)
            If row Is Nothing Then Return

            ' This lookup's row exposes the display text under "Nombre", not "DESCRIPCION" as the
            ' goods and packaging lookups do.
            UnidadTextEdit.Text = row("Nombre").ToString().Trim()
        Catch ex As Exception
            MessageBox.Show($"ClaveUnidadButtonEdit_ButtonClick: {ex.Message}", "Información",
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            bEnableEvents = True
        End Try
    End Sub

    Private Sub MonedaButtonEdit_ButtonClick(sender As Object, e As ButtonPressedEventArgs) _
        Handles MonedaButtonEdit.ButtonClick
        ShowHelp(sender, String.Empty)
    End Sub

    Private Sub ClaveMaterialPeligrosoButtonEdit_ButtonClick(sender As Object, e As ButtonPressedEventArgs) _
        Handles ClaveMaterialPeligrosoButtonEdit.ButtonClick
        ShowHelp(sender, String.Empty)
    End Sub

    Private Sub EmbalajeButtonEdit_ButtonClick(sender As Object, e As ButtonPressedEventArgs) _
        Handles EmbalajeButtonEdit.ButtonClick
        If Not bEnableEvents Then Return

        bEnableEvents = False

        Try
            Dim row = ShowHelp_GetData(sender, String.Empty)
            If row Is Nothing Then Return

            ' Mirrors the goods lookup, copying the trimmed description into the packaging
            ' description box.
            DescripcionEmbalajeTextEdit.Text = row("DESCRIPCION").ToString().Trim()
        Catch ex As Exception
            MessageBox.Show($"EmbalajeButtonEdit_ButtonClick: {ex.Message}", "Información",
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            bEnableEvents = True
        End Try
    End Sub

    Private Sub FraccionArancelariaButtonEdit_ButtonClick(sender As Object, e As ButtonPressedEventArgs) _
        Handles FraccionArancelariaButtonEdit.ButtonClick
        ' Same plain lookup as the STCC key, with no companion field to fill.
        ShowHelp(sender, String.Empty)
    End Sub

    Private Sub UnidadPesoButtonEdit_ButtonClick(sender As Object, e As ButtonPressedEventArgs) _
        Handles UnidadPesoButtonEdit.ButtonClick
        ' The last plain lookup. Any value typed by hand is still checked by
        ' ButtonEdit_Validating.
        ShowHelp(sender, String.Empty)
    End Sub
#End Region
End Class
End Namespace
