Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class xCPC420010
    Inherits LORVAVEX.MINETRA.WinForms.eBookGeneralRibbonForm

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.CTRL_SeleccionarIntegradores1 = New CartaPorte.Controles.CTRL_SeleccionarIntegradores()
        Me.CtrL_CrearIntegradores1 = New CartaPorte.Controles.CTRL_CrearIntegradores()
        Me.Root = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.CapturaSerieLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.ProgresoLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.RibbonPage1 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup1 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.CrearBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        CType(Me.RibbonControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClientPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ClientPanel.SuspendLayout()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'RibbonControl
        '
        Me.RibbonControl.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.CrearBarButtonItem})
        Me.RibbonControl.MaxItemId = 2
        Me.RibbonControl.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.RibbonPage1})
        '
        'ClientPanel
        '
        Me.ClientPanel.Controls.Add(Me.LayoutControl1)
        '
        'LayoutControl1
        '
        Me.LayoutControl1.Controls.Add(Me.CTRL_SeleccionarIntegradores1)
        Me.LayoutControl1.Controls.Add(Me.CtrL_CrearIntegradores1)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.Root = Me.Root
        Me.LayoutControl1.Size = New System.Drawing.Size(750, 420)
        Me.LayoutControl1.TabIndex = 0
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'CTRL_SeleccionarIntegradores1
        '
        Me.CTRL_SeleccionarIntegradores1.Location = New System.Drawing.Point(12, 12)
        Me.CTRL_SeleccionarIntegradores1.Name = "CTRL_SeleccionarIntegradores1"
        Me.CTRL_SeleccionarIntegradores1.Size = New System.Drawing.Size(726, 396)
        Me.CTRL_SeleccionarIntegradores1.TabIndex = 1
        '
        'CtrL_CrearIntegradores1
        '
        Me.CtrL_CrearIntegradores1.Location = New System.Drawing.Point(12, 12)
        Me.CtrL_CrearIntegradores1.Name = "CtrL_CrearIntegradores1"
        Me.CtrL_CrearIntegradores1.Size = New System.Drawing.Size(726, 396)
        Me.CtrL_CrearIntegradores1.TabIndex = 2
        Me.CtrL_CrearIntegradores1.Visible = False
        '
        'Root
        '
        Me.Root.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.Root.GroupBordersVisible = False
        Me.Root.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.CapturaSerieLayoutControlItem, Me.ProgresoLayoutControlItem})
        Me.Root.Name = "Root"
        Me.Root.Size = New System.Drawing.Size(750, 420)
        Me.Root.TextVisible = False
        '
        'CapturaSerieLayoutControlItem
        '
        Me.CapturaSerieLayoutControlItem.Control = Me.CTRL_SeleccionarIntegradores1
        Me.CapturaSerieLayoutControlItem.Location = New System.Drawing.Point(0, 0)
        Me.CapturaSerieLayoutControlItem.Name = "CapturaSerieLayoutControlItem"
        Me.CapturaSerieLayoutControlItem.Size = New System.Drawing.Size(730, 400)
        Me.CapturaSerieLayoutControlItem.TextSize = New System.Drawing.Size(0, 0)
        Me.CapturaSerieLayoutControlItem.TextVisible = False
        '
        'ProgresoLayoutControlItem
        '
        Me.ProgresoLayoutControlItem.Control = Me.CtrL_CrearIntegradores1
        Me.ProgresoLayoutControlItem.Location = New System.Drawing.Point(0, 0)
        Me.ProgresoLayoutControlItem.Name = "ProgresoLayoutControlItem"
        Me.ProgresoLayoutControlItem.Size = New System.Drawing.Size(730, 400)
        Me.ProgresoLayoutControlItem.TextSize = New System.Drawing.Size(0, 0)
        Me.ProgresoLayoutControlItem.TextVisible = False
        Me.ProgresoLayoutControlItem.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        '
        'RibbonPage1
        '
        Me.RibbonPage1.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup1})
        Me.RibbonPage1.Name = "RibbonPage1"
        Me.RibbonPage1.Text = "Opciones"
        '
        'RibbonPageGroup1
        '
        Me.RibbonPageGroup1.ItemLinks.Add(Me.CrearBarButtonItem)
        Me.RibbonPageGroup1.Name = "RibbonPageGroup1"
        Me.RibbonPageGroup1.Text = "General"
        '
        'CrearBarButtonItem
        '
        Me.CrearBarButtonItem.Caption = "Crear"
        Me.CrearBarButtonItem.Id = 1
        Me.CrearBarButtonItem.Name = "CrearBarButtonItem"
        '
        'xCPC420010
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(750, 592)
        Me.Name = "xCPC420010"
        Me.Text = "CAPTURAS"
        CType(Me.RibbonControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClientPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ClientPanel.ResumeLayout(False)
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents CTRL_SeleccionarIntegradores1 As CartaPorte.Controles.CTRL_SeleccionarIntegradores
    Friend WithEvents CtrL_CrearIntegradores1 As CartaPorte.Controles.CTRL_CrearIntegradores
    Friend WithEvents Root As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents CapturaSerieLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents ProgresoLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CrearBarButtonItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPage1 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroup1 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
End Class
End Namespace
