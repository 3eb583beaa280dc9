' Builds the capture screen for one cargo goods item and moves its data between the editors and
' MercanciaInfo. SetupCapture decides which layout items are shown and which are mandatory from
' TipoTransporte, TransporteInternacional and EntradaSalida. SetControlsValues fills the editors
' from MercanciaInfo, and GetControlsValues writes them back into the same object. FormIsValid
' runs the field checks. Help buttons load catalogue tables through GetHelpTable, which keeps
' unfiltered tables in ds_helps. ShowHideField fills FieldsControls as SetupCapture runs, and
' FormIsValid passes that list on, so SetupCapture must run before validation.
Imports CartaPorteCore.General.CLS_Enumeradores
Imports CartaPorteCore.EntityObjects
Imports CartaPorte.Classes
Imports LORVAVEX.MINETRA.WinForms

Namespace Forms
Partial Public Class CargoGoodsQuantityForm
	Inherits LORVAVEX.MINETRA.WinForms.eBookGeneralRibbonForm

#Region "Inicialización"
	''' <summary>
	''' Per-field visibility comes first from ShowHideField, and the explicit Visibility settings
	''' further down override it, so the explicit settings must stay after the ShowHideField calls.
	''' </summary>
	Private Sub SetupCapture()
		Try
			'Hacer funcionar los CheckEdit
			ClaveMaterialPeligrosoButtonEdit.DataBindings.Add("Enabled", MaterialPeligrosoCheckEdit, "Checked")
			EmbalajeButtonEdit.DataBindings.Add("Enabled", MaterialPeligrosoCheckEdit, "Checked")
			DescripcionEmbalajeTextEdit.DataBindings.Add("Enabled", MaterialPeligrosoCheckEdit, "Checked")


			' BeginUpdate and EndUpdate batch every layout change in between, so the layout is
			' recalculated once rather than after each item.
			LayoutControl1.BeginUpdate()

			'Ocultar y mostrar elementos
			Me.ShowHideField(BienesTranspLayoutControlItem, "BienesTransp", eCartaPorteSeccion.Detalles)
			' Each field name must match an entry in CamposCartaPorte for its section. The nameof
			' calls keep those names tied to the entity properties.
			Me.ShowHideField(ClaveSTCCLayoutControlItem, nameof(CLS_CartaPorteMercancia_Info.ClaveSTCC), eCartaPorteSeccion.Detalles)
			Me.ShowHideField(DescripcionLayoutControlItem, nameof(CLS_CartaPorteMercancia_Info.Descripcion), eCartaPorteSeccion.Detalles)
			Me.ShowHideField(CantidadLayoutControlItem, nameof(CLS_CartaPorteMercancia_Info.Cantidad), eCartaPorteSeccion.Detalles)
			Me.ShowHideField(ClaveUnidadLayoutControlItem, nameof(CLS_CartaPorteMercancia_Info.ClaveUnidad), eCartaPorteSeccion.Detalles)
			Me.ShowHideField(UnidadLayoutControlItem, nameof(CLS_CartaPorteMercancia_Info.Unidad), eCartaPorteSeccion.Detalles)
			Me.ShowHideField(DimensionesLayoutControlItem, nameof(CLS_CartaPorteMercancia_Info.Dimensiones), eCartaPorteSeccion.Detalles)
			Me.ShowHideField(MaterialPeligrosoLayoutControlItem, nameof(CLS_CartaPorteMercancia_Info.MaterialPeligroso), eCartaPorteSeccion.Detalles)
			Me.ShowHideField(ClaveMaterialPeligrosoLayoutControlItem, nameof(CLS_CartaPorteMercancia_Info.CveMaterialPeligroso), eCartaPorteSeccion.Detalles)
			Me.ShowHideField(EmbalajeLayoutControlItem, nameof(CLS_CartaPorteMercancia_Info.Embalaje), eCartaPorteSeccion.Detalles)
			Me.ShowHideField(DescripcionEmbalajeLayoutControlItem, "DescripEmbalaje", eCartaPorteSeccion.Detalles)
			Me.ShowHideField(PesoEnKgLayoutControlItem, nameof(CLS_CartaPorteMercancia_Info.PesoEnKg), eCartaPorteSeccion.Detalles)
			Me.ShowHideField(ValorMercanciaLayoutControlItem, nameof(CLS_CartaPorteMercancia_Info.ValorMercancia), eCartaPorteSeccion.Detalles)
			Me.ShowHideField(MonedaLayoutControlItem, nameof(CLS_CartaPorteMercancia_Info.Moneda), eCartaPorteSeccion.Detalles)
			Me.ShowHideField(FraccionArancelariaLayoutControlItem, nameof(CLS_CartaPorteMercancia_Info.FraccionArancelaria), eCartaPorteSeccion.Detalles)
			Me.ShowHideField(UUIDComercioExtLayoutControlItem, "UUIDComercioExt", eCartaPorteSeccion.Detalles)

			' These weight and piece fields are looked up under the CantidadTransporta section and
			' use the property names of the nested detail type.
			Me.ShowHideField(UnidadPesoLayoutControlItem, nameof(CLS_CartaPorteMercancia_Info.CLS_DetalleMercancia_Info.UnidadPeso), eCartaPorteSeccion.CantidadTransporta)
			Me.ShowHideField(PesoBrutoLayoutControlItem, nameof(CLS_CartaPorteMercancia_Info.CLS_DetalleMercancia_Info.PesoBruto), eCartaPorteSeccion.CantidadTransporta)
			Me.ShowHideField(PesoNetoLayoutControlItem, nameof(CLS_CartaPorteMercancia_Info.CLS_DetalleMercancia_Info.PesoNeto), eCartaPorteSeccion.CantidadTransporta)
			Me.ShowHideField(PesoTaraLayoutControlItem, nameof(CLS_CartaPorteMercancia_Info.CLS_DetalleMercancia_Info.PesoTara), eCartaPorteSeccion.CantidadTransporta)
			Me.ShowHideField(NumPiezasLayoutControlItem, nameof(CLS_CartaPorteMercancia_Info.CLS_DetalleMercancia_Info.NumPiezas), eCartaPorteSeccion.CantidadTransporta)

			CLS_Funciones.ChangeFieldTypeMandatory(BienesTranspLayoutControlItem, eTipoObligacion.Obligatorio)
			CLS_Funciones.ChangeFieldTypeMandatory(CantidadLayoutControlItem, eTipoObligacion.Obligatorio)
			CLS_Funciones.ChangeFieldTypeMandatory(ClaveUnidadLayoutControlItem, eTipoObligacion.Obligatorio)
			' For road, sea and rail transport, currency and goods value are forced visible and
			' optional, whatever ShowHideField decided for them.
			If Me.TipoTransporte = eTipoTransporte.Autotransporte OrElse
			   Me.TipoTransporte = eTipoTransporte.Maritimo OrElse
			   Me.TipoTransporte = eTipoTransporte.Ferroviario Then
				MonedaLayoutControlItem.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
				CLS_Funciones.ChangeFieldTypeMandatory(MonedaLayoutControlItem, eTipoObligacion.Opcional)
				ValorMercanciaLayoutControlItem.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
				CLS_Funciones.ChangeFieldTypeMandatory(ValorMercanciaLayoutControlItem, eTipoObligacion.Opcional)
			End If
			CLS_Funciones.ChangeFieldTypeMandatory(ClaveMaterialPeligrosoLayoutControlItem, eTipoObligacion.Obligatorio)
			CLS_Funciones.ChangeFieldTypeMandatory(EmbalajeLayoutControlItem, eTipoObligacion.Obligatorio)
			CLS_Funciones.ChangeFieldTypeMandatory(FraccionArancelariaLayoutControlItem, eTipoObligacion.Obligatorio)
			' The foreign-trade UUID becomes mandatory only for outgoing goods. Whether it is
			' shown is decided below, and only for international transport.
			If Me.EntradaSalida = eEntradaSalidaMercancia.Salida Then
				CLS_Funciones.ChangeFieldTypeMandatory(UUIDComercioExtLayoutControlItem, eTipoObligacion.Obligatorio)
			End If

			' The details group is made visible only for maritime transport. FormIsValid also
			' checks its weight fields only in that case.
			If Me.TipoTransporte = eTipoTransporte.Maritimo Then
				DetallesLayoutControlGroup.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
			End If

			' For international transport, the foreign-trade group is shown and the UUID item is
			' shown for Salida or hidden otherwise. This overrides what ShowHideField set for it.
			If Me.TransporteInternacional Then
				ComercioExteriorLayoutControlGroup.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
				If Me.EntradaSalida = eEntradaSalidaMercancia.Salida Then
					UUIDComercioExtLayoutControlItem.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
				Else
					UUIDComercioExtLayoutControlItem.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
				End If
			End If

			LayoutControl1.EndUpdate()

		Catch ex As Exception
			' Prefixes the method name and keeps the original exception as the inner exception.
			Throw New Exception($"SetupCapture: {ex.Message}", ex)
		End Try
	End Sub

