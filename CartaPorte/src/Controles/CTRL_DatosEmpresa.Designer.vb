Namespace Controles
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CTRL_DatosEmpresa
    Inherits DevExpress.XtraEditors.XtraUserControl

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
        Me.RFCTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.RazonSocialTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.NombreComercialTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.RegimenFiscalTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.EmailTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.CodigoPostalTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.Root = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.RFCLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.RazonSocialLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.NombreComercialLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.RegimenFiscalLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmailLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.CodigoPostalLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'LayoutControl1
        '
        Me.LayoutControl1.Controls.Add(Me.RFCTextEdit)
        Me.LayoutControl1.Controls.Add(Me.RazonSocialTextEdit)
        Me.LayoutControl1.Controls.Add(Me.NombreComercialTextEdit)
        Me.LayoutControl1.Controls.Add(Me.RegimenFiscalTextEdit)
        Me.LayoutControl1.Controls.Add(Me.EmailTextEdit)
        Me.LayoutControl1.Controls.Add(Me.CodigoPostalTextEdit)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.Root = Me.Root
        Me.LayoutControl1.Size = New System.Drawing.Size(750, 354)
        Me.LayoutControl1.TabIndex = 0
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'RFCTextEdit
        '
        Me.RFCTextEdit.Location = New System.Drawing.Point(117, 12)
        Me.RFCTextEdit.Name = "RFCTextEdit"
        Me.RFCTextEdit.Size = New System.Drawing.Size(621, 20)
        Me.RFCTextEdit.StyleController = Me.LayoutControl1
        Me.RFCTextEdit.TabIndex = 1
        '
        'RazonSocialTextEdit
        '
        Me.RazonSocialTextEdit.Location = New System.Drawing.Point(117, 36)
        Me.RazonSocialTextEdit.Name = "RazonSocialTextEdit"
        Me.RazonSocialTextEdit.Size = New System.Drawing.Size(621, 20)
        Me.RazonSocialTextEdit.StyleController = Me.LayoutControl1
        Me.RazonSocialTextEdit.TabIndex = 2
        '
        'NombreComercialTextEdit
        '
        Me.NombreComercialTextEdit.Location = New System.Drawing.Point(117, 60)
        Me.NombreComercialTextEdit.Name = "NombreComercialTextEdit"
        Me.NombreComercialTextEdit.Size = New System.Drawing.Size(621, 20)
        Me.NombreComercialTextEdit.StyleController = Me.LayoutControl1
        Me.NombreComercialTextEdit.TabIndex = 3
        '
        'RegimenFiscalTextEdit
        '
        Me.RegimenFiscalTextEdit.Location = New System.Drawing.Point(117, 84)
        Me.RegimenFiscalTextEdit.Name = "RegimenFiscalTextEdit"
        Me.RegimenFiscalTextEdit.Size = New System.Drawing.Size(621, 20)
        Me.RegimenFiscalTextEdit.StyleController = Me.LayoutControl1
        Me.RegimenFiscalTextEdit.TabIndex = 4
        '
        'EmailTextEdit
        '
        Me.EmailTextEdit.Location = New System.Drawing.Point(117, 108)
        Me.EmailTextEdit.Name = "EmailTextEdit"
        Me.EmailTextEdit.Size = New System.Drawing.Size(621, 20)
        Me.EmailTextEdit.StyleController = Me.LayoutControl1
        Me.EmailTextEdit.TabIndex = 5
        '
        'CodigoPostalTextEdit
        '
        Me.CodigoPostalTextEdit.Location = New System.Drawing.Point(117, 132)
        Me.CodigoPostalTextEdit.Name = "CodigoPostalTextEdit"
        Me.CodigoPostalTextEdit.Size = New System.Drawing.Size(621, 20)
        Me.CodigoPostalTextEdit.StyleController = Me.LayoutControl1
        Me.CodigoPostalTextEdit.TabIndex = 6
        '
        'Root
        '
        Me.Root.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.Root.GroupBordersVisible = False
        Me.Root.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.RFCLayoutControlItem, Me.RazonSocialLayoutControlItem, Me.NombreComercialLayoutControlItem, Me.RegimenFiscalLayoutControlItem, Me.EmailLayoutControlItem, Me.CodigoPostalLayoutControlItem, Me.EmptySpaceItem1})
        Me.Root.Name = "Root"
        Me.Root.Size = New System.Drawing.Size(750, 354)
        Me.Root.TextVisible = False
        '
        'RFCLayoutControlItem
        '
        Me.RFCLayoutControlItem.Control = Me.RFCTextEdit
        Me.RFCLayoutControlItem.Location = New System.Drawing.Point(0, 0)
        Me.RFCLayoutControlItem.Name = "RFCLayoutControlItem"
        Me.RFCLayoutControlItem.Size = New System.Drawing.Size(730, 24)
        Me.RFCLayoutControlItem.Text = "RFC"
        Me.RFCLayoutControlItem.TextSize = New System.Drawing.Size(100, 13)
        '
        'RazonSocialLayoutControlItem
        '
        Me.RazonSocialLayoutControlItem.Control = Me.RazonSocialTextEdit
        Me.RazonSocialLayoutControlItem.Location = New System.Drawing.Point(0, 24)
        Me.RazonSocialLayoutControlItem.Name = "RazonSocialLayoutControlItem"
        Me.RazonSocialLayoutControlItem.Size = New System.Drawing.Size(730, 24)
        Me.RazonSocialLayoutControlItem.Text = "Razón Social"
        Me.RazonSocialLayoutControlItem.TextSize = New System.Drawing.Size(100, 13)
        '
        'NombreComercialLayoutControlItem
        '
        Me.NombreComercialLayoutControlItem.Control = Me.NombreComercialTextEdit
        Me.NombreComercialLayoutControlItem.Location = New System.Drawing.Point(0, 48)
        Me.NombreComercialLayoutControlItem.Name = "NombreComercialLayoutControlItem"
        Me.NombreComercialLayoutControlItem.Size = New System.Drawing.Size(730, 24)
        Me.NombreComercialLayoutControlItem.Text = "Nombre Comercial"
        Me.NombreComercialLayoutControlItem.TextSize = New System.Drawing.Size(100, 13)
        '
        'RegimenFiscalLayoutControlItem
        '
        Me.RegimenFiscalLayoutControlItem.Control = Me.RegimenFiscalTextEdit
        Me.RegimenFiscalLayoutControlItem.Location = New System.Drawing.Point(0, 72)
        Me.RegimenFiscalLayoutControlItem.Name = "RegimenFiscalLayoutControlItem"
        Me.RegimenFiscalLayoutControlItem.Size = New System.Drawing.Size(730, 24)
        Me.RegimenFiscalLayoutControlItem.Text = "Régimen Fiscal"
        Me.RegimenFiscalLayoutControlItem.TextSize = New System.Drawing.Size(100, 13)
        '
        'EmailLayoutControlItem
        '
        Me.EmailLayoutControlItem.Control = Me.EmailTextEdit
        Me.EmailLayoutControlItem.Location = New System.Drawing.Point(0, 96)
        Me.EmailLayoutControlItem.Name = "EmailLayoutControlItem"
        Me.EmailLayoutControlItem.Size = New System.Drawing.Size(730, 24)
        Me.EmailLayoutControlItem.Text = "Correo"
        Me.EmailLayoutControlItem.TextSize = New System.Drawing.Size(100, 13)
        '
        'CodigoPostalLayoutControlItem
        '
        Me.CodigoPostalLayoutControlItem.Control = Me.CodigoPostalTextEdit
        Me.CodigoPostalLayoutControlItem.Location = New System.Drawing.Point(0, 120)
        Me.CodigoPostalLayoutControlItem.Name = "CodigoPostalLayoutControlItem"
        Me.CodigoPostalLayoutControlItem.Size = New System.Drawing.Size(730, 24)
        Me.CodigoPostalLayoutControlItem.Text = "Código Postal"
        Me.CodigoPostalLayoutControlItem.TextSize = New System.Drawing.Size(100, 13)
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(0, 144)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(730, 190)
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'CTRL_DatosEmpresa
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.LayoutControl1)
        Me.Name = "CTRL_DatosEmpresa"
        Me.Size = New System.Drawing.Size(750, 354)
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents Root As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents RFCTextEdit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents RFCLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents RazonSocialTextEdit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents RazonSocialLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents NombreComercialTextEdit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents NombreComercialLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents RegimenFiscalTextEdit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents RegimenFiscalLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmailTextEdit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents EmailLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CodigoPostalTextEdit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents CodigoPostalLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
End Class
End Namespace
