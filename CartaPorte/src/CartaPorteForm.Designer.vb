Partial Class CartaPorteForm
    Inherits LORVAVEX.MINETRA.WinForms.eBookGeneralRibbonForm

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CartaPorteForm))
        Dim GridLevelNode1 As DevExpress.XtraGrid.GridLevelNode = New DevExpress.XtraGrid.GridLevelNode()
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
        Dim SuperToolTip5 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem9 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem5 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ToolTipSeparatorItem5 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipTitleItem10 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim SuperToolTip6 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem11 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem6 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ToolTipSeparatorItem6 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipTitleItem12 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim SuperToolTip7 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem13 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem7 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ToolTipSeparatorItem7 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipTitleItem14 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim SuperToolTip8 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem15 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem8 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ToolTipSeparatorItem8 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipTitleItem16 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim SuperToolTip9 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem17 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem9 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ToolTipTitleItem18 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim SuperToolTip10 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem19 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem10 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ToolTipSeparatorItem10 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipTitleItem20 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim SuperToolTip11 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem21 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem11 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ToolTipSeparatorItem11 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipTitleItem22 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim SuperToolTip12 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem23 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem12 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ToolTipSeparatorItem12 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipTitleItem24 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim SuperToolTip13 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem25 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem13 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ToolTipSeparatorItem13 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipTitleItem26 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim SuperToolTip14 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem27 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem14 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ToolTipTitleItem28 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Me.PagosGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.RelGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.PIdGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.PFechaGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.PImporteGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.PFolioSeriesGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.PBookIdGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.FolioNumberGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.PUUIDGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.cxcFolioPolizaP = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.cxcFolioPolizaCancP = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.PIsCancelledGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.PIsCancelledRepositoryItemCheckEdit = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.InvoicesGridControl = New DevExpress.XtraGrid.GridControl()
        Me.InvoicesGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumnId = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumnEmail = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumnSerie = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumnFolio = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.UUIDGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumnFecha = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.FechaTimbradoGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumnRfc = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumnRazonSocial = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumnSubtotal = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumnIva = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumnTotal = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumnCancelado = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumnCancelledOnSAT = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumnEstatusCancelacion = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumnCxcFolioPoliza = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumnCxcFolioPolizaCanc = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumnUsuario = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumnNoControl = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumnNoOrden = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumnNoRemision = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.CurrencyGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.CashGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.IsInGuardataGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.IsCancelledSATRepositoryItemCheckEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.GridColumnUltimoUSR = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.IsCancelledInGuardataGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.SaldoGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LiquidadoGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LiquidadoRepositoryItemCheckEdit = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.OperacionIdGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.OperationBookIdGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumnECancelacion = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ComprobanteBookIdGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.IsCancelledRepositoryItemCheckEdit = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.RepositoryItemCheckEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.LargeImage = New DevExpress.Utils.ImageCollection(Me.components)
        Me.XtraProgressControl1 = New LORVAVEX.MINETRA.WinForms.XtraProgressControl()
        Me.FilterPanelControl = New DevExpress.XtraEditors.PanelControl()
        Me.MonthComboBoxEdit = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.MonthLabelControl = New DevExpress.XtraEditors.LabelControl()
        Me.YearSpinEdit = New DevExpress.XtraEditors.SpinEdit()
        Me.YearLabelControl = New DevExpress.XtraEditors.LabelControl()
        Me.SearchSimpleButton = New DevExpress.XtraEditors.SimpleButton()
        Me.ViewBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.GeneralRibbonPage = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.GeneralRibbonPageGroup = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.ReSendBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.CopyOperationBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.RefacturacionBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.CancelBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.XMLViewerBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.VerPDFFileBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.VerAcuseBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.BuscarXFolioBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.AddAddendaBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.AgendarBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.DigitalizacionBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.ValidarVsSATBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.PagarFacturaBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItemFactoraje = New DevExpress.XtraBars.BarButtonItem()
        Me.CancelacionesPendientesBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.DigitalizadorRibbonPageGroup = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.GuardataRibbonPageGroup = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.GuardataBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.DalvatixRibbonPageGroup = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.DalvatixBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.RibbonPageGroup1 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.PreviewBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.ExportExcelBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.FilterBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.OtherToolsRibbonPageGroup = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.ExportWordBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.ExportXMLBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.ExportPDFBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.PrintBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItemHEB = New DevExpress.XtraBars.BarButtonItem()
        Me.ExportarAcuseBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.GeneralDefaultLookAndFeel = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        Me.SplashScreenManager1 = New DevExpress.XtraSplashScreen.SplashScreenManager(Me, GetType(LORVAVEX.MINETRA.Satelites.Dalvatix.eFacturasWinForms.WaitForm1), True, True)
        CType(Me.RibbonControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClientPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ClientPanel.SuspendLayout()
        CType(Me.GeneralSmallImageCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemProgressBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PagosGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PIsCancelledRepositoryItemCheckEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InvoicesGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InvoicesGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IsCancelledSATRepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LiquidadoRepositoryItemCheckEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IsCancelledRepositoryItemCheckEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LargeImage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FilterPanelControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FilterPanelControl.SuspendLayout()
        CType(Me.MonthComboBoxEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.YearSpinEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RibbonControl
        '
        Me.RibbonControl.ApplicationButtonImageOptions.Image = CType(resources.GetObject("RibbonControl.ApplicationButtonImageOptions.Image"), System.Drawing.Image)
        Me.RibbonControl.ExpandCollapseItem.Id = 0
        Me.RibbonControl.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.ViewBarButtonItem, Me.ReSendBarButtonItem, Me.CopyOperationBarButtonItem, Me.CancelBarButtonItem, Me.XMLViewerBarButtonItem, Me.ExportExcelBarButtonItem, Me.ExportXMLBarButtonItem, Me.ExportPDFBarButtonItem, Me.AddAddendaBarButtonItem, Me.FilterBarButtonItem, Me.PrintBarButtonItem, Me.BarButtonItemHEB, Me.ExportWordBarButtonItem, Me.AgendarBarButtonItem, Me.PreviewBarButtonItem, Me.GuardataBarButtonItem, Me.DigitalizacionBarButtonItem, Me.VerPDFFileBarButtonItem, Me.BuscarXFolioBarButtonItem, Me.VerAcuseBarButtonItem, Me.ExportarAcuseBarButtonItem, Me.ValidarVsSATBarButtonItem, Me.PagarFacturaBarButtonItem, Me.BarButtonItemFactoraje, Me.CancelacionesPendientesBarButtonItem, Me.RefacturacionBarButtonItem, Me.DalvatixBarButtonItem})
        Me.RibbonControl.LargeImages = Me.LargeImage
        Me.RibbonControl.MaxItemId = 36
        Me.RibbonControl.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.GeneralRibbonPage})
        Me.RibbonControl.SearchEditItem.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Far
        Me.RibbonControl.SearchEditItem.EditWidth = 150
        Me.RibbonControl.SearchEditItem.Id = -5000
        Me.RibbonControl.SearchEditItem.ImageOptions.AllowGlyphSkinning = DevExpress.Utils.DefaultBoolean.[False]
        Me.RibbonControl.Size = New System.Drawing.Size(1450, 130)
        Me.RibbonControl.Toolbar.ShowCustomizeItem = False
        '
        'ClientPanel
        '
        Me.ClientPanel.Controls.Add(Me.XtraProgressControl1)
        Me.ClientPanel.Controls.Add(Me.InvoicesGridControl)
        Me.ClientPanel.Controls.Add(Me.FilterPanelControl)
        Me.ClientPanel.Location = New System.Drawing.Point(0, 130)
        Me.ClientPanel.Size = New System.Drawing.Size(1450, 400)
        '
        'GeneralSmallImageCollection
        '
        Me.GeneralSmallImageCollection.ImageStream = CType(resources.GetObject("GeneralSmallImageCollection.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.GeneralSmallImageCollection.Images.SetKeyName(0, "exit_24_hot.png")
        Me.GeneralSmallImageCollection.Images.SetKeyName(1, "user_32.png")
        Me.GeneralSmallImageCollection.Images.SetKeyName(2, "win_32_hot.png")
        Me.GeneralSmallImageCollection.Images.SetKeyName(3, "Help.png")
        Me.GeneralSmallImageCollection.Images.SetKeyName(4, "isat.png")
        '
        'PagosGridView
        '
        Me.PagosGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.RelGridColumn, Me.PIdGridColumn, Me.PFechaGridColumn, Me.PImporteGridColumn, Me.PFolioSeriesGridColumn, Me.PBookIdGridColumn, Me.FolioNumberGridColumn, Me.PUUIDGridColumn, Me.cxcFolioPolizaP, Me.cxcFolioPolizaCancP, Me.PIsCancelledGridColumn})
        Me.PagosGridView.GridControl = Me.InvoicesGridControl
        Me.PagosGridView.Name = "PagosGridView"
        Me.PagosGridView.OptionsView.ShowGroupPanel = False
        '
        'RelGridColumn
        '
        Me.RelGridColumn.Caption = "UUIDRel"
        Me.RelGridColumn.FieldName = "UUID"
        Me.RelGridColumn.Name = "RelGridColumn"
        Me.RelGridColumn.Width = 300
        '
        'PIdGridColumn
        '
        Me.PIdGridColumn.Caption = "Id"
        Me.PIdGridColumn.FieldName = "NUM_DOC"
        Me.PIdGridColumn.Name = "PIdGridColumn"
        '
        'PFechaGridColumn
        '
        Me.PFechaGridColumn.Caption = "Fecha"
        Me.PFechaGridColumn.FieldName = "PFecha"
        Me.PFechaGridColumn.Name = "PFechaGridColumn"
        Me.PFechaGridColumn.OptionsColumn.AllowEdit = False
        Me.PFechaGridColumn.OptionsColumn.ReadOnly = True
        Me.PFechaGridColumn.Visible = True
        Me.PFechaGridColumn.VisibleIndex = 1
        Me.PFechaGridColumn.Width = 158
        '
        'PImporteGridColumn
        '
        Me.PImporteGridColumn.Caption = "Importe"
        Me.PImporteGridColumn.DisplayFormat.FormatString = "{0:c2}"
        Me.PImporteGridColumn.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.PImporteGridColumn.FieldName = "PImporte"
        Me.PImporteGridColumn.Name = "PImporteGridColumn"
        Me.PImporteGridColumn.OptionsColumn.AllowEdit = False
        Me.PImporteGridColumn.OptionsColumn.ReadOnly = True
        Me.PImporteGridColumn.Visible = True
        Me.PImporteGridColumn.VisibleIndex = 2
        Me.PImporteGridColumn.Width = 144
        '
        'PFolioSeriesGridColumn
        '
        Me.PFolioSeriesGridColumn.Caption = "Serie"
        Me.PFolioSeriesGridColumn.FieldName = "FolioSeries"
        Me.PFolioSeriesGridColumn.Name = "PFolioSeriesGridColumn"
        Me.PFolioSeriesGridColumn.OptionsColumn.AllowEdit = False
        Me.PFolioSeriesGridColumn.OptionsColumn.AllowFocus = False
        Me.PFolioSeriesGridColumn.OptionsColumn.ReadOnly = True
        Me.PFolioSeriesGridColumn.Visible = True
        Me.PFolioSeriesGridColumn.VisibleIndex = 3
        Me.PFolioSeriesGridColumn.Width = 126
        '
        'PBookIdGridColumn
        '
        Me.PBookIdGridColumn.Caption = "GridColumn1"
        Me.PBookIdGridColumn.FieldName = "BookId"
        Me.PBookIdGridColumn.Name = "PBookIdGridColumn"
        '
        'FolioNumberGridColumn
        '
        Me.FolioNumberGridColumn.Caption = "Folio"
        Me.FolioNumberGridColumn.FieldName = "FolioNumber"
        Me.FolioNumberGridColumn.Name = "FolioNumberGridColumn"
        Me.FolioNumberGridColumn.OptionsColumn.AllowEdit = False
        Me.FolioNumberGridColumn.OptionsColumn.AllowFocus = False
        Me.FolioNumberGridColumn.OptionsColumn.ReadOnly = True
        Me.FolioNumberGridColumn.Visible = True
        Me.FolioNumberGridColumn.VisibleIndex = 4
        Me.FolioNumberGridColumn.Width = 120
        '
        'PUUIDGridColumn
        '
        Me.PUUIDGridColumn.Caption = "UUID"
        Me.PUUIDGridColumn.FieldName = "PUUID"
        Me.PUUIDGridColumn.Name = "PUUIDGridColumn"
        Me.PUUIDGridColumn.OptionsColumn.AllowEdit = False
        Me.PUUIDGridColumn.OptionsColumn.ReadOnly = True
        Me.PUUIDGridColumn.Visible = True
        Me.PUUIDGridColumn.VisibleIndex = 0
        Me.PUUIDGridColumn.Width = 336
        '
        'cxcFolioPolizaP
        '
        Me.cxcFolioPolizaP.Caption = "FolioPoliza"
        Me.cxcFolioPolizaP.FieldName = "cxcFolioPoliza"
        Me.cxcFolioPolizaP.Name = "cxcFolioPolizaP"
        Me.cxcFolioPolizaP.OptionsColumn.AllowEdit = False
        Me.cxcFolioPolizaP.Visible = True
        Me.cxcFolioPolizaP.VisibleIndex = 5
        Me.cxcFolioPolizaP.Width = 133
        '
        'cxcFolioPolizaCancP
        '
        Me.cxcFolioPolizaCancP.Caption = "FolioPolizaCanc"
        Me.cxcFolioPolizaCancP.FieldName = "cxcFolioPolizaCanc"
        Me.cxcFolioPolizaCancP.Name = "cxcFolioPolizaCancP"
        Me.cxcFolioPolizaCancP.OptionsColumn.AllowEdit = False
        Me.cxcFolioPolizaCancP.Visible = True
        Me.cxcFolioPolizaCancP.VisibleIndex = 6
        Me.cxcFolioPolizaCancP.Width = 175
        '
        'PIsCancelledGridColumn
        '
        Me.PIsCancelledGridColumn.Caption = "Cancelado"
        Me.PIsCancelledGridColumn.ColumnEdit = Me.PIsCancelledRepositoryItemCheckEdit
        Me.PIsCancelledGridColumn.FieldName = "IsCancelled"
        Me.PIsCancelledGridColumn.Name = "PIsCancelledGridColumn"
        Me.PIsCancelledGridColumn.OptionsColumn.AllowEdit = False
        Me.PIsCancelledGridColumn.OptionsColumn.ReadOnly = True
        Me.PIsCancelledGridColumn.Visible = True
        Me.PIsCancelledGridColumn.VisibleIndex = 7
        Me.PIsCancelledGridColumn.Width = 150
        '
        'PIsCancelledRepositoryItemCheckEdit
        '
        Me.PIsCancelledRepositoryItemCheckEdit.AutoHeight = False
        Me.PIsCancelledRepositoryItemCheckEdit.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Standard3D
        Me.PIsCancelledRepositoryItemCheckEdit.Name = "PIsCancelledRepositoryItemCheckEdit"
        '
        'InvoicesGridControl
        '
        Me.InvoicesGridControl.Dock = System.Windows.Forms.DockStyle.Fill
        GridLevelNode1.LevelTemplate = Me.PagosGridView
        GridLevelNode1.RelationName = "Pagos"
        Me.InvoicesGridControl.LevelTree.Nodes.AddRange(New DevExpress.XtraGrid.GridLevelNode() {GridLevelNode1})
        Me.InvoicesGridControl.Location = New System.Drawing.Point(0, 27)
        Me.InvoicesGridControl.MainView = Me.InvoicesGridView
        Me.InvoicesGridControl.Name = "InvoicesGridControl"
        Me.InvoicesGridControl.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.IsCancelledRepositoryItemCheckEdit, Me.IsCancelledSATRepositoryItemCheckEdit1, Me.RepositoryItemCheckEdit1, Me.LiquidadoRepositoryItemCheckEdit, Me.PIsCancelledRepositoryItemCheckEdit})
        Me.InvoicesGridControl.Size = New System.Drawing.Size(1450, 373)
        Me.InvoicesGridControl.TabIndex = 9
        Me.InvoicesGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.InvoicesGridView, Me.PagosGridView})
        '
        'InvoicesGridView
        '
        Me.InvoicesGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumnId, Me.GridColumnEmail, Me.GridColumnSerie, Me.GridColumnFolio, Me.UUIDGridColumn, Me.GridColumnFecha, Me.FechaTimbradoGridColumn, Me.GridColumnRfc, Me.GridColumnRazonSocial, Me.GridColumnSubtotal, Me.GridColumnIva, Me.GridColumnTotal, Me.GridColumnCancelado, Me.GridColumnCancelledOnSAT, Me.GridColumnEstatusCancelacion, Me.GridColumnCxcFolioPoliza, Me.GridColumnCxcFolioPolizaCanc, Me.GridColumnUsuario, Me.GridColumnNoControl, Me.GridColumnNoOrden, Me.GridColumnNoRemision, Me.CurrencyGridColumn, Me.CashGridColumn, Me.IsInGuardataGridColumn, Me.GridColumnUltimoUSR, Me.IsCancelledInGuardataGridColumn, Me.SaldoGridColumn, Me.LiquidadoGridColumn, Me.OperacionIdGridColumn, Me.OperationBookIdGridColumn, Me.GridColumnECancelacion, Me.ComprobanteBookIdGridColumn})
        Me.InvoicesGridView.CustomizationFormBounds = New System.Drawing.Rectangle(607, 480, 216, 183)
        Me.InvoicesGridView.GridControl = Me.InvoicesGridControl
        Me.InvoicesGridView.GroupPanelText = "Arrastre la columna por la que desea agrupar."
        Me.InvoicesGridView.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "SubTotal", Me.GridColumnSubtotal, "{0:c2}"), New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "IVA", Me.GridColumnIva, "{0:c2}"), New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Total", Me.GridColumnTotal, "{0:c2}"), New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "IsInGuardata", Me.IsInGuardataGridColumn, "")})
        Me.InvoicesGridView.Name = "InvoicesGridView"
        Me.InvoicesGridView.OptionsView.ColumnAutoWidth = False
        Me.InvoicesGridView.OptionsView.ShowFooter = True
        '
        'GridColumnId
        '
        Me.GridColumnId.Caption = "Id"
        Me.GridColumnId.FieldName = "NUM_DOC"
        Me.GridColumnId.Name = "GridColumnId"
        Me.GridColumnId.OptionsColumn.AllowEdit = False
        '
        'GridColumnEmail
        '
        Me.GridColumnEmail.Caption = "Email"
        Me.GridColumnEmail.FieldName = "Email"
        Me.GridColumnEmail.Name = "GridColumnEmail"
        Me.GridColumnEmail.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Custom, "Email", "{0}")})
        Me.GridColumnEmail.Visible = True
        Me.GridColumnEmail.VisibleIndex = 0
        '
        'GridColumnSerie
        '
        Me.GridColumnSerie.Caption = "Serie"
        Me.GridColumnSerie.FieldName = "FolioSeries"
        Me.GridColumnSerie.Name = "GridColumnSerie"
        Me.GridColumnSerie.OptionsColumn.AllowEdit = False
        Me.GridColumnSerie.OptionsColumn.ReadOnly = True
        Me.GridColumnSerie.Visible = True
        Me.GridColumnSerie.VisibleIndex = 1
        '
        'GridColumnFolio
        '
        Me.GridColumnFolio.Caption = "Folio"
        Me.GridColumnFolio.FieldName = "FolioNumber"
        Me.GridColumnFolio.Name = "GridColumnFolio"
        Me.GridColumnFolio.OptionsColumn.AllowEdit = False
        Me.GridColumnFolio.OptionsColumn.ReadOnly = True
        Me.GridColumnFolio.Visible = True
        Me.GridColumnFolio.VisibleIndex = 2
        '
        'UUIDGridColumn
        '
        Me.UUIDGridColumn.Caption = "UUID"
        Me.UUIDGridColumn.FieldName = "UUID"
        Me.UUIDGridColumn.Name = "UUIDGridColumn"
        Me.UUIDGridColumn.OptionsColumn.AllowEdit = False
        Me.UUIDGridColumn.OptionsColumn.AllowFocus = False
        Me.UUIDGridColumn.OptionsColumn.ReadOnly = True
        Me.UUIDGridColumn.Visible = True
        Me.UUIDGridColumn.VisibleIndex = 3
        '
        'GridColumnFecha
        '
        Me.GridColumnFecha.Caption = "F. Facturacion"
        Me.GridColumnFecha.DisplayFormat.FormatString = "G"
        Me.GridColumnFecha.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.GridColumnFecha.FieldName = "InvoiceDate"
        Me.GridColumnFecha.Name = "GridColumnFecha"
        Me.GridColumnFecha.OptionsColumn.AllowEdit = False
        Me.GridColumnFecha.OptionsColumn.ReadOnly = True
        Me.GridColumnFecha.Visible = True
        Me.GridColumnFecha.VisibleIndex = 4
        '
        'FechaTimbradoGridColumn
        '
        Me.FechaTimbradoGridColumn.Caption = "Fecha Timbrado"
        Me.FechaTimbradoGridColumn.DisplayFormat.FormatString = "G"
        Me.FechaTimbradoGridColumn.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.FechaTimbradoGridColumn.FieldName = "FechaTimbrado"
        Me.FechaTimbradoGridColumn.Name = "FechaTimbradoGridColumn"
        Me.FechaTimbradoGridColumn.OptionsColumn.AllowEdit = False
        Me.FechaTimbradoGridColumn.OptionsColumn.AllowFocus = False
        Me.FechaTimbradoGridColumn.OptionsColumn.ReadOnly = True
        Me.FechaTimbradoGridColumn.Visible = True
        Me.FechaTimbradoGridColumn.VisibleIndex = 5
        '
        'GridColumnRfc
        '
        Me.GridColumnRfc.Caption = "RFC"
        Me.GridColumnRfc.FieldName = "ReceptorRFC"
        Me.GridColumnRfc.Name = "GridColumnRfc"
        Me.GridColumnRfc.OptionsColumn.AllowEdit = False
        Me.GridColumnRfc.OptionsColumn.ReadOnly = True
        Me.GridColumnRfc.Visible = True
        Me.GridColumnRfc.VisibleIndex = 6
        '
        'GridColumnRazonSocial
        '
        Me.GridColumnRazonSocial.Caption = "Razon Social"
        Me.GridColumnRazonSocial.FieldName = "ReceptorName"
        Me.GridColumnRazonSocial.Name = "GridColumnRazonSocial"
        Me.GridColumnRazonSocial.OptionsColumn.AllowEdit = False
        Me.GridColumnRazonSocial.OptionsColumn.ReadOnly = True
        Me.GridColumnRazonSocial.Visible = True
        Me.GridColumnRazonSocial.VisibleIndex = 7
        '
        'GridColumnSubtotal
        '
        Me.GridColumnSubtotal.Caption = "Subtotal"
        Me.GridColumnSubtotal.DisplayFormat.FormatString = "{0:c2}"
        Me.GridColumnSubtotal.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumnSubtotal.FieldName = "SubTotal"
        Me.GridColumnSubtotal.Name = "GridColumnSubtotal"
        Me.GridColumnSubtotal.OptionsColumn.AllowEdit = False
        Me.GridColumnSubtotal.OptionsColumn.ReadOnly = True
        Me.GridColumnSubtotal.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "SubTotal", "{0:c2}")})
        Me.GridColumnSubtotal.Visible = True
        Me.GridColumnSubtotal.VisibleIndex = 8
        '
        'GridColumnIva
        '
        Me.GridColumnIva.Caption = "IVA"
        Me.GridColumnIva.DisplayFormat.FormatString = "{0:c2}"
        Me.GridColumnIva.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumnIva.FieldName = "IVA"
        Me.GridColumnIva.Name = "GridColumnIva"
        Me.GridColumnIva.OptionsColumn.AllowEdit = False
        Me.GridColumnIva.OptionsColumn.ReadOnly = True
        Me.GridColumnIva.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "IVA", "{0:c2}")})
        Me.GridColumnIva.Visible = True
        Me.GridColumnIva.VisibleIndex = 9
        '
        'GridColumnTotal
        '
        Me.GridColumnTotal.Caption = "Total"
        Me.GridColumnTotal.DisplayFormat.FormatString = "{0:c2}"
        Me.GridColumnTotal.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumnTotal.FieldName = "Total"
        Me.GridColumnTotal.Name = "GridColumnTotal"
        Me.GridColumnTotal.OptionsColumn.AllowEdit = False
        Me.GridColumnTotal.OptionsColumn.ReadOnly = True
        Me.GridColumnTotal.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Total", "{0:c2}")})
        Me.GridColumnTotal.Visible = True
        Me.GridColumnTotal.VisibleIndex = 10
        '
        'GridColumnCancelado
        '
        Me.GridColumnCancelado.Caption = "EstatusCancelado"
        Me.GridColumnCancelado.FieldName = "isCancelled"
        Me.GridColumnCancelado.Name = "GridColumnCancelado"
        Me.GridColumnCancelado.OptionsColumn.AllowEdit = False
        Me.GridColumnCancelado.OptionsColumn.ReadOnly = True
        '
        'GridColumnCancelledOnSAT
        '
        Me.GridColumnCancelledOnSAT.Caption = "CanceladoSAT"
        Me.GridColumnCancelledOnSAT.FieldName = "isCancelledSAT"
        Me.GridColumnCancelledOnSAT.Name = "GridColumnCancelledOnSAT"
        Me.GridColumnCancelledOnSAT.OptionsColumn.AllowEdit = False
        Me.GridColumnCancelledOnSAT.OptionsColumn.ReadOnly = True
        Me.GridColumnCancelledOnSAT.Visible = True
        Me.GridColumnCancelledOnSAT.VisibleIndex = 11
        '
        'GridColumnEstatusCancelacion
        '
        Me.GridColumnEstatusCancelacion.Caption = "EstatusCancelación"
        Me.GridColumnEstatusCancelacion.FieldName = "EstatusCancelacion"
        Me.GridColumnEstatusCancelacion.Name = "GridColumnEstatusCancelacion"
        Me.GridColumnEstatusCancelacion.OptionsColumn.AllowEdit = False
        Me.GridColumnEstatusCancelacion.OptionsColumn.ReadOnly = True
        Me.GridColumnEstatusCancelacion.Visible = True
        Me.GridColumnEstatusCancelacion.VisibleIndex = 12
        '
        'GridColumnCxcFolioPoliza
        '
        Me.GridColumnCxcFolioPoliza.Caption = "cxcFolioPoliza"
        Me.GridColumnCxcFolioPoliza.FieldName = "cxcFolioPoliza"
        Me.GridColumnCxcFolioPoliza.Name = "GridColumnCxcFolioPoliza"
        Me.GridColumnCxcFolioPoliza.OptionsColumn.AllowEdit = False
        Me.GridColumnCxcFolioPoliza.OptionsColumn.ReadOnly = True
        Me.GridColumnCxcFolioPoliza.Visible = True
        Me.GridColumnCxcFolioPoliza.VisibleIndex = 14
        '
        'GridColumnCxcFolioPolizaCanc
        '
        Me.GridColumnCxcFolioPolizaCanc.Caption = "cxcFolioPolizaCanc"
        Me.GridColumnCxcFolioPolizaCanc.FieldName = "cxcFolioPolizaCanc"
        Me.GridColumnCxcFolioPolizaCanc.Name = "GridColumnCxcFolioPolizaCanc"
        Me.GridColumnCxcFolioPolizaCanc.OptionsColumn.AllowEdit = False
        Me.GridColumnCxcFolioPolizaCanc.OptionsColumn.AllowFocus = False
        Me.GridColumnCxcFolioPolizaCanc.OptionsColumn.ReadOnly = True
        Me.GridColumnCxcFolioPolizaCanc.Visible = True
        Me.GridColumnCxcFolioPolizaCanc.VisibleIndex = 15
        '
        'GridColumnUsuario
        '
        Me.GridColumnUsuario.Caption = "Usuario"
        Me.GridColumnUsuario.FieldName = "USUARIO"
        Me.GridColumnUsuario.Name = "GridColumnUsuario"
        Me.GridColumnUsuario.OptionsColumn.AllowEdit = False
        Me.GridColumnUsuario.OptionsColumn.ReadOnly = True
        '
        'GridColumnNoControl
        '
        Me.GridColumnNoControl.Caption = "No. Control"
        Me.GridColumnNoControl.FieldName = "NoControl"
        Me.GridColumnNoControl.Name = "GridColumnNoControl"
        Me.GridColumnNoControl.OptionsColumn.AllowEdit = False
        Me.GridColumnNoControl.OptionsColumn.ReadOnly = True
        '
        'GridColumnNoOrden
        '
        Me.GridColumnNoOrden.Caption = "No. Orden"
        Me.GridColumnNoOrden.FieldName = "NoDeOrden"
        Me.GridColumnNoOrden.Name = "GridColumnNoOrden"
        Me.GridColumnNoOrden.OptionsColumn.AllowEdit = False
        Me.GridColumnNoOrden.OptionsColumn.ReadOnly = True
        '
        'GridColumnNoRemision
        '
        Me.GridColumnNoRemision.Caption = "No. Remision"
        Me.GridColumnNoRemision.FieldName = "NoRemision"
        Me.GridColumnNoRemision.Name = "GridColumnNoRemision"
        Me.GridColumnNoRemision.OptionsColumn.AllowEdit = False
        Me.GridColumnNoRemision.OptionsColumn.ReadOnly = True
        '
        'CurrencyGridColumn
        '
        Me.CurrencyGridColumn.Caption = "Moneda"
        Me.CurrencyGridColumn.FieldName = "Moneda"
        Me.CurrencyGridColumn.Name = "CurrencyGridColumn"
        Me.CurrencyGridColumn.OptionsColumn.AllowEdit = False
        Me.CurrencyGridColumn.OptionsColumn.ReadOnly = True
        '
        'CashGridColumn
        '
        Me.CashGridColumn.Caption = "Tipo de Cambio"
        Me.CashGridColumn.DisplayFormat.FormatString = "{0:c2}"
        Me.CashGridColumn.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.CashGridColumn.FieldName = "Paridad"
        Me.CashGridColumn.Name = "CashGridColumn"
        Me.CashGridColumn.OptionsColumn.AllowEdit = False
        Me.CashGridColumn.OptionsColumn.ReadOnly = True
        '
        'IsInGuardataGridColumn
        '
        Me.IsInGuardataGridColumn.Caption = "En Guardata"
        Me.IsInGuardataGridColumn.ColumnEdit = Me.IsCancelledSATRepositoryItemCheckEdit1
        Me.IsInGuardataGridColumn.FieldName = "IsInGuardata"
        Me.IsInGuardataGridColumn.Name = "IsInGuardataGridColumn"
        Me.IsInGuardataGridColumn.OptionsColumn.AllowEdit = False
        Me.IsInGuardataGridColumn.OptionsColumn.ReadOnly = True
        Me.IsInGuardataGridColumn.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "IsInGuardata", "{0:c2}")})
        Me.IsInGuardataGridColumn.Visible = True
        Me.IsInGuardataGridColumn.VisibleIndex = 13
        '
        'IsCancelledSATRepositoryItemCheckEdit1
        '
        Me.IsCancelledSATRepositoryItemCheckEdit1.AutoHeight = False
        Me.IsCancelledSATRepositoryItemCheckEdit1.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Standard3D
        Me.IsCancelledSATRepositoryItemCheckEdit1.Name = "IsCancelledSATRepositoryItemCheckEdit1"
        '
        'GridColumnUltimoUSR
        '
        Me.GridColumnUltimoUSR.Caption = "UltimoUSR"
        Me.GridColumnUltimoUSR.FieldName = "UltimoUsr"
        Me.GridColumnUltimoUSR.Name = "GridColumnUltimoUSR"
        '
        'IsCancelledInGuardataGridColumn
        '
        Me.IsCancelledInGuardataGridColumn.Caption = "Cancelado en Guardata"
        Me.IsCancelledInGuardataGridColumn.ColumnEdit = Me.IsCancelledSATRepositoryItemCheckEdit1
        Me.IsCancelledInGuardataGridColumn.FieldName = "IsCancelledInGuardata"
        Me.IsCancelledInGuardataGridColumn.Name = "IsCancelledInGuardataGridColumn"
        Me.IsCancelledInGuardataGridColumn.OptionsColumn.AllowEdit = False
        Me.IsCancelledInGuardataGridColumn.OptionsColumn.ReadOnly = True
        Me.IsCancelledInGuardataGridColumn.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "IsCancelledInGuardata", "{0:c2}")})
        Me.IsCancelledInGuardataGridColumn.Visible = True
        Me.IsCancelledInGuardataGridColumn.VisibleIndex = 16
        '
        'SaldoGridColumn
        '
        Me.SaldoGridColumn.Caption = "Saldo"
        Me.SaldoGridColumn.DisplayFormat.FormatString = "{0:c2}"
        Me.SaldoGridColumn.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.SaldoGridColumn.FieldName = "Saldo"
        Me.SaldoGridColumn.Name = "SaldoGridColumn"
        Me.SaldoGridColumn.OptionsColumn.AllowEdit = False
        Me.SaldoGridColumn.OptionsColumn.ReadOnly = True
        Me.SaldoGridColumn.Visible = True
        Me.SaldoGridColumn.VisibleIndex = 17
        '
        'LiquidadoGridColumn
        '
        Me.LiquidadoGridColumn.Caption = "Liquidado"
        Me.LiquidadoGridColumn.ColumnEdit = Me.LiquidadoRepositoryItemCheckEdit
        Me.LiquidadoGridColumn.FieldName = "Liquidado"
        Me.LiquidadoGridColumn.Name = "LiquidadoGridColumn"
        Me.LiquidadoGridColumn.OptionsColumn.AllowEdit = False
        Me.LiquidadoGridColumn.OptionsColumn.ReadOnly = True
        Me.LiquidadoGridColumn.Visible = True
        Me.LiquidadoGridColumn.VisibleIndex = 18
        '
        'LiquidadoRepositoryItemCheckEdit
        '
        Me.LiquidadoRepositoryItemCheckEdit.AutoHeight = False
        Me.LiquidadoRepositoryItemCheckEdit.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Standard3D
        Me.LiquidadoRepositoryItemCheckEdit.Name = "LiquidadoRepositoryItemCheckEdit"
        '
        'OperacionIdGridColumn
        '
        Me.OperacionIdGridColumn.Caption = "ComprobanteId"
        Me.OperacionIdGridColumn.FieldName = "OperationId"
        Me.OperacionIdGridColumn.Name = "OperacionIdGridColumn"
        '
        'OperationBookIdGridColumn
        '
        Me.OperationBookIdGridColumn.Caption = "OperationBookId"
        Me.OperationBookIdGridColumn.FieldName = "OperationBookId"
        Me.OperationBookIdGridColumn.Name = "OperationBookIdGridColumn"
        '
        'GridColumnECancelacion
        '
        Me.GridColumnECancelacion.Caption = "EstatusCancelacion"
        Me.GridColumnECancelacion.FieldName = "EstatusCancelacion"
        Me.GridColumnECancelacion.Name = "GridColumnECancelacion"
        Me.GridColumnECancelacion.OptionsColumn.ReadOnly = True
        Me.GridColumnECancelacion.OptionsEditForm.Visible = DevExpress.Utils.DefaultBoolean.[True]
        '
        'ComprobanteBookIdGridColumn
        '
        Me.ComprobanteBookIdGridColumn.Caption = "ComprobanteBookId"
        Me.ComprobanteBookIdGridColumn.FieldName = "CVE_BLOQ"
        Me.ComprobanteBookIdGridColumn.Name = "ComprobanteBookIdGridColumn"
        '
        'IsCancelledRepositoryItemCheckEdit
        '
        Me.IsCancelledRepositoryItemCheckEdit.AutoHeight = False
        Me.IsCancelledRepositoryItemCheckEdit.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Standard3D
        Me.IsCancelledRepositoryItemCheckEdit.Name = "IsCancelledRepositoryItemCheckEdit"
        '
        'RepositoryItemCheckEdit1
        '
        Me.RepositoryItemCheckEdit1.AutoHeight = False
        Me.RepositoryItemCheckEdit1.CheckStyle = CType((DevExpress.XtraEditors.Controls.CheckStyles.SvgRadioItem4 Or DevExpress.XtraEditors.Controls.CheckStyles.SvgRadioItem5), DevExpress.XtraEditors.Controls.CheckStyles)
        Me.RepositoryItemCheckEdit1.DisplayValueChecked = "1"
        Me.RepositoryItemCheckEdit1.DisplayValueGrayed = "2"
        Me.RepositoryItemCheckEdit1.Name = "RepositoryItemCheckEdit1"
        '
        'LargeImage
        '
        Me.LargeImage.ImageSize = New System.Drawing.Size(32, 32)
        Me.LargeImage.ImageStream = CType(resources.GetObject("LargeImage.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.LargeImage.Images.SetKeyName(0, "Documents Search_32x32.png")
        Me.LargeImage.Images.SetKeyName(1, "Documents Delete_32x32.png")
        Me.LargeImage.Images.SetKeyName(2, "Mail Send Recieve 2_32x32.png")
        Me.LargeImage.Images.SetKeyName(3, "SpreadSheet Progress_32x32.png")
        Me.LargeImage.Images.SetKeyName(4, "Symbol Check_32x32.png")
        Me.LargeImage.Images.SetKeyName(5, "Symbol Up 2.png")
        Me.LargeImage.Images.SetKeyName(6, "XML Data 1_32x32.png")
        Me.LargeImage.Images.SetKeyName(7, "Copy.png")
        Me.LargeImage.Images.SetKeyName(8, "Table Row Add Before.png")
        Me.LargeImage.Images.SetKeyName(9, "iconoxml.jpg")
        Me.LargeImage.Images.SetKeyName(10, "exit_32_hot.png")
        Me.LargeImage.Images.SetKeyName(11, "Help.png")
        Me.LargeImage.Images.SetKeyName(12, "Printing-and-Publishing.png")
        Me.LargeImage.Images.SetKeyName(13, "Filter.png")
        Me.LargeImage.Images.SetKeyName(14, "Printer 2.png")
        Me.LargeImage.Images.SetKeyName(15, "1373486328_Microsoft Office 2007 Word.png")
        Me.LargeImage.Images.SetKeyName(16, "Calender New.png")
        Me.LargeImage.Images.SetKeyName(17, "Excel.png")
        Me.LargeImage.Images.SetKeyName(18, "Printer.png")
        Me.LargeImage.Images.SetKeyName(19, "Search.png")
        Me.LargeImage.Images.SetKeyName(20, "1383960032_Word_alt_1.png")
        Me.LargeImage.Images.SetKeyName(21, "1383959910_application-xml.png")
        Me.LargeImage.Images.SetKeyName(22, "1383959951_ACP_PDF 2_file_document.png")
        Me.LargeImage.Images.SetKeyName(23, "guardata-01.png")
        Me.LargeImage.Images.SetKeyName(24, "isat.png")
        Me.LargeImage.Images.SetKeyName(25, "Acuse.png")
        Me.LargeImage.Images.SetKeyName(26, "EDA_Icono.png")
        Me.LargeImage.Images.SetKeyName(27, "Check Check .png")
        Me.LargeImage.Images.SetKeyName(28, "Factoraje.png")
        Me.LargeImage.Images.SetKeyName(29, "Documents Refresh 2.png")
        Me.LargeImage.Images.SetKeyName(30, "dalvatix_48x48.ico")
        '
        'XtraProgressControl1
        '
        Me.XtraProgressControl1.Location = New System.Drawing.Point(480, 119)
        Me.XtraProgressControl1.MaxValue = 100
        Me.XtraProgressControl1.MinValue = 0
        Me.XtraProgressControl1.Name = "XtraProgressControl1"
        Me.XtraProgressControl1.ShowPorcentage = False
        Me.XtraProgressControl1.Size = New System.Drawing.Size(126, 121)
        Me.XtraProgressControl1.Step = 0
        Me.XtraProgressControl1.TabIndex = 11
        Me.XtraProgressControl1.Value = 0
        Me.XtraProgressControl1.Visible = False
        '
        'FilterPanelControl
        '
        Me.FilterPanelControl.Controls.Add(Me.MonthComboBoxEdit)
        Me.FilterPanelControl.Controls.Add(Me.MonthLabelControl)
        Me.FilterPanelControl.Controls.Add(Me.YearSpinEdit)
        Me.FilterPanelControl.Controls.Add(Me.YearLabelControl)
        Me.FilterPanelControl.Controls.Add(Me.SearchSimpleButton)
        Me.FilterPanelControl.Dock = System.Windows.Forms.DockStyle.Top
        Me.FilterPanelControl.Location = New System.Drawing.Point(0, 0)
        Me.FilterPanelControl.Name = "FilterPanelControl"
        Me.FilterPanelControl.Size = New System.Drawing.Size(1450, 27)
        Me.FilterPanelControl.TabIndex = 10
        '
        'MonthComboBoxEdit
        '
        Me.MonthComboBoxEdit.Location = New System.Drawing.Point(150, 2)
        Me.MonthComboBoxEdit.MenuManager = Me.RibbonControl
        Me.MonthComboBoxEdit.Name = "MonthComboBoxEdit"
        Me.MonthComboBoxEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.MonthComboBoxEdit.Properties.Items.AddRange(New Object() {"Enero", "Febrero", "Marzo", "Abril", "Mayo", "Junio", "Julio", "Agosto", "Septiembre", "Octubre", "Noviembre", "Diciembre"})
        Me.MonthComboBoxEdit.Size = New System.Drawing.Size(100, 20)
        Me.MonthComboBoxEdit.TabIndex = 6
        '
        'MonthLabelControl
        '
        Me.MonthLabelControl.Location = New System.Drawing.Point(123, 6)
        Me.MonthLabelControl.Name = "MonthLabelControl"
        Me.MonthLabelControl.Size = New System.Drawing.Size(23, 13)
        Me.MonthLabelControl.TabIndex = 5
        Me.MonthLabelControl.Text = "Mes:"
        '
        'YearSpinEdit
        '
        Me.YearSpinEdit.EditValue = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.YearSpinEdit.Location = New System.Drawing.Point(41, 2)
        Me.YearSpinEdit.MenuManager = Me.RibbonControl
        Me.YearSpinEdit.Name = "YearSpinEdit"
        Me.YearSpinEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.YearSpinEdit.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.YearSpinEdit.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.YearSpinEdit.Properties.IsFloatValue = False
        Me.YearSpinEdit.Properties.Mask.EditMask = "N00"
        Me.YearSpinEdit.Properties.MaxLength = 4
        Me.YearSpinEdit.Properties.MaxValue = New Decimal(New Integer() {2100, 0, 0, 0})
        Me.YearSpinEdit.Properties.MinValue = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.YearSpinEdit.Size = New System.Drawing.Size(61, 20)
        Me.YearSpinEdit.TabIndex = 4
        '
        'YearLabelControl
        '
        Me.YearLabelControl.Location = New System.Drawing.Point(12, 6)
        Me.YearLabelControl.Name = "YearLabelControl"
        Me.YearLabelControl.Size = New System.Drawing.Size(23, 13)
        Me.YearLabelControl.TabIndex = 3
        Me.YearLabelControl.Text = "Año:"
        '
        'SearchSimpleButton
        '
        Me.SearchSimpleButton.Location = New System.Drawing.Point(268, 1)
        Me.SearchSimpleButton.Name = "SearchSimpleButton"
        Me.SearchSimpleButton.Size = New System.Drawing.Size(75, 23)
        Me.SearchSimpleButton.TabIndex = 2
        Me.SearchSimpleButton.Text = "Buscar"
        '
        'ViewBarButtonItem
        '
        Me.ViewBarButtonItem.Caption = "Visualizar"
        Me.ViewBarButtonItem.Description = "Visualizar la factura seleccionada"
        Me.ViewBarButtonItem.Id = 7
        Me.ViewBarButtonItem.ImageOptions.LargeImageIndex = 0
        Me.ViewBarButtonItem.Name = "ViewBarButtonItem"
        ToolTipTitleItem1.Text = "Visualizar"
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "Visualizar la factura seleccionada"
        ToolTipTitleItem2.LeftIndent = 6
        ToolTipTitleItem2.Text = "RalleNia"
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        SuperToolTip1.Items.Add(ToolTipSeparatorItem1)
        SuperToolTip1.Items.Add(ToolTipTitleItem2)
        Me.ViewBarButtonItem.SuperTip = SuperToolTip1
        '
        'GeneralRibbonPage
        '
        Me.GeneralRibbonPage.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.GeneralRibbonPageGroup, Me.DigitalizadorRibbonPageGroup, Me.GuardataRibbonPageGroup, Me.DalvatixRibbonPageGroup, Me.RibbonPageGroup1, Me.OtherToolsRibbonPageGroup})
        Me.GeneralRibbonPage.Name = "GeneralRibbonPage"
        Me.GeneralRibbonPage.Text = "General"
        '
        'GeneralRibbonPageGroup
        '
        Me.GeneralRibbonPageGroup.ItemLinks.Add(Me.ViewBarButtonItem)
        Me.GeneralRibbonPageGroup.ItemLinks.Add(Me.ReSendBarButtonItem)
        Me.GeneralRibbonPageGroup.ItemLinks.Add(Me.CopyOperationBarButtonItem)
        Me.GeneralRibbonPageGroup.ItemLinks.Add(Me.RefacturacionBarButtonItem)
        Me.GeneralRibbonPageGroup.ItemLinks.Add(Me.CancelBarButtonItem)
        Me.GeneralRibbonPageGroup.ItemLinks.Add(Me.XMLViewerBarButtonItem)
        Me.GeneralRibbonPageGroup.ItemLinks.Add(Me.VerPDFFileBarButtonItem)
        Me.GeneralRibbonPageGroup.ItemLinks.Add(Me.VerAcuseBarButtonItem)
        Me.GeneralRibbonPageGroup.ItemLinks.Add(Me.BuscarXFolioBarButtonItem)
        Me.GeneralRibbonPageGroup.ItemLinks.Add(Me.AddAddendaBarButtonItem)
        Me.GeneralRibbonPageGroup.ItemLinks.Add(Me.AgendarBarButtonItem)
        Me.GeneralRibbonPageGroup.ItemLinks.Add(Me.DigitalizacionBarButtonItem)
        Me.GeneralRibbonPageGroup.ItemLinks.Add(Me.ValidarVsSATBarButtonItem)
        Me.GeneralRibbonPageGroup.ItemLinks.Add(Me.PagarFacturaBarButtonItem)
        Me.GeneralRibbonPageGroup.ItemLinks.Add(Me.BarButtonItemFactoraje)
        Me.GeneralRibbonPageGroup.ItemLinks.Add(Me.CancelacionesPendientesBarButtonItem)
        Me.GeneralRibbonPageGroup.Name = "GeneralRibbonPageGroup"
        Me.GeneralRibbonPageGroup.Text = "General"
        '
        'ReSendBarButtonItem
        '
        Me.ReSendBarButtonItem.Caption = "Reenviar"
        Me.ReSendBarButtonItem.Description = "Reenviar las facturas seleccionadas por correo electrónico a su respectivo desti" &
    "natario."
        Me.ReSendBarButtonItem.Id = 8
        Me.ReSendBarButtonItem.ImageOptions.LargeImageIndex = 2
        Me.ReSendBarButtonItem.Name = "ReSendBarButtonItem"
        ToolTipTitleItem3.Text = "Reenviar"
        ToolTipItem2.LeftIndent = 6
        ToolTipItem2.Text = "Reenviar las facturas seleccionadas por correo electrónico a su respectivo desti" &
    "natario."
        ToolTipTitleItem4.LeftIndent = 6
        ToolTipTitleItem4.Text = "RalleNia"
        SuperToolTip2.Items.Add(ToolTipTitleItem3)
        SuperToolTip2.Items.Add(ToolTipItem2)
        SuperToolTip2.Items.Add(ToolTipSeparatorItem2)
        SuperToolTip2.Items.Add(ToolTipTitleItem4)
        Me.ReSendBarButtonItem.SuperTip = SuperToolTip2
        '
        'CopyOperationBarButtonItem
        '
        Me.CopyOperationBarButtonItem.Caption = "Copiar Prefactura"
        Me.CopyOperationBarButtonItem.Description = "Copiar las prefacturas de las facturas seleccionadas"
        Me.CopyOperationBarButtonItem.Id = 9
        Me.CopyOperationBarButtonItem.ImageOptions.LargeImageIndex = 7
        Me.CopyOperationBarButtonItem.Name = "CopyOperationBarButtonItem"
        ToolTipTitleItem5.Text = "Copiar Prefactura"
        ToolTipItem3.LeftIndent = 6
        ToolTipItem3.Text = "Copiar las prefacturas de las facturas seleccionadas"
        ToolTipTitleItem6.LeftIndent = 6
        ToolTipTitleItem6.Text = "RalleNia"
        SuperToolTip3.Items.Add(ToolTipTitleItem5)
        SuperToolTip3.Items.Add(ToolTipItem3)
        SuperToolTip3.Items.Add(ToolTipSeparatorItem3)
        SuperToolTip3.Items.Add(ToolTipTitleItem6)
        Me.CopyOperationBarButtonItem.SuperTip = SuperToolTip3
        '
        'RefacturacionBarButtonItem
        '
        Me.RefacturacionBarButtonItem.Caption = "Refacturación"
        Me.RefacturacionBarButtonItem.Id = 34
        Me.RefacturacionBarButtonItem.ImageOptions.LargeImageIndex = 29
        Me.RefacturacionBarButtonItem.Name = "RefacturacionBarButtonItem"
        ToolTipTitleItem7.Text = "Refacturación"
        ToolTipItem4.LeftIndent = 6
        ToolTipItem4.Text = "Permite cancelar y refacturar en la fecha actual la factura seleccionada."
        ToolTipTitleItem8.LeftIndent = 6
        ToolTipTitleItem8.Text = "RalleNia"
        SuperToolTip4.Items.Add(ToolTipTitleItem7)
        SuperToolTip4.Items.Add(ToolTipItem4)
        SuperToolTip4.Items.Add(ToolTipSeparatorItem4)
        SuperToolTip4.Items.Add(ToolTipTitleItem8)
        Me.RefacturacionBarButtonItem.SuperTip = SuperToolTip4
        '
        'CancelBarButtonItem
        '
        Me.CancelBarButtonItem.Caption = "Cancelar"
        Me.CancelBarButtonItem.Description = "Cancelar la factura seleccionada."
        Me.CancelBarButtonItem.Id = 10
        Me.CancelBarButtonItem.ImageOptions.LargeImageIndex = 1
        Me.CancelBarButtonItem.Name = "CancelBarButtonItem"
        ToolTipTitleItem9.Text = "Cancelar"
        ToolTipItem5.LeftIndent = 6
        ToolTipItem5.Text = "Cancelar la factura seleccionada."
        ToolTipTitleItem10.LeftIndent = 6
        ToolTipTitleItem10.Text = "RalleNia"
        SuperToolTip5.Items.Add(ToolTipTitleItem9)
        SuperToolTip5.Items.Add(ToolTipItem5)
        SuperToolTip5.Items.Add(ToolTipSeparatorItem5)
        SuperToolTip5.Items.Add(ToolTipTitleItem10)
        Me.CancelBarButtonItem.SuperTip = SuperToolTip5
        '
        'XMLViewerBarButtonItem
        '
        Me.XMLViewerBarButtonItem.Caption = "Ver XML"
        Me.XMLViewerBarButtonItem.Description = "Visualizar el XML de la factura seleccionada."
        Me.XMLViewerBarButtonItem.Id = 11
        Me.XMLViewerBarButtonItem.ImageOptions.LargeImageIndex = 6
        Me.XMLViewerBarButtonItem.Name = "XMLViewerBarButtonItem"
        ToolTipTitleItem11.Text = "Ver XML"
        ToolTipItem6.LeftIndent = 6
        ToolTipItem6.Text = "Visualizar el XML de la factura seleccionada."
        ToolTipTitleItem12.LeftIndent = 6
        ToolTipTitleItem12.Text = "RalleNia"
        SuperToolTip6.Items.Add(ToolTipTitleItem11)
        SuperToolTip6.Items.Add(ToolTipItem6)
        SuperToolTip6.Items.Add(ToolTipSeparatorItem6)
        SuperToolTip6.Items.Add(ToolTipTitleItem12)
        Me.XMLViewerBarButtonItem.SuperTip = SuperToolTip6
        '
        'VerPDFFileBarButtonItem
        '
        Me.VerPDFFileBarButtonItem.Caption = "Ver PDF"
        Me.VerPDFFileBarButtonItem.Description = "Visualizar el PDF de la factura seleccionada."
        Me.VerPDFFileBarButtonItem.Id = 24
        Me.VerPDFFileBarButtonItem.ImageOptions.LargeImageIndex = 22
        Me.VerPDFFileBarButtonItem.Name = "VerPDFFileBarButtonItem"
        '
        'VerAcuseBarButtonItem
        '
        Me.VerAcuseBarButtonItem.Caption = "Ver Acuse"
        Me.VerAcuseBarButtonItem.Id = 27
        Me.VerAcuseBarButtonItem.ImageOptions.LargeImageIndex = 26
        Me.VerAcuseBarButtonItem.Name = "VerAcuseBarButtonItem"
        '
        'BuscarXFolioBarButtonItem
        '
        Me.BuscarXFolioBarButtonItem.Caption = "Buscar X Folio"
        Me.BuscarXFolioBarButtonItem.Id = 25
        Me.BuscarXFolioBarButtonItem.Name = "BuscarXFolioBarButtonItem"
        Me.BuscarXFolioBarButtonItem.Visibility = DevExpress.XtraBars.BarItemVisibility.OnlyInCustomizing
        '
        'AddAddendaBarButtonItem
        '
        Me.AddAddendaBarButtonItem.Caption = "Addenda"
        Me.AddAddendaBarButtonItem.Description = "Agrega la addenda a la factura seleccionada."
        Me.AddAddendaBarButtonItem.Id = 15
        Me.AddAddendaBarButtonItem.ImageOptions.LargeImageIndex = 8
        Me.AddAddendaBarButtonItem.Name = "AddAddendaBarButtonItem"
        ToolTipTitleItem13.Text = "Addenda"
        ToolTipItem7.LeftIndent = 6
        ToolTipItem7.Text = "Agrega la addenda a la factura seleccionada."
        ToolTipTitleItem14.LeftIndent = 6
        ToolTipTitleItem14.Text = "RalleNia"
        SuperToolTip7.Items.Add(ToolTipTitleItem13)
        SuperToolTip7.Items.Add(ToolTipItem7)
        SuperToolTip7.Items.Add(ToolTipSeparatorItem7)
        SuperToolTip7.Items.Add(ToolTipTitleItem14)
        Me.AddAddendaBarButtonItem.SuperTip = SuperToolTip7
        '
        'AgendarBarButtonItem
        '
        Me.AgendarBarButtonItem.Caption = "Programar envio"
        Me.AgendarBarButtonItem.Id = 20
        Me.AgendarBarButtonItem.ImageOptions.LargeImageIndex = 16
        Me.AgendarBarButtonItem.Name = "AgendarBarButtonItem"
        ToolTipTitleItem15.Text = "Programar Envio"
        ToolTipItem8.LeftIndent = 6
        ToolTipItem8.Text = "Mediante esta opción usted envia la factura a una sección especial de facturas c" &
    "alendarizadas que le permite llevar un control de cuando aplicar cada factura."
        ToolTipTitleItem16.LeftIndent = 6
        ToolTipTitleItem16.Text = "RalleNia"
        SuperToolTip8.Items.Add(ToolTipTitleItem15)
        SuperToolTip8.Items.Add(ToolTipItem8)
        SuperToolTip8.Items.Add(ToolTipSeparatorItem8)
        SuperToolTip8.Items.Add(ToolTipTitleItem16)
        Me.AgendarBarButtonItem.SuperTip = SuperToolTip8
        '
        'DigitalizacionBarButtonItem
        '
        Me.DigitalizacionBarButtonItem.Caption = "Digitalización"
        Me.DigitalizacionBarButtonItem.Id = 23
        Me.DigitalizacionBarButtonItem.Name = "DigitalizacionBarButtonItem"
        '
        'ValidarVsSATBarButtonItem
        '
        Me.ValidarVsSATBarButtonItem.Caption = "Validar en SAT"
        Me.ValidarVsSATBarButtonItem.Id = 29
        Me.ValidarVsSATBarButtonItem.ImageOptions.LargeImageIndex = 24
        Me.ValidarVsSATBarButtonItem.Name = "ValidarVsSATBarButtonItem"
        '
        'PagarFacturaBarButtonItem
        '
        Me.PagarFacturaBarButtonItem.Caption = "Pagar Factura"
        Me.PagarFacturaBarButtonItem.Id = 30
        Me.PagarFacturaBarButtonItem.ImageOptions.LargeImageIndex = 27
        Me.PagarFacturaBarButtonItem.Name = "PagarFacturaBarButtonItem"
        '
        'BarButtonItemFactoraje
        '
        Me.BarButtonItemFactoraje.Caption = "Pagar X Factoraje"
        Me.BarButtonItemFactoraje.Id = 32
        Me.BarButtonItemFactoraje.ImageOptions.LargeImageIndex = 28
        Me.BarButtonItemFactoraje.Name = "BarButtonItemFactoraje"
        '
        'CancelacionesPendientesBarButtonItem
        '
        Me.CancelacionesPendientesBarButtonItem.Caption = "Cancelaciones P."
        Me.CancelacionesPendientesBarButtonItem.Id = 33
        Me.CancelacionesPendientesBarButtonItem.ImageOptions.LargeImageIndex = 1
        Me.CancelacionesPendientesBarButtonItem.Name = "CancelacionesPendientesBarButtonItem"
        ToolTipTitleItem17.Text = "Cancelaciones pendientes"
        ToolTipItem9.LeftIndent = 6
        ToolTipItem9.Text = "Muestra los comprobantes que están en proceso de cancelación y que requieren una" &
    " respuesta de los clientes."
        ToolTipTitleItem18.LeftIndent = 6
        ToolTipTitleItem18.Text = "RalleNia"
        SuperToolTip9.Items.Add(ToolTipTitleItem17)
        SuperToolTip9.Items.Add(ToolTipItem9)
        SuperToolTip9.Items.Add(ToolTipTitleItem18)
        Me.CancelacionesPendientesBarButtonItem.SuperTip = SuperToolTip9
        '
        'DigitalizadorRibbonPageGroup
        '
        Me.DigitalizadorRibbonPageGroup.ItemLinks.Add(Me.DigitalizacionBarButtonItem)
        Me.DigitalizadorRibbonPageGroup.Name = "DigitalizadorRibbonPageGroup"
        Me.DigitalizadorRibbonPageGroup.Text = "Digitalizador"
        '
        'GuardataRibbonPageGroup
        '
        Me.GuardataRibbonPageGroup.ItemLinks.Add(Me.GuardataBarButtonItem)
        Me.GuardataRibbonPageGroup.Name = "GuardataRibbonPageGroup"
        Me.GuardataRibbonPageGroup.Text = "Guardata"
        Me.GuardataRibbonPageGroup.Visible = False
        '
        'GuardataBarButtonItem
        '
        Me.GuardataBarButtonItem.Caption = "Enviar a Guardata"
        Me.GuardataBarButtonItem.Id = 22
        Me.GuardataBarButtonItem.ImageOptions.LargeImageIndex = 23
        Me.GuardataBarButtonItem.Name = "GuardataBarButtonItem"
        '
        'DalvatixRibbonPageGroup
        '
        Me.DalvatixRibbonPageGroup.ItemLinks.Add(Me.DalvatixBarButtonItem)
        Me.DalvatixRibbonPageGroup.Name = "DalvatixRibbonPageGroup"
        Me.DalvatixRibbonPageGroup.Text = "Dalvatix"
        Me.DalvatixRibbonPageGroup.Visible = False
        '
        'DalvatixBarButtonItem
        '
        Me.DalvatixBarButtonItem.Caption = "Enviar a Dalvatix"
        Me.DalvatixBarButtonItem.Id = 35
        Me.DalvatixBarButtonItem.ImageOptions.LargeImageIndex = 30
        Me.DalvatixBarButtonItem.Name = "DalvatixBarButtonItem"
        '
        'RibbonPageGroup1
        '
        Me.RibbonPageGroup1.ItemLinks.Add(Me.PreviewBarButtonItem)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.ExportExcelBarButtonItem)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.FilterBarButtonItem)
        Me.RibbonPageGroup1.Name = "RibbonPageGroup1"
        Me.RibbonPageGroup1.Text = "Herramientas"
        '
        'PreviewBarButtonItem
        '
        Me.PreviewBarButtonItem.Caption = "Vista previa"
        Me.PreviewBarButtonItem.Id = 21
        Me.PreviewBarButtonItem.ImageOptions.LargeImageIndex = 18
        Me.PreviewBarButtonItem.Name = "PreviewBarButtonItem"
        '
        'ExportExcelBarButtonItem
        '
        Me.ExportExcelBarButtonItem.Caption = "Exportar a Excel"
        Me.ExportExcelBarButtonItem.Description = "Exportar la vista actual a una hoja de Excel."
        Me.ExportExcelBarButtonItem.Id = 12
        Me.ExportExcelBarButtonItem.ImageOptions.LargeImageIndex = 17
        Me.ExportExcelBarButtonItem.Name = "ExportExcelBarButtonItem"
        ToolTipTitleItem19.Text = "Exportar a Excel"
        ToolTipItem10.LeftIndent = 6
        ToolTipItem10.Text = "Exportar la vista actual a una hoja de Excel."
        ToolTipTitleItem20.LeftIndent = 6
        ToolTipTitleItem20.Text = "RalleNia"
        SuperToolTip10.Items.Add(ToolTipTitleItem19)
        SuperToolTip10.Items.Add(ToolTipItem10)
        SuperToolTip10.Items.Add(ToolTipSeparatorItem10)
        SuperToolTip10.Items.Add(ToolTipTitleItem20)
        Me.ExportExcelBarButtonItem.SuperTip = SuperToolTip10
        '
        'FilterBarButtonItem
        '
        Me.FilterBarButtonItem.Caption = "Buscar"
        Me.FilterBarButtonItem.Description = "Muestra o esconde el renglón de filtrado rápido."
        Me.FilterBarButtonItem.Id = 16
        Me.FilterBarButtonItem.ImageOptions.LargeImageIndex = 19
        Me.FilterBarButtonItem.Name = "FilterBarButtonItem"
        ToolTipTitleItem21.Text = "Filtrar"
        ToolTipItem11.LeftIndent = 6
        ToolTipItem11.Text = "Muestra o esconde el renglón de filtrado rápido."
        ToolTipTitleItem22.LeftIndent = 6
        ToolTipTitleItem22.Text = "RalleNia"
        SuperToolTip11.Items.Add(ToolTipTitleItem21)
        SuperToolTip11.Items.Add(ToolTipItem11)
        SuperToolTip11.Items.Add(ToolTipSeparatorItem11)
        SuperToolTip11.Items.Add(ToolTipTitleItem22)
        Me.FilterBarButtonItem.SuperTip = SuperToolTip11
        '
        'OtherToolsRibbonPageGroup
        '
        Me.OtherToolsRibbonPageGroup.ItemLinks.Add(Me.ExportWordBarButtonItem)
        Me.OtherToolsRibbonPageGroup.ItemLinks.Add(Me.ExportXMLBarButtonItem)
        Me.OtherToolsRibbonPageGroup.ItemLinks.Add(Me.ExportPDFBarButtonItem)
        Me.OtherToolsRibbonPageGroup.ItemLinks.Add(Me.PrintBarButtonItem)
        Me.OtherToolsRibbonPageGroup.ItemLinks.Add(Me.BarButtonItemHEB)
        Me.OtherToolsRibbonPageGroup.ItemLinks.Add(Me.BuscarXFolioBarButtonItem)
        Me.OtherToolsRibbonPageGroup.ItemLinks.Add(Me.ExportarAcuseBarButtonItem)
        Me.OtherToolsRibbonPageGroup.Name = "OtherToolsRibbonPageGroup"
        Me.OtherToolsRibbonPageGroup.Text = "Otras Herramientas"
        '
        'ExportWordBarButtonItem
        '
        Me.ExportWordBarButtonItem.Caption = "Exportar a Word"
        Me.ExportWordBarButtonItem.Id = 19
        Me.ExportWordBarButtonItem.ImageOptions.LargeImageIndex = 20
        Me.ExportWordBarButtonItem.Name = "ExportWordBarButtonItem"
        '
        'ExportXMLBarButtonItem
        '
        Me.ExportXMLBarButtonItem.Caption = "Exportar XML"
        Me.ExportXMLBarButtonItem.Description = "Exportar el xml de las facturas seleccionadas en un directorio en específico"
        Me.ExportXMLBarButtonItem.Id = 13
        Me.ExportXMLBarButtonItem.ImageOptions.LargeImageIndex = 21
        Me.ExportXMLBarButtonItem.Name = "ExportXMLBarButtonItem"
        ToolTipTitleItem23.Text = "Exportar XML"
        ToolTipItem12.LeftIndent = 6
        ToolTipItem12.Text = "Exportar el xml de las facturas seleccionadas en un directorio en específico"
        ToolTipTitleItem24.LeftIndent = 6
        ToolTipTitleItem24.Text = "RalleNia"
        SuperToolTip12.Items.Add(ToolTipTitleItem23)
        SuperToolTip12.Items.Add(ToolTipItem12)
        SuperToolTip12.Items.Add(ToolTipSeparatorItem12)
        SuperToolTip12.Items.Add(ToolTipTitleItem24)
        Me.ExportXMLBarButtonItem.SuperTip = SuperToolTip12
        '
        'ExportPDFBarButtonItem
        '
        Me.ExportPDFBarButtonItem.Caption = "Exportar PDF"
        Me.ExportPDFBarButtonItem.Description = "Exportar el formato en PDF de las facturas seleccionadas en un directorio en esp" &
    "ecifico."
        Me.ExportPDFBarButtonItem.Id = 14
        Me.ExportPDFBarButtonItem.ImageOptions.LargeImageIndex = 22
        Me.ExportPDFBarButtonItem.Name = "ExportPDFBarButtonItem"
        ToolTipTitleItem25.Text = "Exportar PDF"
        ToolTipItem13.LeftIndent = 6
        ToolTipItem13.Text = "Exportar el formato en PDF de las facturas seleccionadas en un directorio en esp" &
    "ecifico."
        ToolTipTitleItem26.LeftIndent = 6
        ToolTipTitleItem26.Text = "RalleNia"
        SuperToolTip13.Items.Add(ToolTipTitleItem25)
        SuperToolTip13.Items.Add(ToolTipItem13)
        SuperToolTip13.Items.Add(ToolTipSeparatorItem13)
        SuperToolTip13.Items.Add(ToolTipTitleItem26)
        Me.ExportPDFBarButtonItem.SuperTip = SuperToolTip13
        '
        'PrintBarButtonItem
        '
        Me.PrintBarButtonItem.Caption = "Imprimir PDF"
        Me.PrintBarButtonItem.Id = 17
        Me.PrintBarButtonItem.ImageOptions.LargeImageIndex = 14
        Me.PrintBarButtonItem.Name = "PrintBarButtonItem"
        ToolTipTitleItem27.Text = "Imprimir PDF"
        ToolTipItem14.LeftIndent = 6
        ToolTipItem14.Text = "Imprimir las facturas seleccionadas en la impresora predeterminada."
        ToolTipTitleItem28.LeftIndent = 6
        ToolTipTitleItem28.Text = "RalleNia"
        SuperToolTip14.Items.Add(ToolTipTitleItem27)
        SuperToolTip14.Items.Add(ToolTipItem14)
        SuperToolTip14.Items.Add(ToolTipTitleItem28)
        Me.PrintBarButtonItem.SuperTip = SuperToolTip14
        '
        'BarButtonItemHEB
        '
        Me.BarButtonItemHEB.Caption = "Mandar a HEB"
        Me.BarButtonItemHEB.Id = 18
        Me.BarButtonItemHEB.ImageOptions.LargeImageIndex = 5
        Me.BarButtonItemHEB.Name = "BarButtonItemHEB"
        Me.BarButtonItemHEB.Visibility = DevExpress.XtraBars.BarItemVisibility.OnlyInCustomizing
        '
        'ExportarAcuseBarButtonItem
        '
        Me.ExportarAcuseBarButtonItem.Caption = "Exportar Acuse"
        Me.ExportarAcuseBarButtonItem.Id = 28
        Me.ExportarAcuseBarButtonItem.ImageOptions.LargeImageIndex = 26
        Me.ExportarAcuseBarButtonItem.Name = "ExportarAcuseBarButtonItem"
        '
        'GeneralDefaultLookAndFeel
        '
        Me.GeneralDefaultLookAndFeel.LookAndFeel.SkinName = "DevExpress Style"
        '
        'SplashScreenManager1
        '
        Me.SplashScreenManager1.ClosingDelay = 500
        '
        'CartaPorteForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(1450, 561)
        Me.DescripcionFormulario = "Formulario que permite visualizar las facturas emitidas"
        Me.FechaCreacionFormulario = New Date(2019, 5, 22, 12, 58, 23, 0)
        Me.IconOptions.Icon = CType(resources.GetObject("xCPC600010.IconOptions.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "xCPC600010"
        Me.ProgramadorAutor = "Ing. Ramiro Soto Vega"
        Me.Text = "FACTURAS EMITIDAS"
        CType(Me.RibbonControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClientPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ClientPanel.ResumeLayout(False)
        CType(Me.GeneralSmallImageCollection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemProgressBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PagosGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PIsCancelledRepositoryItemCheckEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InvoicesGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InvoicesGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IsCancelledSATRepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LiquidadoRepositoryItemCheckEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IsCancelledRepositoryItemCheckEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LargeImage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FilterPanelControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FilterPanelControl.ResumeLayout(False)
        Me.FilterPanelControl.PerformLayout()
        CType(Me.MonthComboBoxEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.YearSpinEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