#End Region


#Region "Obtener - Asignar Valores"
	''' <summary>
	''' A missing MercanciaInfo is replaced by a new empty instance, so a new item starts from
	''' default values and GetControlsValues later has an object to write into.
	''' </summary>
	Private Sub SetControlsValues()
		Try
			If Me.MercanciaInfo Is Nothing Then Me.MercanciaInfo = New CLS_CartaPorteMercancia_Info
			With Me.MercanciaInfo
				Me.BienesTransportadosButtonEdit.Text = .BienesTransportados
				Me.ClaveSTCCButtonEdit.Text = .ClaveSTCC
				Me.DescripcionTextEdit.Text = .Descripcion
				Me.CantidadSpinEdit.Value = .Cantidad
				Me.ClaveUnidadButtonEdit.Text = .ClaveUnidad
				Me.UnidadTextEdit.Text = .Unidad
				Me.DimensionesTextEdit.Text = .Dimensiones
				Me.PesoEnKgSpinEdit.Value = .PesoEnKg
				Me.MonedaButtonEdit.Text = .Moneda
				Me.ValorMercanciaSpinEdit.Value = .ValorMercancia
				Me.MaterialPeligrosoCheckEdit.Checked = .MaterialPeligroso
				Me.ClaveMaterialPeligrosoButtonEdit.Text = .CveMaterialPeligroso
				Me.EmbalajeButtonEdit.Text = .Embalaje
				Me.DescripcionEmbalajeTextEdit.Text = .DescripcionEmbalaje
				Me.FraccionArancelariaButtonEdit.Text = .FraccionArancelaria
				Me.UUIDComercioExtTextEdit.Text = .UUIDComercioExterior

				' When there is no detail object, the detail editors are left as they are rather
				' than cleared.
				If .DetalleMercancia IsNot Nothing Then
					Me.UnidadPesoButtonEdit.Text = .DetalleMercancia.UnidadPeso
					Me.PesoBrutoSpinEdit.Value = .DetalleMercancia.PesoBruto
					Me.PesoNetoSpinEdit.Value = .DetalleMercancia.PesoNeto
					Me.PesoTaraSpinEdit.Value = .DetalleMercancia.PesoTara
					Me.NumPiezasSpinEdit.Value = .DetalleMercancia.NumPiezas
				End If

				' The grid is bound to the object's own list, created empty if missing, and
				' GetControlsValues reads that same data source back.
				If .CantidadesTransportadas Is Nothing Then .CantidadesTransportadas = New List(Of CLS_CartaPorteMercancia_Info.CLS_CantidadTransporta_Info)
				Me.CantidadTransportaGridControl.DataSource = .CantidadesTransportadas
			End With
		Catch ex As Exception
			' Only the message is kept here. The original exception is not attached.
			Throw New Exception($"SetControlsValues: {ex.Message}")
		End Try
	End Sub

	''' <summary>
	''' Assumes MercanciaInfo is not Nothing, which SetControlsValues guarantees when it has run
	''' first.
	''' </summary>
	Private Sub GetControlsValues()
		Try
			With Me.MercanciaInfo
				.BienesTransportados = Me.BienesTransportadosButtonEdit.Text
				.ClaveSTCC = Me.ClaveSTCCButtonEdit.Text
				.Descripcion = Me.DescripcionTextEdit.Text
				.Cantidad = Me.CantidadSpinEdit.Value
				.ClaveUnidad = Me.ClaveUnidadButtonEdit.Text
				.Unidad = Me.UnidadTextEdit.Text
				.Dimensiones = Me.DimensionesTextEdit.Text
				.PesoEnKg = Me.PesoEnKgSpinEdit.Value
				.Moneda = Me.MonedaButtonEdit.Text
				.ValorMercancia = Me.ValorMercanciaSpinEdit.Value
				.MaterialPeligroso = Me.MaterialPeligrosoCheckEdit.Checked
				.CveMaterialPeligroso = Me.ClaveMaterialPeligrosoButtonEdit.Text
				.Embalaje = Me.EmbalajeButtonEdit.Text
				.DescripcionEmbalaje = Me.DescripcionEmbalajeTextEdit.Text
				.FraccionArancelaria = Me.FraccionArancelariaButtonEdit.Text
				.UUIDComercioExterior = Me.UUIDComercioExtTextEdit.Text

				' A detail object is always created, so after this call DetalleMercancia is never
				' Nothing, even for transport types whose details group is hidden.
				If .DetalleMercancia Is Nothing Then .DetalleMercancia = New CLS_CartaPorteMercancia_Info.CLS_DetalleMercancia_Info
				With .DetalleMercancia
					.UnidadPeso = Me.UnidadPesoButtonEdit.Text
					.PesoBruto = Me.PesoBrutoSpinEdit.Value
					.PesoNeto = Me.PesoNetoSpinEdit.Value
					.PesoTara = Me.PesoTaraSpinEdit.Value
					.NumPiezas = Me.NumPiezasSpinEdit.Value
				End With

				' TryCast gives Nothing if the grid's data source has been replaced by something
				' other than this list type.
				.CantidadesTransportadas = TryCast(Me.CantidadTransportaGridControl.DataSource, List(Of CLS_CartaPorteMercancia_Info.CLS_CantidadTransporta_Info))
			End With
		Catch ex As Exception
			Throw New Exception($"GetControlsValues: {ex.Message}")
		End Try
	End Sub
