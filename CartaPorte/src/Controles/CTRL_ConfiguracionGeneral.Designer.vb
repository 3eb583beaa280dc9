Namespace Controles
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CTRL_ConfiguracionGeneral
    Inherits DevExpress.XtraEditors.XtraUserControl

    'UserControl overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.ImprimirAlGenerarCheckEdit = New DevExpress.XtraEditors.CheckEdit()
        Me.EnviarAlGenerarCheckEdit = New DevExpress.XtraEditors.CheckEdit()
        Me.DalvatixProjectIdLookUpEdit = New DevExpress.XtraEditors.LookUpEdit()
        Me.EnviarADalvatixCheckEdit = New DevExpress.XtraEditors.CheckEdit()
        Me.VersionCFDIComboBoxEdit = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.RegimenFiscalButtonEdit = New DevExpress.XtraEditors.ButtonEdit()
        Me.EnProduccionCheckEdit = New DevExpress.XtraEditors.CheckEdit()
        Me.PSECFDIComboBoxEdit = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Root = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.TabbedControlGroup1 = New DevExpress.XtraLayout.TabbedControlGroup()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.OpcionesTimbradoLayoutControlGroup = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.EnviarAlGenerarLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.ImprimirAlGenerarLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.GeneralLayoutControlGroup = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup2 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.ImprimirAlGenerarCheckEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EnviarAlGenerarCheckEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DalvatixProjectIdLookUpEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EnviarADalvatixCheckEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VersionCFDIComboBoxEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RegimenFiscalButtonEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EnProduccionCheckEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PSECFDIComboBoxEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabbedControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OpcionesTimbradoLayoutControlGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EnviarAlGenerarLayoutControlItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImprimirAlGenerarLayoutControlItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GeneralLayoutControlGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LayoutControl1
        '
        Me.LayoutControl1.Controls.Add(Me.ImprimirAlGenerarCheckEdit)
        Me.LayoutControl1.Controls.Add(Me.EnviarAlGenerarCheckEdit)
        Me.LayoutControl1.Controls.Add(Me.DalvatixProjectIdLookUpEdit)
        Me.LayoutControl1.Controls.Add(Me.EnviarADalvatixCheckEdit)
        Me.LayoutControl1.Controls.Add(Me.VersionCFDIComboBoxEdit)
        Me.LayoutControl1.Controls.Add(Me.RegimenFiscalButtonEdit)
        Me.LayoutControl1.Controls.Add(Me.EnProduccionCheckEdit)
        Me.LayoutControl1.Controls.Add(Me.PSECFDIComboBoxEdit)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.Root = Me.Root
        Me.LayoutControl1.Size = New System.Drawing.Size(494, 281)
        Me.LayoutControl1.TabIndex = 0
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'ImprimirAlGenerarCheckEdit
        '
        Me.ImprimirAlGenerarCheckEdit.Location = New System.Drawing.Point(17, 217)
        Me.ImprimirAlGenerarCheckEdit.Name = "ImprimirAlGenerarCheckEdit"
        Me.ImprimirAlGenerarCheckEdit.Properties.Caption = "Imprimir al generar"
        Me.ImprimirAlGenerarCheckEdit.Size = New System.Drawing.Size(460, 19)
        Me.ImprimirAlGenerarCheckEdit.StyleController = Me.LayoutControl1
        Me.ImprimirAlGenerarCheckEdit.TabIndex = 11
        '
        'EnviarAlGenerarCheckEdit
        '
        Me.EnviarAlGenerarCheckEdit.Location = New System.Drawing.Point(17, 194)
        Me.EnviarAlGenerarCheckEdit.Name = "EnviarAlGenerarCheckEdit"
        Me.EnviarAlGenerarCheckEdit.Properties.Caption = "Enviar al generar"
        Me.EnviarAlGenerarCheckEdit.Size = New System.Drawing.Size(460, 19)
        Me.EnviarAlGenerarCheckEdit.StyleController = Me.LayoutControl1
        Me.EnviarAlGenerarCheckEdit.TabIndex = 10
        '
        'DalvatixProjectIdLookUpEdit
        '
        Me.DalvatixProjectIdLookUpEdit.Location = New System.Drawing.Point(220, 27)
        Me.DalvatixProjectIdLookUpEdit.Name = "DalvatixProjectIdLookUpEdit"
        Me.DalvatixProjectIdLookUpEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DalvatixProjectIdLookUpEdit.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ProjectId", "ID", 40, DevExpress.Utils.FormatType.Numeric, "", True, DevExpress.Utils.HorzAlignment.[Default], DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ConfigurationName", "Proyecto", 100, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.[Default], DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default])})
        Me.DalvatixProjectIdLookUpEdit.Properties.PopupWidthMode = DevExpress.XtraEditors.PopupWidthMode.UseEditorWidth
        Me.DalvatixProjectIdLookUpEdit.Size = New System.Drawing.Size(269, 20)
        Me.DalvatixProjectIdLookUpEdit.StyleController = Me.LayoutControl1
        Me.DalvatixProjectIdLookUpEdit.TabIndex = 9
        '
        'EnviarADalvatixCheckEdit
        '
        Me.EnviarADalvatixCheckEdit.Location = New System.Drawing.Point(5, 27)
        Me.EnviarADalvatixCheckEdit.Name = "EnviarADalvatixCheckEdit"
        Me.EnviarADalvatixCheckEdit.Properties.Caption = "Enviar a Dalvatix"
        Me.EnviarADalvatixCheckEdit.Size = New System.Drawing.Size(138, 19)
        Me.EnviarADalvatixCheckEdit.StyleController = Me.LayoutControl1
        Me.EnviarADalvatixCheckEdit.TabIndex = 8
        '
        'VersionCFDIComboBoxEdit
        '
        Me.VersionCFDIComboBoxEdit.Location = New System.Drawing.Point(90, 57)
        Me.VersionCFDIComboBoxEdit.Name = "VersionCFDIComboBoxEdit"
        Me.VersionCFDIComboBoxEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.VersionCFDIComboBoxEdit.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.VersionCFDIComboBoxEdit.Size = New System.Drawing.Size(387, 20)
        Me.VersionCFDIComboBoxEdit.StyleController = Me.LayoutControl1
        Me.VersionCFDIComboBoxEdit.TabIndex = 4
        '
        'RegimenFiscalButtonEdit
        '
        Me.RegimenFiscalButtonEdit.Location = New System.Drawing.Point(90, 81)
        Me.RegimenFiscalButtonEdit.Name = "RegimenFiscalButtonEdit"
        Me.RegimenFiscalButtonEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RegimenFiscalButtonEdit.Size = New System.Drawing.Size(387, 20)
        Me.RegimenFiscalButtonEdit.StyleController = Me.LayoutControl1
        Me.RegimenFiscalButtonEdit.TabIndex = 6
        '
        'EnProduccionCheckEdit
        '
        Me.EnProduccionCheckEdit.Location = New System.Drawing.Point(17, 129)
        Me.EnProduccionCheckEdit.Name = "EnProduccionCheckEdit"
        Me.EnProduccionCheckEdit.Properties.Caption = "En Producción"
        Me.EnProduccionCheckEdit.Size = New System.Drawing.Size(460, 19)
        Me.EnProduccionCheckEdit.StyleController = Me.LayoutControl1
        Me.EnProduccionCheckEdit.TabIndex = 5
        '
        'PSECFDIComboBoxEdit
        '
        Me.PSECFDIComboBoxEdit.Location = New System.Drawing.Point(90, 105)
        Me.PSECFDIComboBoxEdit.Name = "PSECFDIComboBoxEdit"
        Me.PSECFDIComboBoxEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.PSECFDIComboBoxEdit.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.PSECFDIComboBoxEdit.Size = New System.Drawing.Size(387, 20)
        Me.PSECFDIComboBoxEdit.StyleController = Me.LayoutControl1
        Me.PSECFDIComboBoxEdit.TabIndex = 7
        '
        'Root
        '
        Me.Root.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.Root.GroupBordersVisible = False
        Me.Root.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.TabbedControlGroup1})
        Me.Root.Name = "Root"
        Me.Root.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.Root.Size = New System.Drawing.Size(494, 281)
        Me.Root.TextVisible = False
        '
        'TabbedControlGroup1
        '
        Me.TabbedControlGroup1.Location = New System.Drawing.Point(0, 0)
        Me.TabbedControlGroup1.Name = "TabbedControlGroup1"
        Me.TabbedControlGroup1.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.TabbedControlGroup1.SelectedTabPage = Me.LayoutControlGroup1
        Me.TabbedControlGroup1.Size = New System.Drawing.Size(494, 281)
        Me.TabbedControlGroup1.TabPages.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup1, Me.LayoutControlGroup2})
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.OpcionesTimbradoLayoutControlGroup, Me.GeneralLayoutControlGroup})
        Me.LayoutControlGroup1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(488, 253)
        Me.LayoutControlGroup1.Text = "General"
        '
        'OpcionesTimbradoLayoutControlGroup
        '
        Me.OpcionesTimbradoLayoutControlGroup.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.EnviarAlGenerarLayoutControlItem, Me.ImprimirAlGenerarLayoutControlItem})
        Me.OpcionesTimbradoLayoutControlGroup.Location = New System.Drawing.Point(0, 137)
        Me.OpcionesTimbradoLayoutControlGroup.Name = "OpcionesTimbradoLayoutControlGroup"
        Me.OpcionesTimbradoLayoutControlGroup.Size = New System.Drawing.Size(488, 116)
        Me.OpcionesTimbradoLayoutControlGroup.Text = "Opciones de timbrado"
        '
        'EnviarAlGenerarLayoutControlItem
        '
        Me.EnviarAlGenerarLayoutControlItem.Control = Me.EnviarAlGenerarCheckEdit
        Me.EnviarAlGenerarLayoutControlItem.Location = New System.Drawing.Point(0, 0)
        Me.EnviarAlGenerarLayoutControlItem.Name = "EnviarAlGenerarLayoutControlItem"
        Me.EnviarAlGenerarLayoutControlItem.Size = New System.Drawing.Size(464, 23)
        Me.EnviarAlGenerarLayoutControlItem.Text = "Enviar al generar"
        Me.EnviarAlGenerarLayoutControlItem.TextSize = New System.Drawing.Size(0, 0)
        Me.EnviarAlGenerarLayoutControlItem.TextVisible = False
        '
        'ImprimirAlGenerarLayoutControlItem
        '
        Me.ImprimirAlGenerarLayoutControlItem.Control = Me.ImprimirAlGenerarCheckEdit
        Me.ImprimirAlGenerarLayoutControlItem.Location = New System.Drawing.Point(0, 23)
        Me.ImprimirAlGenerarLayoutControlItem.Name = "ImprimirAlGenerarLayoutControlItem"
        Me.ImprimirAlGenerarLayoutControlItem.Size = New System.Drawing.Size(464, 51)
        Me.ImprimirAlGenerarLayoutControlItem.Text = "Imprimir al generar"
        Me.ImprimirAlGenerarLayoutControlItem.TextSize = New System.Drawing.Size(0, 0)
        Me.ImprimirAlGenerarLayoutControlItem.TextVisible = False
        '
        'GeneralLayoutControlGroup
        '
        Me.GeneralLayoutControlGroup.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem2, Me.LayoutControlItem4, Me.LayoutControlItem3, Me.LayoutControlItem1})
        Me.GeneralLayoutControlGroup.Location = New System.Drawing.Point(0, 0)
        Me.GeneralLayoutControlGroup.Name = "GeneralLayoutControlGroup"
        Me.GeneralLayoutControlGroup.Size = New System.Drawing.Size(488, 137)
        Me.GeneralLayoutControlGroup.Text = "Opciones generales"
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.EnProduccionCheckEdit
        Me.LayoutControlItem2.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.LayoutControlItem2.CustomizationFormText = "LayoutControlItem2"
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 72)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(464, 23)
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.PSECFDIComboBoxEdit
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 48)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(464, 24)
        Me.LayoutControlItem4.Text = "PSECFDI :"
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(70, 13)
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.RegimenFiscalButtonEdit
        Me.LayoutControlItem3.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.LayoutControlItem3.CustomizationFormText = "Régimen Fiscal"
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(464, 24)
        Me.LayoutControlItem3.Text = "Régimen Fiscal"
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(70, 13)
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.VersionCFDIComboBoxEdit
        Me.LayoutControlItem1.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.LayoutControlItem1.CustomizationFormText = "Versión CFDI"
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(464, 24)
        Me.LayoutControlItem1.Text = "Versión CFDI"
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(70, 13)
        '
        'LayoutControlGroup2
        '
        Me.LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem5, Me.LayoutControlItem6})
        Me.LayoutControlGroup2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup2.Name = "LayoutControlGroup2"
        Me.LayoutControlGroup2.Size = New System.Drawing.Size(488, 253)
        Me.LayoutControlGroup2.Text = "Dalvatix"
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.EnviarADalvatixCheckEdit
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(142, 253)
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem5.TextVisible = False
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.AppearanceItemCaption.Options.UseTextOptions = True
        Me.LayoutControlItem6.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LayoutControlItem6.Control = Me.DalvatixProjectIdLookUpEdit
        Me.LayoutControlItem6.Location = New System.Drawing.Point(142, 0)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(346, 253)
        Me.LayoutControlItem6.Text = "Proyecto:"
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(70, 13)
        '
        'CTRL_ConfiguracionGeneral
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.LayoutControl1)
        Me.Name = "CTRL_ConfiguracionGeneral"
        Me.Size = New System.Drawing.Size(494, 281)
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.ImprimirAlGenerarCheckEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EnviarAlGenerarCheckEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DalvatixProjectIdLookUpEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EnviarADalvatixCheckEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VersionCFDIComboBoxEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RegimenFiscalButtonEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EnProduccionCheckEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PSECFDIComboBoxEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabbedControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OpcionesTimbradoLayoutControlGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EnviarAlGenerarLayoutControlItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImprimirAlGenerarLayoutControlItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GeneralLayoutControlGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents Root As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents VersionCFDIComboBoxEdit As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents RegimenFiscalButtonEdit As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EnProduccionCheckEdit As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents PSECFDIComboBoxEdit As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents DalvatixProjectIdLookUpEdit As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents EnviarADalvatixCheckEdit As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents TabbedControlGroup1 As DevExpress.XtraLayout.TabbedControlGroup
    Friend WithEvents LayoutControlGroup2 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents ImprimirAlGenerarCheckEdit As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents EnviarAlGenerarCheckEdit As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents OpcionesTimbradoLayoutControlGroup As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents EnviarAlGenerarLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents ImprimirAlGenerarLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents GeneralLayoutControlGroup As DevExpress.XtraLayout.LayoutControlGroup
End Class
End Namespace
