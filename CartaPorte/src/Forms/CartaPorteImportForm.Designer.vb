Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CartaPorteImportForm
    Inherits LORVAVEX.MINETRA.WinForms.eBookGeneralRibbonForm

    'Form overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CartaPorteImportForm))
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
        Dim SuperToolTip4 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem7 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem4 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ToolTipSeparatorItem4 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipTitleItem8 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Me.RibbonPage1 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup1 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.ImportXMLBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.DirectoryBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.RibbonPageGroup2 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.StartImportBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.CancelImportBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.PathErrorTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.PathProcesadasTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.ValidatedFilesGridControl = New DevExpress.XtraGrid.GridControl()
        Me.ValidatedFilesGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.FileGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.VersionGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.IdentificadorUUIDGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.NumeroGuiaIGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DescripGuiaGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.PesoGuiaGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.InstruccionGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RFCRemitenteGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RFCContratanteGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RFCPagadorGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.IDRemitenteGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.IDContratanteGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.IDPagadorGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.SecuenciaESGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.NombreRemitenteGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.NumRegIdTribGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ResidenciaFiscalGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.TranspInternacionalGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.TranspInternRepositoryItemCheckEdit = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.EntradaMercGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.SalidaMercGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ViaEntradaGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ViaSalidaGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.PaisOrigenGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.PaisDestinoGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.FilePathGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ImportGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ImportRepositoryItemCheckEdit = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.Root = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem2 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.RibbonControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClientPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ClientPanel.SuspendLayout()
        CType(Me.GeneralSmallImageCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemProgressBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.PathErrorTextEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PathProcesadasTextEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ValidatedFilesGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ValidatedFilesGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TranspInternRepositoryItemCheckEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImportRepositoryItemCheckEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RibbonControl
        '
        Me.RibbonControl.ApplicationButtonImageOptions.Image = CType(resources.GetObject("RibbonControl.ApplicationButtonImageOptions.Image"), System.Drawing.Image)
        Me.RibbonControl.ExpandCollapseItem.Id = 0
        Me.RibbonControl.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.ImportXMLBarButtonItem, Me.DirectoryBarButtonItem, Me.StartImportBarButtonItem, Me.CancelImportBarButtonItem})
        Me.RibbonControl.MaxItemId = 15
        Me.RibbonControl.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.RibbonPage1})
        Me.RibbonControl.SearchEditItem.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Far
        Me.RibbonControl.SearchEditItem.EditWidth = 150
        Me.RibbonControl.SearchEditItem.Id = -5000
        Me.RibbonControl.SearchEditItem.ImageOptions.AllowGlyphSkinning = DevExpress.Utils.DefaultBoolean.[True]
        Me.RibbonControl.Size = New System.Drawing.Size(780, 130)
        Me.RibbonControl.Toolbar.ShowCustomizeItem = False
        '
        'ClientPanel
        '
        Me.ClientPanel.Controls.Add(Me.LayoutControl1)
        Me.ClientPanel.Location = New System.Drawing.Point(0, 130)
        Me.ClientPanel.Size = New System.Drawing.Size(780, 557)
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
        Me.RibbonPage1.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup1, Me.RibbonPageGroup2})
        Me.RibbonPage1.Name = "RibbonPage1"
        Me.RibbonPage1.Text = "Importación de xml"
        '
        'RibbonPageGroup1
        '
        Me.RibbonPageGroup1.ItemLinks.Add(Me.ImportXMLBarButtonItem)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.DirectoryBarButtonItem)
        Me.RibbonPageGroup1.Name = "RibbonPageGroup1"
        Me.RibbonPageGroup1.Text = "Herramientas"
        '
        'ImportXMLBarButtonItem
        '
        Me.ImportXMLBarButtonItem.Caption = "Cargar xml"
        Me.ImportXMLBarButtonItem.Id = 10
        Me.ImportXMLBarButtonItem.ImageOptions.Image = CType(resources.GetObject("ImportXMLBarButtonItem.ImageOptions.Image"), System.Drawing.Image)
        Me.ImportXMLBarButtonItem.ImageOptions.LargeImage = CType(resources.GetObject("ImportXMLBarButtonItem.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.ImportXMLBarButtonItem.Name = "ImportXMLBarButtonItem"
        ToolTipTitleItem1.Text = "Cargar xml"
        ToolTipItem1.Text = "Permite seleccionar un archivo xml de EDI Carta Porte y prepararlo para su poster" &
    "ior importación.  "
        ToolTipTitleItem2.Text = "RalleNia"
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        SuperToolTip1.Items.Add(ToolTipSeparatorItem1)
        SuperToolTip1.Items.Add(ToolTipTitleItem2)
        Me.ImportXMLBarButtonItem.SuperTip = SuperToolTip1
        '
        'DirectoryBarButtonItem
        '
        Me.DirectoryBarButtonItem.Caption = "Directorio"
        Me.DirectoryBarButtonItem.Id = 11
        Me.DirectoryBarButtonItem.ImageOptions.Image = CType(resources.GetObject("DirectoryBarButtonItem.ImageOptions.Image"), System.Drawing.Image)
        Me.DirectoryBarButtonItem.ImageOptions.LargeImage = CType(resources.GetObject("DirectoryBarButtonItem.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.DirectoryBarButtonItem.Name = "DirectoryBarButtonItem"
        ToolTipTitleItem3.Text = "Directorio"
        ToolTipItem2.Text = "Permite seleccionar un directorio donde se tienen archivos xml  de EDI Carta Port" &
    "e para su preparación y su posterior importación."
        ToolTipTitleItem4.Text = "RalleNia"
        SuperToolTip2.Items.Add(ToolTipTitleItem3)
        SuperToolTip2.Items.Add(ToolTipItem2)
        SuperToolTip2.Items.Add(ToolTipSeparatorItem2)
        SuperToolTip2.Items.Add(ToolTipTitleItem4)
        Me.DirectoryBarButtonItem.SuperTip = SuperToolTip2
        '
        'RibbonPageGroup2
        '
        Me.RibbonPageGroup2.ItemLinks.Add(Me.StartImportBarButtonItem)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.CancelImportBarButtonItem)
        Me.RibbonPageGroup2.Name = "RibbonPageGroup2"
        Me.RibbonPageGroup2.Text = "Procesos"
        '
        'StartImportBarButtonItem
        '
        Me.StartImportBarButtonItem.Caption = "Iniciar Importación"
        Me.StartImportBarButtonItem.Id = 13
        Me.StartImportBarButtonItem.ImageOptions.Image = CType(resources.GetObject("StartImportBarButtonItem.ImageOptions.Image"), System.Drawing.Image)
        Me.StartImportBarButtonItem.ImageOptions.LargeImage = CType(resources.GetObject("StartImportBarButtonItem.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.StartImportBarButtonItem.Name = "StartImportBarButtonItem"
        ToolTipTitleItem5.Text = "Iniciar Importación"
        ToolTipItem3.Text = "Inicia el proceso de importación de los xml EDI Carta Porte que han sido cargados" &
    "."
        ToolTipTitleItem6.Text = "RalleNia"
        SuperToolTip3.Items.Add(ToolTipTitleItem5)
        SuperToolTip3.Items.Add(ToolTipItem3)
        SuperToolTip3.Items.Add(ToolTipSeparatorItem3)
        SuperToolTip3.Items.Add(ToolTipTitleItem6)
        Me.StartImportBarButtonItem.SuperTip = SuperToolTip3
        '
        'CancelImportBarButtonItem
        '
        Me.CancelImportBarButtonItem.Caption = "Detener Importación"
        Me.CancelImportBarButtonItem.Id = 14
        Me.CancelImportBarButtonItem.ImageOptions.Image = CType(resources.GetObject("CancelImportBarButtonItem.ImageOptions.Image"), System.Drawing.Image)
        Me.CancelImportBarButtonItem.ImageOptions.LargeImage = CType(resources.GetObject("CancelImportBarButtonItem.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.CancelImportBarButtonItem.Name = "CancelImportBarButtonItem"
        ToolTipTitleItem7.Text = "Detener Importacion"
        ToolTipItem4.Text = "Permite detener el proceso de importación."
        ToolTipTitleItem8.Text = "RalleNia"
        SuperToolTip4.Items.Add(ToolTipTitleItem7)
        SuperToolTip4.Items.Add(ToolTipItem4)
        SuperToolTip4.Items.Add(ToolTipSeparatorItem4)
        SuperToolTip4.Items.Add(ToolTipTitleItem8)
        Me.CancelImportBarButtonItem.SuperTip = SuperToolTip4
        '
        'LayoutControl1
        '
        Me.LayoutControl1.Controls.Add(Me.PathErrorTextEdit)
        Me.LayoutControl1.Controls.Add(Me.PathProcesadasTextEdit)
        Me.LayoutControl1.Controls.Add(Me.ValidatedFilesGridControl)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.Root = Me.Root
        Me.LayoutControl1.Size = New System.Drawing.Size(780, 557)
        Me.LayoutControl1.TabIndex = 0
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'PathErrorTextEdit
        '
        Me.PathErrorTextEdit.Location = New System.Drawing.Point(495, 12)
        Me.PathErrorTextEdit.MenuManager = Me.RibbonControl
        Me.PathErrorTextEdit.Name = "PathErrorTextEdit"
        Me.PathErrorTextEdit.Size = New System.Drawing.Size(263, 20)
        Me.PathErrorTextEdit.StyleController = Me.LayoutControl1
        Me.PathErrorTextEdit.TabIndex = 8
        '
        'PathProcesadasTextEdit
        '
        Me.PathProcesadasTextEdit.Location = New System.Drawing.Point(133, 12)
        Me.PathProcesadasTextEdit.MenuManager = Me.RibbonControl
        Me.PathProcesadasTextEdit.Name = "PathProcesadasTextEdit"
        Me.PathProcesadasTextEdit.Size = New System.Drawing.Size(237, 20)
        Me.PathProcesadasTextEdit.StyleController = Me.LayoutControl1
        Me.PathProcesadasTextEdit.TabIndex = 7
        '
        'ValidatedFilesGridControl
        '
        Me.ValidatedFilesGridControl.Location = New System.Drawing.Point(12, 56)
        Me.ValidatedFilesGridControl.MainView = Me.ValidatedFilesGridView
        Me.ValidatedFilesGridControl.MenuManager = Me.RibbonControl
        Me.ValidatedFilesGridControl.Name = "ValidatedFilesGridControl"
        Me.ValidatedFilesGridControl.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.ImportRepositoryItemCheckEdit, Me.TranspInternRepositoryItemCheckEdit})
        Me.ValidatedFilesGridControl.Size = New System.Drawing.Size(756, 489)
        Me.ValidatedFilesGridControl.TabIndex = 6
        Me.ValidatedFilesGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.ValidatedFilesGridView})
        '
        'ValidatedFilesGridView
        '
        Me.ValidatedFilesGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.FileGridColumn, Me.VersionGridColumn, Me.IdentificadorUUIDGridColumn, Me.NumeroGuiaIGridColumn, Me.DescripGuiaGridColumn, Me.PesoGuiaGridColumn, Me.InstruccionGridColumn, Me.RFCRemitenteGridColumn, Me.RFCContratanteGridColumn, Me.RFCPagadorGridColumn, Me.IDRemitenteGridColumn, Me.IDContratanteGridColumn, Me.IDPagadorGridColumn, Me.SecuenciaESGridColumn, Me.NombreRemitenteGridColumn, Me.NumRegIdTribGridColumn, Me.ResidenciaFiscalGridColumn, Me.TranspInternacionalGridColumn, Me.EntradaMercGridColumn, Me.SalidaMercGridColumn, Me.ViaEntradaGridColumn, Me.ViaSalidaGridColumn, Me.PaisOrigenGridColumn, Me.PaisDestinoGridColumn, Me.FilePathGridColumn, Me.ImportGridColumn})
        Me.ValidatedFilesGridView.GridControl = Me.ValidatedFilesGridControl
        Me.ValidatedFilesGridView.Name = "ValidatedFilesGridView"
        Me.ValidatedFilesGridView.OptionsView.ShowPreview = True
        Me.ValidatedFilesGridView.PreviewFieldName = "ResultMessage"
        '
        'FileGridColumn
        '
        Me.FileGridColumn.Caption = "Archivo"
        Me.FileGridColumn.FieldName = "FileName"
        Me.FileGridColumn.Name = "FileGridColumn"
        Me.FileGridColumn.OptionsColumn.AllowEdit = False
        Me.FileGridColumn.Visible = True
        Me.FileGridColumn.VisibleIndex = 0
        Me.FileGridColumn.Width = 159
        '
        'VersionGridColumn
        '
        Me.VersionGridColumn.Caption = "Versión"
        Me.VersionGridColumn.FieldName = "Version"
        Me.VersionGridColumn.Name = "VersionGridColumn"
        Me.VersionGridColumn.OptionsColumn.AllowEdit = False
        '
        'IdentificadorUUIDGridColumn
        '
        Me.IdentificadorUUIDGridColumn.Caption = "Identificador UUID"
        Me.IdentificadorUUIDGridColumn.FieldName = "IdentificadorUUID"
        Me.IdentificadorUUIDGridColumn.Name = "IdentificadorUUIDGridColumn"
        Me.IdentificadorUUIDGridColumn.OptionsColumn.AllowEdit = False
        '
        'NumeroGuiaIGridColumn
        '
        Me.NumeroGuiaIGridColumn.Caption = "Número Guía"
        Me.NumeroGuiaIGridColumn.FieldName = "S_NumeroGuiaIdentificacion"
        Me.NumeroGuiaIGridColumn.Name = "NumeroGuiaIGridColumn"
        Me.NumeroGuiaIGridColumn.OptionsColumn.AllowEdit = False
        '
        'DescripGuiaGridColumn
        '
        Me.DescripGuiaGridColumn.Caption = "Descripción Guía"
        Me.DescripGuiaGridColumn.FieldName = "S_DescripcionGuiaIdentificacion"
        Me.DescripGuiaGridColumn.Name = "DescripGuiaGridColumn"
        Me.DescripGuiaGridColumn.OptionsColumn.AllowEdit = False
        '
        'PesoGuiaGridColumn
        '
        Me.PesoGuiaGridColumn.Caption = "Peso Guía"
        Me.PesoGuiaGridColumn.FieldName = "S_PesoGuiaIdentificacion"
        Me.PesoGuiaGridColumn.Name = "PesoGuiaGridColumn"
        Me.PesoGuiaGridColumn.OptionsColumn.AllowEdit = False
        '
        'InstruccionGridColumn
        '
        Me.InstruccionGridColumn.Caption = "Instrucción"
        Me.InstruccionGridColumn.FieldName = "Instruccion"
        Me.InstruccionGridColumn.Name = "InstruccionGridColumn"
        Me.InstruccionGridColumn.OptionsColumn.AllowEdit = False
        '
        'RFCRemitenteGridColumn
        '
        Me.RFCRemitenteGridColumn.Caption = "RFC Remitente"
        Me.RFCRemitenteGridColumn.FieldName = "S_RFCRemitente"
        Me.RFCRemitenteGridColumn.Name = "RFCRemitenteGridColumn"
        Me.RFCRemitenteGridColumn.OptionsColumn.AllowEdit = False
        Me.RFCRemitenteGridColumn.Visible = True
        Me.RFCRemitenteGridColumn.VisibleIndex = 1
        Me.RFCRemitenteGridColumn.Width = 135
        '
        'RFCContratanteGridColumn
        '
        Me.RFCContratanteGridColumn.Caption = "RFC Contratante"
        Me.RFCContratanteGridColumn.FieldName = "RFCContratante"
        Me.RFCContratanteGridColumn.Name = "RFCContratanteGridColumn"
        Me.RFCContratanteGridColumn.OptionsColumn.AllowEdit = False
        '
        'RFCPagadorGridColumn
        '
        Me.RFCPagadorGridColumn.Caption = "RFC Pagador"
        Me.RFCPagadorGridColumn.FieldName = "RFCPagador"
        Me.RFCPagadorGridColumn.Name = "RFCPagadorGridColumn"
        Me.RFCPagadorGridColumn.OptionsColumn.AllowEdit = False
        '
        'IDRemitenteGridColumn
        '
        Me.IDRemitenteGridColumn.Caption = "ID Remitente"
        Me.IDRemitenteGridColumn.FieldName = "IDRemitente"
        Me.IDRemitenteGridColumn.Name = "IDRemitenteGridColumn"
        Me.IDRemitenteGridColumn.OptionsColumn.AllowEdit = False
        '
        'IDContratanteGridColumn
        '
        Me.IDContratanteGridColumn.Caption = "ID Contratante"
        Me.IDContratanteGridColumn.FieldName = "IDContratante"
        Me.IDContratanteGridColumn.Name = "IDContratanteGridColumn"
        Me.IDContratanteGridColumn.OptionsColumn.AllowEdit = False
        '
        'IDPagadorGridColumn
        '
        Me.IDPagadorGridColumn.Caption = "ID Pagador"
        Me.IDPagadorGridColumn.FieldName = "IDPagador"
        Me.IDPagadorGridColumn.Name = "IDPagadorGridColumn"
        Me.IDPagadorGridColumn.OptionsColumn.AllowEdit = False
        '
        'SecuenciaESGridColumn
        '
        Me.SecuenciaESGridColumn.Caption = "Secuencia(E/S)"
        Me.SecuenciaESGridColumn.FieldName = "SecuenciaEntradaOSalidaDelPais"
        Me.SecuenciaESGridColumn.Name = "SecuenciaESGridColumn"
        Me.SecuenciaESGridColumn.OptionsColumn.AllowEdit = False
        '
        'NombreRemitenteGridColumn
        '
        Me.NombreRemitenteGridColumn.Caption = "Nombre Remitente"
        Me.NombreRemitenteGridColumn.FieldName = "S_NombreRemitente"
        Me.NombreRemitenteGridColumn.Name = "NombreRemitenteGridColumn"
        Me.NombreRemitenteGridColumn.OptionsColumn.AllowEdit = False
        Me.NombreRemitenteGridColumn.Visible = True
        Me.NombreRemitenteGridColumn.VisibleIndex = 2
        Me.NombreRemitenteGridColumn.Width = 186
        '
        'NumRegIdTribGridColumn
        '
        Me.NumRegIdTribGridColumn.Caption = "Num Reg Id Tributario"
        Me.NumRegIdTribGridColumn.FieldName = "S_NumRegIdTrib"
        Me.NumRegIdTribGridColumn.Name = "NumRegIdTribGridColumn"
        Me.NumRegIdTribGridColumn.OptionsColumn.AllowEdit = False
        '
        'ResidenciaFiscalGridColumn
        '
        Me.ResidenciaFiscalGridColumn.Caption = "Residencia Fiscal"
        Me.ResidenciaFiscalGridColumn.FieldName = "S_ResidenciaFiscal"
        Me.ResidenciaFiscalGridColumn.Name = "ResidenciaFiscalGridColumn"
        Me.ResidenciaFiscalGridColumn.OptionsColumn.AllowEdit = False
        Me.ResidenciaFiscalGridColumn.Width = 105
        '
        'TranspInternacionalGridColumn
        '
        Me.TranspInternacionalGridColumn.Caption = "Transporte Internacional"
        Me.TranspInternacionalGridColumn.ColumnEdit = Me.TranspInternRepositoryItemCheckEdit
        Me.TranspInternacionalGridColumn.FieldName = "S_TranspInternacional"
        Me.TranspInternacionalGridColumn.Name = "TranspInternacionalGridColumn"
        Me.TranspInternacionalGridColumn.OptionsColumn.AllowEdit = False
        Me.TranspInternacionalGridColumn.Visible = True
        Me.TranspInternacionalGridColumn.VisibleIndex = 3
        Me.TranspInternacionalGridColumn.Width = 132
        '
        'TranspInternRepositoryItemCheckEdit
        '
        Me.TranspInternRepositoryItemCheckEdit.AutoHeight = False
        Me.TranspInternRepositoryItemCheckEdit.CheckBoxOptions.Style = DevExpress.XtraEditors.Controls.CheckBoxStyle.SvgToggle1
        Me.TranspInternRepositoryItemCheckEdit.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.TranspInternRepositoryItemCheckEdit.DisplayValueChecked = """0"""
        Me.TranspInternRepositoryItemCheckEdit.DisplayValueGrayed = """1"""
        Me.TranspInternRepositoryItemCheckEdit.DisplayValueUnchecked = """1"""
        Me.TranspInternRepositoryItemCheckEdit.ImageOptions.ImageChecked = My.Resources.Resources.Check_Icon
        Me.TranspInternRepositoryItemCheckEdit.ImageOptions.ImageGrayed = My.Resources.Resources.Delete_Icon
        Me.TranspInternRepositoryItemCheckEdit.ImageOptions.ImageUnchecked = My.Resources.Resources.Delete_Icon
        Me.TranspInternRepositoryItemCheckEdit.Name = "TranspInternRepositoryItemCheckEdit"
        Me.TranspInternRepositoryItemCheckEdit.ValueChecked = "0"
        Me.TranspInternRepositoryItemCheckEdit.ValueUnchecked = "1"
        '
        'EntradaMercGridColumn
        '
        Me.EntradaMercGridColumn.Caption = "Entrada Mercancia"
        Me.EntradaMercGridColumn.FieldName = "S_EntradaMercancia"
        Me.EntradaMercGridColumn.Name = "EntradaMercGridColumn"
        Me.EntradaMercGridColumn.OptionsColumn.AllowEdit = False
        '
        'SalidaMercGridColumn
        '
        Me.SalidaMercGridColumn.Caption = "SalidaMercancia"
        Me.SalidaMercGridColumn.FieldName = "S_SalidaMercancia"
        Me.SalidaMercGridColumn.Name = "SalidaMercGridColumn"
        Me.SalidaMercGridColumn.OptionsColumn.AllowEdit = False
        '
        'ViaEntradaGridColumn
        '
        Me.ViaEntradaGridColumn.Caption = "Via Entrada"
        Me.ViaEntradaGridColumn.FieldName = "S_ViaEntrada"
        Me.ViaEntradaGridColumn.Name = "ViaEntradaGridColumn"
        Me.ViaEntradaGridColumn.OptionsColumn.AllowEdit = False
        '
        'ViaSalidaGridColumn
        '
        Me.ViaSalidaGridColumn.Caption = "Via Salida"
        Me.ViaSalidaGridColumn.FieldName = "S_ViaSalida"
        Me.ViaSalidaGridColumn.Name = "ViaSalidaGridColumn"
        Me.ViaSalidaGridColumn.OptionsColumn.AllowEdit = False
        '
        'PaisOrigenGridColumn
        '
        Me.PaisOrigenGridColumn.Caption = "País Origen"
        Me.PaisOrigenGridColumn.FieldName = "S_PaisOrigen"
        Me.PaisOrigenGridColumn.Name = "PaisOrigenGridColumn"
        Me.PaisOrigenGridColumn.OptionsColumn.AllowEdit = False
        '
        'PaisDestinoGridColumn
        '
        Me.PaisDestinoGridColumn.Caption = "Pais Destino"
        Me.PaisDestinoGridColumn.FieldName = "S_PaisDestino"
        Me.PaisDestinoGridColumn.Name = "PaisDestinoGridColumn"
        Me.PaisDestinoGridColumn.OptionsColumn.AllowEdit = False
        '
        'FilePathGridColumn
        '
        Me.FilePathGridColumn.Caption = "Ruta Origen"
        Me.FilePathGridColumn.FieldName = "FilePath"
        Me.FilePathGridColumn.Name = "FilePathGridColumn"
        Me.FilePathGridColumn.OptionsColumn.AllowEdit = False
        Me.FilePathGridColumn.Visible = True
        Me.FilePathGridColumn.VisibleIndex = 4
        Me.FilePathGridColumn.Width = 323
        '
        'ImportGridColumn
        '
        Me.ImportGridColumn.Caption = "Importado"
        Me.ImportGridColumn.ColumnEdit = Me.ImportRepositoryItemCheckEdit
        Me.ImportGridColumn.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.ImportGridColumn.FieldName = "IsImport"
        Me.ImportGridColumn.Name = "ImportGridColumn"
        Me.ImportGridColumn.OptionsColumn.AllowEdit = False
        Me.ImportGridColumn.Visible = True
        Me.ImportGridColumn.VisibleIndex = 5
        Me.ImportGridColumn.Width = 117
        '
        'ImportRepositoryItemCheckEdit
        '
        Me.ImportRepositoryItemCheckEdit.AutoHeight = False
        Me.ImportRepositoryItemCheckEdit.CheckBoxOptions.Style = DevExpress.XtraEditors.Controls.CheckBoxStyle.SvgToggle1
        Me.ImportRepositoryItemCheckEdit.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.ImportRepositoryItemCheckEdit.DisplayValueChecked = """1"""
        Me.ImportRepositoryItemCheckEdit.DisplayValueGrayed = "0"
        Me.ImportRepositoryItemCheckEdit.DisplayValueUnchecked = """0"""
        Me.ImportRepositoryItemCheckEdit.ImageOptions.ImageChecked = My.Resources.Resources.Check_Icon
        Me.ImportRepositoryItemCheckEdit.ImageOptions.ImageGrayed = My.Resources.Resources.Delete_Icon
        Me.ImportRepositoryItemCheckEdit.ImageOptions.ImageUnchecked = My.Resources.Resources.Delete_Icon
        Me.ImportRepositoryItemCheckEdit.Name = "ImportRepositoryItemCheckEdit"
        Me.ImportRepositoryItemCheckEdit.ReadOnly = True
        Me.ImportRepositoryItemCheckEdit.ValueChecked = "1"
        Me.ImportRepositoryItemCheckEdit.ValueGrayed = CType(0US, Short)
        Me.ImportRepositoryItemCheckEdit.ValueUnchecked = "0"
        '
        'Root
        '
        Me.Root.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.Root.GroupBordersVisible = False
        Me.Root.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.EmptySpaceItem1, Me.LayoutControlItem3, Me.LayoutControlItem1, Me.EmptySpaceItem2, Me.LayoutControlItem2})
        Me.Root.Name = "Root"
        Me.Root.Size = New System.Drawing.Size(780, 557)
        Me.Root.TextVisible = False
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(750, 0)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(10, 24)
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.ValidatedFilesGridControl
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 44)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(760, 493)
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.PathProcesadasTextEdit
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(362, 24)
        Me.LayoutControlItem1.Text = "Directorio de Procesado:"
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(118, 13)
        '
        'EmptySpaceItem2
        '
        Me.EmptySpaceItem2.AllowHotTrack = False
        Me.EmptySpaceItem2.Location = New System.Drawing.Point(0, 24)
        Me.EmptySpaceItem2.Name = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Size = New System.Drawing.Size(760, 20)
        Me.EmptySpaceItem2.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.PathErrorTextEdit
        Me.LayoutControlItem2.Location = New System.Drawing.Point(362, 0)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(388, 24)
        Me.LayoutControlItem2.Text = "Directorio de Errores:"
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(118, 13)
        '
        'CartaPorteImportForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(780, 718)
        Me.IconOptions.Icon = CType(resources.GetObject("CartaPorteImportForm.IconOptions.Icon"), System.Drawing.Icon)
        Me.Name = "CartaPorteImportForm"
        Me.Text = "Importacion de EDI Carta Porte"
        CType(Me.RibbonControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClientPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ClientPanel.ResumeLayout(False)
        CType(Me.GeneralSmallImageCollection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemProgressBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.PathErrorTextEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PathProcesadasTextEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ValidatedFilesGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ValidatedFilesGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TranspInternRepositoryItemCheckEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImportRepositoryItemCheckEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RibbonPage1 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroup1 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents ImportXMLBarButtonItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents DirectoryBarButtonItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents ValidatedFilesGridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents ValidatedFilesGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Root As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents FileGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents VersionGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents IdentificadorUUIDGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents NumeroGuiaIGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents DescripGuiaGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents PesoGuiaGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents InstruccionGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RFCRemitenteGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RFCContratanteGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RFCPagadorGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents IDRemitenteGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents IDContratanteGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents IDPagadorGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents SecuenciaESGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents NombreRemitenteGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents NumRegIdTribGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ResidenciaFiscalGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents TranspInternacionalGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents EntradaMercGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents SalidaMercGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ViaEntradaGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ViaSalidaGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents PaisOrigenGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents PaisDestinoGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents PathErrorTextEdit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents PathProcesadasTextEdit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem2 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents StartImportBarButtonItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents CancelImportBarButtonItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup2 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents FilePathGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents ImportRepositoryItemCheckEdit As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Private WithEvents ImportGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents TranspInternRepositoryItemCheckEdit As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
End Class
End Namespace