#End Region


#Region "Validaciones"
	''' <summary>
	''' The checks report failure by throwing. The first exception stops the remaining checks, its
	''' message is shown, and False is returned. Reaching the end means every applicable check
	''' passed.
	''' </summary>
	Private Function FormIsValid() As Boolean
		Try

			' ValidationConstraints.None validates every child control, including hidden or
			' disabled ones, so pending editor input is committed before the checks read it.
			Me.ValidateChildren(ValidationConstraints.None)

			' FieldsControls is filled only by ShowHideField, so this list holds just the controls
			' that SetupCapture registered.
			CLS_Funciones.VerifyHelpsValues(Me.FieldsControls)

			CLS_Funciones.FieldIsValid(Me.BienesTranspLayoutControlItem)
			CLS_Funciones.FieldIsValid(Me.ClaveUnidadLayoutControlItem)
			CLS_Funciones.FieldIsValid(Me.CantidadLayoutControlItem)
			CLS_Funciones.FieldIsValid(Me.PesoEnKgLayoutControlItem)
			' The extra message is used when this field fails, with {0} as its placeholder. Its
			' example, 30/40/30cm, shows the expected length/height/width format.
			CLS_Funciones.FieldIsValid(Me.DimensionesLayoutControlItem, True,
									   "El formato del campo [{0}] no es correcto, debe registrar la longitud, la altura y la anchura en centímetros(cm) o en pulgadas(plg) separados dichos valores por una diagonal. Ejemplo: 30/40/30cm")
			CLS_Funciones.FieldIsValid(Me.ClaveSTCCLayoutControlItem)
			CLS_Funciones.FieldIsValid(Me.DescripcionLayoutControlItem)
			CLS_Funciones.FieldIsValid(Me.UnidadLayoutControlItem)
			' The hazardous-material fields are checked only when the box is checked, matching the
			' Enabled binding set up in SetupCapture.
			If Me.MaterialPeligrosoCheckEdit.Checked Then
				CLS_Funciones.FieldIsValid(Me.ClaveMaterialPeligrosoLayoutControlItem)
				CLS_Funciones.FieldIsValid(Me.EmbalajeLayoutControlItem)
				CLS_Funciones.FieldIsValid(Me.DescripcionEmbalajeLayoutControlItem)
			End If

			CLS_Funciones.FieldIsValid(Me.ValorMercanciaLayoutControlItem)
			CLS_Funciones.FieldIsValid(Me.MonedaLayoutControlItem)

			' The tariff fraction is checked only for international transport, and the UUID only
			' when goods also go out (Salida).
			If Me.TransporteInternacional Then
				CLS_Funciones.FieldIsValid(Me.FraccionArancelariaLayoutControlItem)
				If Me.EntradaSalida = eEntradaSalidaMercancia.Salida Then
					CLS_Funciones.FieldIsValid(Me.UUIDComercioExtLayoutControlItem, True, "El valor del campo [{0}] no es válido.")
				End If
			End If

			' The weight and piece fields are checked only for maritime transport, the same case
			' in which SetupCapture shows their group.
			If Me.TipoTransporte = eTipoTransporte.Maritimo Then
				CLS_Funciones.FieldIsValid(Me.UnidadPesoLayoutControlItem)
				CLS_Funciones.FieldIsValid(Me.PesoBrutoLayoutControlItem)
				CLS_Funciones.FieldIsValid(Me.PesoNetoLayoutControlItem)
				CLS_Funciones.FieldIsValid(Me.PesoTaraLayoutControlItem)
				CLS_Funciones.FieldIsValid(Me.NumPiezasLayoutControlItem)

			End If

			Return True
		Catch ex As Exception
			MessageBox.Show(ex.Message, "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
			Return False
		End Try
	End Function
#End Region


#Region "Helps"

	''' <summary>
	''' Returns the row handles of the selected rows, leaving out group rows so that callers only
	''' get data rows.
	''' </summary>
	Private Function GetSelectedRows(gv As DevExpress.XtraGrid.Views.Grid.GridView) As List(Of Integer)
		Dim lst As New List(Of Integer)

		For Each fila As Integer In gv.GetSelectedRows
			'Checar que no sea una fila de grupo
			If Not gv.IsGroupRow(fila) Then
				lst.Add(fila)
			End If
		Next

		Return lst
	End Function

	''' <summary>
	''' bEnableEvents works as a re-entrancy guard. While a help window is open, further help
	''' requests are ignored. The Finally block restores the flag even when the lookup fails, and
	''' errors are shown instead of being rethrown.
	''' </summary>
	Private Sub ShowHelp(ByVal sender As Object, filter As String)
		If bEnableEvents Then
			bEnableEvents = False
			Try
				Me.ShowHelp_GetData(sender, filter)
			Catch ex As Exception
				MessageBox.Show(ex.Message, "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
			Finally
				bEnableEvents = True
			End Try
		End If
	End Sub


	''' <summary>
	''' The sender must be a ButtonEdit whose Tag holds a CLS_Field_Info. Otherwise fldInfo is
	''' Nothing and the call fails into the Catch. When a row is chosen, its key column is written
	''' into the editor. The row itself is returned, or Nothing when nothing was chosen.
	''' </summary>
	Private Function ShowHelp_GetData(ByVal sender As Object, filter As String) As DataRow
		Try
			Dim be As DevExpress.XtraEditors.ButtonEdit = sender
			Dim fldInfo As CLS_Field_Info = TryCast(be.Tag, CLS_Field_Info)
			Dim dt As DataTable = Me.GetHelpTable(fldInfo.HelpBookName, filter)


			Dim dr As DataRow
			' The editor's current text is passed along with the table.
			dr = CLS_Funciones.ShowHelp(fldInfo.HelpBookName, dt, be.Text)
			If dr IsNot Nothing Then
				be.Text = dr(fldInfo.HelpKeyFieldName)
			End If
			Return dr
		Catch ex As Exception
			Throw New Exception($"ShowHelp: {ex.Message}")
		End Try
	End Function

	''' <summary>
	''' Unfiltered tables are cached in ds_helps by catalogue name. A non-blank filter always loads
	''' a fresh table, which is not cached, and it also evicts any cached table of that name.
	''' Example: ("X", "") loads and caches X; ("X", "ab") removes X and returns a filtered load; a
	''' later ("X", "") loads and caches X again.
	''' </summary>
	Public Function GetHelpTable(catalogo As String, filter As String) As DataTable
		If ds_helps Is Nothing Then ds_helps = New DataSet("Ayudas")

		'Si existe el catálogo, pero tiene el valor [filter] no vacío, se tiene que volver a cargar
		If ds_helps.Tables.Contains(catalogo) AndAlso Not String.IsNullOrWhiteSpace(filter) Then
			ds_helps.Tables.Remove(catalogo)
		End If

		If ds_helps.Tables.Contains(catalogo) Then
			Return ds_helps.Tables(catalogo)
		Else
			Dim dt As DataTable = CartaPorteCore.BusinessLayer.CLS_Catalogos_BAL.GetSimpleHelpTable(catalogo, filter)
			If String.IsNullOrWhiteSpace(filter) Then ds_helps.Tables.Add(dt)
			Return dt
		End If
	End Function

#End Region

#Region "Mostrar - Ocultar Controles"
	''' <summary>
	''' CamposCartaPorte is loaded once, on the first call. Each call then appends the item's
	''' control to FieldsControls without checking for duplicates, so calling it twice for one item
	''' registers that control twice.
	''' </summary>
	Public Sub ShowHideField(item As DevExpress.XtraLayout.LayoutControlItem, fieldname As String, section As eCartaPorteSeccion)
		If Me.CamposCartaPorte Is Nothing Then
			Dim bal As New CartaPorteCore.BusinessLayer.CLS_OperacionCartaPorte_BAL
			Me.CamposCartaPorte = bal.GetCamposCartaPorte
		End If

		' The shared helper decides visibility from the transport type and the loaded field
		' configuration for this field and section.
		Classes.CLS_Funciones.ShowHideField(Me.TipoTransporte, Me.CamposCartaPorte, item, fieldname, section)

		'Agregar el campo al diccionario para saber que campos se controlan
		If Me.FieldsControls Is Nothing Then Me.FieldsControls = New List(Of Control)
		Me.FieldsControls.Add(item.Control)
	End Sub
#End Region

End Class
End Namespace
