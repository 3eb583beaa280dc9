Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ConceptoEditForm
    Inherits LORVAVEX.MINETRA.WinForms.eBookGeneralRibbonForm

    'Form invalida a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ConceptoEditForm))
        Me.RibbonPage1 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup1 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.AceptarBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.ImporteSpinEdit = New DevExpress.XtraEditors.SpinEdit()
        Me.IVAImporteSpinEdit = New DevExpress.XtraEditors.SpinEdit()
        Me.IVAPorcientoSpinEdit = New DevExpress.XtraEditors.SpinEdit()
        Me.DescuentoSpinEdit = New DevExpress.XtraEditors.SpinEdit()
        Me.ValorUnitarioSpinEdit = New DevExpress.XtraEditors.SpinEdit()
        Me.DescripcionTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.MedidaTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.ClaveUnidadButtonEdit = New DevExpress.XtraEditors.ButtonEdit()
        Me.CantidadSpinEdit = New DevExpress.XtraEditors.SpinEdit()
        Me.ClaveProdServButtonEdit = New DevExpress.XtraEditors.ButtonEdit()
        Me.ClaveProductoButtonEdit = New DevExpress.XtraEditors.ButtonEdit()
        Me.Root = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.ClaveProductoLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.ClaveProdServLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.DescuentoLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.IvaPorcientoLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.ClaveUnidadLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.DescripcionLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.MedidaLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.ImporteLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.ValorUnitarioLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.CantidadLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.IvaImporteLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.EmptySpaceItem2 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.EmptySpaceItem3 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.EmptySpaceItem4 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.EmptySpaceItem5 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.EmptySpaceItem6 = New DevExpress.XtraLayout.EmptySpaceItem()
        CType(Me.RibbonControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClientPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ClientPanel.SuspendLayout()
        CType(Me.GeneralSmallImageCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemProgressBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.ImporteSpinEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IVAImporteSpinEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IVAPorcientoSpinEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DescuentoSpinEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ValorUnitarioSpinEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DescripcionTextEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MedidaTextEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClaveUnidadButtonEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CantidadSpinEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClaveProdServButtonEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClaveProductoButtonEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClaveProductoLayoutControlItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClaveProdServLayoutControlItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DescuentoLayoutControlItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IvaPorcientoLayoutControlItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClaveUnidadLayoutControlItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DescripcionLayoutControlItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MedidaLayoutControlItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImporteLayoutControlItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ValorUnitarioLayoutControlItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CantidadLayoutControlItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IvaImporteLayoutControlItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RibbonControl
        '
        Me.RibbonControl.ApplicationButtonImageOptions.Image = CType(resources.GetObject("RibbonControl.ApplicationButtonImageOptions.Image"), System.Drawing.Image)
        Me.RibbonControl.ExpandCollapseItem.Id = 0
        Me.RibbonControl.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.AceptarBarButtonItem})
        Me.RibbonControl.MaxItemId = 10
        Me.RibbonControl.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.RibbonPage1})
        Me.RibbonControl.SearchEditItem.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.RibbonControl.SearchEditItem.EditWidth = 150
        Me.RibbonControl.SearchEditItem.Id = -5000
        Me.RibbonControl.SearchEditItem.ImageOptions.AllowGlyphSkinning = DevExpress.Utils.DefaultBoolean.[True]
        Me.RibbonControl.Size = New System.Drawing.Size(722, 141)
        Me.RibbonControl.Toolbar.ShowCustomizeItem = False
        '
        'ClientPanel
        '
        Me.ClientPanel.Controls.Add(Me.LayoutControl1)
        Me.ClientPanel.Location = New System.Drawing.Point(0, 141)
        Me.ClientPanel.Size = New System.Drawing.Size(722, 167)
        '
        'GeneralSmallImageCollection
        '
        Me.GeneralSmallImageCollection.ImageStream = CType(resources.GetObject("GeneralSmallImageCollection.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.GeneralSmallImageCollection.Images.SetKeyName(0, "exit_24_hot.png")
        Me.GeneralSmallImageCollection.Images.SetKeyName(1, "user_32.png")
        Me.GeneralSmallImageCollection.Images.SetKeyName(2, "win_32_hot.png")
        Me.GeneralSmallImageCollection.Images.SetKeyName(3, "Help.png")
        Me.GeneralSmallImageCollection.Images.SetKeyName(4, "1412975925_Revert.png")
        '
        'RibbonPage1
        '
        Me.RibbonPage1.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup1})
        Me.RibbonPage1.Name = "RibbonPage1"
        Me.RibbonPage1.Text = "Opciones"
        '
        'RibbonPageGroup1
        '
        Me.RibbonPageGroup1.ItemLinks.Add(Me.AceptarBarButtonItem)
        Me.RibbonPageGroup1.Name = "RibbonPageGroup1"
        Me.RibbonPageGroup1.Text = "General"
        '
        'AceptarBarButtonItem
        '
        Me.AceptarBarButtonItem.Caption = "Aceptar"
        Me.AceptarBarButtonItem.Id = 9
        Me.AceptarBarButtonItem.ImageOptions.Image = CType(resources.GetObject("AceptarBarButtonItem.ImageOptions.Image"), System.Drawing.Image)
        Me.AceptarBarButtonItem.ImageOptions.LargeImage = CType(resources.GetObject("AceptarBarButtonItem.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.AceptarBarButtonItem.Name = "AceptarBarButtonItem"
        '
        'LayoutControl1
        '
        Me.LayoutControl1.Controls.Add(Me.ImporteSpinEdit)
        Me.LayoutControl1.Controls.Add(Me.IVAImporteSpinEdit)
        Me.LayoutControl1.Controls.Add(Me.IVAPorcientoSpinEdit)
        Me.LayoutControl1.Controls.Add(Me.DescuentoSpinEdit)
        Me.LayoutControl1.Controls.Add(Me.ValorUnitarioSpinEdit)
        Me.LayoutControl1.Controls.Add(Me.DescripcionTextEdit)
        Me.LayoutControl1.Controls.Add(Me.MedidaTextEdit)
        Me.LayoutControl1.Controls.Add(Me.ClaveUnidadButtonEdit)
        Me.LayoutControl1.Controls.Add(Me.CantidadSpinEdit)
        Me.LayoutControl1.Controls.Add(Me.ClaveProdServButtonEdit)
        Me.LayoutControl1.Controls.Add(Me.ClaveProductoButtonEdit)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.Root = Me.Root
        Me.LayoutControl1.Size = New System.Drawing.Size(722, 167)
        Me.LayoutControl1.TabIndex = 0
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'ImporteSpinEdit
        '
        Me.ImporteSpinEdit.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ImporteSpinEdit.Location = New System.Drawing.Point(575, 84)
        Me.ImporteSpinEdit.MenuManager = Me.RibbonControl
        Me.ImporteSpinEdit.Name = "ImporteSpinEdit"
        Me.ImporteSpinEdit.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ImporteSpinEdit.Properties.Appearance.Options.UseFont = True
        Me.ImporteSpinEdit.Properties.DisplayFormat.FormatString = "c"
        Me.ImporteSpinEdit.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.ImporteSpinEdit.Properties.ReadOnly = True
        Me.ImporteSpinEdit.Size = New System.Drawing.Size(123, 20)
        Me.ImporteSpinEdit.StyleController = Me.LayoutControl1
        Me.ImporteSpinEdit.TabIndex = 14
        '
        'IVAImporteSpinEdit
        '
        Me.IVAImporteSpinEdit.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.IVAImporteSpinEdit.Location = New System.Drawing.Point(345, 132)
        Me.IVAImporteSpinEdit.MenuManager = Me.RibbonControl
        Me.IVAImporteSpinEdit.Name = "IVAImporteSpinEdit"
        Me.IVAImporteSpinEdit.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.IVAImporteSpinEdit.Properties.Appearance.Options.UseFont = True
        Me.IVAImporteSpinEdit.Properties.DisplayFormat.FormatString = "c"
        Me.IVAImporteSpinEdit.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.IVAImporteSpinEdit.Properties.ReadOnly = True
        Me.IVAImporteSpinEdit.Size = New System.Drawing.Size(121, 20)
        Me.IVAImporteSpinEdit.StyleController = Me.LayoutControl1
        Me.IVAImporteSpinEdit.TabIndex = 13
        '
        'IVAPorcientoSpinEdit
        '
        Me.IVAPorcientoSpinEdit.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.IVAPorcientoSpinEdit.Location = New System.Drawing.Point(117, 132)
        Me.IVAPorcientoSpinEdit.MenuManager = Me.RibbonControl
        Me.IVAPorcientoSpinEdit.Name = "IVAPorcientoSpinEdit"
        Me.IVAPorcientoSpinEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.IVAPorcientoSpinEdit.Size = New System.Drawing.Size(119, 20)
        Me.IVAPorcientoSpinEdit.StyleController = Me.LayoutControl1
        Me.IVAPorcientoSpinEdit.TabIndex = 12
        '
        'DescuentoSpinEdit
        '
        Me.DescuentoSpinEdit.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.DescuentoSpinEdit.Location = New System.Drawing.Point(117, 108)
        Me.DescuentoSpinEdit.MenuManager = Me.RibbonControl
        Me.DescuentoSpinEdit.Name = "DescuentoSpinEdit"
        Me.DescuentoSpinEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DescuentoSpinEdit.Size = New System.Drawing.Size(119, 20)
        Me.DescuentoSpinEdit.StyleController = Me.LayoutControl1
        Me.DescuentoSpinEdit.TabIndex = 11
        '
        'ValorUnitarioSpinEdit
        '
        Me.ValorUnitarioSpinEdit.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ValorUnitarioSpinEdit.Location = New System.Drawing.Point(345, 84)
        Me.ValorUnitarioSpinEdit.MenuManager = Me.RibbonControl
        Me.ValorUnitarioSpinEdit.Name = "ValorUnitarioSpinEdit"
        Me.ValorUnitarioSpinEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ValorUnitarioSpinEdit.Size = New System.Drawing.Size(121, 20)
        Me.ValorUnitarioSpinEdit.StyleController = Me.LayoutControl1
        Me.ValorUnitarioSpinEdit.TabIndex = 10
        '
        'DescripcionTextEdit
        '
        Me.DescripcionTextEdit.Location = New System.Drawing.Point(345, 36)
        Me.DescripcionTextEdit.MenuManager = Me.RibbonControl
        Me.DescripcionTextEdit.Name = "DescripcionTextEdit"
        Me.DescripcionTextEdit.Properties.ReadOnly = True
        Me.DescripcionTextEdit.Size = New System.Drawing.Size(353, 20)
        Me.DescripcionTextEdit.StyleController = Me.LayoutControl1
        Me.DescripcionTextEdit.TabIndex = 9
        '
        'MedidaTextEdit
        '
        Me.MedidaTextEdit.Location = New System.Drawing.Point(345, 60)
        Me.MedidaTextEdit.MenuManager = Me.RibbonControl
        Me.MedidaTextEdit.Name = "MedidaTextEdit"
        Me.MedidaTextEdit.Properties.ReadOnly = True
        Me.MedidaTextEdit.Size = New System.Drawing.Size(121, 20)
        Me.MedidaTextEdit.StyleController = Me.LayoutControl1
        Me.MedidaTextEdit.TabIndex = 8
        '
        'ClaveUnidadButtonEdit
        '
        Me.ClaveUnidadButtonEdit.Location = New System.Drawing.Point(117, 60)
        Me.ClaveUnidadButtonEdit.MenuManager = Me.RibbonControl
        Me.ClaveUnidadButtonEdit.Name = "ClaveUnidadButtonEdit"
        Me.ClaveUnidadButtonEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.ClaveUnidadButtonEdit.Size = New System.Drawing.Size(119, 20)
        Me.ClaveUnidadButtonEdit.StyleController = Me.LayoutControl1
        Me.ClaveUnidadButtonEdit.TabIndex = 7
        '
        'CantidadSpinEdit
        '
        Me.CantidadSpinEdit.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.CantidadSpinEdit.Location = New System.Drawing.Point(117, 84)
        Me.CantidadSpinEdit.MenuManager = Me.RibbonControl
        Me.CantidadSpinEdit.Name = "CantidadSpinEdit"
        Me.CantidadSpinEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CantidadSpinEdit.Properties.IsFloatValue = False
        Me.CantidadSpinEdit.Properties.Mask.EditMask = "N00"
        Me.CantidadSpinEdit.Size = New System.Drawing.Size(119, 20)
        Me.CantidadSpinEdit.StyleController = Me.LayoutControl1
        Me.CantidadSpinEdit.TabIndex = 6
        '
        'ClaveProdServButtonEdit
        '
        Me.ClaveProdServButtonEdit.Location = New System.Drawing.Point(117, 36)
        Me.ClaveProdServButtonEdit.MenuManager = Me.RibbonControl
        Me.ClaveProdServButtonEdit.Name = "ClaveProdServButtonEdit"
        Me.ClaveProdServButtonEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.ClaveProdServButtonEdit.Size = New System.Drawing.Size(119, 20)
        Me.ClaveProdServButtonEdit.StyleController = Me.LayoutControl1
        Me.ClaveProdServButtonEdit.TabIndex = 5
        '
        'ClaveProductoButtonEdit
        '
        Me.ClaveProductoButtonEdit.Location = New System.Drawing.Point(117, 12)
        Me.ClaveProductoButtonEdit.MenuManager = Me.RibbonControl
        Me.ClaveProductoButtonEdit.Name = "ClaveProductoButtonEdit"
        Me.ClaveProductoButtonEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.ClaveProductoButtonEdit.Size = New System.Drawing.Size(119, 20)
        Me.ClaveProductoButtonEdit.StyleController = Me.LayoutControl1
        Me.ClaveProductoButtonEdit.TabIndex = 4
        '
        'Root
        '
        Me.Root.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.Root.GroupBordersVisible = False
        Me.Root.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.ClaveProductoLayoutControlItem, Me.ClaveProdServLayoutControlItem, Me.DescuentoLayoutControlItem, Me.IvaPorcientoLayoutControlItem, Me.ClaveUnidadLayoutControlItem, Me.DescripcionLayoutControlItem, Me.MedidaLayoutControlItem, Me.ImporteLayoutControlItem, Me.ValorUnitarioLayoutControlItem, Me.CantidadLayoutControlItem, Me.IvaImporteLayoutControlItem, Me.EmptySpaceItem1, Me.EmptySpaceItem2, Me.EmptySpaceItem3, Me.EmptySpaceItem4, Me.EmptySpaceItem5, Me.EmptySpaceItem6})
        Me.Root.Name = "Root"
        Me.Root.Size = New System.Drawing.Size(722, 167)
        Me.Root.TextVisible = False
        '
        'ClaveProductoLayoutControlItem
        '
        Me.ClaveProductoLayoutControlItem.AppearanceItemCaption.Options.UseTextOptions = True
        Me.ClaveProductoLayoutControlItem.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.ClaveProductoLayoutControlItem.Control = Me.ClaveProductoButtonEdit
        Me.ClaveProductoLayoutControlItem.Location = New System.Drawing.Point(0, 0)
        Me.ClaveProductoLayoutControlItem.MaxSize = New System.Drawing.Size(228, 24)
        Me.ClaveProductoLayoutControlItem.MinSize = New System.Drawing.Size(228, 24)
        Me.ClaveProductoLayoutControlItem.Name = "ClaveProductoLayoutControlItem"
        Me.ClaveProductoLayoutControlItem.Size = New System.Drawing.Size(228, 24)
        Me.ClaveProductoLayoutControlItem.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.ClaveProductoLayoutControlItem.Text = "Clave de Producto"
        Me.ClaveProductoLayoutControlItem.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.ClaveProductoLayoutControlItem.TextSize = New System.Drawing.Size(100, 13)
        Me.ClaveProductoLayoutControlItem.TextToControlDistance = 5
        '
        'ClaveProdServLayoutControlItem
        '
        Me.ClaveProdServLayoutControlItem.AppearanceItemCaption.Options.UseTextOptions = True
        Me.ClaveProdServLayoutControlItem.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.ClaveProdServLayoutControlItem.Control = Me.ClaveProdServButtonEdit
        Me.ClaveProdServLayoutControlItem.Location = New System.Drawing.Point(0, 24)
        Me.ClaveProdServLayoutControlItem.MaxSize = New System.Drawing.Size(228, 24)
        Me.ClaveProdServLayoutControlItem.MinSize = New System.Drawing.Size(228, 24)
        Me.ClaveProdServLayoutControlItem.Name = "ClaveProdServLayoutControlItem"
        Me.ClaveProdServLayoutControlItem.Size = New System.Drawing.Size(228, 24)
        Me.ClaveProdServLayoutControlItem.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.ClaveProdServLayoutControlItem.Text = "Clave Prod/Serv"
        Me.ClaveProdServLayoutControlItem.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.ClaveProdServLayoutControlItem.TextSize = New System.Drawing.Size(100, 13)
        Me.ClaveProdServLayoutControlItem.TextToControlDistance = 5
        '
        'DescuentoLayoutControlItem
        '
        Me.DescuentoLayoutControlItem.AppearanceItemCaption.Options.UseTextOptions = True
        Me.DescuentoLayoutControlItem.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.DescuentoLayoutControlItem.Control = Me.DescuentoSpinEdit
        Me.DescuentoLayoutControlItem.Location = New System.Drawing.Point(0, 96)
        Me.DescuentoLayoutControlItem.MaxSize = New System.Drawing.Size(228, 24)
        Me.DescuentoLayoutControlItem.MinSize = New System.Drawing.Size(228, 24)
        Me.DescuentoLayoutControlItem.Name = "DescuentoLayoutControlItem"
        Me.DescuentoLayoutControlItem.Size = New System.Drawing.Size(228, 24)
        Me.DescuentoLayoutControlItem.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.DescuentoLayoutControlItem.Text = "Descuento"
        Me.DescuentoLayoutControlItem.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.DescuentoLayoutControlItem.TextSize = New System.Drawing.Size(100, 13)
        Me.DescuentoLayoutControlItem.TextToControlDistance = 5
        '
        'IvaPorcientoLayoutControlItem
        '
        Me.IvaPorcientoLayoutControlItem.AppearanceItemCaption.Options.UseTextOptions = True
        Me.IvaPorcientoLayoutControlItem.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.IvaPorcientoLayoutControlItem.Control = Me.IVAPorcientoSpinEdit
        Me.IvaPorcientoLayoutControlItem.Location = New System.Drawing.Point(0, 120)
        Me.IvaPorcientoLayoutControlItem.MaxSize = New System.Drawing.Size(228, 24)
        Me.IvaPorcientoLayoutControlItem.MinSize = New System.Drawing.Size(228, 24)
        Me.IvaPorcientoLayoutControlItem.Name = "IvaPorcientoLayoutControlItem"
        Me.IvaPorcientoLayoutControlItem.Size = New System.Drawing.Size(228, 27)
        Me.IvaPorcientoLayoutControlItem.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.IvaPorcientoLayoutControlItem.Text = "IVA Porciento"
        Me.IvaPorcientoLayoutControlItem.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.IvaPorcientoLayoutControlItem.TextSize = New System.Drawing.Size(100, 13)
        Me.IvaPorcientoLayoutControlItem.TextToControlDistance = 5
        '
        'ClaveUnidadLayoutControlItem
        '
        Me.ClaveUnidadLayoutControlItem.AppearanceItemCaption.Options.UseTextOptions = True
        Me.ClaveUnidadLayoutControlItem.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.ClaveUnidadLayoutControlItem.Control = Me.ClaveUnidadButtonEdit
        Me.ClaveUnidadLayoutControlItem.Location = New System.Drawing.Point(0, 48)
        Me.ClaveUnidadLayoutControlItem.MaxSize = New System.Drawing.Size(228, 24)
        Me.ClaveUnidadLayoutControlItem.MinSize = New System.Drawing.Size(228, 24)
        Me.ClaveUnidadLayoutControlItem.Name = "ClaveUnidadLayoutControlItem"
        Me.ClaveUnidadLayoutControlItem.Size = New System.Drawing.Size(228, 24)
        Me.ClaveUnidadLayoutControlItem.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.ClaveUnidadLayoutControlItem.Text = "Clave Unidad"
        Me.ClaveUnidadLayoutControlItem.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.ClaveUnidadLayoutControlItem.TextSize = New System.Drawing.Size(100, 13)
        Me.ClaveUnidadLayoutControlItem.TextToControlDistance = 5
        '
        'DescripcionLayoutControlItem
        '
        Me.DescripcionLayoutControlItem.AppearanceItemCaption.Options.UseTextOptions = True
        Me.DescripcionLayoutControlItem.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.DescripcionLayoutControlItem.Control = Me.DescripcionTextEdit
        Me.DescripcionLayoutControlItem.Location = New System.Drawing.Point(228, 24)
        Me.DescripcionLayoutControlItem.Name = "DescripcionLayoutControlItem"
        Me.DescripcionLayoutControlItem.Size = New System.Drawing.Size(462, 24)
        Me.DescripcionLayoutControlItem.Text = "Descripción"
        Me.DescripcionLayoutControlItem.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.DescripcionLayoutControlItem.TextSize = New System.Drawing.Size(100, 13)
        Me.DescripcionLayoutControlItem.TextToControlDistance = 5
        '
        'MedidaLayoutControlItem
        '
        Me.MedidaLayoutControlItem.AppearanceItemCaption.Options.UseTextOptions = True
        Me.MedidaLayoutControlItem.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.MedidaLayoutControlItem.Control = Me.MedidaTextEdit
        Me.MedidaLayoutControlItem.Location = New System.Drawing.Point(228, 48)
        Me.MedidaLayoutControlItem.MaxSize = New System.Drawing.Size(230, 24)
        Me.MedidaLayoutControlItem.MinSize = New System.Drawing.Size(230, 24)
        Me.MedidaLayoutControlItem.Name = "MedidaLayoutControlItem"
        Me.MedidaLayoutControlItem.Size = New System.Drawing.Size(230, 24)
        Me.MedidaLayoutControlItem.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.MedidaLayoutControlItem.Text = "Medida"
        Me.MedidaLayoutControlItem.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.MedidaLayoutControlItem.TextSize = New System.Drawing.Size(100, 13)
        Me.MedidaLayoutControlItem.TextToControlDistance = 5
        '
        'ImporteLayoutControlItem
        '
        Me.ImporteLayoutControlItem.AppearanceItemCaption.Options.UseTextOptions = True
        Me.ImporteLayoutControlItem.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.ImporteLayoutControlItem.Control = Me.ImporteSpinEdit
        Me.ImporteLayoutControlItem.Location = New System.Drawing.Point(458, 72)
        Me.ImporteLayoutControlItem.MaxSize = New System.Drawing.Size(232, 24)
        Me.ImporteLayoutControlItem.MinSize = New System.Drawing.Size(232, 24)
        Me.ImporteLayoutControlItem.Name = "ImporteLayoutControlItem"
        Me.ImporteLayoutControlItem.Size = New System.Drawing.Size(232, 24)
        Me.ImporteLayoutControlItem.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.ImporteLayoutControlItem.Text = "Importe"
        Me.ImporteLayoutControlItem.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.ImporteLayoutControlItem.TextSize = New System.Drawing.Size(100, 13)
        Me.ImporteLayoutControlItem.TextToControlDistance = 5
        '
        'ValorUnitarioLayoutControlItem
        '
        Me.ValorUnitarioLayoutControlItem.AppearanceItemCaption.Options.UseTextOptions = True
        Me.ValorUnitarioLayoutControlItem.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.ValorUnitarioLayoutControlItem.Control = Me.ValorUnitarioSpinEdit
        Me.ValorUnitarioLayoutControlItem.Location = New System.Drawing.Point(228, 72)
        Me.ValorUnitarioLayoutControlItem.MaxSize = New System.Drawing.Size(230, 24)
        Me.ValorUnitarioLayoutControlItem.MinSize = New System.Drawing.Size(230, 24)
        Me.ValorUnitarioLayoutControlItem.Name = "ValorUnitarioLayoutControlItem"
        Me.ValorUnitarioLayoutControlItem.Size = New System.Drawing.Size(230, 24)
        Me.ValorUnitarioLayoutControlItem.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.ValorUnitarioLayoutControlItem.Text = "Valor Unitario"
        Me.ValorUnitarioLayoutControlItem.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.ValorUnitarioLayoutControlItem.TextSize = New System.Drawing.Size(100, 13)
        Me.ValorUnitarioLayoutControlItem.TextToControlDistance = 5
        '
        'CantidadLayoutControlItem
        '
        Me.CantidadLayoutControlItem.AppearanceItemCaption.Options.UseTextOptions = True
        Me.CantidadLayoutControlItem.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.CantidadLayoutControlItem.Control = Me.CantidadSpinEdit
        Me.CantidadLayoutControlItem.Location = New System.Drawing.Point(0, 72)
        Me.CantidadLayoutControlItem.MaxSize = New System.Drawing.Size(228, 24)
        Me.CantidadLayoutControlItem.MinSize = New System.Drawing.Size(228, 24)
        Me.CantidadLayoutControlItem.Name = "CantidadLayoutControlItem"
        Me.CantidadLayoutControlItem.Size = New System.Drawing.Size(228, 24)
        Me.CantidadLayoutControlItem.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.CantidadLayoutControlItem.Text = "Cantidad"
        Me.CantidadLayoutControlItem.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.CantidadLayoutControlItem.TextSize = New System.Drawing.Size(100, 13)
        Me.CantidadLayoutControlItem.TextToControlDistance = 5
        '
        'IvaImporteLayoutControlItem
        '
        Me.IvaImporteLayoutControlItem.AppearanceItemCaption.Options.UseTextOptions = True
        Me.IvaImporteLayoutControlItem.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.IvaImporteLayoutControlItem.Control = Me.IVAImporteSpinEdit
        Me.IvaImporteLayoutControlItem.Location = New System.Drawing.Point(228, 120)
        Me.IvaImporteLayoutControlItem.MaxSize = New System.Drawing.Size(230, 24)
        Me.IvaImporteLayoutControlItem.MinSize = New System.Drawing.Size(230, 24)
        Me.IvaImporteLayoutControlItem.Name = "IvaImporteLayoutControlItem"
        Me.IvaImporteLayoutControlItem.Size = New System.Drawing.Size(230, 27)
        Me.IvaImporteLayoutControlItem.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.IvaImporteLayoutControlItem.Text = "IVA Importe"
        Me.IvaImporteLayoutControlItem.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.IvaImporteLayoutControlItem.TextSize = New System.Drawing.Size(100, 13)
        Me.IvaImporteLayoutControlItem.TextToControlDistance = 5
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(228, 0)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(474, 24)
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'EmptySpaceItem2
        '
        Me.EmptySpaceItem2.AllowHotTrack = False
        Me.EmptySpaceItem2.Location = New System.Drawing.Point(458, 48)
        Me.EmptySpaceItem2.Name = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Size = New System.Drawing.Size(244, 24)
        Me.EmptySpaceItem2.TextSize = New System.Drawing.Size(0, 0)
        '
        'EmptySpaceItem3
        '
        Me.EmptySpaceItem3.AllowHotTrack = False
        Me.EmptySpaceItem3.Location = New System.Drawing.Point(228, 96)
        Me.EmptySpaceItem3.Name = "EmptySpaceItem3"
        Me.EmptySpaceItem3.Size = New System.Drawing.Size(474, 24)
        Me.EmptySpaceItem3.TextSize = New System.Drawing.Size(0, 0)
        '
        'EmptySpaceItem4
        '
        Me.EmptySpaceItem4.AllowHotTrack = False
        Me.EmptySpaceItem4.Location = New System.Drawing.Point(458, 120)
        Me.EmptySpaceItem4.Name = "EmptySpaceItem4"
        Me.EmptySpaceItem4.Size = New System.Drawing.Size(244, 27)
        Me.EmptySpaceItem4.TextSize = New System.Drawing.Size(0, 0)
        '
        'EmptySpaceItem5
        '
        Me.EmptySpaceItem5.AllowHotTrack = False
        Me.EmptySpaceItem5.Location = New System.Drawing.Point(690, 72)
        Me.EmptySpaceItem5.Name = "EmptySpaceItem5"
        Me.EmptySpaceItem5.Size = New System.Drawing.Size(12, 24)
        Me.EmptySpaceItem5.TextSize = New System.Drawing.Size(0, 0)
        '
        'EmptySpaceItem6
        '
        Me.EmptySpaceItem6.AllowHotTrack = False
        Me.EmptySpaceItem6.Location = New System.Drawing.Point(690, 24)
        Me.EmptySpaceItem6.Name = "EmptySpaceItem6"
        Me.EmptySpaceItem6.Size = New System.Drawing.Size(12, 24)
        Me.EmptySpaceItem6.TextSize = New System.Drawing.Size(0, 0)
        '
        'ConceptoEditForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(722, 332)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.IconOptions.Icon = CType(resources.GetObject("ConceptoEditForm.IconOptions.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ConceptoEditForm"
        Me.Text = "CONCEPTO"
        CType(Me.RibbonControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClientPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ClientPanel.ResumeLayout(False)
        CType(Me.GeneralSmallImageCollection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemProgressBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.ImporteSpinEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IVAImporteSpinEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IVAPorcientoSpinEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DescuentoSpinEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ValorUnitarioSpinEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DescripcionTextEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MedidaTextEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClaveUnidadButtonEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CantidadSpinEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClaveProdServButtonEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClaveProductoButtonEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClaveProductoLayoutControlItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClaveProdServLayoutControlItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DescuentoLayoutControlItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IvaPorcientoLayoutControlItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClaveUnidadLayoutControlItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DescripcionLayoutControlItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MedidaLayoutControlItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImporteLayoutControlItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ValorUnitarioLayoutControlItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CantidadLayoutControlItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IvaImporteLayoutControlItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents AceptarBarButtonItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPage1 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroup1 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents ImporteSpinEdit As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents IVAImporteSpinEdit As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents IVAPorcientoSpinEdit As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents DescuentoSpinEdit As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents ValorUnitarioSpinEdit As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents DescripcionTextEdit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents MedidaTextEdit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents ClaveUnidadButtonEdit As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents CantidadSpinEdit As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents ClaveProdServButtonEdit As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents ClaveProductoButtonEdit As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents Root As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents ClaveProductoLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents ClaveProdServLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CantidadLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents ClaveUnidadLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents MedidaLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents DescripcionLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents ValorUnitarioLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents DescuentoLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents IvaPorcientoLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents IvaImporteLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents ImporteLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem2 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem3 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem4 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem5 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem6 As DevExpress.XtraLayout.EmptySpaceItem
End Class
End Namespace
