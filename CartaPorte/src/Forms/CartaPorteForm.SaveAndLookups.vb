' Handles the form's two save commands and the catalog lookups and checks on its address, receiver
' and transport-permit editors. Both save handlers call GetControlsValues to copy the editors into
' operation_info and cartaporte_info, set IsDraft, and pass both objects with the series book id
' to operacion_bal.Save. The lookup handlers open help lists through ShowHelp or ShowHelp_GetData,
' filtered by a related field: country, then state, then municipality, locality and postal code,
' then colonia. The Validating handlers check typed codes against the same catalogs and cancel
' leaving the field when no match is found. Several handlers share the bEnableEvents flag so that
' a second event is ignored while one is still running.
Imports System.ComponentModel
Imports System.Text
Imports CartaPorte.Classes
Imports CartaPorteCore.BusinessLayer.Catalogos
Imports CartaPorteCore.EntityObjects
Imports LORVAVEX.MINETRA
Imports LORVAVEX.MINETRA.Classes
Imports LORVAVEX.MINETRA.Satelites.Dalvatix
Imports LORVAVEX.MINETRA.WinForms

Namespace Forms
Partial Public Class CartaPorteForm
    Inherits LORVAVEX.MINETRA.WinForms.eBookGeneralRibbonForm

    ''' <summary>
    ''' Final save: validates the whole form first, and on success saves with IsDraft False and
    ''' closes the dialog with OK.
    ''' </summary>
    Private Sub GuardarBarButtonItem_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles GuardarBarButtonItem.ItemClick

        ' Re-entrancy guard shared with the other guarded handlers: a click that arrives while
        ' another handler is running is ignored. The flag is cleared here and set again in
        ' Finally.
        If Not Me.bEnableEvents Then Exit Sub
        Me.bEnableEvents = False
        Try

            ' Moving focus to the ribbon takes it away from the editor being typed in, so that
            ' editor's pending value and its Validating event are handled before the form is
            ' checked and read.
            Me.RibbonControl.Focus()

            ' When the form is not valid nothing is saved and DialogResult stays unset, so the
            ' dialog stays open.
            Dim bIsValid As Boolean = Me.FormIsValid()
            If bIsValid Then

                Me.GetControlsValues()
                Me.operation_info.IsDraft = False
                ' The Id shown in the next message is read from operation_info after Save returns.
                Me.operacion_bal.Save(SerieInfo.BookId, Me.operation_info, Me.cartaporte_info)
                MessageBox.Show(String.Format("Operación guardada correctamente: Id ({0})", Me.operation_info.Id), "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Setting DialogResult on a form shown modally closes it and returns OK to whoever
                ' opened it.
                Me.DialogResult = Windows.Forms.DialogResult.OK

            End If

        Catch ex As Exception
            ' An error from validation, reading the editors or saving ends up here. DialogResult
            ' is not set, so the form stays open with its data for another try.
            MessageBox.Show(String.Format("GuardarBarButtonItem_ItemClick: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            ' Runs even after a failure. Without it, every handler guarded by the flag would stay
            ' disabled for the rest of the form's life.
            Me.bEnableEvents = True
        End Try

    End Sub

    ''' <summary>
    ''' Draft save skips FormIsValid completely. The user's confirmation is the only gate, so
    ''' incomplete data can be stored with IsDraft True. Answering No leaves everything as it was.
    ''' </summary>
    Private Sub GuardarBorradorBarButtonItem_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles GuardarBorradorBarButtonItem.ItemClick

        If Not Me.bEnableEvents Then Exit Sub
        Me.bEnableEvents = False
        Try

            Me.RibbonControl.Focus()

            If MessageBox.Show("¿Guardar operación como borrador?", "Información", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                Me.GetControlsValues()
                Me.operation_info.IsDraft = True
                Me.operacion_bal.Save(SerieInfo.BookId, Me.operation_info, Me.cartaporte_info)
                MessageBox.Show(String.Format("Borrador guardado correctamente: Id ({0})", Me.operation_info.Id), "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.DialogResult = Windows.Forms.DialogResult.OK

            End If

        Catch ex As Exception
            MessageBox.Show(String.Format("GuardarBarButtonItem_ItemClick: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Me.bEnableEvents = True
        End Try

    End Sub

    ''' <summary>
    ''' Plain lookup with no filter and no bEnableEvents guard. It has no Handles clause, so it runs
    ''' only for editors it is attached to at run time.
    ''' </summary>
    Private Sub ButtonEdit_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
        ShowHelp(sender, "")
    End Sub

    ''' <summary>
    ''' The row picked in the help list is not copied into other editors. Instead it is stored on
    ''' the CLS_Field_Info kept in the editor's Tag, so the whole row stays with the control and not
    ''' only its text.
    ''' </summary>
    Private Sub ExpedidoEnButtonEdit_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ExpedidoEnButtonEdit.ButtonClick
        If Not Me.bEnableEvents Then Exit Sub
        Me.bEnableEvents = False
        Try

            Dim row As DataRow = ShowHelp_GetData(sender, "")
            Dim field_info As CLS_Field_Info = TryCast(Me.ExpedidoEnButtonEdit.Tag, CLS_Field_Info)
            field_info.Tag = row

        Catch ex As Exception
            MessageBox.Show(String.Format("ExpedidoEnButtonEdit_ButtonClick: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Me.bEnableEvents = True
        End Try
    End Sub


    ''' <summary>
    ''' Fills the receiver's names, email, address and tax fields from the row picked in the help
    ''' list. When no row comes back, the editors are left as they were. Texts are set while the
    ''' flag is False, so guarded handlers do not react to these changes.
    ''' </summary>
    Private Sub RFCReceptorButtonEdit_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RFCReceptorButtonEdit.ButtonClick

        If Not Me.bEnableEvents Then Exit Sub
        Me.bEnableEvents = False
        Try

            Dim row As DataRow = ShowHelp_GetData(sender, "")
            If row IsNot Nothing Then

                ' Each column name must exist in the lookup result. A missing column throws, and
                ' the catch shows the message, but the fields already assigned above that point
                ' stay filled.
                Me.NombreComercialTextEdit.Text = row("NombreComercial").ToString.Trim
                Me.RazonSocialTextEdit.Text = row("RazonSocial").ToString.Trim
                Me.CorreoTextEdit.Text = row("Email").ToString.Trim
                Me.PaisButtonEdit.Text = row("Pais").ToString.Trim
                Me.CodigoPostalButtonEdit.Text = row("CodigoPostal").ToString.Trim
                Me.EstadoButtonEdit.Text = row("Estado").ToString.Trim
                Me.MunicipioButtonEdit.Text = row("Municipio").ToString.Trim
                Me.LocalidadButtonEdit.Text = row("Localidad").ToString.Trim
                Me.ColoniaButtonEdit.Text = row("Colonia").ToString.Trim
                Me.CalleTextEdit.Text = row("Calle").ToString.Trim
                Me.NumExteriorTextEdit.Text = row("NoExterior").ToString.Trim
                Me.NumInteriorTextEdit.Text = row("NoInterior").ToString.Trim
                ' UsoCFDI is taken from the row only for documents whose TipoCfd is not
                ' CartaPorte. For CartaPorte the editor keeps its current text.
                If Me.TipoComprobanteinfo.TipoCfd <> TypeCFD.CartaPorte Then
                    Me.UsoCFDIButtonEdit.Text = row("UsoCFDI").ToString.Trim
                End If
                Me.NumRegIdTribTextEdit.Text = row("NumRegIdTrib").ToString.Trim
                Me.ResidenciaFiscalButtonEdit.Text = row("ResidenciaFiscal").ToString.Trim

            End If

        Catch ex As Exception
            MessageBox.Show(String.Format("RFCReceptorButtonEdit_ButtonClick: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Me.bEnableEvents = True
        End Try

    End Sub

    ''' <summary>
    ''' The lookups below narrow each list by the value of the field above it: states by country,
    ''' postal codes, municipalities and localities by state, and colonias by postal code.
    ''' </summary>
    Private Sub CodigoPostalButtonEdit_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles CodigoPostalButtonEdit.ButtonClick
        ' Single quotes are doubled so that a name with an apostrophe cannot end the filter string
        ' early. For example, O'Brien becomes Estado = 'O''Brien'.
        ShowHelp(sender, String.Format("Estado = '{0}'", Me.EstadoButtonEdit.Text.Trim.Replace("'", "''")))
    End Sub

    Private Sub EstadoButtonEdit_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles EstadoButtonEdit.ButtonClick
        ShowHelp(sender, String.Format("Pais = '{0}'", Me.PaisButtonEdit.Text.Trim.Replace("'", "''")))
    End Sub

    Private Sub MunicipioButtonEdit_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles MunicipioButtonEdit.ButtonClick
        ShowHelp(sender, String.Format("ESTADO = '{0}'", Me.EstadoButtonEdit.Text.Trim.Replace("'", "''")))
    End Sub

    Private Sub LocalidadButtonEdit_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles LocalidadButtonEdit.ButtonClick
        ShowHelp(sender, String.Format("ESTADO = '{0}'", Me.EstadoButtonEdit.Text.Trim.Replace("'", "''")))
    End Sub

    Private Sub ColoniaButtonEdit_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ColoniaButtonEdit.ButtonClick
        ShowHelp(sender, String.Format("CodigoPostal = '{0}'", Me.CodigoPostalButtonEdit.Text.Trim.Replace("'", "''")))
    End Sub


    ''' <summary>
    ''' The vehicle picked in the eAutoTransporteFederal help fills the ATF fields.
    ''' </summary>
    Private Sub ATFButtonEdit_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ATFButtonEdit.ButtonClick

        ' Same guard pattern as the save handlers, so a second button press during the lookup is
        ' ignored.
        If Not Me.bEnableEvents Then Exit Sub
        Me.bEnableEvents = False
        Try

            Dim row As DataRow = ShowHelp_GetData(sender, "")

            If row IsNot Nothing Then
                Me.ATFPermSCTButtonEdit.Text = row("PermisoSCT").ToString.Trim
                Me.ATFNumPermSCTTextEdit.Text = row("NumPermisoSCT").ToString.Trim
                Me.ATFNumPolizaSeguroTextEdit.Text = row("NumPolizaSeguro").ToString.Trim
                Me.ATFNombreAsegTextEdit.Text = row("NombreAseguradora").ToString.Trim
                Me.ATFConfigVehicularButtonEdit.Text = row("ConfigVehicular").ToString.Trim
                Me.ATFPlacaVMTextEdit.Text = row("PlacaVM").ToString.Trim
                ' The model year comes in as text and is converted with CDec. An empty or
                ' non-numeric value throws, the catch shows the message, and the fields set above
                ' keep their new values.
                Me.ATFAnioModeloSpinEdit.Value = CDec(row("AnioModeloVM").ToString.Trim)
            End If

        Catch ex As Exception
            MessageBox.Show(String.Format("ATFButtonEdit_ButtonClick: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Me.bEnableEvents = True
        End Try

    End Sub


    ''' <summary>
    ''' One handler serves the permit editors of three transport kinds. The key of the current
    ''' TipoTransporte is matched as a substring, so a permit appears in the list when its
    ''' CLAVE_TRANSPORTE text contains that key anywhere.
    ''' </summary>
    Private Sub PermSCTButtonEdit_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ATFPermSCTButtonEdit.ButtonClick, TMPermisoSCTButtonEdit.ButtonClick, TAPermisoSCTButtonEdit.ButtonClick

        Dim cve_tipo_transporte As String = CLS_CveTransporte_BAL.GetClaveTransporte(Me.TipoTransporte)
        ShowHelp(sender, String.Format("[{0}] like '%{1}%'", "CLAVE_TRANSPORTE", cve_tipo_transporte))

    End Sub

    ''' <summary>
    ''' Generic catalog check with no Handles clause. Empty or blank text always passes. A catalog
    ''' check runs only when the Tag holds a CLS_Field_Info, and setting e.Cancel to True keeps
    ''' focus in the editor until the value is fixed.
    ''' </summary>
    Private Sub ButtonEdit_Validating(sender As Object, e As CancelEventArgs)
        Try

            Dim control As DevExpress.XtraEditors.ButtonEdit = CType(sender, DevExpress.XtraEditors.ButtonEdit)
            If Not String.IsNullOrWhiteSpace(control.Text) Then
                Dim field_info As CLS_Field_Info = TryCast(control.Tag, CLS_Field_Info)
                If field_info IsNot Nothing Then
                    e.Cancel = Not CartaPorte.Classes.CLS_Funciones.ExistsInCatalog(sender)
                End If
            End If

        Catch ex As Exception
            ' After an error e.Cancel keeps its value, so the focus change goes ahead once the
            ' message is closed.
            MessageBox.Show(String.Format("ButtonEdit_Validating: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Country check: the text "." (case and surrounding spaces ignored) is accepted without
    ''' looking it up. Any other non-blank value must exist in the catalog.
    ''' </summary>
    Private Sub PaisButtonEdit_Validating(sender As Object, e As CancelEventArgs) Handles PaisButtonEdit.Validating
        Try

            Dim control As DevExpress.XtraEditors.ButtonEdit = CType(sender, DevExpress.XtraEditors.ButtonEdit)
            If Not String.IsNullOrWhiteSpace(control.Text) Then
                Dim field_info As CLS_Field_Info = TryCast(control.Tag, CLS_Field_Info)
                If field_info IsNot Nothing Then
                    If control.Text.Trim.Equals(".", StringComparison.OrdinalIgnoreCase) Then Exit Sub
                    e.Cancel = Not CartaPorte.Classes.CLS_Funciones.ExistsInCatalog(sender)
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(String.Format("EstadoButtonEdit_Validating: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub EstadoButtonEdit_Validating(sender As Object, e As CancelEventArgs) Handles EstadoButtonEdit.Validating
        Try

            Dim control As DevExpress.XtraEditors.ButtonEdit = CType(sender, DevExpress.XtraEditors.ButtonEdit)
            If Not String.IsNullOrWhiteSpace(control.Text) Then
                Dim field_info As CLS_Field_Info = TryCast(control.Tag, CLS_Field_Info)
                If field_info IsNot Nothing Then
                    ' State, municipality, locality, postal code and colonia are checked against
                    ' the catalog only when the country is MEX, ignoring case. For any other
                    ' country, whatever is typed is accepted.
                    If Not Me.PaisButtonEdit.Text.Trim.Equals("MEX", StringComparison.OrdinalIgnoreCase) Then Exit Sub
                    Dim filter As New StringBuilder
                    ' The state key must belong to the current country. For Pais "MEX" and text
                    ' "AB", the filter is [Pais] = 'MEX' and [Clave] = 'AB'.
                    filter.AppendFormat("[Pais] = '{0}' and [Clave] = '{1}'", Me.PaisButtonEdit.Text.Trim.Replace("'", "''"), control.Text.Trim.Replace("'", "''"))
                    e.Cancel = Not CartaPorte.Classes.CLS_Funciones.ExistsInCatalog(sender, filter)
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(String.Format("EstadoButtonEdit_Validating: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub MunicipioButtonEdit_Validating(sender As Object, e As CancelEventArgs) Handles MunicipioButtonEdit.Validating
        Try

            Dim control As DevExpress.XtraEditors.ButtonEdit = CType(sender, DevExpress.XtraEditors.ButtonEdit)
            If Not String.IsNullOrWhiteSpace(control.Text) Then
                Dim field_info As CLS_Field_Info = TryCast(control.Tag, CLS_Field_Info)
                If field_info IsNot Nothing Then
                    If Not Me.PaisButtonEdit.Text.Trim.Equals("MEX", StringComparison.OrdinalIgnoreCase) Then Exit Sub
                    Dim filter As New StringBuilder
                    ' The municipality must belong to the state currently entered, so changing the
                    ' state can make a municipality typed earlier fail its next check.
                    filter.AppendFormat("[Estado] = '{0}' and [Municipio] = '{1}'", Me.EstadoButtonEdit.Text.Trim.Replace("'", "''"), control.Text.Trim.Replace("'", "''"))
                    e.Cancel = Not CartaPorte.Classes.CLS_Funciones.ExistsInCatalog(sender, filter)
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(String.Format("MunicipioButtonEdit_Validating: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub LocalidadButtonEdit_Validating(sender As Object, e As CancelEventArgs) Handles LocalidadButtonEdit.Validating
        Try

            Dim control As DevExpress.XtraEditors.ButtonEdit = CType(sender, DevExpress.XtraEditors.ButtonEdit)
            If Not String.IsNullOrWhiteSpace(control.Text) Then
                Dim field_info As CLS_Field_Info = TryCast(control.Tag, CLS_Field_Info)
                If field_info IsNot Nothing Then
                    If Not Me.PaisButtonEdit.Text.Trim.Equals("MEX", StringComparison.OrdinalIgnoreCase) Then Exit Sub
                    Dim filter As New StringBuilder
                    ' The locality is checked by the pair of state and locality, in the same way
                    ' as the municipality.
                    filter.AppendFormat("[Estado] = '{0}' and [Localidad] = '{1}'", Me.EstadoButtonEdit.Text.Trim.Replace("'", "''"), control.Text.Trim.Replace("'", "''"))
                    e.Cancel = Not CartaPorte.Classes.CLS_Funciones.ExistsInCatalog(sender, filter)
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(String.Format("LocalidadButtonEdit_Validating: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub CodigoPostalButtonEdit_Validating(sender As Object, e As CancelEventArgs) Handles CodigoPostalButtonEdit.Validating
        Try

            Dim control As DevExpress.XtraEditors.ButtonEdit = CType(sender, DevExpress.XtraEditors.ButtonEdit)
            If Not String.IsNullOrWhiteSpace(control.Text) Then
                Dim field_info As CLS_Field_Info = TryCast(control.Tag, CLS_Field_Info)
                If field_info IsNot Nothing Then
                    If Not Me.PaisButtonEdit.Text.Trim.Equals("MEX", StringComparison.OrdinalIgnoreCase) Then Exit Sub
                    Dim filter As New StringBuilder
                    ' The postal code is checked together with the state, the same field its
                    ' lookup list is filtered by.
                    filter.AppendFormat("[Estado] = '{0}' and [CodigoPostal] = '{1}'", Me.EstadoButtonEdit.Text.Trim.Replace("'", "''"), control.Text.Trim.Replace("'", "''"))
                    e.Cancel = Not CartaPorte.Classes.CLS_Funciones.ExistsInCatalog(sender, filter)
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(String.Format("CodigoPostalButtonEdit_Validating: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub ColoniaButtonEdit_Validating(sender As Object, e As CancelEventArgs) Handles ColoniaButtonEdit.Validating
        Try

            Dim control As DevExpress.XtraEditors.ButtonEdit = CType(sender, DevExpress.XtraEditors.ButtonEdit)
            If Not String.IsNullOrWhiteSpace(control.Text) Then
                Dim field_info As CLS_Field_Info = TryCast(control.Tag, CLS_Field_Info)
                If field_info IsNot Nothing Then
                    If Not Me.PaisButtonEdit.Text.Trim.Equals("MEX", StringComparison.OrdinalIgnoreCase) Then Exit Sub
                    Dim filter As New StringBuilder
                    ' The colonia depends on the postal code and not on the state, matching the
                    ' filter its lookup list uses.
                    filter.AppendFormat("[CodigoPostal] = '{0}' and [Colonia] = '{1}'", Me.CodigoPostalButtonEdit.Text.Trim.Replace("'", "''"), control.Text.Trim.Replace("'", "''"))
                    e.Cancel = Not CartaPorte.Classes.CLS_Funciones.ExistsInCatalog(sender, filter)
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(String.Format("ColoniaButtonEdit_Validating: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Permit check shared by the three permit editors. It repeats the lookup's transport-key
    ''' condition, so a code that exists but belongs to another transport kind is rejected.
    ''' </summary>
    Private Sub PermSCTButtonEdit_Validating(sender As Object, e As CancelEventArgs) Handles ATFPermSCTButtonEdit.Validating, TMPermisoSCTButtonEdit.Validating, TAPermisoSCTButtonEdit.Validating
        Try
            Dim control As DevExpress.XtraEditors.ButtonEdit = CType(sender, DevExpress.XtraEditors.ButtonEdit)

            If Not String.IsNullOrWhiteSpace(control.Text) Then
                Dim field_info As CLS_Field_Info = TryCast(control.Tag, CLS_Field_Info)
                If field_info IsNot Nothing Then

                    Dim cve_tipo_transporte As String = CLS_CveTransporte_BAL.GetClaveTransporte(Me.TipoTransporte)
                    Dim filter As New StringBuilder
                    ' The code must match exactly, and the transport key is matched as a
                    ' substring. For code "P1" and key "K", the filter is [CLAVE] = 'P1' and
                    ' [CLAVE_TRANSPORTE] like '%K%'.
                    filter.AppendFormat("[{0}] = '{1}' and [{2}] like '%{3}%'", "CLAVE", control.Text.Trim.Replace("'", "''"), "CLAVE_TRANSPORTE", cve_tipo_transporte)
                    e.Cancel = Not CartaPorte.Classes.CLS_Funciones.ExistsInCatalog(sender, filter)

                End If
            End If

        Catch ex As Exception
            MessageBox.Show(String.Format("PermSCTButtonEdit_Validating: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

End Class
End Namespace
