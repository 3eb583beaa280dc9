' Supplies the add, edit and delete buttons and the row double-click actions for the form's detail
' grids: concepts, locations, goods, trailers, containers and rights of way. Each grid's
' DataSource is a List of entity objects, and records are edited in a modal dialog. Add handlers
' append the dialog's object to that list. Edit handlers copy the dialog's object back onto the
' focused row one property at a time. Delete handlers remove the selected rows after a Yes/No
' prompt. Every Click handler sits inside the shared bEnableEvents flag, and after a change
' concepts rerun CalcularTotales, locations rerun DistanciaRecorrida_ValueChanged and goods
' refresh the goods-count spin edit.
Imports System.Windows.Forms
Imports CartaPorte.Classes
Imports CartaPorteCore.EntityObjects
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraLayout
Imports LORVAVEX.MINETRA.Satelites.Dalvatix

Namespace Forms
Partial Public Class CartaPorteForm
    Inherits LORVAVEX.MINETRA.WinForms.eBookGeneralRibbonForm

    ''' <summary>
    ''' Edits the focused concept in ConceptoEditForm and writes the dialog's values back onto the
    ''' same object that the grid's list holds, so the list keeps its existing reference.
    ''' </summary>
    Private Sub ConcEditarSimpleButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConcEditarSimpleButton.Click
        ' bEnableEvents is cleared for the whole handler and restored in Finally, so any handler
        ' that checks it does nothing while this one runs, including handlers raised by the grid
        ' refresh or by the dialog.
        If bEnableEvents Then
            bEnableEvents = False
            Try
                ' TryCast yields Nothing when no row is focused or the focused row is not a
                ' concept, and the handler then leaves without opening the dialog.
                Dim concepto = TryCast(ConceptosGridView.GetFocusedRow, CLS_OperacionDetalleInfo)
                ' Exit Sub inside Try still runs the Finally block, so bEnableEvents is set back
                ' to True on this early exit as well.
                If concepto Is Nothing Then Exit Sub
                Using win As New ConceptoEditForm
                    win.ConceptoInfo = concepto
                    If win.ShowDialog() = DialogResult.OK Then
                        ' GetProperties returns the public properties, and each value read from
                        ' the dialog's object is assigned to the grid's object. A property with no
                        ' setter would make SetValue throw, and the Catch below would report that.
                        For Each prop In GetType(CLS_OperacionDetalleInfo).GetProperties
                            Dim p = prop.GetValue(win.ConceptoInfo, Nothing)
                            prop.SetValue(concepto, p)
                        Next
                        ' The row object changed in place rather than being replaced, so
                        ' RefreshData is what makes the grid redraw the new values.
                        ConceptosGridView.RefreshData()
                    End If
                End Using
                ' Totals are recalculated after the dialog closes whether it returned OK or was
                ' cancelled.
                CalcularTotales()
            Catch ex As Exception
                ' The message is prefixed with the handler name, so a report identifies which
                ' button failed. The exception is not rethrown.
                MessageBox.Show($"ConcEditarSimpleButton_Click: {ex.Message}", "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Finally
                bEnableEvents = True
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Deletes the selected concept rows after confirmation and recalculates totals.
    ''' </summary>
    Private Sub ConcBorrarSimpleButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConcBorrarSimpleButton.Click
        If bEnableEvents Then
            bEnableEvents = False
            Try
                ' With no selected rows the prompt is skipped, but CalcularTotales below still
                ' runs.
                If GetSelectedRows(ConceptosGridView).Count > 0 Then
                    If MessageBox.Show("¿Borrar el registro seleccionado?", "Información", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
                        ' DeleteSelectedRows removes every selected row from the bound list, not
                        ' only the focused one, even though the prompt wording is singular.
                        ConceptosGridView.DeleteSelectedRows()
                    End If
                End If
                ' This runs after a Yes, a No or an empty selection alike, so totals always
                ' reflect the list as it stands.
                CalcularTotales()
            Catch ex As Exception
                MessageBox.Show($"ConcBorrarSimpleButton_Click: {ex.Message}", "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Finally
                bEnableEvents = True
            End Try
        End If
    End Sub

    ''' <summary>
    ''' A double-click acts only when CLS_Funciones.IsRow accepts the grid's current position.
    ''' PerformClick then sends the edit through the button handler, so the bEnableEvents guard and
    ''' error handling apply.
    ''' </summary>
    Private Sub ConceptosGridView_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConceptosGridView.DoubleClick
        If CLS_Funciones.IsRow(ConceptosGridView) Then
            ConcEditarSimpleButton.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Opens a blank location dialog preset to the origin type and appends the result to the
    ''' locations list.
    ''' </summary>
    Private Sub UbicAgregarOrigenSimpleButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UbicAgregarOrigenSimpleButton.Click
        If bEnableEvents Then
            bEnableEvents = False
            Try
                Using win As New UbicacionEditForm
                    win.TipoTransporte = TipoTransporte
                    ' The dialog is fixed to Origen here; the destination button below differs
                    ' only in passing Destino.
                    win.TipoUbicacion = CartaPorteCore.General.CLS_Enumeradores.eTipoUbicacion.Origen
                    ' Both add buttons set UbicacionIntermedia to True, while the edit handler
                    ' leaves that property at the dialog's default.
                    win.UbicacionIntermedia = True
                    ' The dialog receives the current transport type and international checkbox
                    ' state, so its options match the form at the moment it opens.
                    win.TransporteInternacional = TranspInternacionalCheckEdit.Checked
                    If win.ShowDialog() = DialogResult.OK Then
                        ' TryCast returns Nothing if DataSource is not this list type, and calling
                        ' Add on it would then throw. That exception is caught and shown by the
                        ' Catch.
                        TryCast(UbicacionesGridView.DataSource, List(Of CLS_CartaPorteUbicacion_Info)).Add(win.UbicacionInfo)
                        UbicacionesGridView.RefreshData()
                    End If
                End Using
                ' The distance handler is called directly with Nothing for sender and args while
                ' bEnableEvents is still False. It runs on OK and on Cancel.
                DistanciaRecorrida_ValueChanged(Nothing, Nothing)
            Catch ex As Exception
                MessageBox.Show($"UbicAgregarOrigenSimpleButton_Click: {ex.Message}", "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Finally
                bEnableEvents = True
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Adds a destination location. It matches the origin handler apart from the TipoUbicacion
    ''' value.
    ''' </summary>
    Private Sub UbicAgregarDestinoSimpleButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UbicAgregarDestinoSimpleButton.Click
        If bEnableEvents Then
            bEnableEvents = False
            Try
                Using win As New UbicacionEditForm
                    win.TipoTransporte = TipoTransporte
                    ' Destino marks the new location as a destination for the dialog and for the
                    ' stored object.
                    win.TipoUbicacion = CartaPorteCore.General.CLS_Enumeradores.eTipoUbicacion.Destino
                    win.UbicacionIntermedia = True
                    win.TransporteInternacional = TranspInternacionalCheckEdit.Checked
                    If win.ShowDialog() = DialogResult.OK Then
                        TryCast(UbicacionesGridView.DataSource, List(Of CLS_CartaPorteUbicacion_Info)).Add(win.UbicacionInfo)
                        UbicacionesGridView.RefreshData()
                    End If
                End Using
                DistanciaRecorrida_ValueChanged(Nothing, Nothing)
            Catch ex As Exception
                MessageBox.Show($"UbicAgregarDestinoSimpleButton_Click: {ex.Message}", "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Finally
                bEnableEvents = True
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Edits the focused location through a clone and copies the confirmed values back onto the
    ''' original row.
    ''' </summary>
    Private Sub UbicEditarSimpleButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UbicEditarSimpleButton.Click
        If bEnableEvents Then
            bEnableEvents = False
            Try
                Dim ubicacion = TryCast(UbicacionesGridView.GetFocusedRow, CLS_CartaPorteUbicacion_Info)
                If ubicacion Is Nothing Then Exit Sub
                Using win As New UbicacionEditForm
                    win.TipoTransporte = TipoTransporte
                    ' The type is taken from the existing row, so an origin stays an origin and a
                    ' destination stays a destination while it is edited.
                    win.TipoUbicacion = ubicacion.TipoUbicacion
                    win.TransporteInternacional = TranspInternacionalCheckEdit.Checked
                    ' The dialog works on a Clone, so pressing Cancel leaves the row untouched.
                    ' Values reach the row only through the copy loop after OK.
                    win.UbicacionInfo = ubicacion.Clone
                    If win.ShowDialog() = DialogResult.OK Then
                        ' This copies each public property from the dialog's object onto the
                        ' listed one, keeping the grid bound to the same instance.
                        For Each prop In GetType(CLS_CartaPorteUbicacion_Info).GetProperties
                            Dim p = prop.GetValue(win.UbicacionInfo, Nothing)
                            prop.SetValue(ubicacion, p)
                        Next
                        UbicacionesGridView.RefreshData()
                    End If
                End Using
                ' The distance handler reruns after every edit attempt, including cancelled ones.
                DistanciaRecorrida_ValueChanged(Nothing, Nothing)
            Catch ex As Exception
                MessageBox.Show($"UbicEditarSimpleButton_Click: {ex.Message}", "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Finally
                bEnableEvents = True
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Deletes the selected locations after confirmation and then reruns the distance handler.
    ''' </summary>
    Private Sub UbicBorrarSimpleButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UbicBorrarSimpleButton.Click
        If bEnableEvents Then
            bEnableEvents = False
            Try
                If GetSelectedRows(UbicacionesGridView).Count > 0 Then
                    If MessageBox.Show("¿Borrar el registro seleccionado?", "Información", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
                        UbicacionesGridView.DeleteSelectedRows()
                    End If
                End If
                ' This runs whether or not anything was deleted.
                DistanciaRecorrida_ValueChanged(Nothing, Nothing)
            Catch ex As Exception
                MessageBox.Show($"UbicBorrarSimpleButton_Click: {ex.Message}", "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Finally
                bEnableEvents = True
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Routes a double-click on a location row through the edit button's handler.
    ''' </summary>
    Private Sub UbicacionesGridView_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UbicacionesGridView.DoubleClick
        If CLS_Funciones.IsRow(UbicacionesGridView) Then
            UbicEditarSimpleButton.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Opens CargoGoodsQuantityForm for a new goods item and keeps the goods-count spin edit equal
    ''' to the list's item count.
    ''' </summary>
    Private Sub MercAgregarSimpleButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MercAgregarSimpleButton.Click
        If bEnableEvents Then
            bEnableEvents = False
            Try
                ' The list is captured before the dialog opens. The same instance is appended to
                ' and counted afterwards.
                Dim mercancias = TryCast(MercanciasGridView.DataSource, List(Of CLS_CartaPorteMercancia_Info))
                Using win As New CargoGoodsQuantityForm
                    ' The dialog is given the voucher type, transport type, international flag,
                    ' entry/exit value and current locations, so it can build the goods item in
                    ' the context of the rest of the form.
                    win.TipoComprobante = TipoComprobanteinfo.TipoCfd
                    win.TipoTransporte = Me.TipoTransporte
                    win.TransporteInternacional = TranspInternacionalCheckEdit.Checked
                    win.EntradaSalida = GetEntradaSalida()
                    ' GetUbicaciones is read when the dialog opens, so locations added later are
                    ' not seen by this dialog instance.
                    win.Ubicaciones = GetUbicaciones()
                    If win.ShowDialog() = DialogResult.OK Then
                        mercancias.Add(win.MercanciaInfo)
                        MercanciasGridView.RefreshData()
                    End If
                End Using
                ' For example, with 3 items an OK makes the spin edit show 4, and a Cancel leaves
                ' it at 3. If the list is Nothing, Count throws and the Catch reports it.
                MercNumTotalMercanciaSpinEdit.Value = mercancias.Count
            Catch ex As Exception
                MessageBox.Show($"MercAgregarSimpleButton_Click: {ex.Message}", "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Finally
                bEnableEvents = True
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Edits the focused goods item through a clone with the same dialog context as the add
    ''' handler, then copies the values back.
    ''' </summary>
    Private Sub MercEditarSimpleButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MercEditarSimpleButton.Click
        If bEnableEvents Then
            bEnableEvents = False
            Try
                Dim mercancia = TryCast(MercanciasGridView.GetFocusedRow, CLS_CartaPorteMercancia_Info)
                If mercancia Is Nothing Then Exit Sub
                Dim mercancias As List(Of CLS_CartaPorteMercancia_Info)
                Using win As New CargoGoodsQuantityForm
                    win.TipoComprobante = TipoComprobanteinfo.TipoCfd
                    win.TipoTransporte = Me.TipoTransporte
                    win.TransporteInternacional = TranspInternacionalCheckEdit.Checked
                    win.EntradaSalida = GetEntradaSalida()
                    win.Ubicaciones = GetUbicaciones()
                    ' Editing a Clone means a cancelled dialog leaves the row's values unchanged.
                    win.MercanciaInfo = mercancia.Clone
                    If win.ShowDialog() = DialogResult.OK Then
                        ' This copies each public property from the edited clone onto the object
                        ' the grid's list holds.
                        For Each prop In GetType(CLS_CartaPorteMercancia_Info).GetProperties
                            Dim p = prop.GetValue(win.MercanciaInfo, Nothing)
                            prop.SetValue(mercancia, p)
                        Next
                        MercanciasGridView.RefreshData()
                    End If
                End Using
                ' The list is read again after the dialog, so the count reflects whatever the grid
                ' is currently bound to.
                mercancias = TryCast(MercanciasGridView.DataSource, List(Of CLS_CartaPorteMercancia_Info))
                ' The count is reset even though an edit does not change the number of items.
                MercNumTotalMercanciaSpinEdit.Value = mercancias.Count
            Catch ex As Exception
                MessageBox.Show($"MercEditarSimpleButton_Click: {ex.Message}", "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Finally
                bEnableEvents = True
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Deletes the selected goods rows after confirmation, then syncs the goods count with the
    ''' list.
    ''' </summary>
    Private Sub MercBorrarSimpleButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MercBorrarSimpleButton.Click
        If bEnableEvents Then
            bEnableEvents = False
            Try
                If GetSelectedRows(MercanciasGridView).Count > 0 Then
                    If MessageBox.Show("¿Borrar el registro seleccionado?", "Información", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
                        MercanciasGridView.DeleteSelectedRows()
                    End If
                End If
                ' This runs after Yes, No or an empty selection. For example, deleting 2 of 5
                ' selected-and-confirmed rows leaves the spin edit at 3.
                Dim mercancias = TryCast(MercanciasGridView.DataSource, List(Of CLS_CartaPorteMercancia_Info))
                MercNumTotalMercanciaSpinEdit.Value = mercancias.Count
            Catch ex As Exception
                MessageBox.Show($"MercBorrarSimpleButton_Click: {ex.Message}", "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Finally
                bEnableEvents = True
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Routes a double-click on a goods row through the goods edit button's handler.
    ''' </summary>
    Private Sub MercanciasGridView_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MercanciasGridView.DoubleClick
        If CLS_Funciones.IsRow(MercanciasGridView) Then
            MercEditarSimpleButton.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Adds a trailer from a blank RemolqueEditForm. Nothing is recalculated afterwards.
    ''' </summary>
    Private Sub ATFRemolquesAgregarSimpleButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ATFRemolquesAgregarSimpleButton.Click
        If bEnableEvents Then
            bEnableEvents = False
            Try
                Using win As New RemolqueEditForm
                    If win.ShowDialog() = DialogResult.OK Then
                        ' The trailer list is the nested CLS_Remolque_Info list type. A DataSource
                        ' of any other type makes TryCast return Nothing and Add throw into the
                        ' Catch.
                        TryCast(ATFRemolquesGridView.DataSource, List(Of CLS_CartaPorteAutoTransporteFederal_Info.CLS_Remolque_Info)).Add(win.RemolqueInfo)
                        ATFRemolquesGridView.RefreshData()
                    End If
                End Using
            Catch ex As Exception
                MessageBox.Show($"ATFRemolquesAgregarSimpleButton_Click: {ex.Message}", "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Finally
                bEnableEvents = True
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Edits the focused trailer through a clone and copies the confirmed values back property by
    ''' property.
    ''' </summary>
    Private Sub ATFRemolquesEditarSimpleButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ATFRemolquesEditarSimpleButton.Click
        If bEnableEvents Then
            bEnableEvents = False
            Try
                Dim remolque = TryCast(ATFRemolquesGridView.GetFocusedRow, CLS_CartaPorteAutoTransporteFederal_Info.CLS_Remolque_Info)
                If remolque Is Nothing Then Exit Sub
                Using win As New RemolqueEditForm
                    ' Because the dialog gets a Clone, Cancel discards its changes and the grid
                    ' row is modified only after OK.
                    win.RemolqueInfo = remolque.Clone
                    If win.ShowDialog() = DialogResult.OK Then
                        For Each prop In GetType(CLS_CartaPorteAutoTransporteFederal_Info.CLS_Remolque_Info).GetProperties
                            Dim p = prop.GetValue(win.RemolqueInfo, Nothing)
                            prop.SetValue(remolque, p)
                        Next
                        ATFRemolquesGridView.RefreshData()
                    End If
                End Using
            Catch ex As Exception
                MessageBox.Show($"ATFRemolquesEditarSimpleButton_Click: {ex.Message}", "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Finally
                bEnableEvents = True
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Deletes the selected trailer rows after a Yes answer. No other value on the form is updated.
    ''' </summary>
    Private Sub ATFRemolquesBorrarSimpleButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ATFRemolquesBorrarSimpleButton.Click
        If bEnableEvents Then
            bEnableEvents = False
            Try
                If GetSelectedRows(ATFRemolquesGridView).Count > 0 Then
                    If MessageBox.Show("¿Borrar el registro seleccionado?", "Información", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
                        ATFRemolquesGridView.DeleteSelectedRows()
                    End If
                End If
            Catch ex As Exception
                MessageBox.Show($"ATFRemolquesBorrarSimpleButton_Click: {ex.Message}", "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Finally
                bEnableEvents = True
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Routes a double-click on a trailer row through the trailer edit button's handler.
    ''' </summary>
    Private Sub ATFRemolquesGridView_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ATFRemolquesGridView.DoubleClick
        If CLS_Funciones.IsRow(ATFRemolquesGridView) Then
            ATFRemolquesEditarSimpleButton.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Adds a container from a blank ContenedorEditForm to the maritime containers list.
    ''' </summary>
    Private Sub TMContenedoresAgregarSimpleButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TMContenedoresAgregarSimpleButton.Click
        If bEnableEvents Then
            bEnableEvents = False
            Try
                Using win As New ContenedorEditForm
                    If win.ShowDialog() = DialogResult.OK Then
                        ' The new container is appended to the bound list, and RefreshData shows
                        ' it in the grid.
                        TryCast(TMContenedoresGridView.DataSource, List(Of CLS_CartaPorteTransporteMaritimo_Info.CLS_Contenedor_Info)).Add(win.ContenedorInfo)
                        TMContenedoresGridView.RefreshData()
                    End If
                End Using
            Catch ex As Exception
                MessageBox.Show($"TMContenedoresAgregarSimpleButton_Click: {ex.Message}", "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Finally
                bEnableEvents = True
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Edits the focused container through a clone and copies the confirmed values back onto the
    ''' listed instance.
    ''' </summary>
    Private Sub TMContenedoresEditarSimpleButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TMContenedoresEditarSimpleButton.Click
        If bEnableEvents Then
            bEnableEvents = False
            Try
                Dim contenedor = TryCast(TMContenedoresGridView.GetFocusedRow, CLS_CartaPorteTransporteMaritimo_Info.CLS_Contenedor_Info)
                If contenedor Is Nothing Then Exit Sub
                Using win As New ContenedorEditForm
                    ' The Clone isolates the dialog's changes until OK, after which the copy loop
                    ' applies them.
                    win.ContenedorInfo = contenedor.Clone
                    If win.ShowDialog() = DialogResult.OK Then
                        For Each prop In GetType(CLS_CartaPorteTransporteMaritimo_Info.CLS_Contenedor_Info).GetProperties
                            Dim p = prop.GetValue(win.ContenedorInfo, Nothing)
                            prop.SetValue(contenedor, p)
                        Next
                        TMContenedoresGridView.RefreshData()
                    End If
                End Using
            Catch ex As Exception
                MessageBox.Show($"TMContenedoresEditarSimpleButton_Click: {ex.Message}", "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Finally
                bEnableEvents = True
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Deletes the selected container rows after a Yes answer.
    ''' </summary>
    Private Sub TMContenedoresBorrarSimpleButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TMContenedoresBorrarSimpleButton.Click
        If bEnableEvents Then
            bEnableEvents = False
            Try
                If GetSelectedRows(TMContenedoresGridView).Count > 0 Then
                    If MessageBox.Show("¿Borrar el registro seleccionado?", "Información", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
                        TMContenedoresGridView.DeleteSelectedRows()
                    End If
                End If
            Catch ex As Exception
                MessageBox.Show($"TMContenedoresBorrarSimpleButton_Click: {ex.Message}", "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Finally
                bEnableEvents = True
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Routes a double-click on a container row through the container edit button's handler.
    ''' </summary>
    Private Sub TMContenedoresGridView_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TMContenedoresGridView.DoubleClick
        If CLS_Funciones.IsRow(TMContenedoresGridView) Then
            TMContenedoresEditarSimpleButton.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Adds a right-of-way record from a blank DerechoDePasoEditForm to the rail rights-of-way
    ''' list.
    ''' </summary>
    Private Sub TFDerPasoAgregarSimpleButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TFDerPasoAgregarSimpleButton.Click
        If bEnableEvents Then
            bEnableEvents = False
            Try
                Using win As New DerechoDePasoEditForm
                    If win.ShowDialog() = DialogResult.OK Then
                        ' The bound list must be the nested CLS_DerechoDePaso_Info list type.
                        ' Otherwise Add is called on Nothing and the Catch reports the error.
                        TryCast(TFDerechosDePasoGridView.DataSource, List(Of CLS_CartaPorteTransporteFerroviario_Info.CLS_DerechoDePaso_Info)).Add(win.DerechoDePasoInfo)
                        TFDerechosDePasoGridView.RefreshData()
                    End If
                End Using
            Catch ex As Exception
                MessageBox.Show($"TFDerPasoAgregarSimpleButton_Click: {ex.Message}", "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Finally
                bEnableEvents = True
            End Try
        End If
    End Sub

End Class
End Namespace
