' Loads the operation and its carta porte complement, then fills every missing list and sub-object
' with an empty one so later code can use them without null checks. The rest of the form's helpers
' build on that state: CalcularTotales and SetDefaultValues write into operation_info, and
' GetUbicaciones merges grid rows with the origin and destination controls. Help lookups run
' through ShowHelp, which blocks re-entry with bEnableEvents, reads the CLS_Field_Info that
' AddFieldControl stored in the editor's Tag, and fetches catalogs through GetHelpTable's per-form
' DataSet cache. Both AddFieldControl and ShowHideField register controls in FieldsControls.
Option Infer On
Imports System.ComponentModel
Imports System.Windows.Forms
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraEditors.DXErrorProvider
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraLayout
Imports LORVAVEX.MINETRA.Infraestructura
Imports LORVAVEX.MINETRA.Satelites.Dalvatix
Imports LORVAVEX.MINETRA.WinForms
Imports CartaPorteCore.EntityObjects
Imports CartaPorteCore.General
Imports CartaPorteCore.BusinessLayer
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid
Imports CartaPorte.Classes
Imports CLS_Funciones = CartaPorte.Classes.CLS_Funciones


Namespace Forms
    Partial Public Class CartaPorteForm
        Inherits eBookGeneralRibbonForm

        Private Sub LoadOperation()
            Try
                ' An OperationId of zero or less means a new operation, so an empty info is used
                ' without calling the business layer.
                If OperationId <= 0 Then
                    operation_info = New CLS_OperacionInfo
                Else
                    operation_info = operacion_bal.GetOperacion(SerieInfo, OperationId)
                End If

                ' If GetOperacion returns Nothing, an empty info keeps the remaining steps
                ' working.
                If operation_info Is Nothing Then operation_info = New CLS_OperacionInfo
                ' Serie is overwritten even on a loaded operation, so the info always carries the
                ' form's current SerieInfo.
                operation_info.Serie = SerieInfo
                If operation_info.Detalle Is Nothing Then operation_info.Detalle = New List(Of CLS_OperacionDetalleInfo)

                ' The complement is queried even for a new operation, with the same non-positive
                ' id, and is then parsed from the returned DataSet.
                Dim ds_carta_porte = operacion_bal.GetOperacionCartaPorteDataSet(SerieInfo.BookId, OperationId)
                cartaporte_info = operacion_bal.GetOperacionCartaPorte(ds_carta_porte)

                If cartaporte_info Is Nothing Then cartaporte_info = New CLS_ComplementoCartaPorte_Info
                ' Only members that are Nothing are replaced; loaded content is kept as it is.
                With cartaporte_info
                    If .Ubicaciones Is Nothing Then .Ubicaciones = New List(Of CLS_CartaPorteUbicacion_Info)
                    If .Mercancias Is Nothing Then .Mercancias = New List(Of CLS_CartaPorteMercancia_Info)
                    ' All four transport modes get their objects and lists, whichever mode the
                    ' operation actually uses.
                    If .Transporte Is Nothing Then .Transporte = New CLS_ComplementoCartaPorte_Info.CLS_TipoTransporte_Info
                    With .Transporte
                        If .AutotransporteFederal Is Nothing Then .AutotransporteFederal = New CLS_CartaPorteAutoTransporteFederal_Info
                        If .AutotransporteFederal.Remolques Is Nothing Then .AutotransporteFederal.Remolques = New List(Of CLS_CartaPorteAutoTransporteFederal_Info.CLS_Remolque_Info)

                        If .TransporteMaritimo Is Nothing Then .TransporteMaritimo = New CLS_CartaPorteTransporteMaritimo_Info
                        If .TransporteMaritimo.Contenedores Is Nothing Then .TransporteMaritimo.Contenedores = New List(Of CLS_CartaPorteTransporteMaritimo_Info.CLS_Contenedor_Info)

                        If .TransporteAereo Is Nothing Then .TransporteAereo = New CLS_CartaPorteTransporteAereo_Info

                        If .TransporteFerroviario Is Nothing Then .TransporteFerroviario = New CLS_CartaPorteTransporteFerroviario_Info
                        If .TransporteFerroviario.Carros Is Nothing Then .TransporteFerroviario.Carros = New List(Of CLS_CartaPorteTransporteFerroviarioCarro_Info)
                        If .TransporteFerroviario.DerechosDePaso Is Nothing Then .TransporteFerroviario.DerechosDePaso = New List(Of CLS_CartaPorteTransporteFerroviario_Info.CLS_DerechoDePaso_Info)
                    End With

                    If .FiguraTransporte Is Nothing Then .FiguraTransporte = New CLS_ComplementoCartaPorte_Info.CLS_FiguraTransporte_Info
                    With .FiguraTransporte
                        If .Operadores Is Nothing Then .Operadores = New List(Of CLS_CartaPorteOperador_Info)
                        If .Propietarios Is Nothing Then .Propietarios = New List(Of CLS_CartaPortePropietario_Info)
                        If .Arrendatarios Is Nothing Then .Arrendatarios = New List(Of CLS_CartaPorteArrendatario_Info)
                        If .Notificados Is Nothing Then .Notificados = New List(Of CLS_CartaPorteNotificado_Info)
                    End With
                End With
            Catch ex As Exception
                ' Unlike CalcularTotales, the caught exception is not attached as inner exception,
                ' so callers see only the prefixed message.
                Throw New Exception($"LoadOperation: {ex.Message}")
            End Try
        End Sub

        ''' <summary>
        ''' Keeps only data-row handles, so group rows selected in a grouped grid are dropped; an
        ''' empty selection gives an empty list.
        ''' </summary>
        Private Function GetSelectedRows(ByVal gv As GridView) As List(Of Integer)
            Dim selectedrows As New List(Of Integer)
            Dim array = gv.GetSelectedRows()
            For Each rowhandle In array
                If Not gv.IsGroupRow(rowhandle) Then selectedrows.Add(rowhandle)
            Next
            Return selectedrows
        End Function

