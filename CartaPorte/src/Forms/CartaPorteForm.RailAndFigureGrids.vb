' Event handlers for the rail transport tab of the form: a rights-of-way grid, a rail-car grid,
' and four party grids (operators, owners, lessees and notified parties). Each button handler sets
' the shared bEnableEvents flag to False while it works and restores it in Finally, so a second
' handler that fires in the meantime returns at once. Adding opens a dialog and appends its result
' to the List bound as the grid's DataSource. Editing gives the dialog a clone of the focused row
' and, on OK, copies the clone's properties back onto the bound object through reflection.
' Deleting asks for confirmation first, double-clicking a row routes to the matching edit button,
' and the last method recomputes the total distance travelled.
Imports CartaPorte.Classes
Imports CartaPorteCore.EntityObjects
Imports CartaPorteCore.General
Imports CartaPorteCore.General.CLS_Enumeradores
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports LORVAVEX.MINETRA.WinForms
Imports CLS_Funciones = CartaPorte.Classes.CLS_Funciones

Namespace Forms
Partial Public Class CartaPorteForm
	Inherits LORVAVEX.MINETRA.WinForms.eBookGeneralRibbonForm

#Region "Transporte Ferroviario"

	''' <summary>
	''' Edits the focused right-of-way row. If another guarded handler is already running,
	''' bEnableEvents is False and this returns without doing anything.
	''' </summary>
	Private Sub TFDerPasoEditarSimpleButton_Click(sender As Object, e As EventArgs) Handles TFDerPasoEditarSimpleButton.Click
		If Not bEnableEvents Then Return

		bEnableEvents = False
		Try
			' TryCast yields Nothing when no row is focused or the focused row is another type.
			' The early Return still runs Finally, so the flag is restored.
			Dim DerechoInfo As CLS_CartaPorteTransporteFerroviario_Info.CLS_DerechoDePaso_Info = TryCast(TFDerechosDePasoGridView.GetFocusedRow(), CLS_CartaPorteTransporteFerroviario_Info.CLS_DerechoDePaso_Info)
			If DerechoInfo Is Nothing Then
				Return
			End If

			Using xFrm As New DerechoDePasoEditForm
				' The dialog works on a clone, so Cancel or an exception leaves the row in the
				' grid unchanged.
				xFrm.DerechoDePasoInfo = DerechoInfo.Clone
				If xFrm.ShowDialog = DialogResult.OK Then
					' Copies every public property from the edited clone onto the original
					' instance instead of replacing it in the list. The grid and the list keep the
					' same object reference and only its values change.
					For Each xProp As Reflection.PropertyInfo In GetType(CLS_CartaPorteTransporteFerroviario_Info.CLS_DerechoDePaso_Info).GetProperties
						Dim oValue As Object = xProp.GetValue(xFrm.DerechoDePasoInfo)
						xProp.SetValue(DerechoInfo, oValue)
					Next
					' The bound object was changed in place without any change notification, so
					' the view must be told to re-read its rows.
					TFDerechosDePasoGridView.RefreshData()
				End If
			End Using
		Catch ex As Exception
			' The message is prefixed with the handler name so the reported error can be traced to
			' the action that raised it.
			MessageBox.Show($"TFDerPasoEditarSimpleButton_Click: {ex.Message}", "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
		Finally
			' Runs after success, cancel, early return or exception alike, so the flag cannot stay
			' False and block the other handlers.
			bEnableEvents = True
		End Try
	End Sub

	''' <summary>
	''' Deletes the selected right-of-way rows, but only when GetSelectedRows returns at least one
	''' row and the user answers Yes.
	''' </summary>
	Private Sub TFDerPasoBorrarSimpleButton_Click(sender As Object, e As EventArgs) Handles TFDerPasoBorrarSimpleButton.Click
		If Not bEnableEvents Then Return

		bEnableEvents = False
		Try
			If GetSelectedRows(TFDerechosDePasoGridView).Count > 0 Then
				If MessageBox.Show("¿Borrar el registro seleccionado?", "Información", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
					' The grid removes the rows from its bound data source, so no separate list
					' update is needed.
					TFDerechosDePasoGridView.DeleteSelectedRows()
				End If
			End If
		Catch ex As Exception
			MessageBox.Show($"TFDerPasoBorrarSimpleButton_Click: {ex.Message}", "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
		Finally
			bEnableEvents = True
		End Try
	End Sub

	''' <summary>
	''' Not guarded by bEnableEvents itself. PerformClick goes through the edit button's handler,
	''' which applies the guard and the clone-and-copy logic.
	''' </summary>
	Private Sub TFDerechosDePasoGridView_DoubleClick(sender As Object, e As EventArgs) Handles TFDerechosDePasoGridView.DoubleClick
		If CLS_Funciones.IsRow(TFDerechosDePasoGridView) Then TFDerPasoEditarSimpleButton.PerformClick()
	End Sub

	''' <summary>
	''' Adds a rail car. The grid's DataSource must be a List(Of
	''' CLS_CartaPorteTransporteFerroviarioCarro_Info); otherwise TryCast yields Nothing, Add
	''' throws, and the Catch reports it.
	''' </summary>
	Private Sub TFCarrosAgregarSimpleButton_Click(sender As Object, e As EventArgs) Handles TFCarrosAgregarSimpleButton.Click
		If Not bEnableEvents Then Return

		bEnableEvents = False
		Try
			Using xFrm As New CarroForm
				If xFrm.ShowDialog = DialogResult.OK Then
					' The dialog's CarroInfo is appended as is. List(Of T) raises no change
					' events, which is why the view is refreshed right after.
					TryCast(TFCarrosGridView.DataSource, List(Of CLS_CartaPorteTransporteFerroviarioCarro_Info)).Add(xFrm.CarroInfo)
					TFCarrosGridView.RefreshData()
				End If
			End Using
		Catch ex As Exception
			MessageBox.Show($"TFCarrosAgregarSimpleButton_Click: {ex.Message}", "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
		Finally
			bEnableEvents = True
		End Try
	End Sub

	''' <summary>
	''' Same clone, edit and copy-back flow as the right-of-way edit, applied to the focused rail
	''' car.
	''' </summary>
	Private Sub TFCarrosEditarSimpleButton_Click(sender As Object, e As EventArgs) Handles TFCarrosEditarSimpleButton.Click
		If Not bEnableEvents Then Return

		bEnableEvents = False
		Try
			Dim CarroInfo As CLS_CartaPorteTransporteFerroviarioCarro_Info = TryCast(TFCarrosGridView.GetFocusedRow, CLS_CartaPorteTransporteFerroviarioCarro_Info)
			If CarroInfo Is Nothing Then
				Return
			End If

			Using xFrm As New CarroForm
				' Only the clone reaches the dialog, so the bound car changes only if the user
				' confirms with OK.
				xFrm.CarroInfo = CarroInfo.Clone
				If xFrm.ShowDialog = DialogResult.OK Then
					' The property list comes from the declared type, so every public property of
					' that type is copied from the edited clone.
					For Each xProp As Reflection.PropertyInfo In GetType(CLS_CartaPorteTransporteFerroviarioCarro_Info).GetProperties
						Dim oValue As Object = xProp.GetValue(xFrm.CarroInfo)
						xProp.SetValue(CarroInfo, oValue)
					Next
					TFCarrosGridView.RefreshData()
				End If
			End Using
		Catch ex As Exception
			MessageBox.Show($"TFCarrosEditarSimpleButton_Click: {ex.Message}", "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
		Finally
			bEnableEvents = True
		End Try
	End Sub

	''' <summary>
	''' Removes the selected rail cars after confirmation. An empty selection skips the prompt
	''' entirely.
	''' </summary>
	Private Sub TFCarrosBorrarSimpleButton_Click(sender As Object, e As EventArgs) Handles TFCarrosBorrarSimpleButton.Click
		If Not bEnableEvents Then Return

		bEnableEvents = False
		Try
			If GetSelectedRows(TFCarrosGridView).Count > 0 Then
				If MessageBox.Show("¿Borrar el registro seleccionado?", "Información", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
					TFCarrosGridView.DeleteSelectedRows()
				End If
			End If
		Catch ex As Exception
			MessageBox.Show($"TFCarrosBorrarSimpleButton_Click: {ex.Message}", "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
		Finally
			bEnableEvents = True
		End Try
	End Sub

	''' <summary>
	''' Double-clicking a car row is handled as a click on the car edit button.
	''' </summary>
	Private Sub TFCarrosGridView_DoubleClick(sender As Object, e As EventArgs) Handles TFCarrosGridView.DoubleClick
		If CLS_Funciones.IsRow(TFCarrosGridView) Then TFCarrosEditarSimpleButton.PerformClick()
	End Sub

	''' <summary>
	''' Adds an operator. InvolvedPartyForm serves every party kind, and its FiguraTransporte
	''' setting decides which result property this code reads afterwards.
	''' </summary>
	Private Sub OperAgregarSimpleButton_Click(sender As Object, e As EventArgs) Handles OperAgregarSimpleButton.Click
		If Not bEnableEvents Then Return

		bEnableEvents = False
		Try

			' The figure is set in the initializer, before ShowDialog, so the dialog is configured
			' for an operator from the start. The value must match the property read below, here
			' OperadorInfo.
			Using xFrm As New InvolvedPartyForm With {.FiguraTransporte = eFiguraTransporte.Operador}
				If xFrm.ShowDialog = DialogResult.OK Then
					' The returned operator is appended to the list behind OperadoresGridView,
					' then the view is refreshed to show it.
					TryCast(OperadoresGridView.DataSource, List(Of CLS_CartaPorteOperador_Info)).Add(xFrm.OperadorInfo)
					OperadoresGridView.RefreshData()
				End If
			End Using
		Catch ex As Exception
			MessageBox.Show($"OperAgregarSimpleButton_Click: {ex.Message}", "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
		Finally
			bEnableEvents = True
		End Try
	End Sub

	''' <summary>
	''' Edits the focused operator with the same dialog, again configured as Operador.
	''' </summary>
	Private Sub OperEditarSimpleButton_Click(sender As Object, e As EventArgs) Handles OperEditarSimpleButton.Click
		If Not bEnableEvents Then Return

		bEnableEvents = False
		Try
			Dim OperadorInfo As CLS_CartaPorteOperador_Info = TryCast(OperadoresGridView.GetFocusedRow, CLS_CartaPorteOperador_Info)
			If OperadorInfo Is Nothing Then
				Return
			End If

			Using xFrm As New InvolvedPartyForm With {.FiguraTransporte = eFiguraTransporte.Operador}
				' The clone is assigned after construction but before ShowDialog, so the dialog
				' opens with the operator's current values.
				xFrm.OperadorInfo = OperadorInfo.Clone
				If xFrm.ShowDialog = DialogResult.OK Then
					' The copy loop walks CLS_CartaPorteOperador_Info's properties and writes them
					' back onto the instance held by the grid.
					For Each xProp As Reflection.PropertyInfo In GetType(CLS_CartaPorteOperador_Info).GetProperties
						Dim oValue As Object = xProp.GetValue(xFrm.OperadorInfo)
						xProp.SetValue(OperadorInfo, oValue)
					Next
					OperadoresGridView.RefreshData()
				End If
			End Using
		Catch ex As Exception
			MessageBox.Show($"OperEditarSimpleButton_Click: {ex.Message}", "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
		Finally
			bEnableEvents = True
		End Try
	End Sub

	''' <summary>
	''' Removes the selected operator rows after a Yes answer.
	''' </summary>
	Private Sub OperBorrarSimpleButton_Click(sender As Object, e As EventArgs) Handles OperBorrarSimpleButton.Click
		If Not bEnableEvents Then Return

		bEnableEvents = False
		Try
			If GetSelectedRows(OperadoresGridView).Count > 0 Then
				If MessageBox.Show("¿Borrar el registro seleccionado?", "Información", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
					OperadoresGridView.DeleteSelectedRows()
				End If
			End If
		Catch ex As Exception
			MessageBox.Show($"OperBorrarSimpleButton_Click: {ex.Message}", "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
		Finally
			bEnableEvents = True
		End Try
	End Sub

	''' <summary>
	''' A double-click on an operator row opens the operator edit flow through its button.
	''' </summary>
	Private Sub OperadoresGridView_DoubleClick(sender As Object, e As EventArgs) Handles OperadoresGridView.DoubleClick
		If CLS_Funciones.IsRow(OperadoresGridView) Then OperEditarSimpleButton.PerformClick()
	End Sub

	''' <summary>
	''' Adds an owner. Propietario tells the shared dialog to fill PropietarioInfo, which is what
	''' gets appended.
	''' </summary>
	Private Sub PropAgregarSimpleButton_Click(sender As Object, e As EventArgs) Handles PropAgregarSimpleButton.Click
		If Not bEnableEvents Then Return

		bEnableEvents = False
		Try
			Using xFrm As New InvolvedPartyForm With {.FiguraTransporte = eFiguraTransporte.Propietario}
				If xFrm.ShowDialog = DialogResult.OK Then
					TryCast(PropietariosGridView.DataSource, List(Of CLS_CartaPortePropietario_Info)).Add(xFrm.PropietarioInfo)
					PropietariosGridView.RefreshData()
				End If
			End Using
		Catch ex As Exception
			MessageBox.Show($"PropAgregarSimpleButton_Click: {ex.Message}", "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
		Finally
			bEnableEvents = True
		End Try
	End Sub

	''' <summary>
	''' Edits the focused owner with a clone and copies its properties back on OK, mirroring the
	''' operator edit.
	''' </summary>
	Private Sub PropEditarSimpleButton_Click(sender As Object, e As EventArgs) Handles PropEditarSimpleButton.Click
		If Not bEnableEvents Then Return

		bEnableEvents = False
		Try
			Dim PropietarioInfo As CLS_CartaPortePropietario_Info = TryCast(PropietariosGridView.GetFocusedRow, CLS_CartaPortePropietario_Info)
			If PropietarioInfo Is Nothing Then
				Return
			End If

			Using xFrm As New InvolvedPartyForm With {.FiguraTransporte = eFiguraTransporte.Propietario}
				' The owner clone goes into PropietarioInfo, the property this figure uses.
				xFrm.PropietarioInfo = PropietarioInfo.Clone
				If xFrm.ShowDialog = DialogResult.OK Then
					For Each xProp As Reflection.PropertyInfo In GetType(CLS_CartaPortePropietario_Info).GetProperties
						Dim oValue As Object = xProp.GetValue(xFrm.PropietarioInfo)
						xProp.SetValue(PropietarioInfo, oValue)
					Next
					PropietariosGridView.RefreshData()
				End If
			End Using
		Catch ex As Exception
			MessageBox.Show($"PropEditarSimpleButton_Click: {ex.Message}", "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
		Finally
			bEnableEvents = True
		End Try
	End Sub

	''' <summary>
	''' Removes the selected owner rows after confirmation.
	''' </summary>
	Private Sub PropBorrarSimpleButton_Click(sender As Object, e As EventArgs) Handles PropBorrarSimpleButton.Click
		If Not bEnableEvents Then Return

		bEnableEvents = False
		Try
			If GetSelectedRows(PropietariosGridView).Count > 0 Then
				If MessageBox.Show("¿Borrar el registro seleccionado?", "Información", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
					PropietariosGridView.DeleteSelectedRows()
				End If
			End If
		Catch ex As Exception
			MessageBox.Show($"PropBorrarSimpleButton_Click: {ex.Message}", "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
		Finally
			bEnableEvents = True
		End Try
	End Sub

	''' <summary>
	''' A double-click on an owner row is handled as a click on the owner edit button.
	''' </summary>
	Private Sub PropietariosGridView_DoubleClick(sender As Object, e As EventArgs) Handles PropietariosGridView.DoubleClick
		If CLS_Funciones.IsRow(PropietariosGridView) Then PropEditarSimpleButton.PerformClick()
	End Sub

	''' <summary>
	''' Adds a lessee. Arrendatario makes the dialog return its result through ArrendatarioInfo.
	''' </summary>
	Private Sub ArreAgregarSimpleButton_Click(sender As Object, e As EventArgs) Handles ArreAgregarSimpleButton.Click
		If Not bEnableEvents Then Return

		bEnableEvents = False
		Try
			Using xFrm As New InvolvedPartyForm With {.FiguraTransporte = eFiguraTransporte.Arrendatario}
				If xFrm.ShowDialog = DialogResult.OK Then
					TryCast(ArrendatariosGridView.DataSource, List(Of CLS_CartaPorteArrendatario_Info)).Add(xFrm.ArrendatarioInfo)
					ArrendatariosGridView.RefreshData()
				End If
			End Using
		Catch ex As Exception
			MessageBox.Show($"ArreAgregarSimpleButton_Click: {ex.Message}", "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
		Finally
			bEnableEvents = True
		End Try
	End Sub

	''' <summary>
	''' Edits the focused lessee with the same clone and copy-back pattern.
	''' </summary>
	Private Sub ArreEditarSimpleButton_Click(sender As Object, e As EventArgs) Handles ArreEditarSimpleButton.Click
		If Not bEnableEvents Then Return

		bEnableEvents = False
		Try
			Dim ArrendatarioInfo As CLS_CartaPorteArrendatario_Info = TryCast(ArrendatariosGridView.GetFocusedRow, CLS_CartaPorteArrendatario_Info)
			If ArrendatarioInfo Is Nothing Then
				Return
			End If

			Using xFrm As New InvolvedPartyForm With {.FiguraTransporte = eFiguraTransporte.Arrendatario}
				' Only the clone is exposed to the dialog, so cancelling keeps the original lessee
				' untouched.
				xFrm.ArrendatarioInfo = ArrendatarioInfo.Clone
				If xFrm.ShowDialog = DialogResult.OK Then
					For Each xProp As Reflection.PropertyInfo In GetType(CLS_CartaPorteArrendatario_Info).GetProperties
						Dim oValue As Object = xProp.GetValue(xFrm.ArrendatarioInfo)
						xProp.SetValue(ArrendatarioInfo, oValue)
					Next
					ArrendatariosGridView.RefreshData()
				End If
			End Using
		Catch ex As Exception
			MessageBox.Show($"ArreEditarSimpleButton_Click: {ex.Message}", "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
		Finally
			bEnableEvents = True
		End Try
	End Sub

	''' <summary>
	''' Removes the selected lessee rows after confirmation.
	''' </summary>
	Private Sub ArreBorrarSimpleButton_Click(sender As Object, e As EventArgs) Handles ArreBorrarSimpleButton.Click
		If Not bEnableEvents Then Return

		bEnableEvents = False
		Try
			If GetSelectedRows(ArrendatariosGridView).Count > 0 Then
				If MessageBox.Show("¿Borrar el registro seleccionado?", "Información", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
					ArrendatariosGridView.DeleteSelectedRows()
				End If
			End If
		Catch ex As Exception
			MessageBox.Show($"ArreBorrarSimpleButton_Click: {ex.Message}", "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
		Finally
			bEnableEvents = True
		End Try
	End Sub

	''' <summary>
	''' A double-click on a lessee row is handled as a click on the lessee edit button.
	''' </summary>
	Private Sub ArrendatariosGridView_DoubleClick(sender As Object, e As EventArgs) Handles ArrendatariosGridView.DoubleClick
		If CLS_Funciones.IsRow(ArrendatariosGridView) Then ArreEditarSimpleButton.PerformClick()
	End Sub

	''' <summary>
	''' Adds a notified party. Notificado makes the dialog return its result through NotificadoInfo.
	''' </summary>
	Private Sub NotiAgregarSimpleButton_Click(sender As Object, e As EventArgs) Handles NotiAgregarSimpleButton.Click
		If Not bEnableEvents Then Return

		bEnableEvents = False
		Try
			Using xFrm As New InvolvedPartyForm With {.FiguraTransporte = eFiguraTransporte.Notificado}
				If xFrm.ShowDialog = DialogResult.OK Then
					TryCast(NotificadosGridView.DataSource, List(Of CLS_CartaPorteNotificado_Info)).Add(xFrm.NotificadoInfo)
					NotificadosGridView.RefreshData()
				End If
			End Using
		Catch ex As Exception
			MessageBox.Show($"NotiAgregarSimpleButton_Click: {ex.Message}", "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
		Finally
			bEnableEvents = True
		End Try
	End Sub

	''' <summary>
	''' Edits the focused notified party with the same clone and copy-back pattern.
	''' </summary>
	Private Sub NotiEditarSimpleButton_Click(sender As Object, e As EventArgs) Handles NotiEditarSimpleButton.Click
		If Not bEnableEvents Then Return

		bEnableEvents = False
		Try
			Dim NotificadoInfo As CLS_CartaPorteNotificado_Info = TryCast(NotificadosGridView.GetFocusedRow, CLS_CartaPorteNotificado_Info)
			If NotificadoInfo Is Nothing Then
				Return
			End If

			Using xFrm As New InvolvedPartyForm With {.FiguraTransporte = eFiguraTransporte.Notificado}
				' The clone is assigned before the dialog is shown, so the dialog starts from the
				' party's current data.
				xFrm.NotificadoInfo = NotificadoInfo.Clone
				If xFrm.ShowDialog = DialogResult.OK Then
					For Each xProp As Reflection.PropertyInfo In GetType(CLS_CartaPorteNotificado_Info).GetProperties
						Dim oValue As Object = xProp.GetValue(xFrm.NotificadoInfo)
						xProp.SetValue(NotificadoInfo, oValue)
					Next
					NotificadosGridView.RefreshData()
				End If
			End Using
		Catch ex As Exception
			MessageBox.Show($"NotiEditarSimpleButton_Click: {ex.Message}", "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
		Finally
			bEnableEvents = True
		End Try
	End Sub

	''' <summary>
	''' Removes the selected notified-party rows after confirmation.
	''' </summary>
	Private Sub NotiBorrarSimpleButton_Click(sender As Object, e As EventArgs) Handles NotiBorrarSimpleButton.Click
		If Not bEnableEvents Then Return

		bEnableEvents = False
		Try
			If GetSelectedRows(NotificadosGridView).Count > 0 Then
				If MessageBox.Show("¿Borrar el registro seleccionado?", "Información", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
					NotificadosGridView.DeleteSelectedRows()
				End If
			End If
		Catch ex As Exception
			MessageBox.Show($"NotiBorrarSimpleButton_Click: {ex.Message}", "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
		Finally
			bEnableEvents = True
		End Try
	End Sub

	''' <summary>
	''' A double-click on a notified-party row is handled as a click on its edit button.
	''' </summary>
	Private Sub NotificadosGridViewDoubleClick(sender As Object, e As EventArgs) Handles NotificadosGridView.DoubleClick
		If CLS_Funciones.IsRow(NotificadosGridView) Then NotiEditarSimpleButton.PerformClick()
	End Sub

	''' <summary>
	''' Recomputes the total distance shown in TotalDIstanciaRecorridaSpinEdit. It has no Handles
	''' clause and does not check bEnableEvents. Any exception is swallowed, leaving the previous
	''' total displayed.
	''' </summary>
	Private Sub DistanciaRecorrida_ValueChanged(sender As Object, e As EventArgs)
		Try
			Dim UbicacionesX As List(Of CLS_CartaPorteUbicacion_Info) = TryCast(UbicacionesGridView.DataSource, List(Of CLS_CartaPorteUbicacion_Info))
			' The total starts from the value reported by the destination location control, so a
			' null or empty location list gives exactly that value.
			Dim xDistancia As Decimal = CtrL_UbicacionDestino.GetDistanciaRecorrida

			' Adds the DistanciaRecorrida of every DestinoFinal location in the grid; entries of
			' any other type are ignored. For example, if the control reports 120 and the list
			' holds one origin plus two final destinations with 30 and 50, the total is 120 + 30 +
			' 50 = 200.
			If UbicacionesX IsNot Nothing AndAlso UbicacionesX.Count > 0 Then
				For Each xUbicacion As CLS_CartaPorteUbicacion_Info In UbicacionesX
					If xUbicacion.TipoUbicacion = eTipoUbicacion.DestinoFinal Then
						xDistancia += xUbicacion.DistanciaRecorrida
					End If
				Next
			End If

			' Overwrites the spin edit with the freshly summed value, so the total is always
			' recomputed from scratch rather than adjusted by the latest change.
			TotalDIstanciaRecorridaSpinEdit.Value = xDistancia
		Catch ex As Exception

		End Try
	End Sub

#End Region

End Class
End Namespace
