' Designer code of Forms.CargoGoodsQuantityForm (one goods line of the waybill), whose
' InitializeComponent the given pieces call but do not contain.
Namespace Forms
Partial Public Class CargoGoodsQuantityForm

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.Root = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.AgregarSimpleButton = New DevExpress.XtraEditors.SimpleButton()
        Me.CantidadTransportaGridControl = New DevExpress.XtraGrid.GridControl()
        Me.CantidadTransportaGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.NumPiezasSpinEdit = New DevExpress.XtraEditors.SpinEdit()
        Me.PesoTaraSpinEdit = New DevExpress.XtraEditors.SpinEdit()
        Me.PesoNetoSpinEdit = New DevExpress.XtraEditors.SpinEdit()
        Me.PesoBrutoSpinEdit = New DevExpress.XtraEditors.SpinEdit()
        Me.UnidadPesoButtonEdit = New DevExpress.XtraEditors.ButtonEdit()
        Me.UUIDComercioExtTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.FraccionArancelariaButtonEdit = New DevExpress.XtraEditors.ButtonEdit()
        Me.MonedaButtonEdit = New DevExpress.XtraEditors.ButtonEdit()
        Me.ValorMercanciaSpinEdit = New DevExpress.XtraEditors.SpinEdit()
        Me.PesoEnKgSpinEdit = New DevExpress.XtraEditors.SpinEdit()
        Me.DescripcionEmbalajeTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.EmbalajeButtonEdit = New DevExpress.XtraEditors.ButtonEdit()
        Me.ClaveMaterialPeligrosoButtonEdit = New DevExpress.XtraEditors.ButtonEdit()
        Me.MaterialPeligrosoCheckEdit = New DevExpress.XtraEditors.CheckEdit()
        Me.DescripcionTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.ClaveSTCCButtonEdit = New DevExpress.XtraEditors.ButtonEdit()
        Me.BienesTransportadosButtonEdit = New DevExpress.XtraEditors.ButtonEdit()
        Me.BienesTranspLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.ClaveSTCCLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.DescripcionLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.MaterialPeligrosoLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.ClaveMaterialPeligrosoLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmbalajeLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.DescripcionEmbalajeLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.PesoEnKgLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.ValorMercanciaLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.MonedaLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.FraccionArancelariaLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.UUIDComercioExtLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.UnidadPesoLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.PesoBrutoLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.PesoNetoLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.PesoTaraLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.NumPiezasLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem22 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem23 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.ClaveUnidadButtonEdit = New DevExpress.XtraEditors.ButtonEdit()
        Me.DimensionesTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.UnidadTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.CantidadSpinEdit = New DevExpress.XtraEditors.SpinEdit()
        Me.DetallesLayoutControlGroup = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlGroup3 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.EmptySpaceItem4 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.CantidadLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.UnidadLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.DimensionesLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.ClaveUnidadLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem2 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.ComercioExteriorLayoutControlGroup = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.EmptySpaceItem6 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.EmptySpaceItem5 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.BorrarSimpleButton = New DevExpress.XtraEditors.SimpleButton()
        Me.EditarSimpleButton = New DevExpress.XtraEditors.SimpleButton()
        Me.LayoutControlItem24 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem25 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.IDOrigenGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.IDDestinoGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.CantidadGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.CveTransporteGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LayoutControlGroup5 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.AceptarBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.RibbonPage1 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup1 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.EmptySpaceItem7 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.EmptySpaceItem8 = New DevExpress.XtraLayout.EmptySpaceItem()
        CType(Me.RibbonControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClientPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ClientPanel.SuspendLayout()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.CantidadTransportaGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CantidadTransportaGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'RibbonControl
        Me.RibbonControl.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.AceptarBarButtonItem})
        Me.RibbonControl.MaxItemId = 2
        Me.RibbonControl.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.RibbonPage1})
        'ClientPanel
        Me.ClientPanel.Controls.Add(Me.LayoutControl1)
        'RibbonPage1
        Me.RibbonPage1.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup1})
        Me.RibbonPage1.Name = "RibbonPage1"
        Me.RibbonPage1.Text = "Opciones"
        'RibbonPageGroup1
        Me.RibbonPageGroup1.ItemLinks.Add(Me.AceptarBarButtonItem)
        Me.RibbonPageGroup1.Name = "RibbonPageGroup1"
        Me.RibbonPageGroup1.Text = "General"
        'AceptarBarButtonItem
        Me.AceptarBarButtonItem.Caption = "Aceptar"
        Me.AceptarBarButtonItem.Id = 1
        Me.AceptarBarButtonItem.Name = "AceptarBarButtonItem"
        'LayoutControl1
        Me.LayoutControl1.Controls.Add(Me.AgregarSimpleButton)
        Me.LayoutControl1.Controls.Add(Me.CantidadTransportaGridControl)
        Me.LayoutControl1.Controls.Add(Me.NumPiezasSpinEdit)
        Me.LayoutControl1.Controls.Add(Me.PesoTaraSpinEdit)
        Me.LayoutControl1.Controls.Add(Me.PesoNetoSpinEdit)
        Me.LayoutControl1.Controls.Add(Me.PesoBrutoSpinEdit)
        Me.LayoutControl1.Controls.Add(Me.UnidadPesoButtonEdit)
        Me.LayoutControl1.Controls.Add(Me.UUIDComercioExtTextEdit)
        Me.LayoutControl1.Controls.Add(Me.FraccionArancelariaButtonEdit)
        Me.LayoutControl1.Controls.Add(Me.MonedaButtonEdit)
        Me.LayoutControl1.Controls.Add(Me.ValorMercanciaSpinEdit)
        Me.LayoutControl1.Controls.Add(Me.PesoEnKgSpinEdit)
        Me.LayoutControl1.Controls.Add(Me.DescripcionEmbalajeTextEdit)
        Me.LayoutControl1.Controls.Add(Me.EmbalajeButtonEdit)
        Me.LayoutControl1.Controls.Add(Me.ClaveMaterialPeligrosoButtonEdit)
        Me.LayoutControl1.Controls.Add(Me.MaterialPeligrosoCheckEdit)
        Me.LayoutControl1.Controls.Add(Me.DescripcionTextEdit)
        Me.LayoutControl1.Controls.Add(Me.ClaveSTCCButtonEdit)
        Me.LayoutControl1.Controls.Add(Me.BienesTransportadosButtonEdit)
        Me.LayoutControl1.Controls.Add(Me.ClaveUnidadButtonEdit)
        Me.LayoutControl1.Controls.Add(Me.DimensionesTextEdit)
        Me.LayoutControl1.Controls.Add(Me.UnidadTextEdit)
        Me.LayoutControl1.Controls.Add(Me.CantidadSpinEdit)
        Me.LayoutControl1.Controls.Add(Me.BorrarSimpleButton)
        Me.LayoutControl1.Controls.Add(Me.EditarSimpleButton)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.Root = Me.Root
        Me.LayoutControl1.Size = New System.Drawing.Size(640, 718)
        Me.LayoutControl1.TabIndex = 0
        Me.LayoutControl1.Text = "LayoutControl1"
        'AgregarSimpleButton
        Me.AgregarSimpleButton.Location = New System.Drawing.Point(532, 510)
        Me.AgregarSimpleButton.Name = "AgregarSimpleButton"
        Me.AgregarSimpleButton.Size = New System.Drawing.Size(96, 22)
        Me.AgregarSimpleButton.StyleController = Me.LayoutControl1
        Me.AgregarSimpleButton.TabIndex = 1
        Me.AgregarSimpleButton.Text = "Agregar"
        'CantidadTransportaGridControl
        Me.CantidadTransportaGridControl.Location = New System.Drawing.Point(12, 510)
        Me.CantidadTransportaGridControl.Name = "CantidadTransportaGridControl"
        Me.CantidadTransportaGridControl.MainView = Me.CantidadTransportaGridView
        Me.CantidadTransportaGridControl.Size = New System.Drawing.Size(516, 176)
        Me.CantidadTransportaGridControl.TabIndex = 2
        Me.CantidadTransportaGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.CantidadTransportaGridView})
        'CantidadTransportaGridView
        Me.CantidadTransportaGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.CantidadGridColumn, Me.IDOrigenGridColumn, Me.IDDestinoGridColumn, Me.CveTransporteGridColumn})
        Me.CantidadTransportaGridView.GridControl = Me.CantidadTransportaGridControl
        Me.CantidadTransportaGridView.Name = "CantidadTransportaGridView"
        Me.CantidadTransportaGridView.OptionsBehavior.Editable = False
        Me.CantidadTransportaGridView.OptionsBehavior.ReadOnly = True
        Me.CantidadTransportaGridView.OptionsView.ShowGroupPanel = False
        'CantidadGridColumn
        Me.CantidadGridColumn.Caption = "Cantidad"
        Me.CantidadGridColumn.FieldName = "CantidadTransporta"
        Me.CantidadGridColumn.Name = "CantidadGridColumn"
        Me.CantidadGridColumn.Visible = True
        Me.CantidadGridColumn.VisibleIndex = 0
        'IDOrigenGridColumn
        Me.IDOrigenGridColumn.Caption = "ID Origen"
        Me.IDOrigenGridColumn.FieldName = "IDOrigen"
        Me.IDOrigenGridColumn.Name = "IDOrigenGridColumn"
        Me.IDOrigenGridColumn.Visible = True
        Me.IDOrigenGridColumn.VisibleIndex = 1
        'IDDestinoGridColumn
        Me.IDDestinoGridColumn.Caption = "ID Destino"
        Me.IDDestinoGridColumn.FieldName = "IDDestino"
        Me.IDDestinoGridColumn.Name = "IDDestinoGridColumn"
        Me.IDDestinoGridColumn.Visible = True
        Me.IDDestinoGridColumn.VisibleIndex = 2
        'CveTransporteGridColumn
        Me.CveTransporteGridColumn.Caption = "Cve. Transporte"
        Me.CveTransporteGridColumn.FieldName = "CveTransporte"
        Me.CveTransporteGridColumn.Name = "CveTransporteGridColumn"
        Me.CveTransporteGridColumn.Visible = True
        Me.CveTransporteGridColumn.VisibleIndex = 3
        'NumPiezasSpinEdit
        Me.NumPiezasSpinEdit.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.NumPiezasSpinEdit.Location = New System.Drawing.Point(145, 436)
        Me.NumPiezasSpinEdit.Name = "NumPiezasSpinEdit"
        Me.NumPiezasSpinEdit.Size = New System.Drawing.Size(173, 20)
        Me.NumPiezasSpinEdit.StyleController = Me.LayoutControl1
        Me.NumPiezasSpinEdit.TabIndex = 3
        'PesoTaraSpinEdit
        Me.PesoTaraSpinEdit.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.PesoTaraSpinEdit.Location = New System.Drawing.Point(455, 412)
        Me.PesoTaraSpinEdit.Name = "PesoTaraSpinEdit"
        Me.PesoTaraSpinEdit.Size = New System.Drawing.Size(173, 20)
        Me.PesoTaraSpinEdit.StyleController = Me.LayoutControl1
        Me.PesoTaraSpinEdit.TabIndex = 4
        'PesoNetoSpinEdit
        Me.PesoNetoSpinEdit.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.PesoNetoSpinEdit.Location = New System.Drawing.Point(145, 412)
        Me.PesoNetoSpinEdit.Name = "PesoNetoSpinEdit"
        Me.PesoNetoSpinEdit.Size = New System.Drawing.Size(173, 20)
        Me.PesoNetoSpinEdit.StyleController = Me.LayoutControl1
        Me.PesoNetoSpinEdit.TabIndex = 5
        'PesoBrutoSpinEdit
        Me.PesoBrutoSpinEdit.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.PesoBrutoSpinEdit.Location = New System.Drawing.Point(455, 388)
        Me.PesoBrutoSpinEdit.Name = "PesoBrutoSpinEdit"
        Me.PesoBrutoSpinEdit.Size = New System.Drawing.Size(173, 20)
        Me.PesoBrutoSpinEdit.StyleController = Me.LayoutControl1
        Me.PesoBrutoSpinEdit.TabIndex = 6
        'UnidadPesoButtonEdit
        Me.UnidadPesoButtonEdit.Location = New System.Drawing.Point(145, 388)
        Me.UnidadPesoButtonEdit.Name = "UnidadPesoButtonEdit"
        Me.UnidadPesoButtonEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.UnidadPesoButtonEdit.Size = New System.Drawing.Size(173, 20)
        Me.UnidadPesoButtonEdit.StyleController = Me.LayoutControl1
        Me.UnidadPesoButtonEdit.TabIndex = 7
        'UUIDComercioExtTextEdit
        Me.UUIDComercioExtTextEdit.Location = New System.Drawing.Point(455, 314)
        Me.UUIDComercioExtTextEdit.Name = "UUIDComercioExtTextEdit"
        Me.UUIDComercioExtTextEdit.Size = New System.Drawing.Size(173, 20)
        Me.UUIDComercioExtTextEdit.StyleController = Me.LayoutControl1
        Me.UUIDComercioExtTextEdit.TabIndex = 8
        'FraccionArancelariaButtonEdit
        Me.FraccionArancelariaButtonEdit.Location = New System.Drawing.Point(145, 314)
        Me.FraccionArancelariaButtonEdit.Name = "FraccionArancelariaButtonEdit"
        Me.FraccionArancelariaButtonEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.FraccionArancelariaButtonEdit.Size = New System.Drawing.Size(173, 20)
        Me.FraccionArancelariaButtonEdit.StyleController = Me.LayoutControl1
        Me.FraccionArancelariaButtonEdit.TabIndex = 9
        'MonedaButtonEdit
        Me.MonedaButtonEdit.Location = New System.Drawing.Point(455, 152)
        Me.MonedaButtonEdit.Name = "MonedaButtonEdit"
        Me.MonedaButtonEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.MonedaButtonEdit.Size = New System.Drawing.Size(173, 20)
        Me.MonedaButtonEdit.StyleController = Me.LayoutControl1
        Me.MonedaButtonEdit.TabIndex = 10
        'ValorMercanciaSpinEdit
        Me.ValorMercanciaSpinEdit.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ValorMercanciaSpinEdit.Location = New System.Drawing.Point(145, 152)
        Me.ValorMercanciaSpinEdit.Name = "ValorMercanciaSpinEdit"
        Me.ValorMercanciaSpinEdit.Size = New System.Drawing.Size(173, 20)
        Me.ValorMercanciaSpinEdit.StyleController = Me.LayoutControl1
        Me.ValorMercanciaSpinEdit.TabIndex = 11
        'PesoEnKgSpinEdit
        Me.PesoEnKgSpinEdit.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.PesoEnKgSpinEdit.Location = New System.Drawing.Point(145, 128)
        Me.PesoEnKgSpinEdit.Name = "PesoEnKgSpinEdit"
        Me.PesoEnKgSpinEdit.Size = New System.Drawing.Size(173, 20)
        Me.PesoEnKgSpinEdit.StyleController = Me.LayoutControl1
        Me.PesoEnKgSpinEdit.TabIndex = 12
        'DescripcionEmbalajeTextEdit
        Me.DescripcionEmbalajeTextEdit.Location = New System.Drawing.Point(455, 240)
        Me.DescripcionEmbalajeTextEdit.Name = "DescripcionEmbalajeTextEdit"
        Me.DescripcionEmbalajeTextEdit.Size = New System.Drawing.Size(173, 20)
        Me.DescripcionEmbalajeTextEdit.StyleController = Me.LayoutControl1
        Me.DescripcionEmbalajeTextEdit.TabIndex = 13
        'EmbalajeButtonEdit
        Me.EmbalajeButtonEdit.Location = New System.Drawing.Point(145, 240)
        Me.EmbalajeButtonEdit.Name = "EmbalajeButtonEdit"
        Me.EmbalajeButtonEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.EmbalajeButtonEdit.Size = New System.Drawing.Size(173, 20)
        Me.EmbalajeButtonEdit.StyleController = Me.LayoutControl1
        Me.EmbalajeButtonEdit.TabIndex = 14
        'ClaveMaterialPeligrosoButtonEdit
        Me.ClaveMaterialPeligrosoButtonEdit.Location = New System.Drawing.Point(455, 216)
        Me.ClaveMaterialPeligrosoButtonEdit.Name = "ClaveMaterialPeligrosoButtonEdit"
        Me.ClaveMaterialPeligrosoButtonEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.ClaveMaterialPeligrosoButtonEdit.Size = New System.Drawing.Size(173, 20)
        Me.ClaveMaterialPeligrosoButtonEdit.StyleController = Me.LayoutControl1
        Me.ClaveMaterialPeligrosoButtonEdit.TabIndex = 15
        'MaterialPeligrosoCheckEdit
        Me.MaterialPeligrosoCheckEdit.Location = New System.Drawing.Point(12, 216)
        Me.MaterialPeligrosoCheckEdit.Name = "MaterialPeligrosoCheckEdit"
        Me.MaterialPeligrosoCheckEdit.Properties.Caption = "Material Peligroso"
        Me.MaterialPeligrosoCheckEdit.Size = New System.Drawing.Size(306, 19)
        Me.MaterialPeligrosoCheckEdit.StyleController = Me.LayoutControl1
        Me.MaterialPeligrosoCheckEdit.TabIndex = 16
        'DescripcionTextEdit
        Me.DescripcionTextEdit.Location = New System.Drawing.Point(145, 56)
        Me.DescripcionTextEdit.Name = "DescripcionTextEdit"
        Me.DescripcionTextEdit.Size = New System.Drawing.Size(483, 20)
        Me.DescripcionTextEdit.StyleController = Me.LayoutControl1
        Me.DescripcionTextEdit.TabIndex = 17
        'ClaveSTCCButtonEdit
        Me.ClaveSTCCButtonEdit.Location = New System.Drawing.Point(455, 32)
        Me.ClaveSTCCButtonEdit.Name = "ClaveSTCCButtonEdit"
        Me.ClaveSTCCButtonEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.ClaveSTCCButtonEdit.Size = New System.Drawing.Size(173, 20)
        Me.ClaveSTCCButtonEdit.StyleController = Me.LayoutControl1
        Me.ClaveSTCCButtonEdit.TabIndex = 18
        'BienesTransportadosButtonEdit
        Me.BienesTransportadosButtonEdit.Location = New System.Drawing.Point(145, 32)
        Me.BienesTransportadosButtonEdit.Name = "BienesTransportadosButtonEdit"
        Me.BienesTransportadosButtonEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.BienesTransportadosButtonEdit.Size = New System.Drawing.Size(173, 20)
        Me.BienesTransportadosButtonEdit.StyleController = Me.LayoutControl1
        Me.BienesTransportadosButtonEdit.TabIndex = 19
        'ClaveUnidadButtonEdit
        Me.ClaveUnidadButtonEdit.Location = New System.Drawing.Point(455, 80)
        Me.ClaveUnidadButtonEdit.Name = "ClaveUnidadButtonEdit"
        Me.ClaveUnidadButtonEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.ClaveUnidadButtonEdit.Size = New System.Drawing.Size(173, 20)
        Me.ClaveUnidadButtonEdit.StyleController = Me.LayoutControl1
        Me.ClaveUnidadButtonEdit.TabIndex = 20
        'DimensionesTextEdit
        Me.DimensionesTextEdit.Location = New System.Drawing.Point(455, 104)
        Me.DimensionesTextEdit.Name = "DimensionesTextEdit"
        Me.DimensionesTextEdit.Size = New System.Drawing.Size(173, 20)
        Me.DimensionesTextEdit.StyleController = Me.LayoutControl1
        Me.DimensionesTextEdit.TabIndex = 21
        'UnidadTextEdit
        Me.UnidadTextEdit.Location = New System.Drawing.Point(145, 104)
        Me.UnidadTextEdit.Name = "UnidadTextEdit"
        Me.UnidadTextEdit.Size = New System.Drawing.Size(173, 20)
        Me.UnidadTextEdit.StyleController = Me.LayoutControl1
        Me.UnidadTextEdit.TabIndex = 22
        'CantidadSpinEdit
        Me.CantidadSpinEdit.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.CantidadSpinEdit.Location = New System.Drawing.Point(145, 80)
        Me.CantidadSpinEdit.Name = "CantidadSpinEdit"
        Me.CantidadSpinEdit.Size = New System.Drawing.Size(173, 20)
        Me.CantidadSpinEdit.StyleController = Me.LayoutControl1
        Me.CantidadSpinEdit.TabIndex = 23
        'BorrarSimpleButton
        Me.BorrarSimpleButton.Location = New System.Drawing.Point(532, 562)
        Me.BorrarSimpleButton.Name = "BorrarSimpleButton"
        Me.BorrarSimpleButton.Size = New System.Drawing.Size(96, 22)
        Me.BorrarSimpleButton.StyleController = Me.LayoutControl1
        Me.BorrarSimpleButton.TabIndex = 24
        Me.BorrarSimpleButton.Text = "Borrar"
        'EditarSimpleButton
        Me.EditarSimpleButton.Location = New System.Drawing.Point(532, 536)
        Me.EditarSimpleButton.Name = "EditarSimpleButton"
        Me.EditarSimpleButton.Size = New System.Drawing.Size(96, 22)
        Me.EditarSimpleButton.StyleController = Me.LayoutControl1
        Me.EditarSimpleButton.TabIndex = 25
        Me.EditarSimpleButton.Text = "Editar"
        'Root
        Me.Root.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.Root.GroupBordersVisible = False
        Me.Root.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup1, Me.LayoutControlGroup3, Me.ComercioExteriorLayoutControlGroup, Me.DetallesLayoutControlGroup, Me.LayoutControlGroup5, Me.EmptySpaceItem8})
        Me.Root.Location = New System.Drawing.Point(0, 0)
        Me.Root.Name = "Root"
        Me.Root.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.Root.Size = New System.Drawing.Size(640, 718)
        Me.Root.TextVisible = False
        'LayoutControlGroup1
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.BienesTranspLayoutControlItem, Me.ClaveSTCCLayoutControlItem, Me.DescripcionLayoutControlItem, Me.CantidadLayoutControlItem, Me.ClaveUnidadLayoutControlItem, Me.UnidadLayoutControlItem, Me.DimensionesLayoutControlItem, Me.PesoEnKgLayoutControlItem, Me.EmptySpaceItem1, Me.ValorMercanciaLayoutControlItem, Me.MonedaLayoutControlItem})
        Me.LayoutControlGroup1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(640, 184)
        Me.LayoutControlGroup1.Text = "Mercancía"
        'BienesTranspLayoutControlItem
        Me.BienesTranspLayoutControlItem.Control = Me.BienesTransportadosButtonEdit
        Me.BienesTranspLayoutControlItem.Location = New System.Drawing.Point(0, 0)
        Me.BienesTranspLayoutControlItem.Name = "BienesTranspLayoutControlItem"
        Me.BienesTranspLayoutControlItem.Size = New System.Drawing.Size(310, 24)
        Me.BienesTranspLayoutControlItem.Text = "Bienes Transportados"
        Me.BienesTranspLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'ClaveSTCCLayoutControlItem
        Me.ClaveSTCCLayoutControlItem.Control = Me.ClaveSTCCButtonEdit
        Me.ClaveSTCCLayoutControlItem.Location = New System.Drawing.Point(310, 0)
        Me.ClaveSTCCLayoutControlItem.Name = "ClaveSTCCLayoutControlItem"
        Me.ClaveSTCCLayoutControlItem.Size = New System.Drawing.Size(310, 24)
        Me.ClaveSTCCLayoutControlItem.Text = "Clave STCC"
        Me.ClaveSTCCLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'DescripcionLayoutControlItem
        Me.DescripcionLayoutControlItem.Control = Me.DescripcionTextEdit
        Me.DescripcionLayoutControlItem.Location = New System.Drawing.Point(0, 24)
        Me.DescripcionLayoutControlItem.Name = "DescripcionLayoutControlItem"
        Me.DescripcionLayoutControlItem.Size = New System.Drawing.Size(620, 24)
        Me.DescripcionLayoutControlItem.Text = "Descripción"
        Me.DescripcionLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'CantidadLayoutControlItem
        Me.CantidadLayoutControlItem.Control = Me.CantidadSpinEdit
        Me.CantidadLayoutControlItem.Location = New System.Drawing.Point(0, 48)
        Me.CantidadLayoutControlItem.Name = "CantidadLayoutControlItem"
        Me.CantidadLayoutControlItem.Size = New System.Drawing.Size(310, 24)
        Me.CantidadLayoutControlItem.Text = "Cantidad"
        Me.CantidadLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'ClaveUnidadLayoutControlItem
        Me.ClaveUnidadLayoutControlItem.Control = Me.ClaveUnidadButtonEdit
        Me.ClaveUnidadLayoutControlItem.Location = New System.Drawing.Point(310, 48)
        Me.ClaveUnidadLayoutControlItem.Name = "ClaveUnidadLayoutControlItem"
        Me.ClaveUnidadLayoutControlItem.Size = New System.Drawing.Size(310, 24)
        Me.ClaveUnidadLayoutControlItem.Text = "Clave Unidad"
        Me.ClaveUnidadLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'UnidadLayoutControlItem
        Me.UnidadLayoutControlItem.Control = Me.UnidadTextEdit
        Me.UnidadLayoutControlItem.Location = New System.Drawing.Point(0, 72)
        Me.UnidadLayoutControlItem.Name = "UnidadLayoutControlItem"
        Me.UnidadLayoutControlItem.Size = New System.Drawing.Size(310, 24)
        Me.UnidadLayoutControlItem.Text = "Unidad"
        Me.UnidadLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'DimensionesLayoutControlItem
        Me.DimensionesLayoutControlItem.Control = Me.DimensionesTextEdit
        Me.DimensionesLayoutControlItem.Location = New System.Drawing.Point(310, 72)
        Me.DimensionesLayoutControlItem.Name = "DimensionesLayoutControlItem"
        Me.DimensionesLayoutControlItem.Size = New System.Drawing.Size(310, 24)
        Me.DimensionesLayoutControlItem.Text = "Dimensiones"
        Me.DimensionesLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'PesoEnKgLayoutControlItem
        Me.PesoEnKgLayoutControlItem.Control = Me.PesoEnKgSpinEdit
        Me.PesoEnKgLayoutControlItem.Location = New System.Drawing.Point(0, 96)
        Me.PesoEnKgLayoutControlItem.Name = "PesoEnKgLayoutControlItem"
        Me.PesoEnKgLayoutControlItem.Size = New System.Drawing.Size(310, 24)
        Me.PesoEnKgLayoutControlItem.Text = "Peso en Kg"
        Me.PesoEnKgLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'EmptySpaceItem1
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(310, 96)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(310, 24)
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        'ValorMercanciaLayoutControlItem
        Me.ValorMercanciaLayoutControlItem.Control = Me.ValorMercanciaSpinEdit
        Me.ValorMercanciaLayoutControlItem.Location = New System.Drawing.Point(0, 120)
        Me.ValorMercanciaLayoutControlItem.Name = "ValorMercanciaLayoutControlItem"
        Me.ValorMercanciaLayoutControlItem.Size = New System.Drawing.Size(310, 24)
        Me.ValorMercanciaLayoutControlItem.Text = "Valor Mercancía"
        Me.ValorMercanciaLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'MonedaLayoutControlItem
        Me.MonedaLayoutControlItem.Control = Me.MonedaButtonEdit
        Me.MonedaLayoutControlItem.Location = New System.Drawing.Point(310, 120)
        Me.MonedaLayoutControlItem.Name = "MonedaLayoutControlItem"
        Me.MonedaLayoutControlItem.Size = New System.Drawing.Size(310, 24)
        Me.MonedaLayoutControlItem.Text = "Moneda"
        Me.MonedaLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'LayoutControlGroup3
        Me.LayoutControlGroup3.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.MaterialPeligrosoLayoutControlItem, Me.ClaveMaterialPeligrosoLayoutControlItem, Me.EmbalajeLayoutControlItem, Me.DescripcionEmbalajeLayoutControlItem, Me.EmptySpaceItem4})
        Me.LayoutControlGroup3.Location = New System.Drawing.Point(0, 184)
        Me.LayoutControlGroup3.Name = "LayoutControlGroup3"
        Me.LayoutControlGroup3.Size = New System.Drawing.Size(640, 98)
        Me.LayoutControlGroup3.Text = "Material Peligroso"
        'MaterialPeligrosoLayoutControlItem
        Me.MaterialPeligrosoLayoutControlItem.Control = Me.MaterialPeligrosoCheckEdit
        Me.MaterialPeligrosoLayoutControlItem.Location = New System.Drawing.Point(0, 0)
        Me.MaterialPeligrosoLayoutControlItem.Name = "MaterialPeligrosoLayoutControlItem"
        Me.MaterialPeligrosoLayoutControlItem.Size = New System.Drawing.Size(310, 24)
        Me.MaterialPeligrosoLayoutControlItem.Text = "Material Peligroso"
        Me.MaterialPeligrosoLayoutControlItem.TextSize = New System.Drawing.Size(0, 0)
        Me.MaterialPeligrosoLayoutControlItem.TextVisible = False
        'ClaveMaterialPeligrosoLayoutControlItem
        Me.ClaveMaterialPeligrosoLayoutControlItem.Control = Me.ClaveMaterialPeligrosoButtonEdit
        Me.ClaveMaterialPeligrosoLayoutControlItem.Location = New System.Drawing.Point(310, 0)
        Me.ClaveMaterialPeligrosoLayoutControlItem.Name = "ClaveMaterialPeligrosoLayoutControlItem"
        Me.ClaveMaterialPeligrosoLayoutControlItem.Size = New System.Drawing.Size(310, 24)
        Me.ClaveMaterialPeligrosoLayoutControlItem.Text = "Clave Material Peligroso"
        Me.ClaveMaterialPeligrosoLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'EmbalajeLayoutControlItem
        Me.EmbalajeLayoutControlItem.Control = Me.EmbalajeButtonEdit
        Me.EmbalajeLayoutControlItem.Location = New System.Drawing.Point(0, 24)
        Me.EmbalajeLayoutControlItem.Name = "EmbalajeLayoutControlItem"
        Me.EmbalajeLayoutControlItem.Size = New System.Drawing.Size(310, 24)
        Me.EmbalajeLayoutControlItem.Text = "Embalaje"
        Me.EmbalajeLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'DescripcionEmbalajeLayoutControlItem
        Me.DescripcionEmbalajeLayoutControlItem.Control = Me.DescripcionEmbalajeTextEdit
        Me.DescripcionEmbalajeLayoutControlItem.Location = New System.Drawing.Point(310, 24)
        Me.DescripcionEmbalajeLayoutControlItem.Name = "DescripcionEmbalajeLayoutControlItem"
        Me.DescripcionEmbalajeLayoutControlItem.Size = New System.Drawing.Size(310, 24)
        Me.DescripcionEmbalajeLayoutControlItem.Text = "Descripción Embalaje"
        Me.DescripcionEmbalajeLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'EmptySpaceItem4
        Me.EmptySpaceItem4.AllowHotTrack = False
        Me.EmptySpaceItem4.Location = New System.Drawing.Point(0, 48)
        Me.EmptySpaceItem4.Name = "EmptySpaceItem4"
        Me.EmptySpaceItem4.Size = New System.Drawing.Size(620, 10)
        Me.EmptySpaceItem4.TextSize = New System.Drawing.Size(0, 0)
        'ComercioExteriorLayoutControlGroup
        Me.ComercioExteriorLayoutControlGroup.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.FraccionArancelariaLayoutControlItem, Me.UUIDComercioExtLayoutControlItem, Me.EmptySpaceItem2})
        Me.ComercioExteriorLayoutControlGroup.Location = New System.Drawing.Point(0, 282)
        Me.ComercioExteriorLayoutControlGroup.Name = "ComercioExteriorLayoutControlGroup"
        Me.ComercioExteriorLayoutControlGroup.Size = New System.Drawing.Size(640, 74)
        Me.ComercioExteriorLayoutControlGroup.Text = "Comercio Exterior"
        Me.ComercioExteriorLayoutControlGroup.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        'FraccionArancelariaLayoutControlItem
        Me.FraccionArancelariaLayoutControlItem.Control = Me.FraccionArancelariaButtonEdit
        Me.FraccionArancelariaLayoutControlItem.Location = New System.Drawing.Point(0, 0)
        Me.FraccionArancelariaLayoutControlItem.Name = "FraccionArancelariaLayoutControlItem"
        Me.FraccionArancelariaLayoutControlItem.Size = New System.Drawing.Size(310, 24)
        Me.FraccionArancelariaLayoutControlItem.Text = "Fracción Arancelaria"
        Me.FraccionArancelariaLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'UUIDComercioExtLayoutControlItem
        Me.UUIDComercioExtLayoutControlItem.Control = Me.UUIDComercioExtTextEdit
        Me.UUIDComercioExtLayoutControlItem.Location = New System.Drawing.Point(310, 0)
        Me.UUIDComercioExtLayoutControlItem.Name = "UUIDComercioExtLayoutControlItem"
        Me.UUIDComercioExtLayoutControlItem.Size = New System.Drawing.Size(310, 24)
        Me.UUIDComercioExtLayoutControlItem.Text = "UUID Comercio Ext."
        Me.UUIDComercioExtLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'EmptySpaceItem2
        Me.EmptySpaceItem2.AllowHotTrack = False
        Me.EmptySpaceItem2.Location = New System.Drawing.Point(0, 24)
        Me.EmptySpaceItem2.Name = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Size = New System.Drawing.Size(620, 10)
        Me.EmptySpaceItem2.TextSize = New System.Drawing.Size(0, 0)
        'DetallesLayoutControlGroup
        Me.DetallesLayoutControlGroup.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.UnidadPesoLayoutControlItem, Me.PesoBrutoLayoutControlItem, Me.PesoNetoLayoutControlItem, Me.PesoTaraLayoutControlItem, Me.NumPiezasLayoutControlItem, Me.EmptySpaceItem6, Me.EmptySpaceItem5})
        Me.DetallesLayoutControlGroup.Location = New System.Drawing.Point(0, 356)
        Me.DetallesLayoutControlGroup.Name = "DetallesLayoutControlGroup"
        Me.DetallesLayoutControlGroup.Size = New System.Drawing.Size(640, 122)
        Me.DetallesLayoutControlGroup.Text = "Detalle Mercancía"
        Me.DetallesLayoutControlGroup.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        'UnidadPesoLayoutControlItem
        Me.UnidadPesoLayoutControlItem.Control = Me.UnidadPesoButtonEdit
        Me.UnidadPesoLayoutControlItem.Location = New System.Drawing.Point(0, 0)
        Me.UnidadPesoLayoutControlItem.Name = "UnidadPesoLayoutControlItem"
        Me.UnidadPesoLayoutControlItem.Size = New System.Drawing.Size(310, 24)
        Me.UnidadPesoLayoutControlItem.Text = "Unidad Peso"
        Me.UnidadPesoLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'PesoBrutoLayoutControlItem
        Me.PesoBrutoLayoutControlItem.Control = Me.PesoBrutoSpinEdit
        Me.PesoBrutoLayoutControlItem.Location = New System.Drawing.Point(310, 0)
        Me.PesoBrutoLayoutControlItem.Name = "PesoBrutoLayoutControlItem"
        Me.PesoBrutoLayoutControlItem.Size = New System.Drawing.Size(310, 24)
        Me.PesoBrutoLayoutControlItem.Text = "Peso Bruto"
        Me.PesoBrutoLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'PesoNetoLayoutControlItem
        Me.PesoNetoLayoutControlItem.Control = Me.PesoNetoSpinEdit
        Me.PesoNetoLayoutControlItem.Location = New System.Drawing.Point(0, 24)
        Me.PesoNetoLayoutControlItem.Name = "PesoNetoLayoutControlItem"
        Me.PesoNetoLayoutControlItem.Size = New System.Drawing.Size(310, 24)
        Me.PesoNetoLayoutControlItem.Text = "Peso Neto"
        Me.PesoNetoLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'PesoTaraLayoutControlItem
        Me.PesoTaraLayoutControlItem.Control = Me.PesoTaraSpinEdit
        Me.PesoTaraLayoutControlItem.Location = New System.Drawing.Point(310, 24)
        Me.PesoTaraLayoutControlItem.Name = "PesoTaraLayoutControlItem"
        Me.PesoTaraLayoutControlItem.Size = New System.Drawing.Size(310, 24)
        Me.PesoTaraLayoutControlItem.Text = "Peso Tara"
        Me.PesoTaraLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'NumPiezasLayoutControlItem
        Me.NumPiezasLayoutControlItem.Control = Me.NumPiezasSpinEdit
        Me.NumPiezasLayoutControlItem.Location = New System.Drawing.Point(0, 48)
        Me.NumPiezasLayoutControlItem.Name = "NumPiezasLayoutControlItem"
        Me.NumPiezasLayoutControlItem.Size = New System.Drawing.Size(310, 24)
        Me.NumPiezasLayoutControlItem.Text = "Núm. Piezas"
        Me.NumPiezasLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'EmptySpaceItem6
        Me.EmptySpaceItem6.AllowHotTrack = False
        Me.EmptySpaceItem6.Location = New System.Drawing.Point(310, 48)
        Me.EmptySpaceItem6.Name = "EmptySpaceItem6"
        Me.EmptySpaceItem6.Size = New System.Drawing.Size(310, 24)
        Me.EmptySpaceItem6.TextSize = New System.Drawing.Size(0, 0)
        'EmptySpaceItem5
        Me.EmptySpaceItem5.AllowHotTrack = False
        Me.EmptySpaceItem5.Location = New System.Drawing.Point(0, 72)
        Me.EmptySpaceItem5.Name = "EmptySpaceItem5"
        Me.EmptySpaceItem5.Size = New System.Drawing.Size(620, 10)
        Me.EmptySpaceItem5.TextSize = New System.Drawing.Size(0, 0)
        'LayoutControlGroup5
        Me.LayoutControlGroup5.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem22, Me.LayoutControlItem23, Me.LayoutControlItem24, Me.LayoutControlItem25, Me.EmptySpaceItem7})
        Me.LayoutControlGroup5.Location = New System.Drawing.Point(0, 478)
        Me.LayoutControlGroup5.Name = "LayoutControlGroup5"
        Me.LayoutControlGroup5.Size = New System.Drawing.Size(640, 220)
        Me.LayoutControlGroup5.Text = "Cantidad Transporta"
        'LayoutControlItem22
        Me.LayoutControlItem22.Control = Me.CantidadTransportaGridControl
        Me.LayoutControlItem22.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem22.Name = "LayoutControlItem22"
        Me.LayoutControlItem22.Size = New System.Drawing.Size(520, 180)
        Me.LayoutControlItem22.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem22.TextVisible = False
        'LayoutControlItem23
        Me.LayoutControlItem23.Control = Me.AgregarSimpleButton
        Me.LayoutControlItem23.Location = New System.Drawing.Point(520, 0)
        Me.LayoutControlItem23.Name = "LayoutControlItem23"
        Me.LayoutControlItem23.Size = New System.Drawing.Size(100, 26)
        Me.LayoutControlItem23.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem23.TextVisible = False
        'LayoutControlItem24
        Me.LayoutControlItem24.Control = Me.EditarSimpleButton
        Me.LayoutControlItem24.Location = New System.Drawing.Point(520, 26)
        Me.LayoutControlItem24.Name = "LayoutControlItem24"
        Me.LayoutControlItem24.Size = New System.Drawing.Size(100, 26)
        Me.LayoutControlItem24.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem24.TextVisible = False
        'LayoutControlItem25
        Me.LayoutControlItem25.Control = Me.BorrarSimpleButton
        Me.LayoutControlItem25.Location = New System.Drawing.Point(520, 52)
        Me.LayoutControlItem25.Name = "LayoutControlItem25"
        Me.LayoutControlItem25.Size = New System.Drawing.Size(100, 26)
        Me.LayoutControlItem25.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem25.TextVisible = False
        'EmptySpaceItem7
        Me.EmptySpaceItem7.AllowHotTrack = False
        Me.EmptySpaceItem7.Location = New System.Drawing.Point(520, 78)
        Me.EmptySpaceItem7.Name = "EmptySpaceItem7"
        Me.EmptySpaceItem7.Size = New System.Drawing.Size(100, 102)
        Me.EmptySpaceItem7.TextSize = New System.Drawing.Size(0, 0)
        'EmptySpaceItem8
        Me.EmptySpaceItem8.AllowHotTrack = False
        Me.EmptySpaceItem8.Location = New System.Drawing.Point(0, 698)
        Me.EmptySpaceItem8.Name = "EmptySpaceItem8"
        Me.EmptySpaceItem8.Size = New System.Drawing.Size(640, 20)
        Me.EmptySpaceItem8.TextSize = New System.Drawing.Size(0, 0)
        'CargoGoodsQuantityForm
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(640, 700)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CargoGoodsQuantityForm"
        Me.Text = "MERCANCÍA"
        CType(Me.RibbonControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClientPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ClientPanel.ResumeLayout(False)
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.CantidadTransportaGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CantidadTransportaGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

End Class
End Namespace