#Region "Helps"
        Private Sub ShowHelp(ByVal sender As Object, ByVal filter As String)
            ' Events are already off while another lookup or programmatic change runs, so the call
            ' is ignored.
            If Not bEnableEvents Then Exit Sub

            ' Turned off so that writing the chosen key into the editor does not start another
            ' help lookup; Finally turns it back on even after an error.
            bEnableEvents = False
            Try
                ShowHelp_GetData(sender, filter)
            Catch ex As Exception
                ' Errors are shown as a warning and not passed on to the event handler.
                MessageBox.Show(ex.Message, "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Finally
                bEnableEvents = True
            End Try
        End Sub

        ''' <summary>
        ''' The sender must be a ButtonEdit whose Tag holds a CLS_Field_Info; otherwise field_info
        ''' is Nothing and the next line throws, which is rethrown with the ShowHelp prefix.
        ''' </summary>
        Private Function ShowHelp_GetData(ByVal sender As Object, ByVal filter As String) As DataRow
            Try
                Dim buttonedit = CType(sender, DevExpress.XtraEditors.ButtonEdit)
                Dim field_info = TryCast(buttonedit.Tag, CLS_Field_Info)
                'Catalogo unidad de medida debe depender de producto y servicio
                Dim datatable = GetHelpTable(field_info.HelpBookName, filter)
                ' The editor's current text is handed to the picker as the starting value.
                Dim row = CLS_Funciones.ShowHelp(field_info.HelpBookName, datatable, buttonedit.Text)
                ' Only the key column of the chosen row is written back; when no row is returned
                ' the text is left unchanged.
                If row IsNot Nothing Then buttonedit.Text = row(field_info.HelpKeyFieldName)
                Return row
            Catch ex As Exception
                Throw New Exception($"ShowHelp: {ex.Message}")
            End Try
        End Function

        Private Function GetHelpTable(ByVal catalogo As String, ByVal filter As String) As DataTable
            ' Created on the first lookup and kept for the life of the form.
            If ds_helps Is Nothing Then ds_helps = New DataSet("Ayudas")
            ' A non-blank filter always forces a fresh query for that catalog. Its result is not
            ' cached, so later calls without a filter load the whole catalog again.
            If ds_helps.Tables.Contains(catalogo) AndAlso Not String.IsNullOrWhiteSpace(filter) Then ds_helps.Tables.Remove(catalogo) 'Catalogo unidad de medida debe depender de producto y servicio
            ' Example: an unfiltered call for a catalog queries and caches it, a filtered call
            ' removes that cached table and returns an uncached filtered one, and the next
            ' unfiltered call queries again.
            If ds_helps.Tables.Contains(catalogo) Then Return ds_helps.Tables.Item(catalogo)

            Dim dt_help = CLS_Catalogos_BAL.GetSimpleHelpTable(catalogo, filter)
            If String.IsNullOrWhiteSpace(filter) Then ds_helps.Tables.Add(dt_help)
            Return dt_help
        End Function
#End Region

        Private Sub CalcularTotales()
            Dim subtotal As Decimal = 0D, descuento As Decimal = 0D, iva As Decimal = 0D, total As Decimal
            Try
                ' Totals change only when the grid is bound to a detail list, but the loop reads
                ' operation_info.Detalle, not the grid's source.
                If TypeOf ConceptosGridView.DataSource Is List(Of CLS_OperacionDetalleInfo) Then
                    For Each detalle In operation_info.Detalle
                        With detalle
                            ' Importe is always recomputed from quantity and unit price; any
                            ' stored value is replaced.
                            .Importe = .Cantidad * .ValorUnitario
                            ' IVA is charged on the amount after discount. Example: 2 × 50 gives
                            ' Importe 100, less 10 discount is 90, at 16 percent IvaImporte is
                            ' 14.4.
                            .IvaImporte = (.Importe - .DescuentoImporte) * .IvaPorciento / 100
                            subtotal += .Importe
                            descuento += .DescuentoImporte
                            iva += .IvaImporte
                        End With
                    Next
                    ' With the example row: 100 − 10 + 14.4 = 104.4.
                    total = subtotal - descuento + iva
                    ' CStr formats with the current culture, so the decimal separator follows the
                    ' machine settings.
                    SubtotalTextEdit.Text = CStr(subtotal)
                    DescuentoTextEdit.Text = CStr(descuento)
                    IVACalculadoTextEdit.Text = CStr(iva)
                    TotalAPagarTextEdit.Text = CStr(total)
                End If
            Catch ex As Exception
                Throw New Exception($"CalcularTotales: {ex.Message}", ex)
            End Try
        End Sub

        Private Sub SetDefaultValues()
            ' The result is stored in the form field; if it is Nothing, the Select below throws,
            ' and this method does not catch it.
            TipoComprobanteinfo = New CLS_TipoComprobanteBAL().GetTipoComprobante(SerieInfo.OperationType, True)

            Select Case TipoComprobanteinfo.TipoCfd
                Case TypeCFD.Mibelix
                ' Transfer-only receipts disable every payment field and fix the totals, currency
                ' and CFDI use. The Mibelix case changes nothing.
                Case TypeCFD.SoloTraslados
                    CondPagoTextEdit.Enabled = False
                    MetodoPagoButtonEdit.Enabled = False
                    FormaPagoButtonEdit.Enabled = False
                    MonedaButtonEdit.Enabled = False
                    NumOrdenTextEdit.Enabled = False
                    UsoCFDIButtonEdit.Enabled = False
                    ' These values go into operation_info, not into the editors; disabling the
                    ' editors keeps the user from entering payment data.
                    operation_info.Subtotal = 0.0D
                    operation_info.GranTotal = 0.0D
                    operation_info.Moneda = "XXX"
                    operation_info.UsoCFDI = "P01"
            End Select
        End Sub

        Private Function GetUbicaciones() As List(Of CLS_CartaPorteUbicacion_Info)
            Dim result = TryCast(UbicacionesGridControl.DataSource, List(Of CLS_CartaPorteUbicacion_Info))
            ' Grid items are cloned so that changes to the returned list do not reach the objects
            ' bound to the grid.
            If result IsNot Nothing Then result = result.Select(Function(x) DirectCast(x.Clone, CLS_CartaPorteUbicacion_Info)).ToList

            Dim ub_origen = CtrL_UbicacionOrigen.GetControlsValues
            Dim ub_destino = CtrL_UbicacionDestino.GetControlsValues
            If result Is Nothing Then result = New List(Of CLS_CartaPorteUbicacion_Info)
            result.Add(DirectCast(ub_origen.Clone, CLS_CartaPorteUbicacion_Info))
            ' Inserting at Count appends, so the order is grid rows, then origin, then
            ' destination, for example [row1, row2, origin, destination].
            result.Insert(result.Count, DirectCast(ub_destino.Clone, CLS_CartaPorteUbicacion_Info))
            Return result
        End Function

        Private Function GetEntradaSalida() As CLS_Enumeradores.eEntradaSalidaMercancia
            ' Index 0 is Entrada and 1 is Salida; no selection gives −1.
            Select Case EntradaSalidaComboBoxEdit.SelectedIndex
                Case 0
                    Return CLS_Enumeradores.eEntradaSalidaMercancia.Entrada
                Case 1
                    Return CLS_Enumeradores.eEntradaSalidaMercancia.Salida
                Case Else
                    ' Nothing here yields the enum's zero value, not a null, so callers cannot
                    ' tell it from a member whose value is zero.
                    Return Nothing
            End Select
        End Function

        Private Sub ShowHideField(ByVal item As LayoutControlItem, ByVal fieldname As String, ByVal section As CLS_Enumeradores.eCartaPorteSeccion)
            ' The field configuration is fetched once and reused for every later call.
            If CamposCartaPorte Is Nothing Then CamposCartaPorte = operacion_bal.GetCamposCartaPorte()

            CLS_Funciones.ShowHideField(TipoTransporte, CamposCartaPorte, item, fieldname, section)
            If FieldsControls Is Nothing Then FieldsControls = New List(Of Control)
            ' The control is registered whether it ends up shown or hidden, and calling twice for
            ' the same item adds it twice.
            FieldsControls.Add(item.Control)
        End Sub

        Private Function AddFieldControl(ByVal item As LayoutControlItem, ByVal fieldname As String, ByVal description As String, ByVal type_mandatory As CLS_Enumeradores.eTipoObligacion) As CLS_Field_Info
            ' Passing Nothing for both help arguments leaves the field without a help catalog.
            Return AddFieldControl(item, fieldname, description, Nothing, Nothing, type_mandatory)
        End Function

        Private Function AddFieldControl(ByVal item As LayoutControlItem, ByVal fieldname As String, ByVal description As String, ByVal help_bookname As String, ByVal help_fieldname As String, ByVal type_mandatory As CLS_Enumeradores.eTipoObligacion) As CLS_Field_Info
            Dim control = item.Control
            ' The section is always Operacion, whatever field is being registered.
            Dim field_info As New CLS_Field_Info(CLS_Enumeradores.eCartaPorteSeccion.Operacion, fieldname, type_mandatory)
            field_info.Description = description
            ' Help is attached only when both the catalog and the key column are non-blank; a
            ' single name is ignored.
            If Not String.IsNullOrWhiteSpace(help_bookname) AndAlso Not String.IsNullOrWhiteSpace(help_fieldname) Then
                field_info.HelpBookName = help_bookname.Trim
                field_info.HelpKeyFieldName = help_fieldname.Trim
            End If
            ' Replaces any earlier Tag; ShowHelp_GetData reads this object back to find the
            ' catalog and key column.
            control.Tag = field_info
            If FieldsControls Is Nothing Then FieldsControls = New List(Of Control)
            FieldsControls.Add(control)
            Return field_info
        End Function
    End Class
End Namespace
