' Dialog for editing one line item (concept): it copies fields between a
' `CLS_OperacionDetalleInfo` and DevExpress editors, and recalculates the amount and tax whenever
' quantity, unit price, discount or tax rate change. On Load, `SetupCapture` tags each editor with
' a `CLS_Field_Info`, sets its caption colour and builds `FieldsControls`. On the first Activated,
' `SetControlsValues` fills the editors. The three key editors open catalog help through
' `ShowHelp_GetData`, which reads the catalog name from the editor's tag and gets tables from
' `GetHelpTable`, cached in `ds_helps`. Accept runs `FormIsValid`, then `GetControlsValues`, and
' only then closes with OK.
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors.Controls
Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports DevExpress.XtraLayout
Imports CartaPorteCore.EntityObjects
Imports CartaPorteCore.General.CLS_Enumeradores
Imports CartaPorte.Classes
Imports CartaPorte.Classes.CLS_Funciones

Namespace Forms
Public Class ConceptoEditForm
    ''' <summary>
    ''' Editors registered by `AddFieldControl`, in `SetupCapture` order, and handed to
    ''' `VerifyHelpsValues` during validation; created lazily on the first registration.
    ''' </summary>
    Private FieldsControls As List(Of Control)

#Region "PROPIEDADES"

    ''' <summary>
    ''' Serves as both input and output: the caller may pass an existing item or Nothing;
    ''' `SetControlsValues` creates an empty one if needed, and `GetControlsValues` writes the
    ''' edited values back into it on accept.
    ''' </summary>
    Public Property ConceptoInfo As LORVAVEX.MINETRA.Satelites.Dalvatix.CLS_OperacionDetalleInfo

    ''' <summary>
    ''' Cache of catalog tables keyed by catalog name; it is public, so a caller can pass in a set
    ''' already loaded and reuse it across dialogs.
    ''' </summary>
    Public Property ds_helps As DataSet

#End Region

#Region "EVENTOS FORMULARIOS"
    ''' <summary>
    ''' Runs before Activated, so every editor already carries its `CLS_Field_Info` tag when values
    ''' are loaded and when any help or validation handler reads it.
    ''' </summary>
    Private Sub xCPC210010_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Try
            FormNameBarStaticItem.Caption = Me.Name
            SetupCapture()
        Catch ex As Exception
            MessageBox.Show(String.Format("xCPC210010_Load: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub xCPC210010_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' `bStart` makes the load happen only on the first activation, so later activations do not
        ' overwrite what the user typed with the original values.
        If Me.bStart Then
            Me.bStart = False

            Try
                SetControlsValues()
            Catch ex As Exception
                MessageBox.Show(String.Format("xCPC210010_Activated: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Try
        End If
    End Sub

    Private Sub AceptarBarButtonItem_ItemClick(sender As Object, e As ItemClickEventArgs) Handles AceptarBarButtonItem.ItemClick
        ' `bEnableEvents` blocks re-entry while an accept or help action is running; the Finally
        ' restores it even when an error is shown.
        If bEnableEvents Then
            bEnableEvents = False

            Try
                ' The item is only updated and the dialog only closes when validation returns
                ' True; otherwise the form stays open with `ConceptoInfo` untouched.
                If FormIsValid() Then
                    GetControlsValues()

                    Me.DialogResult = DialogResult.OK
                End If
            Catch ex As Exception
                MessageBox.Show(String.Format("BorrarSimpleButton_Click: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Finally
                bEnableEvents = True
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Recalculates derived amounts from the four inputs. Example: Cantidad 2 × ValorUnitario 150
    ''' gives Importe 300; (300 − Descuento 50) × IVA 16 / 100 gives IVAImporte 40. The discount
    ''' lowers the tax base but not Importe itself, and any exception here is swallowed.
    ''' </summary>
    Private Sub IVAImporteSpinEdit_EditValueChanged(sender As Object, e As EventArgs) Handles ValorUnitarioSpinEdit.EditValueChanged, DescuentoSpinEdit.EditValueChanged, IVAPorcientoSpinEdit.EditValueChanged, CantidadSpinEdit.EditValueChanged
        Try
            ImporteSpinEdit.Value = CantidadSpinEdit.Value * ValorUnitarioSpinEdit.Value
            IVAImporteSpinEdit.Value = ((ImporteSpinEdit.Value - DescuentoSpinEdit.Value) * IVAPorcientoSpinEdit.Value) / 100
        Catch
        End Try
    End Sub

    Private Sub ClaveProductoButtonEdit_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles ClaveProductoButtonEdit.ButtonClick
        If bEnableEvents Then
            bEnableEvents = False

            Try
                ' `ShowHelp_GetData` has already written the catalog key into this editor; the
                ' remaining columns of the chosen row fill the related fields.
                Dim row As DataRow = ShowHelp_GetData(sender, "")
                If Not row Is Nothing Then
                    ClaveProdServButtonEdit.Text = row("ClaveProdServ").ToString.Trim()
                    DescripcionTextEdit.Text = row("Descripcion").ToString.Trim()
                    ClaveUnidadButtonEdit.Text = row("ClaveUnidad").ToString.Trim()
                    MedidaTextEdit.Text = row("Medida").ToString.Trim()

                    ' Null discount or price columns leave the current spin values as they are;
                    ' assigning them fires the recalculation handler.
                    If Not IsDBNull(row("Descuento")) Then
                        DescuentoSpinEdit.Value = CDec(row("Descuento").ToString.Trim())
                    End If

                    If Not IsDBNull(row("ValorUnitario")) Then
                        ValorUnitarioSpinEdit.Value = CDec(row("ValorUnitario").ToString.Trim())
                    End If
                End If
            Catch ex As Exception
                MessageBox.Show(String.Format("ClaveProductoButtonEdit_ButtonClick: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Finally
                bEnableEvents = True
            End Try
        End If
    End Sub

    Private Sub ClaveProdServButtonEdit_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles ClaveProdServButtonEdit.ButtonClick
        If bEnableEvents Then
            bEnableEvents = False

            Try
                ' Only the description is taken from the chosen row; the key itself was set by
                ' `ShowHelp_GetData`.
                Dim row As DataRow = ShowHelp_GetData(sender, "")
                If Not row Is Nothing Then
                    DescripcionTextEdit.Text = row("Descripcion").ToString.Trim()
                End If
            Catch ex As Exception
                MessageBox.Show(String.Format("ClaveProdServButtonEdit_ButtonClick: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Finally
                bEnableEvents = True
            End Try
        End If
    End Sub

    Private Sub ClaveUnidadButtonEdit_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles ClaveUnidadButtonEdit.ButtonClick
        If bEnableEvents Then
            bEnableEvents = False

            Try
                Dim row As DataRow = ShowHelp_GetData(sender, "")
                If Not row Is Nothing Then
                    ' The unit catalog row supplies its `Nombre` column as the measure text.
                    MedidaTextEdit.Text = row("Nombre").ToString.Trim()
                End If
            Catch ex As Exception
                MessageBox.Show(String.Format("ClaveUnidadButtonEdit_ButtonClick: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Finally
                bEnableEvents = True
            End Try
        End If
    End Sub

    Private Sub ButtonEdit_Validating(sender As Object, e As CancelEventArgs) Handles ClaveProductoButtonEdit.Validating, ClaveProdServButtonEdit.Validating, ClaveUnidadButtonEdit.Validating
        Try
            Dim be As ButtonEdit = CType(sender, ButtonEdit)

            ' Blank text is not checked here, so optional emptiness is left to `FieldIsValid`;
            ' setting `e.Cancel` keeps focus in the editor when the value is not found in the
            ' catalog.
            If Not String.IsNullOrWhiteSpace(be.Text) AndAlso TypeOf be.Tag Is CLS_Field_Info Then
                e.Cancel = Not ExistsInCatalog(sender)
            End If
        Catch ex As Exception
            MessageBox.Show(String.Format("ButtonEdit_Validating: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

#End Region

#Region "SETUP"
    Private Sub SetupCapture()
        ' Only these three editors get a help catalog and key column; the other fields use the
        ' overload without help, so their tags carry no catalog.
        AddFieldControl(ClaveProductoLayoutControlItem, "ClaveProducto", "Clave de Producto", "eProduct", "Clave", eTipoObligacion.Obligatorio)
        AddFieldControl(DescripcionLayoutControlItem, "Descripcion", "Descripción", eTipoObligacion.Opcional)
        AddFieldControl(ClaveProdServLayoutControlItem, "ClaveProdServ", "Clave Prod/Serv", "CFDIClaveProdServ", "Clave", eTipoObligacion.Obligatorio)
        AddFieldControl(ClaveUnidadLayoutControlItem, "ClaveUnidad", "Clave Unidad", "CFDIClaveUnidad", "Clave", eTipoObligacion.Obligatorio)
        AddFieldControl(MedidaLayoutControlItem, "Medida", "Medida", eTipoObligacion.Opcional)
        AddFieldControl(CantidadLayoutControlItem, "Cantidad", "Cantidad", eTipoObligacion.Obligatorio)
        AddFieldControl(ValorUnitarioLayoutControlItem, "ValorUnitario", "Valor Unitario", eTipoObligacion.Opcional)
        AddFieldControl(DescuentoLayoutControlItem, "Descuento", "Descuento", eTipoObligacion.Opcional)
        AddFieldControl(IvaPorcientoLayoutControlItem, "IvaPorciento", "IVA Porciento", eTipoObligacion.Opcional)
        AddFieldControl(IvaImporteLayoutControlItem, "IvaImporte", "IVA Importe", eTipoObligacion.Opcional)
        AddFieldControl(ImporteLayoutControlItem, "Importe", "Importe", eTipoObligacion.Opcional)
    End Sub
#End Region

#Region "RUTINAS"
    ''' <summary>
    ''' Assigning the price, discount and tax rate fires the recalculation handler, so Importe and
    ''' IVA Importe are rebuilt from the stored inputs and not read from the item.
    ''' </summary>
    Private Sub SetControlsValues()
        Try
            If ConceptoInfo Is Nothing Then
                ConceptoInfo = New LORVAVEX.MINETRA.Satelites.Dalvatix.CLS_OperacionDetalleInfo
            End If

            With ConceptoInfo
                ClaveProductoButtonEdit.Text = .Identificacion
                ClaveProdServButtonEdit.Text = .ClaveProdServ
                DescripcionTextEdit.Text = .Descripcion
                ClaveUnidadButtonEdit.Text = .ClaveUnidad
                MedidaTextEdit.Text = .Unidades
                ' Quantity goes through the editor's text, while the other numeric fields use
                ' `Value`.
                CantidadSpinEdit.Text = CStr(.Cantidad)

                ValorUnitarioSpinEdit.Value = .ValorUnitario
                DescuentoSpinEdit.Value = .DescuentoImporte
                IVAPorcientoSpinEdit.Value = .IvaPorciento
            End With
        Catch ex As Exception
            Throw New Exception(String.Format("SetControlsValues: {0}", ex.Message))
        End Try
    End Sub

    Private Sub GetControlsValues()
        Try
            With ConceptoInfo
                ' Forces a recalculation so Importe and IVA Importe match the current inputs, even
                ' if no change event fired after the last edit.
                IVAImporteSpinEdit_EditValueChanged(Nothing, Nothing)

                .Identificacion = ClaveProductoButtonEdit.Text.Trim
                .ClaveProdServ = ClaveProdServButtonEdit.Text.Trim
                .Descripcion = DescripcionTextEdit.Text.Trim
                .ClaveUnidad = ClaveUnidadButtonEdit.Text.Trim
                .Unidades = MedidaTextEdit.Text.Trim
                ' Empty quantity text makes `CDec` throw; the error is rethrown with this method's
                ' name and shown by the accept handler.
                .Cantidad = CDec(CantidadSpinEdit.Text.Trim)

                .ValorUnitario = ValorUnitarioSpinEdit.Value
                .DescuentoImporte = DescuentoSpinEdit.Value
                .IvaPorciento = IVAPorcientoSpinEdit.Value
                .IvaImporte = IVAImporteSpinEdit.Value
                .Importe = ImporteSpinEdit.Value
            End With
        Catch ex As Exception
            Throw New Exception(String.Format("GetControlsValues: {0}", ex.Message))
        End Try
    End Sub

    ''' <summary>
    ''' Any exception raised by the helpers is shown as the message and makes the result False.
    ''' `ValidateChildren` raises Validating on every child first, so the catalog checks in
    ''' `ButtonEdit_Validating` run before the per-field checks.
    ''' </summary>
    Private Function FormIsValid() As Boolean
        Try
            Me.ValidateChildren(ValidationConstraints.None)

            VerifyHelpsValues(FieldsControls)

            FieldIsValid(ClaveProductoLayoutControlItem)
            FieldIsValid(DescripcionLayoutControlItem)
            FieldIsValid(ClaveProdServLayoutControlItem)
            FieldIsValid(ClaveUnidadLayoutControlItem)
            FieldIsValid(MedidaLayoutControlItem)
            FieldIsValid(CantidadLayoutControlItem)
            FieldIsValid(ValorUnitarioLayoutControlItem)
            FieldIsValid(DescuentoLayoutControlItem)
            FieldIsValid(IvaPorcientoLayoutControlItem)
            FieldIsValid(IvaImporteLayoutControlItem)
            FieldIsValid(ImporteLayoutControlItem)

            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)

            Return False
        End Try
    End Function

    'Funcion que me regresa las filas selecionadas dentro de un GRID
    Private Function GetSelectedRows(gv As DevExpress.XtraGrid.Views.Grid.GridView) As List(Of Integer)
        ' Only data rows are returned; group rows of a grouped grid are skipped, since they carry
        ' no record.
        Dim rows As List(Of Integer) = New List(Of Integer)
        Dim selectedrows As Integer() = gv.GetSelectedRows()
        For Each rowHandle As Integer In selectedrows
            If Not gv.IsGroupRow(rowHandle) Then
                rows.Add(rowHandle)
            End If
        Next
        Return rows
    End Function

    ''' <summary>
    ''' Same re-entry guard as the button handlers; the chosen row is discarded, and only its effect
    ''' of writing the key into the editor remains.
    ''' </summary>
    Private Sub ShowHelp(sender As Object, filter As String)
        If bEnableEvents Then
            bEnableEvents = False

            Try
                ShowHelp_GetData(sender, filter)
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Finally
                bEnableEvents = True
            End Try
        End If
    End Sub

    Private Function ShowHelp_GetData(sender As Object, filter As String) As DataRow
        Try
            ' Requires a `ButtonEdit` whose tag was set by `AddFieldControl` with a help catalog;
            ' otherwise `fld_info` or its catalog name is Nothing, and the failure is rethrown
            ' with the "ShowHelp" prefix.
            Dim be As ButtonEdit = CType(sender, ButtonEdit)
            Dim fld_info As CLS_Field_Info = TryCast(be.Tag, CLS_Field_Info)
            Dim dt As DataTable = GetHelpTable(fld_info.HelpBookName, filter)
            ' The editor's current text is passed along with the table; a Nothing result, as from
            ' a cancelled dialog, leaves the text unchanged.
            Dim row As DataRow = CLS_Funciones.ShowHelp(fld_info.HelpBookName, dt, be.Text)

            If Not row Is Nothing Then
                be.Text = CStr(row(fld_info.HelpKeyFieldName))
            End If

            Return row
        Catch ex As Exception
            Throw New Exception(String.Format("ShowHelp: {0}", ex.Message))
        End Try
    End Function

    Public Function GetHelpTable(catalogo As String, filter As String) As DataTable
        ' Created on first use, so it works whether or not the caller supplied a cache.
        If ds_helps Is Nothing Then
            ds_helps = New DataSet("Ayudas")
        End If

        ' A non-blank filter drops the cached table so it is reloaded with that filter, and not
        ' cached. Unfiltered calls reuse the whole table cached under the catalog name.
        If ds_helps.Tables.Contains(catalogo) AndAlso Not String.IsNullOrWhiteSpace(filter) Then
            ds_helps.Tables.Remove(catalogo)
        End If

        ' Example: an unfiltered call for "CFDIClaveUnidad" loads and caches the table. A later
        ' filtered call evicts it and returns an uncached filtered table, so the next unfiltered
        ' call loads it from the business layer again.
        If ds_helps.Tables.Contains(catalogo) Then
            Return ds_helps.Tables(catalogo)
        Else
            Dim tb As DataTable = CartaPorteCore.BusinessLayer.CLS_Catalogos_BAL.GetSimpleHelpTable(catalogo, filter)
            If String.IsNullOrWhiteSpace(filter) Then ds_helps.Tables.Add(tb)

            Return tb
        End If
    End Function

    ''' <summary>
    ''' Registers a field with no help catalog by passing Nothing for both help arguments.
    ''' </summary>
    Private Function AddFieldControl(item As LayoutControlItem, fieldname As String, description As String, type_mandatory As eTipoObligacion) As CLS_Field_Info
        Return AddFieldControl(item, fieldname, description, Nothing, Nothing, type_mandatory)
    End Function

    Private Function AddFieldControl(item As LayoutControlItem, fieldname As String, description As String, help_bookname As String, help_fieldname As String, type_mandatory As eTipoObligacion) As CLS_Field_Info
        Dim ctrl As Control = item.Control
        ' Every field is registered under the `CartaPorte` section, whatever the form's data.
        Dim fld_info As CLS_Field_Info = New CLS_Field_Info(eCartaPorteSeccion.CartaPorte, fieldname, type_mandatory)
        fld_info.Description = description

        ' Help settings are stored only when both the catalog and the key column are non-blank;
        ' otherwise they keep whatever default `CLS_Field_Info` gives them.
        If Not String.IsNullOrWhiteSpace(help_bookname) AndAlso Not String.IsNullOrWhiteSpace(help_fieldname) Then
            fld_info.HelpBookName = help_bookname.Trim
            fld_info.HelpKeyFieldName = help_fieldname.Trim
        End If

        ' The tag is the link that the Validating handler, `ShowHelp_GetData` and the validation
        ' helpers use to find the field's metadata.
        ctrl.Tag = fld_info

        If FieldsControls Is Nothing Then FieldsControls = New List(Of Control)
        FieldsControls.Add(ctrl)

        ' Mandatory fields get a dark red caption; optional fields and any other obligation type
        ' get black.
        If fld_info.TipoObligacion = eTipoObligacion.Obligatorio Then
            item.AppearanceItemCaption.ForeColor = Color.FromArgb(192, 0, 0)
        ElseIf fld_info.TipoObligacion = eTipoObligacion.Opcional Then
            item.AppearanceItemCaption.ForeColor = Color.Black
        Else
            item.AppearanceItemCaption.ForeColor = Color.Black
        End If

        Return fld_info
    End Function
#End Region

End Class
End Namespace
