Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class xCPC500010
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
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.NumDocGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.SerieGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.FechaGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RFCGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RazonSocialGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.TotalGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.MonedaGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.NumeroOrdenGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.BorradorGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RibbonPage1 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup1 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.NuevoBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.EditarBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.EmitirBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.EliminarBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.ActualizarBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        CType(Me.RibbonControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClientPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ClientPanel.SuspendLayout()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RibbonControl
        '
        Me.RibbonControl.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.NuevoBarButtonItem, Me.EditarBarButtonItem, Me.EmitirBarButtonItem, Me.EliminarBarButtonItem, Me.ActualizarBarButtonItem})
        Me.RibbonControl.MaxItemId = 6
        Me.RibbonControl.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.RibbonPage1})
        '
        'ClientPanel
        '
        Me.ClientPanel.Controls.Add(Me.GridControl1)
        '
        'GridControl1
        '
        Me.GridControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl1.Location = New System.Drawing.Point(0, 0)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(900, 420)
        Me.GridControl1.TabIndex = 0
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.NumDocGridColumn, Me.SerieGridColumn, Me.FechaGridColumn, Me.RFCGridColumn, Me.RazonSocialGridColumn, Me.TotalGridColumn, Me.MonedaGridColumn, Me.NumeroOrdenGridColumn, Me.BorradorGridColumn})
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsBehavior.ReadOnly = True
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'NumDocGridColumn
        '
        Me.NumDocGridColumn.Caption = "Número"
        Me.NumDocGridColumn.FieldName = "NUM_DOC"
        Me.NumDocGridColumn.Name = "NumDocGridColumn"
        Me.NumDocGridColumn.Visible = True
        Me.NumDocGridColumn.VisibleIndex = 0
        '
        'SerieGridColumn
        '
        Me.SerieGridColumn.Caption = "Serie"
        Me.SerieGridColumn.FieldName = "Serie"
        Me.SerieGridColumn.Name = "SerieGridColumn"
        Me.SerieGridColumn.Visible = True
        Me.SerieGridColumn.VisibleIndex = 1
        '
        'FechaGridColumn
        '
        Me.FechaGridColumn.Caption = "Fecha"
        Me.FechaGridColumn.FieldName = "FechaFactura"
        Me.FechaGridColumn.Name = "FechaGridColumn"
        Me.FechaGridColumn.Visible = True
        Me.FechaGridColumn.VisibleIndex = 2
        '
        'RFCGridColumn
        '
        Me.RFCGridColumn.Caption = "RFC Receptor"
        Me.RFCGridColumn.FieldName = "Receptor_Rfc"
        Me.RFCGridColumn.Name = "RFCGridColumn"
        Me.RFCGridColumn.Visible = True
        Me.RFCGridColumn.VisibleIndex = 3
        '
        'RazonSocialGridColumn
        '
        Me.RazonSocialGridColumn.Caption = "Razón Social"
        Me.RazonSocialGridColumn.FieldName = "Receptor_RazonSocial"
        Me.RazonSocialGridColumn.Name = "RazonSocialGridColumn"
        Me.RazonSocialGridColumn.Visible = True
        Me.RazonSocialGridColumn.VisibleIndex = 4
        '
        'TotalGridColumn
        '
        Me.TotalGridColumn.Caption = "Total"
        Me.TotalGridColumn.FieldName = "TotalImporte"
        Me.TotalGridColumn.Name = "TotalGridColumn"
        Me.TotalGridColumn.Visible = True
        Me.TotalGridColumn.VisibleIndex = 5
        '
        'MonedaGridColumn
        '
        Me.MonedaGridColumn.Caption = "Moneda"
        Me.MonedaGridColumn.FieldName = "Moneda"
        Me.MonedaGridColumn.Name = "MonedaGridColumn"
        Me.MonedaGridColumn.Visible = True
        Me.MonedaGridColumn.VisibleIndex = 6
        '
        'NumeroOrdenGridColumn
        '
        Me.NumeroOrdenGridColumn.Caption = "Pedido"
        Me.NumeroOrdenGridColumn.FieldName = "NumeroOrden"
        Me.NumeroOrdenGridColumn.Name = "NumeroOrdenGridColumn"
        Me.NumeroOrdenGridColumn.Visible = True
        Me.NumeroOrdenGridColumn.VisibleIndex = 7
        '
        'BorradorGridColumn
        '
        Me.BorradorGridColumn.Caption = "Borrador"
        Me.BorradorGridColumn.FieldName = "IsDraft"
        Me.BorradorGridColumn.Name = "BorradorGridColumn"
        Me.BorradorGridColumn.Visible = True
        Me.BorradorGridColumn.VisibleIndex = 8
        '
        'RibbonPage1
        '
        Me.RibbonPage1.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup1})
        Me.RibbonPage1.Name = "RibbonPage1"
        Me.RibbonPage1.Text = "Opciones"
        '
        'RibbonPageGroup1
        '
        Me.RibbonPageGroup1.ItemLinks.Add(Me.NuevoBarButtonItem)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.EditarBarButtonItem)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.EmitirBarButtonItem)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.EliminarBarButtonItem)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.ActualizarBarButtonItem)
        Me.RibbonPageGroup1.Name = "RibbonPageGroup1"
        Me.RibbonPageGroup1.Text = "Prefacturas"
        '
        'NuevoBarButtonItem
        '
        Me.NuevoBarButtonItem.Caption = "Nuevo"
        Me.NuevoBarButtonItem.Id = 1
        Me.NuevoBarButtonItem.Name = "NuevoBarButtonItem"
        '
        'EditarBarButtonItem
        '
        Me.EditarBarButtonItem.Caption = "Editar"
        Me.EditarBarButtonItem.Id = 2
        Me.EditarBarButtonItem.Name = "EditarBarButtonItem"
        '
        'EmitirBarButtonItem
        '
        Me.EmitirBarButtonItem.Caption = "Emitir"
        Me.EmitirBarButtonItem.Id = 3
        Me.EmitirBarButtonItem.Name = "EmitirBarButtonItem"
        '
        'EliminarBarButtonItem
        '
        Me.EliminarBarButtonItem.Caption = "Eliminar"
        Me.EliminarBarButtonItem.Id = 4
        Me.EliminarBarButtonItem.Name = "EliminarBarButtonItem"
        '
        'ActualizarBarButtonItem
        '
        Me.ActualizarBarButtonItem.Caption = "Actualizar"
        Me.ActualizarBarButtonItem.Id = 5
        Me.ActualizarBarButtonItem.Name = "ActualizarBarButtonItem"
        '
        'xCPC500010
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 592)
        Me.Name = "xCPC500010"
        Me.Text = "PENDIENTES POR EMITIR"
        CType(Me.RibbonControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClientPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ClientPanel.ResumeLayout(False)
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents NumDocGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents SerieGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents FechaGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RFCGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RazonSocialGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents TotalGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents MonedaGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents NumeroOrdenGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents BorradorGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents NuevoBarButtonItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents EditarBarButtonItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents EmitirBarButtonItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents EliminarBarButtonItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ActualizarBarButtonItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPage1 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroup1 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
End Class
End Namespace
