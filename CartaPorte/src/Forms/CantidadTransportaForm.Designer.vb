Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CantidadTransportaForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CantidadTransportaForm))
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.ClaveTransporteButtonEdit = New DevExpress.XtraEditors.ButtonEdit()
        Me.CantidadSpinEdit = New DevExpress.XtraEditors.SpinEdit()
        Me.IDDestinoButtonEdit = New DevExpress.XtraEditors.ButtonEdit()
        Me.IDOrigenButtonEdit = New DevExpress.XtraEditors.ButtonEdit()
        Me.Root = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.IDOrigenLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.IDDestinoLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.CantidadLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.CvesTransporteLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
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
        CType(Me.ClaveTransporteButtonEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CantidadSpinEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IDDestinoButtonEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IDOrigenButtonEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IDOrigenLayoutControlItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IDDestinoLayoutControlItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CantidadLayoutControlItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CvesTransporteLayoutControlItem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RibbonControl
        '
        Me.RibbonControl.ApplicationButtonImageOptions.Image = CType(resources.GetObject("RibbonControl.ApplicationButtonImageOptions.Image"), System.Drawing.Image)
        Me.RibbonControl.ExpandCollapseItem.Id = 0
        Me.RibbonControl.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.AceptarBarButtonItem})
        Me.RibbonControl.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.RibbonPage1})
        Me.RibbonControl.SearchEditItem.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.RibbonControl.SearchEditItem.EditWidth = 150
        Me.RibbonControl.SearchEditItem.Id = -5000
        Me.RibbonControl.SearchEditItem.ImageOptions.AllowGlyphSkinning = DevExpress.Utils.DefaultBoolean.[True]
        Me.RibbonControl.Size = New System.Drawing.Size(405, 130)
        Me.RibbonControl.Toolbar.ShowCustomizeItem = False
        '
        'ClientPanel
        '
        Me.ClientPanel.Controls.Add(Me.LayoutControl1)
        Me.ClientPanel.Location = New System.Drawing.Point(0, 130)
        Me.ClientPanel.Size = New System.Drawing.Size(405, 133)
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
        Me.LayoutControl1.Controls.Add(Me.ClaveTransporteButtonEdit)
        Me.LayoutControl1.Controls.Add(Me.CantidadSpinEdit)
        Me.LayoutControl1.Controls.Add(Me.IDDestinoButtonEdit)
        Me.LayoutControl1.Controls.Add(Me.IDOrigenButtonEdit)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.Root = Me.Root
        Me.LayoutControl1.Size = New System.Drawing.Size(405, 133)
        Me.LayoutControl1.TabIndex = 0
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'ClaveTransporteButtonEdit
        '
        Me.ClaveTransporteButtonEdit.Location = New System.Drawing.Point(98, 84)
        Me.ClaveTransporteButtonEdit.MenuManager = Me.RibbonControl
        Me.ClaveTransporteButtonEdit.Name = "ClaveTransporteButtonEdit"
        Me.ClaveTransporteButtonEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.ClaveTransporteButtonEdit.Size = New System.Drawing.Size(295, 20)
        Me.ClaveTransporteButtonEdit.StyleController = Me.LayoutControl1
        Me.ClaveTransporteButtonEdit.TabIndex = 7
        '
        'CantidadSpinEdit
        '
        Me.CantidadSpinEdit.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.CantidadSpinEdit.Location = New System.Drawing.Point(98, 60)
        Me.CantidadSpinEdit.MenuManager = Me.RibbonControl
        Me.CantidadSpinEdit.Name = "CantidadSpinEdit"
        Me.CantidadSpinEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CantidadSpinEdit.Size = New System.Drawing.Size(295, 20)
        Me.CantidadSpinEdit.StyleController = Me.LayoutControl1
        Me.CantidadSpinEdit.TabIndex = 6
        '
        'IDDestinoButtonEdit
        '
        Me.IDDestinoButtonEdit.Location = New System.Drawing.Point(98, 36)
        Me.IDDestinoButtonEdit.MenuManager = Me.RibbonControl
        Me.IDDestinoButtonEdit.Name = "IDDestinoButtonEdit"
        Me.IDDestinoButtonEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.IDDestinoButtonEdit.Size = New System.Drawing.Size(295, 20)
        Me.IDDestinoButtonEdit.StyleController = Me.LayoutControl1
        Me.IDDestinoButtonEdit.TabIndex = 5
        '
        'IDOrigenButtonEdit
        '
        Me.IDOrigenButtonEdit.Location = New System.Drawing.Point(98, 12)
        Me.IDOrigenButtonEdit.MenuManager = Me.RibbonControl
        Me.IDOrigenButtonEdit.Name = "IDOrigenButtonEdit"
        Me.IDOrigenButtonEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.IDOrigenButtonEdit.Size = New System.Drawing.Size(295, 20)
        Me.IDOrigenButtonEdit.StyleController = Me.LayoutControl1
        Me.IDOrigenButtonEdit.TabIndex = 4
        '
        'Root
        '
        Me.Root.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.Root.GroupBordersVisible = False
        Me.Root.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.IDOrigenLayoutControlItem, Me.IDDestinoLayoutControlItem, Me.CantidadLayoutControlItem, Me.CvesTransporteLayoutControlItem})
        Me.Root.Name = "Root"
        Me.Root.Size = New System.Drawing.Size(405, 133)
        Me.Root.TextVisible = False
        '
        'IDOrigenLayoutControlItem
        '
        Me.IDOrigenLayoutControlItem.AppearanceItemCaption.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.IDOrigenLayoutControlItem.AppearanceItemCaption.Options.UseForeColor = True
        Me.IDOrigenLayoutControlItem.AppearanceItemCaption.Options.UseTextOptions = True
        Me.IDOrigenLayoutControlItem.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.IDOrigenLayoutControlItem.Control = Me.IDOrigenButtonEdit
        Me.IDOrigenLayoutControlItem.Location = New System.Drawing.Point(0, 0)
        Me.IDOrigenLayoutControlItem.Name = "IDOrigenLayoutControlItem"
        Me.IDOrigenLayoutControlItem.Size = New System.Drawing.Size(385, 24)
        Me.IDOrigenLayoutControlItem.Text = "ID Origen"
        Me.IDOrigenLayoutControlItem.TextSize = New System.Drawing.Size(83, 13)
        '
        'IDDestinoLayoutControlItem
        '
        Me.IDDestinoLayoutControlItem.AppearanceItemCaption.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.IDDestinoLayoutControlItem.AppearanceItemCaption.Options.UseForeColor = True
        Me.IDDestinoLayoutControlItem.AppearanceItemCaption.Options.UseTextOptions = True
        Me.IDDestinoLayoutControlItem.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.IDDestinoLayoutControlItem.Control = Me.IDDestinoButtonEdit
        Me.IDDestinoLayoutControlItem.Location = New System.Drawing.Point(0, 24)
        Me.IDDestinoLayoutControlItem.Name = "IDDestinoLayoutControlItem"
        Me.IDDestinoLayoutControlItem.Size = New System.Drawing.Size(385, 24)
        Me.IDDestinoLayoutControlItem.Text = "ID Destino"
        Me.IDDestinoLayoutControlItem.TextSize = New System.Drawing.Size(83, 13)
        '
        'CantidadLayoutControlItem
        '
        Me.CantidadLayoutControlItem.AppearanceItemCaption.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.CantidadLayoutControlItem.AppearanceItemCaption.Options.UseForeColor = True
        Me.CantidadLayoutControlItem.AppearanceItemCaption.Options.UseTextOptions = True
        Me.CantidadLayoutControlItem.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.CantidadLayoutControlItem.Control = Me.CantidadSpinEdit
        Me.CantidadLayoutControlItem.Location = New System.Drawing.Point(0, 48)
        Me.CantidadLayoutControlItem.Name = "CantidadLayoutControlItem"
        Me.CantidadLayoutControlItem.Size = New System.Drawing.Size(385, 24)
        Me.CantidadLayoutControlItem.Text = "Cantidad"
        Me.CantidadLayoutControlItem.TextSize = New System.Drawing.Size(83, 13)
        '
        'CvesTransporteLayoutControlItem
        '
        Me.CvesTransporteLayoutControlItem.AppearanceItemCaption.Options.UseTextOptions = True
        Me.CvesTransporteLayoutControlItem.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.CvesTransporteLayoutControlItem.Control = Me.ClaveTransporteButtonEdit
        Me.CvesTransporteLayoutControlItem.Location = New System.Drawing.Point(0, 72)
        Me.CvesTransporteLayoutControlItem.Name = "CvesTransporteLayoutControlItem"
        Me.CvesTransporteLayoutControlItem.Size = New System.Drawing.Size(385, 41)
        Me.CvesTransporteLayoutControlItem.Text = "Clave Transporte"
        Me.CvesTransporteLayoutControlItem.TextSize = New System.Drawing.Size(83, 13)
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
        'CantidadTransportaForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(405, 296)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.IconOptions.Icon = CType(resources.GetObject("CantidadTransportaForm.IconOptions.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CantidadTransportaForm"
        Me.Text = "CANTIDAD TRANSPORTA"
        CType(Me.RibbonControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClientPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ClientPanel.ResumeLayout(False)
        CType(Me.GeneralSmallImageCollection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemProgressBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.ClaveTransporteButtonEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CantidadSpinEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IDDestinoButtonEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IDOrigenButtonEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IDOrigenLayoutControlItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IDDestinoLayoutControlItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CantidadLayoutControlItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CvesTransporteLayoutControlItem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents AceptarBarButtonItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPage1 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroup1 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents ClaveTransporteButtonEdit As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents CantidadSpinEdit As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents IDDestinoButtonEdit As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents IDOrigenButtonEdit As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents Root As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents IDOrigenLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents IDDestinoLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CvesTransporteLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CantidadLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
End Class
End Namespace
