Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ContainerForm
    Inherits LORVAVEX.MINETRA.WinForms.eBookGeneralRibbonForm

    'Descartar invalidaciones de formulario para limpiar la lista de componentes.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ContainerForm))
        Me.RibbonPage1 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup1 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.AceptarBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.PesoNetoMercanciaSpinEdit = New DevExpress.XtraEditors.SpinEdit()
        Me.PesoContenedorVacioSpinEdit = New DevExpress.XtraEditors.SpinEdit()
        Me.TipoContenedorButtonEdit = New DevExpress.XtraEditors.ButtonEdit()
        Me.Root = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.TipoContenedorLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.PesoContenedorVacioLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.PesoNetoMercanciaLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.RibbonControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClientPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ClientPanel.SuspendLayout()
        CType(Me.GeneralSmallImageCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemProgressBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.PesoNetoMercanciaSpinEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PesoContenedorVacioSpinEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TipoContenedorButtonEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TipoContenedorLayoutControlItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PesoContenedorVacioLayoutControlItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PesoNetoMercanciaLayoutControlItem, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.RibbonControl.SearchEditItem.ImageOptions.AllowGlyphSkinning = DevExpress.Utils.DefaultBoolean.[False]
        Me.RibbonControl.Size = New System.Drawing.Size(394, 141)
        Me.RibbonControl.Toolbar.ShowCustomizeItem = False
        '
        'ClientPanel
        '
        Me.ClientPanel.Controls.Add(Me.LayoutControl1)
        Me.ClientPanel.Location = New System.Drawing.Point(0, 141)
        Me.ClientPanel.Size = New System.Drawing.Size(394, 103)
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
        Me.LayoutControl1.Controls.Add(Me.PesoNetoMercanciaSpinEdit)
        Me.LayoutControl1.Controls.Add(Me.PesoContenedorVacioSpinEdit)
        Me.LayoutControl1.Controls.Add(Me.TipoContenedorButtonEdit)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.Root = Me.Root
        Me.LayoutControl1.Size = New System.Drawing.Size(394, 103)
        Me.LayoutControl1.TabIndex = 0
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'PesoNetoMercanciaSpinEdit
        '
        Me.PesoNetoMercanciaSpinEdit.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.PesoNetoMercanciaSpinEdit.Location = New System.Drawing.Point(126, 60)
        Me.PesoNetoMercanciaSpinEdit.MenuManager = Me.RibbonControl
        Me.PesoNetoMercanciaSpinEdit.Name = "PesoNetoMercanciaSpinEdit"
        Me.PesoNetoMercanciaSpinEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.PesoNetoMercanciaSpinEdit.Size = New System.Drawing.Size(256, 20)
        Me.PesoNetoMercanciaSpinEdit.StyleController = Me.LayoutControl1
        Me.PesoNetoMercanciaSpinEdit.TabIndex = 6
        '
        'PesoContenedorVacioSpinEdit
        '
        Me.PesoContenedorVacioSpinEdit.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.PesoContenedorVacioSpinEdit.Location = New System.Drawing.Point(126, 36)
        Me.PesoContenedorVacioSpinEdit.MenuManager = Me.RibbonControl
        Me.PesoContenedorVacioSpinEdit.Name = "PesoContenedorVacioSpinEdit"
        Me.PesoContenedorVacioSpinEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.PesoContenedorVacioSpinEdit.Size = New System.Drawing.Size(256, 20)
        Me.PesoContenedorVacioSpinEdit.StyleController = Me.LayoutControl1
        Me.PesoContenedorVacioSpinEdit.TabIndex = 5
        '
        'TipoContenedorButtonEdit
        '
        Me.TipoContenedorButtonEdit.Location = New System.Drawing.Point(126, 12)
        Me.TipoContenedorButtonEdit.MenuManager = Me.RibbonControl
        Me.TipoContenedorButtonEdit.Name = "TipoContenedorButtonEdit"
        Me.TipoContenedorButtonEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TipoContenedorButtonEdit.Size = New System.Drawing.Size(256, 20)
        Me.TipoContenedorButtonEdit.StyleController = Me.LayoutControl1
        Me.TipoContenedorButtonEdit.TabIndex = 4
        '
        'Root
        '
        Me.Root.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[False]
        Me.Root.GroupBordersVisible = False
        Me.Root.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.TipoContenedorLayoutControlItem, Me.EmptySpaceItem1, Me.PesoContenedorVacioLayoutControlItem, Me.PesoNetoMercanciaLayoutControlItem})
        Me.Root.Name = "Root"
        Me.Root.Size = New System.Drawing.Size(394, 103)
        Me.Root.TextVisible = False
        '
        'TipoContenedorLayoutControlItem
        '
        Me.TipoContenedorLayoutControlItem.AppearanceItemCaption.Options.UseTextOptions = True
        Me.TipoContenedorLayoutControlItem.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TipoContenedorLayoutControlItem.Control = Me.TipoContenedorButtonEdit
        Me.TipoContenedorLayoutControlItem.Location = New System.Drawing.Point(0, 0)
        Me.TipoContenedorLayoutControlItem.Name = "TipoContenedorLayoutControlItem"
        Me.TipoContenedorLayoutControlItem.Size = New System.Drawing.Size(374, 24)
        Me.TipoContenedorLayoutControlItem.Text = "Tipo Contenedor"
        Me.TipoContenedorLayoutControlItem.TextSize = New System.Drawing.Size(111, 13)
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(0, 72)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(374, 11)
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'PesoContenedorVacioLayoutControlItem
        '
        Me.PesoContenedorVacioLayoutControlItem.AppearanceItemCaption.Options.UseTextOptions = True
        Me.PesoContenedorVacioLayoutControlItem.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.PesoContenedorVacioLayoutControlItem.Control = Me.PesoContenedorVacioSpinEdit
        Me.PesoContenedorVacioLayoutControlItem.Location = New System.Drawing.Point(0, 24)
        Me.PesoContenedorVacioLayoutControlItem.Name = "PesoContenedorVacioLayoutControlItem"
        Me.PesoContenedorVacioLayoutControlItem.Size = New System.Drawing.Size(374, 24)
        Me.PesoContenedorVacioLayoutControlItem.Text = "Peso Contenedor Vacio"
        Me.PesoContenedorVacioLayoutControlItem.TextSize = New System.Drawing.Size(111, 13)
        '
        'PesoNetoMercanciaLayoutControlItem
        '
        Me.PesoNetoMercanciaLayoutControlItem.AppearanceItemCaption.Options.UseTextOptions = True
        Me.PesoNetoMercanciaLayoutControlItem.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.PesoNetoMercanciaLayoutControlItem.Control = Me.PesoNetoMercanciaSpinEdit
        Me.PesoNetoMercanciaLayoutControlItem.Location = New System.Drawing.Point(0, 48)
        Me.PesoNetoMercanciaLayoutControlItem.Name = "PesoNetoMercanciaLayoutControlItem"
        Me.PesoNetoMercanciaLayoutControlItem.Size = New System.Drawing.Size(374, 24)
        Me.PesoNetoMercanciaLayoutControlItem.Text = "Peso Neto Mercancia"
        Me.PesoNetoMercanciaLayoutControlItem.TextSize = New System.Drawing.Size(111, 13)
        '
        'ContainerForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(394, 268)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.IconOptions.Icon = CType(resources.GetObject("xCPC280010.IconOptions.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "xCPC280010"
        Me.Text = "CONTENEDOR"
        CType(Me.RibbonControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClientPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ClientPanel.ResumeLayout(False)
        CType(Me.GeneralSmallImageCollection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemProgressBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.PesoNetoMercanciaSpinEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PesoContenedorVacioSpinEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TipoContenedorButtonEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TipoContenedorLayoutControlItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PesoContenedorVacioLayoutControlItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PesoNetoMercanciaLayoutControlItem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents AceptarBarButtonItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPage1 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroup1 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents PesoNetoMercanciaSpinEdit As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents PesoContenedorVacioSpinEdit As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents TipoContenedorButtonEdit As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents Root As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents TipoContenedorLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents PesoContenedorVacioLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents PesoNetoMercanciaLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
End Class
End Namespace
