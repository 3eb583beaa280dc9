<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class xFEC830010
    Inherits LORVAVEX.MINETRA.WinForms.eBookGeneralRibbonForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(xFEC830010))
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ToolTipSeparatorItem1 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem3 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ToolTipSeparatorItem2 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipTitleItem4 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim SuperToolTip3 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem5 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem3 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ToolTipSeparatorItem3 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipTitleItem6 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.MotivoCancelacionComboBoxEdit = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.UUIDTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.Root = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.UUIDControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.GeneralPage = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.GeneralPageGroup = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.AceptarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        CType(Me.RibbonControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClientPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ClientPanel.SuspendLayout()
        CType(Me.GeneralSmallImageCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemProgressBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.MotivoCancelacionComboBoxEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UUIDTextEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UUIDControlItem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RibbonControl
        '
        Me.RibbonControl.ApplicationButtonImageOptions.Image = CType(resources.GetObject("RibbonControl.ApplicationButtonImageOptions.Image"), System.Drawing.Image)
        Me.RibbonControl.ExpandCollapseItem.Id = 0
        Me.RibbonControl.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.AceptarButtonItem})
        Me.RibbonControl.MaxItemId = 10
        Me.RibbonControl.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.GeneralPage})
        Me.RibbonControl.SearchEditItem.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.RibbonControl.SearchEditItem.EditWidth = 150
        Me.RibbonControl.SearchEditItem.Id = -5000
        Me.RibbonControl.SearchEditItem.ImageOptions.AllowGlyphSkinning = DevExpress.Utils.DefaultBoolean.[True]
        Me.RibbonControl.Size = New System.Drawing.Size(548, 167)
        Me.RibbonControl.Toolbar.ShowCustomizeItem = False
        '
        'ClientPanel
        '
        Me.ClientPanel.Controls.Add(Me.LayoutControl1)
        Me.ClientPanel.Location = New System.Drawing.Point(0, 167)
        Me.ClientPanel.Size = New System.Drawing.Size(548, 82)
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
        Me.LayoutControl1.Controls.Add(Me.MotivoCancelacionComboBoxEdit)
        Me.LayoutControl1.Controls.Add(Me.UUIDTextEdit)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.Root = Me.Root
        Me.LayoutControl1.Size = New System.Drawing.Size(548, 82)
        Me.LayoutControl1.TabIndex = 0
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'MotivoCancelacionComboBoxEdit
        '
        Me.MotivoCancelacionComboBoxEdit.Location = New System.Drawing.Point(126, 12)
        Me.MotivoCancelacionComboBoxEdit.MenuManager = Me.RibbonControl
        Me.MotivoCancelacionComboBoxEdit.Name = "MotivoCancelacionComboBoxEdit"
        Me.MotivoCancelacionComboBoxEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.MotivoCancelacionComboBoxEdit.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.MotivoCancelacionComboBoxEdit.Size = New System.Drawing.Size(410, 22)
        Me.MotivoCancelacionComboBoxEdit.StyleController = Me.LayoutControl1
        ToolTipTitleItem1.Text = "Motivo de cancelación"
        ToolTipItem1.Text = "Motivo de cancelación del comprobante"
        ToolTipTitleItem2.Text = "Northwind"
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        SuperToolTip1.Items.Add(ToolTipSeparatorItem1)
        SuperToolTip1.Items.Add(ToolTipTitleItem2)
        Me.MotivoCancelacionComboBoxEdit.SuperTip = SuperToolTip1
        Me.MotivoCancelacionComboBoxEdit.TabIndex = 4
        '
        'UUIDTextEdit
        '
        Me.UUIDTextEdit.Location = New System.Drawing.Point(126, 38)
        Me.UUIDTextEdit.MenuManager = Me.RibbonControl
        Me.UUIDTextEdit.Name = "UUIDTextEdit"
        Me.UUIDTextEdit.Properties.Mask.EditMask = "[a-f0-9A-F]{8}-[a-f0-9A-F]{4}-[a-f0-9A-F]{4}-[a-f0-9A-F]{4}-[a-f0-9A-F]{12}"
        Me.UUIDTextEdit.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.UUIDTextEdit.Size = New System.Drawing.Size(410, 22)
        Me.UUIDTextEdit.StyleController = Me.LayoutControl1
        ToolTipTitleItem3.Text = "Folio relacionado"
        ToolTipItem2.Text = "Folio fiscal del comprobante que sustituye al cancelado."
        ToolTipTitleItem4.Text = "Northwind"
        SuperToolTip2.Items.Add(ToolTipTitleItem3)
        SuperToolTip2.Items.Add(ToolTipItem2)
        SuperToolTip2.Items.Add(ToolTipSeparatorItem2)
        SuperToolTip2.Items.Add(ToolTipTitleItem4)
        Me.UUIDTextEdit.SuperTip = SuperToolTip2
        Me.UUIDTextEdit.TabIndex = 5
        '
        'Root
        '
        Me.Root.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.Root.GroupBordersVisible = False
        Me.Root.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.UUIDControlItem})
        Me.Root.Name = "Root"
        Me.Root.Size = New System.Drawing.Size(548, 82)
        Me.Root.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.MotivoCancelacionComboBoxEdit
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(528, 26)
        Me.LayoutControlItem1.Text = "Motivo de cancelación:"
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(111, 13)
        '
        'UUIDControlItem
        '
        Me.UUIDControlItem.Control = Me.UUIDTextEdit
        Me.UUIDControlItem.Location = New System.Drawing.Point(0, 26)
        Me.UUIDControlItem.Name = "UUIDControlItem"
        Me.UUIDControlItem.Size = New System.Drawing.Size(528, 36)
        Me.UUIDControlItem.Text = "Folio fiscal relacionado:"
        Me.UUIDControlItem.TextSize = New System.Drawing.Size(111, 13)
        '
        'GeneralPage
        '
        Me.GeneralPage.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.GeneralPageGroup})
        Me.GeneralPage.Name = "GeneralPage"
        Me.GeneralPage.Text = "General"
        '
        'GeneralPageGroup
        '
        Me.GeneralPageGroup.ItemLinks.Add(Me.AceptarButtonItem)
        Me.GeneralPageGroup.Name = "GeneralPageGroup"
        Me.GeneralPageGroup.Text = "General"
        '
        'AceptarButtonItem
        '
        Me.AceptarButtonItem.Caption = "Aceptar"
        Me.AceptarButtonItem.Id = 9
        Me.AceptarButtonItem.ImageOptions.Image = CType(resources.GetObject("AceptarButtonItem.ImageOptions.Image"), System.Drawing.Image)
        Me.AceptarButtonItem.ImageOptions.LargeImage = CType(resources.GetObject("AceptarButtonItem.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.AceptarButtonItem.Name = "AceptarButtonItem"
        ToolTipTitleItem5.Text = "Aceptar"
        ToolTipItem3.Text = "Acepta el motivo de la cancelación del comprobante"
        ToolTipTitleItem6.Text = "Northwind"
        SuperToolTip3.Items.Add(ToolTipTitleItem5)
        SuperToolTip3.Items.Add(ToolTipItem3)
        SuperToolTip3.Items.Add(ToolTipSeparatorItem3)
        SuperToolTip3.Items.Add(ToolTipTitleItem6)
        Me.AceptarButtonItem.SuperTip = SuperToolTip3
        '
        'xFEC830010
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(548, 279)
        Me.IconOptions.Icon = CType(resources.GetObject("xFEC830010.IconOptions.Icon"), System.Drawing.Icon)
        Me.Name = "xFEC830010"
        Me.Text = "Motivo de cancelación"
        CType(Me.RibbonControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClientPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ClientPanel.ResumeLayout(False)
        CType(Me.GeneralSmallImageCollection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemProgressBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.MotivoCancelacionComboBoxEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UUIDTextEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UUIDControlItem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents Root As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents AceptarButtonItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents GeneralPage As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents GeneralPageGroup As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents MotivoCancelacionComboBoxEdit As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents UUIDTextEdit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents UUIDControlItem As DevExpress.XtraLayout.LayoutControlItem
End Class
