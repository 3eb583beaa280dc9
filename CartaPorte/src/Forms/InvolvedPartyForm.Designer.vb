Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InvolvedPartyForm
    Inherits LORVAVEX.MINETRA.WinForms.eBookGeneralRibbonForm

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(InvolvedPartyForm))
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.ResidenciaFiscalButtonEdit = New DevExpress.XtraEditors.ButtonEdit()
        Me.ReferenciaTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.NumeroInteriorTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.NumeroExteriorTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.CalleTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.NombreTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.RFCButtonEdit = New DevExpress.XtraEditors.ButtonEdit()
        Me.NumeroRegistroTributarioTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.NumeroLicenciaTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.PaisButtonEdit = New DevExpress.XtraEditors.ButtonEdit()
        Me.EstadoButtonEdit = New DevExpress.XtraEditors.ButtonEdit()
        Me.CodigoPostalButtonEdit = New DevExpress.XtraEditors.ButtonEdit()
        Me.MunicipioButtonEdit = New DevExpress.XtraEditors.ButtonEdit()
        Me.ColoniaButtonEdit = New DevExpress.XtraEditors.ButtonEdit()
        Me.LocalidadButtonEdit = New DevExpress.XtraEditors.ButtonEdit()
        Me.DomicilioCheckEdit = New DevExpress.XtraEditors.CheckEdit()
        Me.ExtranjeroCheckEdit = New DevExpress.XtraEditors.CheckEdit()
        Me.Root = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.NumRegIdTribLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.RFCLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.NumLicenciaLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.EmptySpaceItem2 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.ResidenciaFiscalLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem3 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.NombreLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.ExtranjeroLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup2 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.CalleLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.NumInteriorLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.ReferenciaLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.PaisLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.CodigoPostalLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EstadoLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LocalidadLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.MunicipioLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.ColoniaLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.NumExteriorLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.DomicilioLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.RibbonPage1 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup1 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.AceptarBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        CType(Me.RibbonControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClientPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ClientPanel.SuspendLayout()
        CType(Me.GeneralSmallImageCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemProgressBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.ResidenciaFiscalButtonEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReferenciaTextEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumeroInteriorTextEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumeroExteriorTextEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CalleTextEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NombreTextEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RFCButtonEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumeroRegistroTributarioTextEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumeroLicenciaTextEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PaisButtonEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EstadoButtonEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CodigoPostalButtonEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MunicipioButtonEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColoniaButtonEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LocalidadButtonEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DomicilioCheckEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ExtranjeroCheckEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumRegIdTribLayoutControlItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RFCLayoutControlItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumLicenciaLayoutControlItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ResidenciaFiscalLayoutControlItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NombreLayoutControlItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ExtranjeroLayoutControlItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CalleLayoutControlItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumInteriorLayoutControlItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReferenciaLayoutControlItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PaisLayoutControlItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CodigoPostalLayoutControlItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EstadoLayoutControlItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LocalidadLayoutControlItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MunicipioLayoutControlItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColoniaLayoutControlItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumExteriorLayoutControlItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DomicilioLayoutControlItem, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.RibbonControl.Size = New System.Drawing.Size(598, 141)
        Me.RibbonControl.Toolbar.ShowCustomizeItem = False
        '
        'ClientPanel
        '
        Me.ClientPanel.Controls.Add(Me.LayoutControl1)
        Me.ClientPanel.Location = New System.Drawing.Point(0, 141)
        Me.ClientPanel.Size = New System.Drawing.Size(598, 360)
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
        'LayoutControl1
        '
        Me.LayoutControl1.Controls.Add(Me.ResidenciaFiscalButtonEdit)
        Me.LayoutControl1.Controls.Add(Me.ReferenciaTextEdit)
        Me.LayoutControl1.Controls.Add(Me.NumeroInteriorTextEdit)
        Me.LayoutControl1.Controls.Add(Me.NumeroExteriorTextEdit)
        Me.LayoutControl1.Controls.Add(Me.CalleTextEdit)
        Me.LayoutControl1.Controls.Add(Me.NombreTextEdit)
        Me.LayoutControl1.Controls.Add(Me.RFCButtonEdit)
        Me.LayoutControl1.Controls.Add(Me.NumeroRegistroTributarioTextEdit)
        Me.LayoutControl1.Controls.Add(Me.NumeroLicenciaTextEdit)
        Me.LayoutControl1.Controls.Add(Me.PaisButtonEdit)
        Me.LayoutControl1.Controls.Add(Me.EstadoButtonEdit)
        Me.LayoutControl1.Controls.Add(Me.CodigoPostalButtonEdit)
        Me.LayoutControl1.Controls.Add(Me.MunicipioButtonEdit)
        Me.LayoutControl1.Controls.Add(Me.ColoniaButtonEdit)
        Me.LayoutControl1.Controls.Add(Me.LocalidadButtonEdit)
        Me.LayoutControl1.Controls.Add(Me.DomicilioCheckEdit)
        Me.LayoutControl1.Controls.Add(Me.ExtranjeroCheckEdit)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.Root = Me.Root
        Me.LayoutControl1.Size = New System.Drawing.Size(598, 360)
        Me.LayoutControl1.TabIndex = 0
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'ResidenciaFiscalButtonEdit
        '
        Me.ResidenciaFiscalButtonEdit.Enabled = False
        Me.ResidenciaFiscalButtonEdit.Location = New System.Drawing.Point(332, 83)
        Me.ResidenciaFiscalButtonEdit.MenuManager = Me.RibbonControl
        Me.ResidenciaFiscalButtonEdit.Name = "ResidenciaFiscalButtonEdit"
        Me.ResidenciaFiscalButtonEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.ResidenciaFiscalButtonEdit.Size = New System.Drawing.Size(118, 20)
        Me.ResidenciaFiscalButtonEdit.StyleController = Me.LayoutControl1
        Me.ResidenciaFiscalButtonEdit.TabIndex = 16
        '
        'ReferenciaTextEdit
        '
        Me.ReferenciaTextEdit.Location = New System.Drawing.Point(99, 320)
        Me.ReferenciaTextEdit.MenuManager = Me.RibbonControl
        Me.ReferenciaTextEdit.Name = "ReferenciaTextEdit"
        Me.ReferenciaTextEdit.Size = New System.Drawing.Size(485, 20)
        Me.ReferenciaTextEdit.StyleController = Me.LayoutControl1
        Me.ReferenciaTextEdit.TabIndex = 11
        '
        'NumeroInteriorTextEdit
        '
        Me.NumeroInteriorTextEdit.Location = New System.Drawing.Point(99, 296)
        Me.NumeroInteriorTextEdit.MenuManager = Me.RibbonControl
        Me.NumeroInteriorTextEdit.Name = "NumeroInteriorTextEdit"
        Me.NumeroInteriorTextEdit.Size = New System.Drawing.Size(197, 20)
        Me.NumeroInteriorTextEdit.StyleController = Me.LayoutControl1
        Me.NumeroInteriorTextEdit.TabIndex = 8
        '
        'NumeroExteriorTextEdit
        '
        Me.NumeroExteriorTextEdit.Location = New System.Drawing.Point(385, 296)
        Me.NumeroExteriorTextEdit.MenuManager = Me.RibbonControl
        Me.NumeroExteriorTextEdit.Name = "NumeroExteriorTextEdit"
        Me.NumeroExteriorTextEdit.Size = New System.Drawing.Size(199, 20)
        Me.NumeroExteriorTextEdit.StyleController = Me.LayoutControl1
        Me.NumeroExteriorTextEdit.TabIndex = 7
        '
        'CalleTextEdit
        '
        Me.CalleTextEdit.Location = New System.Drawing.Point(99, 272)
        Me.CalleTextEdit.MenuManager = Me.RibbonControl
        Me.CalleTextEdit.Name = "CalleTextEdit"
        Me.CalleTextEdit.Size = New System.Drawing.Size(485, 20)
        Me.CalleTextEdit.StyleController = Me.LayoutControl1
        Me.CalleTextEdit.TabIndex = 6
        '
        'NombreTextEdit
        '
        Me.NombreTextEdit.Location = New System.Drawing.Point(332, 59)
        Me.NombreTextEdit.MenuManager = Me.RibbonControl
        Me.NombreTextEdit.Name = "NombreTextEdit"
        Me.NombreTextEdit.Size = New System.Drawing.Size(226, 20)
        Me.NombreTextEdit.StyleController = Me.LayoutControl1
        Me.NombreTextEdit.TabIndex = 5
        '
        'RFCButtonEdit
        '
        Me.RFCButtonEdit.EditValue = ""
        Me.RFCButtonEdit.Location = New System.Drawing.Point(106, 59)
        Me.RFCButtonEdit.MenuManager = Me.RibbonControl
        Me.RFCButtonEdit.Name = "RFCButtonEdit"
        Me.RFCButtonEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RFCButtonEdit.Size = New System.Drawing.Size(130, 20)
        Me.RFCButtonEdit.StyleController = Me.LayoutControl1
        Me.RFCButtonEdit.TabIndex = 4
        '
        'NumeroRegistroTributarioTextEdit
        '
        Me.NumeroRegistroTributarioTextEdit.Enabled = False
        Me.NumeroRegistroTributarioTextEdit.Location = New System.Drawing.Point(106, 83)
        Me.NumeroRegistroTributarioTextEdit.Name = "NumeroRegistroTributarioTextEdit"
        Me.NumeroRegistroTributarioTextEdit.Size = New System.Drawing.Size(130, 20)
        Me.NumeroRegistroTributarioTextEdit.StyleController = Me.LayoutControl1
        Me.NumeroRegistroTributarioTextEdit.TabIndex = 5
        '
        'NumeroLicenciaTextEdit
        '
        Me.NumeroLicenciaTextEdit.Location = New System.Drawing.Point(106, 107)
        Me.NumeroLicenciaTextEdit.Name = "NumeroLicenciaTextEdit"
        Me.NumeroLicenciaTextEdit.Size = New System.Drawing.Size(130, 20)
        Me.NumeroLicenciaTextEdit.StyleController = Me.LayoutControl1
        Me.NumeroLicenciaTextEdit.TabIndex = 5
        '
        'PaisButtonEdit
        '
        Me.PaisButtonEdit.Location = New System.Drawing.Point(99, 200)
        Me.PaisButtonEdit.MenuManager = Me.RibbonControl
        Me.PaisButtonEdit.Name = "PaisButtonEdit"
        Me.PaisButtonEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.PaisButtonEdit.Size = New System.Drawing.Size(197, 20)
        Me.PaisButtonEdit.StyleController = Me.LayoutControl1
        Me.PaisButtonEdit.TabIndex = 14
        '
        'EstadoButtonEdit
        '
        Me.EstadoButtonEdit.Location = New System.Drawing.Point(99, 224)
        Me.EstadoButtonEdit.MenuManager = Me.RibbonControl
        Me.EstadoButtonEdit.Name = "EstadoButtonEdit"
        Me.EstadoButtonEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.EstadoButtonEdit.Size = New System.Drawing.Size(197, 20)
        Me.EstadoButtonEdit.StyleController = Me.LayoutControl1
        Me.EstadoButtonEdit.TabIndex = 13
        '
        'CodigoPostalButtonEdit
        '
        Me.CodigoPostalButtonEdit.Location = New System.Drawing.Point(385, 200)
        Me.CodigoPostalButtonEdit.MenuManager = Me.RibbonControl
        Me.CodigoPostalButtonEdit.Name = "CodigoPostalButtonEdit"
        Me.CodigoPostalButtonEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.CodigoPostalButtonEdit.Size = New System.Drawing.Size(199, 20)
        Me.CodigoPostalButtonEdit.StyleController = Me.LayoutControl1
        Me.CodigoPostalButtonEdit.TabIndex = 15
        '
        'MunicipioButtonEdit
        '
        Me.MunicipioButtonEdit.Location = New System.Drawing.Point(385, 224)
        Me.MunicipioButtonEdit.MenuManager = Me.RibbonControl
        Me.MunicipioButtonEdit.Name = "MunicipioButtonEdit"
        Me.MunicipioButtonEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.MunicipioButtonEdit.Size = New System.Drawing.Size(199, 20)
        Me.MunicipioButtonEdit.StyleController = Me.LayoutControl1
        Me.MunicipioButtonEdit.TabIndex = 12
        '
        'ColoniaButtonEdit
        '
        Me.ColoniaButtonEdit.Location = New System.Drawing.Point(385, 248)
        Me.ColoniaButtonEdit.MenuManager = Me.RibbonControl
        Me.ColoniaButtonEdit.Name = "ColoniaButtonEdit"
        Me.ColoniaButtonEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.ColoniaButtonEdit.Size = New System.Drawing.Size(199, 20)
        Me.ColoniaButtonEdit.StyleController = Me.LayoutControl1
        Me.ColoniaButtonEdit.TabIndex = 9
        '
        'LocalidadButtonEdit
        '
        Me.LocalidadButtonEdit.Location = New System.Drawing.Point(99, 248)
        Me.LocalidadButtonEdit.MenuManager = Me.RibbonControl
        Me.LocalidadButtonEdit.Name = "LocalidadButtonEdit"
        Me.LocalidadButtonEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.LocalidadButtonEdit.Size = New System.Drawing.Size(197, 20)
        Me.LocalidadButtonEdit.StyleController = Me.LayoutControl1
        Me.LocalidadButtonEdit.TabIndex = 10
        '
        'DomicilioCheckEdit
        '
        Me.DomicilioCheckEdit.EditValue = True
        Me.DomicilioCheckEdit.Location = New System.Drawing.Point(14, 176)
        Me.DomicilioCheckEdit.MenuManager = Me.RibbonControl
        Me.DomicilioCheckEdit.Name = "DomicilioCheckEdit"
        Me.DomicilioCheckEdit.Properties.Caption = "Registrar Domicilio"
        Me.DomicilioCheckEdit.Size = New System.Drawing.Size(570, 20)
        Me.DomicilioCheckEdit.StyleController = Me.LayoutControl1
        Me.DomicilioCheckEdit.TabIndex = 17
        '
        'ExtranjeroCheckEdit
        '
        Me.ExtranjeroCheckEdit.Location = New System.Drawing.Point(14, 35)
        Me.ExtranjeroCheckEdit.MenuManager = Me.RibbonControl
        Me.ExtranjeroCheckEdit.Name = "ExtranjeroCheckEdit"
        Me.ExtranjeroCheckEdit.Properties.Caption = "Extranjero"
        Me.ExtranjeroCheckEdit.Size = New System.Drawing.Size(570, 20)
        Me.ExtranjeroCheckEdit.StyleController = Me.LayoutControl1
        Me.ExtranjeroCheckEdit.TabIndex = 18
        '
        'Root
        '
        Me.Root.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.Root.GroupBordersVisible = False
        Me.Root.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup1, Me.LayoutControlGroup2})
        Me.Root.Name = "Root"
        Me.Root.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.Root.Size = New System.Drawing.Size(598, 360)
        Me.Root.TextVisible = False
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.NumRegIdTribLayoutControlItem, Me.RFCLayoutControlItem, Me.NumLicenciaLayoutControlItem, Me.EmptySpaceItem1, Me.EmptySpaceItem2, Me.ResidenciaFiscalLayoutControlItem, Me.EmptySpaceItem3, Me.NombreLayoutControlItem, Me.ExtranjeroLayoutControlItem})
        Me.LayoutControlGroup1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(598, 141)
        Me.LayoutControlGroup1.Text = "Figura"
        '
        'NumRegIdTribLayoutControlItem
        '
        Me.NumRegIdTribLayoutControlItem.AppearanceItemCaption.Options.UseTextOptions = True
        Me.NumRegIdTribLayoutControlItem.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.NumRegIdTribLayoutControlItem.Control = Me.NumeroRegistroTributarioTextEdit
        Me.NumRegIdTribLayoutControlItem.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.NumRegIdTribLayoutControlItem.CustomizationFormText = "LayoutControlItem2"
        Me.NumRegIdTribLayoutControlItem.Location = New System.Drawing.Point(0, 48)
        Me.NumRegIdTribLayoutControlItem.Name = "NumRegIdTribLayoutControlItem"
        Me.NumRegIdTribLayoutControlItem.Size = New System.Drawing.Size(226, 24)
        Me.NumRegIdTribLayoutControlItem.Text = "Núm. Reg. Id Trib."
        Me.NumRegIdTribLayoutControlItem.TextSize = New System.Drawing.Size(89, 13)
        '
        'RFCLayoutControlItem
        '
        Me.RFCLayoutControlItem.AppearanceItemCaption.Options.UseTextOptions = True
        Me.RFCLayoutControlItem.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.RFCLayoutControlItem.Control = Me.RFCButtonEdit
        Me.RFCLayoutControlItem.Location = New System.Drawing.Point(0, 24)
        Me.RFCLayoutControlItem.Name = "RFCLayoutControlItem"
        Me.RFCLayoutControlItem.Size = New System.Drawing.Size(226, 24)
        Me.RFCLayoutControlItem.Text = "RFC"
        Me.RFCLayoutControlItem.TextSize = New System.Drawing.Size(89, 13)
        '
        'NumLicenciaLayoutControlItem
        '
        Me.NumLicenciaLayoutControlItem.AppearanceItemCaption.Options.UseTextOptions = True
        Me.NumLicenciaLayoutControlItem.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.NumLicenciaLayoutControlItem.Control = Me.NumeroLicenciaTextEdit
        Me.NumLicenciaLayoutControlItem.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.NumLicenciaLayoutControlItem.CustomizationFormText = "LayoutControlItem2"
        Me.NumLicenciaLayoutControlItem.Location = New System.Drawing.Point(0, 72)
        Me.NumLicenciaLayoutControlItem.Name = "NumLicenciaLayoutControlItem"
        Me.NumLicenciaLayoutControlItem.Size = New System.Drawing.Size(226, 24)
        Me.NumLicenciaLayoutControlItem.Text = "Núm. Licencia"
        Me.NumLicenciaLayoutControlItem.TextSize = New System.Drawing.Size(89, 13)
        Me.NumLicenciaLayoutControlItem.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(548, 24)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(26, 24)
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'EmptySpaceItem2
        '
        Me.EmptySpaceItem2.AllowHotTrack = False
        Me.EmptySpaceItem2.Location = New System.Drawing.Point(440, 48)
        Me.EmptySpaceItem2.Name = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Size = New System.Drawing.Size(134, 24)
        Me.EmptySpaceItem2.TextSize = New System.Drawing.Size(0, 0)
        '
        'ResidenciaFiscalLayoutControlItem
        '
        Me.ResidenciaFiscalLayoutControlItem.AppearanceItemCaption.Options.UseTextOptions = True
        Me.ResidenciaFiscalLayoutControlItem.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.ResidenciaFiscalLayoutControlItem.Control = Me.ResidenciaFiscalButtonEdit
        Me.ResidenciaFiscalLayoutControlItem.Location = New System.Drawing.Point(226, 48)
        Me.ResidenciaFiscalLayoutControlItem.Name = "ResidenciaFiscalLayoutControlItem"
        Me.ResidenciaFiscalLayoutControlItem.Size = New System.Drawing.Size(214, 24)
        Me.ResidenciaFiscalLayoutControlItem.Text = "Residencia Fiscal"
        Me.ResidenciaFiscalLayoutControlItem.TextSize = New System.Drawing.Size(89, 13)
        '
        'EmptySpaceItem3
        '
        Me.EmptySpaceItem3.AllowHotTrack = False
        Me.EmptySpaceItem3.Location = New System.Drawing.Point(226, 72)
        Me.EmptySpaceItem3.Name = "EmptySpaceItem3"
        Me.EmptySpaceItem3.Size = New System.Drawing.Size(348, 24)
        Me.EmptySpaceItem3.TextSize = New System.Drawing.Size(0, 0)
        '
        'NombreLayoutControlItem
        '
        Me.NombreLayoutControlItem.AppearanceItemCaption.Options.UseTextOptions = True
        Me.NombreLayoutControlItem.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.NombreLayoutControlItem.Control = Me.NombreTextEdit
        Me.NombreLayoutControlItem.Location = New System.Drawing.Point(226, 24)
        Me.NombreLayoutControlItem.Name = "NombreLayoutControlItem"
        Me.NombreLayoutControlItem.Size = New System.Drawing.Size(322, 24)
        Me.NombreLayoutControlItem.Text = "Nombre"
        Me.NombreLayoutControlItem.TextSize = New System.Drawing.Size(89, 13)
        '
        'ExtranjeroLayoutControlItem
        '
        Me.ExtranjeroLayoutControlItem.Control = Me.ExtranjeroCheckEdit
        Me.ExtranjeroLayoutControlItem.Location = New System.Drawing.Point(0, 0)
        Me.ExtranjeroLayoutControlItem.Name = "ExtranjeroLayoutControlItem"
        Me.ExtranjeroLayoutControlItem.Size = New System.Drawing.Size(574, 24)
        Me.ExtranjeroLayoutControlItem.TextSize = New System.Drawing.Size(0, 0)
        Me.ExtranjeroLayoutControlItem.TextVisible = False
        '
        'LayoutControlGroup2
        '
        Me.LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.CalleLayoutControlItem, Me.NumInteriorLayoutControlItem, Me.ReferenciaLayoutControlItem, Me.PaisLayoutControlItem, Me.CodigoPostalLayoutControlItem, Me.EstadoLayoutControlItem, Me.LocalidadLayoutControlItem, Me.MunicipioLayoutControlItem, Me.ColoniaLayoutControlItem, Me.NumExteriorLayoutControlItem, Me.DomicilioLayoutControlItem})
        Me.LayoutControlGroup2.Location = New System.Drawing.Point(0, 141)
        Me.LayoutControlGroup2.Name = "LayoutControlGroup2"
        Me.LayoutControlGroup2.Size = New System.Drawing.Size(598, 219)
        Me.LayoutControlGroup2.Text = "Domicilio"
        '
        'CalleLayoutControlItem
        '
        Me.CalleLayoutControlItem.AppearanceItemCaption.Options.UseTextOptions = True
        Me.CalleLayoutControlItem.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.CalleLayoutControlItem.Control = Me.CalleTextEdit
        Me.CalleLayoutControlItem.CustomizationFormText = "Calle"
        Me.CalleLayoutControlItem.Location = New System.Drawing.Point(0, 96)
        Me.CalleLayoutControlItem.Name = "CalleLayoutControlItem"
        Me.CalleLayoutControlItem.Size = New System.Drawing.Size(574, 24)
        Me.CalleLayoutControlItem.Text = "Calle"
        Me.CalleLayoutControlItem.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.CalleLayoutControlItem.TextSize = New System.Drawing.Size(80, 13)
        Me.CalleLayoutControlItem.TextToControlDistance = 5
        '
        'NumInteriorLayoutControlItem
        '
        Me.NumInteriorLayoutControlItem.AppearanceItemCaption.Options.UseTextOptions = True
        Me.NumInteriorLayoutControlItem.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.NumInteriorLayoutControlItem.Control = Me.NumeroInteriorTextEdit
        Me.NumInteriorLayoutControlItem.Location = New System.Drawing.Point(0, 120)
        Me.NumInteriorLayoutControlItem.Name = "NumInteriorLayoutControlItem"
        Me.NumInteriorLayoutControlItem.Size = New System.Drawing.Size(286, 24)
        Me.NumInteriorLayoutControlItem.Text = "Número Interior"
        Me.NumInteriorLayoutControlItem.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.NumInteriorLayoutControlItem.TextSize = New System.Drawing.Size(80, 13)
        Me.NumInteriorLayoutControlItem.TextToControlDistance = 5
        '
        'ReferenciaLayoutControlItem
        '
        Me.ReferenciaLayoutControlItem.AppearanceItemCaption.Options.UseTextOptions = True
        Me.ReferenciaLayoutControlItem.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.ReferenciaLayoutControlItem.Control = Me.ReferenciaTextEdit
        Me.ReferenciaLayoutControlItem.Location = New System.Drawing.Point(0, 144)
        Me.ReferenciaLayoutControlItem.Name = "ReferenciaLayoutControlItem"
        Me.ReferenciaLayoutControlItem.Size = New System.Drawing.Size(574, 30)
        Me.ReferenciaLayoutControlItem.Text = "Referencia"
        Me.ReferenciaLayoutControlItem.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.ReferenciaLayoutControlItem.TextSize = New System.Drawing.Size(80, 13)
        Me.ReferenciaLayoutControlItem.TextToControlDistance = 5
        '
        'PaisLayoutControlItem
        '
        Me.PaisLayoutControlItem.AppearanceItemCaption.Options.UseTextOptions = True
        Me.PaisLayoutControlItem.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.PaisLayoutControlItem.Control = Me.PaisButtonEdit
        Me.PaisLayoutControlItem.Location = New System.Drawing.Point(0, 24)
        Me.PaisLayoutControlItem.Name = "PaisLayoutControlItem"
        Me.PaisLayoutControlItem.Size = New System.Drawing.Size(286, 24)
        Me.PaisLayoutControlItem.Text = "País"
        Me.PaisLayoutControlItem.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.PaisLayoutControlItem.TextSize = New System.Drawing.Size(80, 13)
        Me.PaisLayoutControlItem.TextToControlDistance = 5
        '
        'CodigoPostalLayoutControlItem
        '
        Me.CodigoPostalLayoutControlItem.AppearanceItemCaption.Options.UseTextOptions = True
        Me.CodigoPostalLayoutControlItem.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.CodigoPostalLayoutControlItem.Control = Me.CodigoPostalButtonEdit
        Me.CodigoPostalLayoutControlItem.Location = New System.Drawing.Point(286, 24)
        Me.CodigoPostalLayoutControlItem.Name = "CodigoPostalLayoutControlItem"
        Me.CodigoPostalLayoutControlItem.Size = New System.Drawing.Size(288, 24)
        Me.CodigoPostalLayoutControlItem.Text = "Código Postal"
        Me.CodigoPostalLayoutControlItem.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.CodigoPostalLayoutControlItem.TextSize = New System.Drawing.Size(80, 13)
        Me.CodigoPostalLayoutControlItem.TextToControlDistance = 5
        '
        'EstadoLayoutControlItem
        '
        Me.EstadoLayoutControlItem.AppearanceItemCaption.Options.UseTextOptions = True
        Me.EstadoLayoutControlItem.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.EstadoLayoutControlItem.Control = Me.EstadoButtonEdit
        Me.EstadoLayoutControlItem.Location = New System.Drawing.Point(0, 48)
        Me.EstadoLayoutControlItem.Name = "EstadoLayoutControlItem"
        Me.EstadoLayoutControlItem.Size = New System.Drawing.Size(286, 24)
        Me.EstadoLayoutControlItem.Text = "Estado"
        Me.EstadoLayoutControlItem.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.EstadoLayoutControlItem.TextSize = New System.Drawing.Size(80, 13)
        Me.EstadoLayoutControlItem.TextToControlDistance = 5
        '
        'LocalidadLayoutControlItem
        '
        Me.LocalidadLayoutControlItem.AppearanceItemCaption.Options.UseTextOptions = True
        Me.LocalidadLayoutControlItem.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LocalidadLayoutControlItem.Control = Me.LocalidadButtonEdit
        Me.LocalidadLayoutControlItem.Location = New System.Drawing.Point(0, 72)
        Me.LocalidadLayoutControlItem.Name = "LocalidadLayoutControlItem"
        Me.LocalidadLayoutControlItem.Size = New System.Drawing.Size(286, 24)
        Me.LocalidadLayoutControlItem.Text = "Localidad"
        Me.LocalidadLayoutControlItem.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.LocalidadLayoutControlItem.TextSize = New System.Drawing.Size(80, 13)
        Me.LocalidadLayoutControlItem.TextToControlDistance = 5
        '
        'MunicipioLayoutControlItem
        '
        Me.MunicipioLayoutControlItem.AppearanceItemCaption.Options.UseTextOptions = True
        Me.MunicipioLayoutControlItem.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.MunicipioLayoutControlItem.Control = Me.MunicipioButtonEdit
        Me.MunicipioLayoutControlItem.Location = New System.Drawing.Point(286, 48)
        Me.MunicipioLayoutControlItem.Name = "MunicipioLayoutControlItem"
        Me.MunicipioLayoutControlItem.Size = New System.Drawing.Size(288, 24)
        Me.MunicipioLayoutControlItem.Text = "Municipio"
        Me.MunicipioLayoutControlItem.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.MunicipioLayoutControlItem.TextSize = New System.Drawing.Size(80, 13)
        Me.MunicipioLayoutControlItem.TextToControlDistance = 5
        '
        'ColoniaLayoutControlItem
        '
        Me.ColoniaLayoutControlItem.AppearanceItemCaption.Options.UseTextOptions = True
        Me.ColoniaLayoutControlItem.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.ColoniaLayoutControlItem.Control = Me.ColoniaButtonEdit
        Me.ColoniaLayoutControlItem.Location = New System.Drawing.Point(286, 72)
        Me.ColoniaLayoutControlItem.Name = "ColoniaLayoutControlItem"
        Me.ColoniaLayoutControlItem.Size = New System.Drawing.Size(288, 24)
        Me.ColoniaLayoutControlItem.Text = "Colonia"
        Me.ColoniaLayoutControlItem.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.ColoniaLayoutControlItem.TextSize = New System.Drawing.Size(80, 13)
        Me.ColoniaLayoutControlItem.TextToControlDistance = 5
        '
        'NumExteriorLayoutControlItem
        '
        Me.NumExteriorLayoutControlItem.AppearanceItemCaption.Options.UseTextOptions = True
        Me.NumExteriorLayoutControlItem.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.NumExteriorLayoutControlItem.Control = Me.NumeroExteriorTextEdit
        Me.NumExteriorLayoutControlItem.CustomizationFormText = "Número exterior"
        Me.NumExteriorLayoutControlItem.Location = New System.Drawing.Point(286, 120)
        Me.NumExteriorLayoutControlItem.Name = "NumExteriorLayoutControlItem"
        Me.NumExteriorLayoutControlItem.Size = New System.Drawing.Size(288, 24)
        Me.NumExteriorLayoutControlItem.Text = "Número Exterior"
        Me.NumExteriorLayoutControlItem.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.NumExteriorLayoutControlItem.TextSize = New System.Drawing.Size(80, 13)
        Me.NumExteriorLayoutControlItem.TextToControlDistance = 5
        '
        'DomicilioLayoutControlItem
        '
        Me.DomicilioLayoutControlItem.Control = Me.DomicilioCheckEdit
        Me.DomicilioLayoutControlItem.Location = New System.Drawing.Point(0, 0)
        Me.DomicilioLayoutControlItem.Name = "DomicilioLayoutControlItem"
        Me.DomicilioLayoutControlItem.Size = New System.Drawing.Size(574, 24)
        Me.DomicilioLayoutControlItem.TextSize = New System.Drawing.Size(0, 0)
        Me.DomicilioLayoutControlItem.TextVisible = False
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
        'InvolvedPartyForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(598, 525)
        Me.IconOptions.Icon = CType(resources.GetObject("xCPC290010.IconOptions.Icon"), System.Drawing.Icon)
        Me.Name = "xCPC290010"
        Me.Text = "FIGURA TRANSPORTE"
        CType(Me.RibbonControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClientPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ClientPanel.ResumeLayout(False)
        CType(Me.GeneralSmallImageCollection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemProgressBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.ResidenciaFiscalButtonEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ReferenciaTextEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumeroInteriorTextEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumeroExteriorTextEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CalleTextEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NombreTextEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RFCButtonEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumeroRegistroTributarioTextEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumeroLicenciaTextEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PaisButtonEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EstadoButtonEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CodigoPostalButtonEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MunicipioButtonEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColoniaButtonEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LocalidadButtonEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DomicilioCheckEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ExtranjeroCheckEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumRegIdTribLayoutControlItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RFCLayoutControlItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumLicenciaLayoutControlItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ResidenciaFiscalLayoutControlItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NombreLayoutControlItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ExtranjeroLayoutControlItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CalleLayoutControlItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumInteriorLayoutControlItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ReferenciaLayoutControlItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PaisLayoutControlItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CodigoPostalLayoutControlItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EstadoLayoutControlItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LocalidadLayoutControlItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MunicipioLayoutControlItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColoniaLayoutControlItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumExteriorLayoutControlItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DomicilioLayoutControlItem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents Root As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents NombreTextEdit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents RFCButtonEdit As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents RFCLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents NombreLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents NumeroRegistroTributarioTextEdit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents NumeroLicenciaTextEdit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents NumLicenciaLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents NumRegIdTribLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup2 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents ReferenciaTextEdit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents NumeroInteriorTextEdit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents NumeroExteriorTextEdit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents CalleTextEdit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents CalleLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents NumExteriorLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents NumInteriorLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents ColoniaLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LocalidadLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents ReferenciaLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents MunicipioLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EstadoLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents PaisLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CodigoPostalLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents AceptarBarButtonItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPage1 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroup1 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents ResidenciaFiscalButtonEdit As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents ResidenciaFiscalLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem2 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents PaisButtonEdit As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents EstadoButtonEdit As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents CodigoPostalButtonEdit As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents MunicipioButtonEdit As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents ColoniaButtonEdit As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LocalidadButtonEdit As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents EmptySpaceItem3 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents DomicilioCheckEdit As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents DomicilioLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents ExtranjeroCheckEdit As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ExtranjeroLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
End Class
End Namespace
