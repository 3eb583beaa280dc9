' Designer code of Forms.CartaPorteForm (the waybill capture form), which the given pieces declare
' but whose InitializeComponent is missing. Every declared control is created and placed here.
Namespace Forms
Partial Public Class CartaPorteForm

    ''' <summary>
    ''' Builds every control first, then attaches the Load and Activated handlers, so they find the
    ''' layout already created.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        AddHandler Me.Load, AddressOf CartaPorteForm_Load
        AddHandler Me.Activated, AddressOf CartaPorteForm_Activated
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Skipped on the finalizer path (disposing False) or when no component container
            ' exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' In Finally so base cleanup still runs if disposing the container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.Root = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlGroup2 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlGroup3 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.TransporteLayoutControlGroup = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.TiposTransporteTabbedControlGroup = New DevExpress.XtraLayout.TabbedControlGroup()
        Me.TransporteFerroviarioLayoutControlGroup = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.AutotransporteFederalLayoutControlGroup = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.TransporteMaritimoLayoutControlGroup = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.TransporteAereoLayoutControlGroup = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.ExpedidoEnButtonEdit = New DevExpress.XtraEditors.ButtonEdit()
        Me.RFCReceptorButtonEdit = New DevExpress.XtraEditors.ButtonEdit()
        Me.ExpedidoEnLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.RFCReceptorLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.RibbonPage1 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup1 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.GuardarBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.FiguraTransporteLayoutControlGroup = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.CveTransporteButtonEdit = New DevExpress.XtraEditors.ButtonEdit()
        Me.TabbedControlGroup2 = New DevExpress.XtraLayout.TabbedControlGroup()
        Me.LayoutControlGroup15 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.OperadoresLayoutControlGroup = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlGroup13 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlGroup14 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.ClaveTransporteLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem7 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.OperadoresGridControl = New DevExpress.XtraGrid.GridControl()
        Me.OperadoresGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.OperBorrarSimpleButton = New DevExpress.XtraEditors.SimpleButton()
        Me.OperEditarSimpleButton = New DevExpress.XtraEditors.SimpleButton()
        Me.OperAgregarSimpleButton = New DevExpress.XtraEditors.SimpleButton()
        Me.LayoutControlItem11 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem12 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem10 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.PropEditarSimpleButton = New DevExpress.XtraEditors.SimpleButton()
        Me.PropBorrarSimpleButton = New DevExpress.XtraEditors.SimpleButton()
        Me.PropAgregarSimpleButton = New DevExpress.XtraEditors.SimpleButton()
        Me.ArreEditarSimpleButton = New DevExpress.XtraEditors.SimpleButton()
        Me.ArreBorrarSimpleButton = New DevExpress.XtraEditors.SimpleButton()
        Me.ArreAgregarSimpleButton = New DevExpress.XtraEditors.SimpleButton()
        Me.NotiEditarSimpleButton = New DevExpress.XtraEditors.SimpleButton()
        Me.NotiBorrarSimpleButton = New DevExpress.XtraEditors.SimpleButton()
        Me.NotiAgregarSimpleButton = New DevExpress.XtraEditors.SimpleButton()
        Me.LayoutControlItem23 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem24 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem22 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem15 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem13 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem14 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem17 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem16 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem18 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.UbicacionesGridControl = New DevExpress.XtraGrid.GridControl()
        Me.UbicacionesGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.UbicBorrarSimpleButton = New DevExpress.XtraEditors.SimpleButton()
        Me.UbicEditarSimpleButton = New DevExpress.XtraEditors.SimpleButton()
        Me.UbicAgregarOrigenSimpleButton = New DevExpress.XtraEditors.SimpleButton()
        Me.MercUnidadPesoButtonEdit = New DevExpress.XtraEditors.ButtonEdit()
        Me.MercBorrarSimpleButton = New DevExpress.XtraEditors.SimpleButton()
        Me.MercEditarSimpleButton = New DevExpress.XtraEditors.SimpleButton()
        Me.MercAgregarSimpleButton = New DevExpress.XtraEditors.SimpleButton()
        Me.ATFAnioModeloSpinEdit = New DevExpress.XtraEditors.SpinEdit()
        Me.ATFPlacaVMTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.ATFConfigVehicularButtonEdit = New DevExpress.XtraEditors.ButtonEdit()
        Me.ATFNombreAsegTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.ATFNumPermSCTTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.ATFPermSCTButtonEdit = New DevExpress.XtraEditors.ButtonEdit()
        Me.ATFPermisoSCTLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.ATFNumPermisoSCTLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.ATFNombreAseguradoraLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.ATFConfigVehicularLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.ATFPlacaVMLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.ATFAnioModeloVMLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.ATFRemolquesGridControl = New DevExpress.XtraGrid.GridControl()
        Me.ATFRemolquesGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.ATFRemolquesBorrarSimpleButton = New DevExpress.XtraEditors.SimpleButton()
        Me.ATFRemolquesEditarSimpleButton = New DevExpress.XtraEditors.SimpleButton()
        Me.ATFRemolquesAgregarSimpleButton = New DevExpress.XtraEditors.SimpleButton()
        Me.LayoutControlItem41 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem44 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem43 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem42 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.ATFSubTipoRemolqueGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ATFPlacaGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.EmptySpaceItem5 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.EmptySpaceItem6 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.EmptySpaceItem8 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.TMContenedoresGridControl = New DevExpress.XtraGrid.GridControl()
        Me.TMContenedoresGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.LayoutControlItem45 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TMCTipoContenedorGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.TMMatriculaContenedorGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.TMNumPrecintoGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.TMNumPolizaSeguroTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.TMNombreAseguradoraTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.TMNumPermisoSCTTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.TMPermisoSCTButtonEdit = New DevExpress.XtraEditors.ButtonEdit()
        Me.TMPermisoSCTLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TMNumPermisoSCTLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TMNombreAseguradoraLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TMNumPolizaSeguroLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TMCaladoSpinEdit = New DevExpress.XtraEditors.SpinEdit()
        Me.TMMangaSpinEdit = New DevExpress.XtraEditors.SpinEdit()
        Me.TMEsloraSpinEdit = New DevExpress.XtraEditors.SpinEdit()
        Me.TMNumCertificadoITCTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.TMTipoCargaButtonEdit = New DevExpress.XtraEditors.ButtonEdit()
        Me.TMUnidadesDeArqueoBrutoSpinEdit = New DevExpress.XtraEditors.SpinEdit()
        Me.TMNacionalidadEmbarcacionButtonEdit = New DevExpress.XtraEditors.ButtonEdit()
        Me.TMNombreEmbarcacionTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.TMAnioEmbarcacionSpinEdit = New DevExpress.XtraEditors.SpinEdit()
        Me.TMNumeroOMITextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.TMMatriculaTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.TMTipoEmbarcacionButtonEdit = New DevExpress.XtraEditors.ButtonEdit()
        Me.TMTipoEmbarcacionLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TMMatriculaLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TMNumeroOMILayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TMAnioEmbarcacionLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TMNombreEmbarcacionLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TMNacionalidadEmbarcacionLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TMUnidadesDeAqueoBrutoLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TMTipoCargaLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TMNumeroCertificadoITCLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TMEsloraLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TMMangaLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TMCaladoLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TMNumConocimientoEmbarcacionTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.TMNumViajeTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.TMNumAutorizacionNavieroButtonEdit = New DevExpress.XtraEditors.ButtonEdit()
        Me.TMNombreAgenteNavieroTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.TMLineaNavieraTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.TMLineaNavieraLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TMNumAutorizacionNavieroLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TMNumViajeLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TMNumConocEmbarcacionLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.MercNumTotalMercanciaSpinEdit = New DevExpress.XtraEditors.SpinEdit()
        Me.MercPesoBrutoTotalSpinEdit = New DevExpress.XtraEditors.SpinEdit()
        Me.MercCargoPorTasacionSpinEdit = New DevExpress.XtraEditors.SpinEdit()
        Me.MercPesoNetoTotalSpinEdit = New DevExpress.XtraEditors.SpinEdit()
        Me.EmptySpaceItem12 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.EmptySpaceItem13 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.EmptySpaceItem14 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.EmptySpaceItem15 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.EmptySpaceItem16 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.EmptySpaceItem17 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.EmptySpaceItem18 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.TMNombreAgenteNavieroLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem20 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.TAResidenciaFiscalEmbarcadorButtonEdit = New DevExpress.XtraEditors.ButtonEdit()
        Me.TANumRegTribEmbarcadorTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.TANombreEmbarcadorTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.TARFCEmbarcadorButtonEdit = New DevExpress.XtraEditors.ButtonEdit()
        Me.TAResidenciaFiscalTransportistaButtonEdit = New DevExpress.XtraEditors.ButtonEdit()
        Me.TACodigoTransportistaButtonEdit = New DevExpress.XtraEditors.ButtonEdit()
        Me.TANumRegTribTransportistaTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.TANombreTransportistaTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.TARFCTransportistaButtonEdit = New DevExpress.XtraEditors.ButtonEdit()
        Me.TALugarContratoTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.TANumeroGuiaTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.TANumPolizaSeguroTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.TANombreAseguradoraTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.TAMatriculaAeronaveTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.TANumPermisoSCTTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.TAPermisoSCTButtonEdit = New DevExpress.XtraEditors.ButtonEdit()
        Me.TAPermisoSCTLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TANumPermisoSCTLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TAMatriculaAeronaveLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TANombreAseguradoraLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TANumPolizaSeguroLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TANumeroGuiaLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TALugarContratoLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TARFCTranLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TANombreTranLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TANumRegIdTribTranLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TACodigoTransportistaLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TAResidenciaFiscalTranLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TARFCEmbLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TANombreEmbLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TANumRegIdTribEmbLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TAResidenciaFiscalEmbLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup16 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.EmptySpaceItem22 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.EmptySpaceItem24 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlGroup17 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.EmptySpaceItem23 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.EmptySpaceItem25 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.TMContenedoresAgregarSimpleButton = New DevExpress.XtraEditors.SimpleButton()
        Me.TMContenedoresEditarSimpleButton = New DevExpress.XtraEditors.SimpleButton()
        Me.TMContenedoresBorrarSimpleButton = New DevExpress.XtraEditors.SimpleButton()
        Me.LayoutControlItem83 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem84 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem85 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem28 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.EmptySpaceItem27 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.EmptySpaceItem9 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.EmptySpaceItem29 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.EmptySpaceItem30 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.EmptySpaceItem31 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.TFCarrosGridControl = New DevExpress.XtraGrid.GridControl()
        Me.TFCarrosGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.TFDerechosDePasoGridControl = New DevExpress.XtraGrid.GridControl()
        Me.TFDerechosDePasoGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.TFConcecionarioButtonEdit = New DevExpress.XtraEditors.ButtonEdit()
        Me.TFNumPolizaSeguroTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.TFNombreAseguradoraTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.TFTipoDeServicioButtonEdit = New DevExpress.XtraEditors.ButtonEdit()
        Me.TFTipoServicioLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TFNombreAseguradoraLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TFNumPolizaSeguroLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TFConcecionarioLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem90 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem91 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TFTipoCarroGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.TFMatriculaCarroGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.TFGuiaCarroGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.TFToneladasNetasCarroGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.TFTipoDerechoDePasoGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.TFKilometrajePagadoGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.TFDerPasoAgregarSimpleButton = New DevExpress.XtraEditors.SimpleButton()
        Me.TFDerPasoEditarSimpleButton = New DevExpress.XtraEditors.SimpleButton()
        Me.TFDerPasoBorrarSimpleButton = New DevExpress.XtraEditors.SimpleButton()
        Me.TFCarrosAgregarSimpleButton = New DevExpress.XtraEditors.SimpleButton()
        Me.TFCarrosEditarSimpleButton = New DevExpress.XtraEditors.SimpleButton()
        Me.TFCarrosBorrarSimpleButton = New DevExpress.XtraEditors.SimpleButton()
        Me.LayoutControlGroup18 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem92 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem93 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem94 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup19 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem95 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem96 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem97 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TFCarrosContenedoresGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.TFTipoContenedorGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.TFPesoContenedorVacioGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.TFPesoNetoMercanciaGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.EmptySpaceItem33 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.EmptySpaceItem34 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.EmptySpaceItem35 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.EmptySpaceItem36 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.TabbedControlGroup3 = New DevExpress.XtraLayout.TabbedControlGroup()
        Me.LayoutControlGroup20 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlGroup21 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.UbicacionesLayoutControlGroup = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem19 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem25 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem20 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem21 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup23 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlGroup24 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.MercanciasLayoutControlGroup = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem28 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem27 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem26 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.MercPesoBrutoTotalLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.MercUnidadPesoLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.MercNumTotalMercanciasLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.MercCargoPorTasacionLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem4 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.MercPesoNetoTotalLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.CtrL_UbicacionOrigen = New Controles.CTRL_Ubicacion()
        Me.CtrL_UbicacionDestino = New Controles.CTRL_Ubicacion()
        Me.LayoutControlItem89 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TotalDIstanciaRecorridaSpinEdit = New DevExpress.XtraEditors.SpinEdit()
        Me.ViaEntradaSalidaButtonEdit = New DevExpress.XtraEditors.ButtonEdit()
        Me.EntradaSalidaComboBoxEdit = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.TranspInternacionalCheckEdit = New DevExpress.XtraEditors.CheckEdit()
        Me.LayoutControlGroup26 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.TransporteInternacionalLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EntradaSalidaLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.ViaEntradaSalidaLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TotalDistanciaRecorridaLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem19 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.ReferenciaTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.NumInteriorTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.NumExteriorTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.CalleTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.RazonSocialTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.NombreComercialTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.LayoutControlGroup27 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.PaisLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EstadoLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.CodigoPostalLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.MunicipioLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LocalidadLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem21 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.EmptySpaceItem37 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.ColoniaLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.CalleLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.NumeroExteriorLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.ReferenciaLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.NumeroInteriorLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem38 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.EmptySpaceItem39 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.NombreComercialLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.RazonSocialLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem40 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.NumOrdenTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.CondPagoTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.CorreoTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.EmptySpaceItem42 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.EmptySpaceItem3 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.CorreoLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup28 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.CondicionesDePagoLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.MetodoPagoLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.FormaPagoLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.MonedaLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.NumOrdenLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.EmptySpaceItem41 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.NumRegIdTribTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.UsoCFDILayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.ResidenciaFiscalLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.NumRegIdTribLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem43 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.SubtotalLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.DescuentoLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.IVACalculadoLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TotalAPagarLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup25 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.EmptySpaceItem10 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.MercanciasGridControl = New DevExpress.XtraGrid.GridControl()
        Me.MercanciasGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.LayoutControlGroup29 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.MercBienesTranspGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.MercClaveSTCCGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.MercDescripcionGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.MercCantidadGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.MercClaveUnidadGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.MercUnidadGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.MercDimensionesGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.MercMaterialPeligrosoGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.MercCveMaterialPeligrosoGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.MercEmbalajeGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.MercDescripEmbalajeGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.MercPesoEnKgGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.MercValorMercanciaGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.MercMonedaGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.MercFraccionArancelariaGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.MercUUIDComercioExtGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.MercUnidadPesoGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.MercPesoBrutoGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.MercPesoNetoGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.MercPesoTaraGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.MercNumPiezasGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.UbicIDUbicacionGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.UbicRFCGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.UbicNombreGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.UbicNumRegIdTribGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.UbicResidenciaFiscalGridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.UbicNumEstacionGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.UbicNombreEstacionGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.UbicNavegacionTraficoGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.UbicFechaHoraGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.UbicTipoEstacionGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.UbicDistanciaRecorridaGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.UbicCalleGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.UbicNumeroExteriorGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.UbicNumeroInteriorGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.UbicColoniaGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.UbicLocalidadGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.UbicReferenciaGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.UbicMunicipioGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.UbicEstadoGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.UbicPaisGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.UbicCodigoPostalGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.CantidadTransportaGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.CanTrCantidadGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.CanTrIDOrigenGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.CanTrIDDestinoGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.CanTrCveTransporteGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.NotificadosGridControl = New DevExpress.XtraGrid.GridControl()
        Me.NotificadosGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.NotifRFCGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.NotifNombreGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.NotifNumRegIdTribGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.NotifResidenciaFiscalGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.NotifPaisGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.NotifEstadoGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.NotifMunicipioGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.NotifLocalidadGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.NotifColoniaGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.NotifCodigoPostalGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.NotifCalleGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.NotifNumExteriorGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.NotifNumInteriorGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.NotifReferenciaGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ArrendatariosGridControl = New DevExpress.XtraGrid.GridControl()
        Me.ArrendatariosGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.ArrenRFCGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ArrenNombreGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ArrenNumRegIdTribGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ArrenResidenciaFiscalGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ArrenPaisGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ArrenEstadoGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ArrenMunicipioGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ArrenLocalidadGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ArrenColoniaGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ArrenCodigoPostalGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ArrenCalleGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ArrenNumExteriorGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ArrenNumInteriorGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ArrenReferenciaGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.PropietariosGridControl = New DevExpress.XtraGrid.GridControl()
        Me.PropietariosGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.PropRFCGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.PropNombreGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.PropNumRegIdTribGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.PropResidenciaFiscalGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.PropPaisGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.PropEstadoGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.PropMunicipioGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.PropLocalidadGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.PropColoniaGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.PropCodigoPostalGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.PropCalleGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.PropNumExteriorGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.PropNumInteriorGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.PropReferenciaGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.OperRFCGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.OperNombreGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.OperNumRegIdTribGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.OperResidenciaFiscalGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.OperNumLicenciaGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.OperPaisGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.OperEstadoGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.OperMunicipioGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.OperLocalidadGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.OperColoniaGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.OperCodigoPostalGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.OperCalleGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.OperNumExteriorGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.OperNumInteriorGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.OperReferenciaGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LayoutControlItem127 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.AutotransporteFederalCheckEdit = New DevExpress.XtraEditors.CheckEdit()
        Me.TransporteMaritimoCheckEdit = New DevExpress.XtraEditors.CheckEdit()
        Me.TransporteAereoCheckEdit = New DevExpress.XtraEditors.CheckEdit()
        Me.TransporteFerroviarioCheckEdit = New DevExpress.XtraEditors.CheckEdit()
        Me.TabbedControlGroup4 = New DevExpress.XtraLayout.TabbedControlGroup()
        Me.LayoutControlGroup22 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.AutoTransporteFederalCheckLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TransporteMaritimoCheckLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TransporteAereoCheckLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TransporteFerroviarioCheckLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.UbicAgregarDestinoSimpleButton = New DevExpress.XtraEditors.SimpleButton()
        Me.LayoutControlItem131 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.PaisButtonEdit = New DevExpress.XtraEditors.ButtonEdit()
        Me.CodigoPostalButtonEdit = New DevExpress.XtraEditors.ButtonEdit()
        Me.EstadoButtonEdit = New DevExpress.XtraEditors.ButtonEdit()
        Me.MunicipioButtonEdit = New DevExpress.XtraEditors.ButtonEdit()
        Me.LocalidadButtonEdit = New DevExpress.XtraEditors.ButtonEdit()
        Me.ColoniaButtonEdit = New DevExpress.XtraEditors.ButtonEdit()
        Me.MetodoPagoButtonEdit = New DevExpress.XtraEditors.ButtonEdit()
        Me.FormaPagoButtonEdit = New DevExpress.XtraEditors.ButtonEdit()
        Me.UsoCFDIButtonEdit = New DevExpress.XtraEditors.ButtonEdit()
        Me.MonedaButtonEdit = New DevExpress.XtraEditors.ButtonEdit()
        Me.ConceptosGridControl = New DevExpress.XtraGrid.GridControl()
        Me.ConceptosGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.ConcClaveProductoGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ConcClaveProdServGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ConcCantidadGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ConcClaveUnidadGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ConcMedidaGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ConcDescripcionGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ConcValorUnitarioGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ConcDescuentoGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ConcIVAPorcientoGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ConcIVAImporteGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ConcImporteGridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LayoutControlGroup6 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.EmptySpaceItem11 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem132 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.ConcBorrarSimpleButton = New DevExpress.XtraEditors.SimpleButton()
        Me.ConcEditarSimpleButton = New DevExpress.XtraEditors.SimpleButton()
        Me.ConcAgregarSimpleButton = New DevExpress.XtraEditors.SimpleButton()
        Me.LayoutControlItem135 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem134 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem133 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SubtotalTextEdit = New DevExpress.XtraEditors.SpinEdit()
        Me.DescuentoTextEdit = New DevExpress.XtraEditors.SpinEdit()
        Me.IVACalculadoTextEdit = New DevExpress.XtraEditors.SpinEdit()
        Me.TotalAPagarTextEdit = New DevExpress.XtraEditors.SpinEdit()
        Me.ResidenciaFiscalButtonEdit = New DevExpress.XtraEditors.ButtonEdit()
        Me.EmptySpaceItem26 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.ATFNumPolizaSeguroTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.ATFNumPolizaSeguroLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.GuardarBorradorBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.ATFButtonEdit = New DevExpress.XtraEditors.ButtonEdit()
        Me.ATFLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem2 = New DevExpress.XtraLayout.EmptySpaceItem()
        Dim GridLevelNode1 As DevExpress.XtraGrid.GridLevelNode = New DevExpress.XtraGrid.GridLevelNode()
        Dim GridLevelNode2 As DevExpress.XtraGrid.GridLevelNode = New DevExpress.XtraGrid.GridLevelNode()
        CType(Me.RibbonControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClientPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ClientPanel.SuspendLayout()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.OperadoresGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OperadoresGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UbicacionesGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UbicacionesGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ATFRemolquesGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ATFRemolquesGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TMContenedoresGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TMContenedoresGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TFCarrosGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TFCarrosGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TFDerechosDePasoGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TFDerechosDePasoGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TFCarrosContenedoresGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MercanciasGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MercanciasGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CantidadTransportaGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NotificadosGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NotificadosGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ArrendatariosGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ArrendatariosGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PropietariosGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PropietariosGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ConceptosGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ConceptosGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'RibbonControl
        Me.RibbonControl.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.GuardarBarButtonItem, Me.GuardarBorradorBarButtonItem})
        Me.RibbonControl.MaxItemId = 3
        Me.RibbonControl.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.RibbonPage1})
        'ClientPanel
        Me.ClientPanel.Controls.Add(Me.LayoutControl1)
        'RibbonPage1
        Me.RibbonPage1.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup1})
        Me.RibbonPage1.Name = "RibbonPage1"
        Me.RibbonPage1.Text = "Opciones"
        'RibbonPageGroup1
        Me.RibbonPageGroup1.ItemLinks.Add(Me.GuardarBarButtonItem)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.GuardarBorradorBarButtonItem)
        Me.RibbonPageGroup1.Name = "RibbonPageGroup1"
        Me.RibbonPageGroup1.Text = "General"
        'GuardarBarButtonItem
        Me.GuardarBarButtonItem.Caption = "Guardar"
        Me.GuardarBarButtonItem.Id = 1
        Me.GuardarBarButtonItem.Name = "GuardarBarButtonItem"
        'GuardarBorradorBarButtonItem
        Me.GuardarBorradorBarButtonItem.Caption = "Guardar borrador"
        Me.GuardarBorradorBarButtonItem.Id = 2
        Me.GuardarBorradorBarButtonItem.Name = "GuardarBorradorBarButtonItem"
        'LayoutControl1
        Me.LayoutControl1.Controls.Add(Me.ExpedidoEnButtonEdit)
        Me.LayoutControl1.Controls.Add(Me.RFCReceptorButtonEdit)
        Me.LayoutControl1.Controls.Add(Me.CveTransporteButtonEdit)
        Me.LayoutControl1.Controls.Add(Me.OperadoresGridControl)
        Me.LayoutControl1.Controls.Add(Me.OperBorrarSimpleButton)
        Me.LayoutControl1.Controls.Add(Me.OperEditarSimpleButton)
        Me.LayoutControl1.Controls.Add(Me.OperAgregarSimpleButton)
        Me.LayoutControl1.Controls.Add(Me.PropEditarSimpleButton)
        Me.LayoutControl1.Controls.Add(Me.PropBorrarSimpleButton)
        Me.LayoutControl1.Controls.Add(Me.PropAgregarSimpleButton)
        Me.LayoutControl1.Controls.Add(Me.ArreEditarSimpleButton)
        Me.LayoutControl1.Controls.Add(Me.ArreBorrarSimpleButton)
        Me.LayoutControl1.Controls.Add(Me.ArreAgregarSimpleButton)
        Me.LayoutControl1.Controls.Add(Me.NotiEditarSimpleButton)
        Me.LayoutControl1.Controls.Add(Me.NotiBorrarSimpleButton)
        Me.LayoutControl1.Controls.Add(Me.NotiAgregarSimpleButton)
        Me.LayoutControl1.Controls.Add(Me.UbicacionesGridControl)
        Me.LayoutControl1.Controls.Add(Me.UbicBorrarSimpleButton)
        Me.LayoutControl1.Controls.Add(Me.UbicEditarSimpleButton)
        Me.LayoutControl1.Controls.Add(Me.UbicAgregarOrigenSimpleButton)
        Me.LayoutControl1.Controls.Add(Me.MercUnidadPesoButtonEdit)
        Me.LayoutControl1.Controls.Add(Me.MercBorrarSimpleButton)
        Me.LayoutControl1.Controls.Add(Me.MercEditarSimpleButton)
        Me.LayoutControl1.Controls.Add(Me.MercAgregarSimpleButton)
        Me.LayoutControl1.Controls.Add(Me.ATFAnioModeloSpinEdit)
        Me.LayoutControl1.Controls.Add(Me.ATFPlacaVMTextEdit)
        Me.LayoutControl1.Controls.Add(Me.ATFConfigVehicularButtonEdit)
        Me.LayoutControl1.Controls.Add(Me.ATFNombreAsegTextEdit)
        Me.LayoutControl1.Controls.Add(Me.ATFNumPermSCTTextEdit)
        Me.LayoutControl1.Controls.Add(Me.ATFPermSCTButtonEdit)
        Me.LayoutControl1.Controls.Add(Me.ATFRemolquesGridControl)
        Me.LayoutControl1.Controls.Add(Me.ATFRemolquesBorrarSimpleButton)
        Me.LayoutControl1.Controls.Add(Me.ATFRemolquesEditarSimpleButton)
        Me.LayoutControl1.Controls.Add(Me.ATFRemolquesAgregarSimpleButton)
        Me.LayoutControl1.Controls.Add(Me.TMContenedoresGridControl)
        Me.LayoutControl1.Controls.Add(Me.TMNumPolizaSeguroTextEdit)
        Me.LayoutControl1.Controls.Add(Me.TMNombreAseguradoraTextEdit)
        Me.LayoutControl1.Controls.Add(Me.TMNumPermisoSCTTextEdit)
        Me.LayoutControl1.Controls.Add(Me.TMPermisoSCTButtonEdit)
        Me.LayoutControl1.Controls.Add(Me.TMCaladoSpinEdit)
        Me.LayoutControl1.Controls.Add(Me.TMMangaSpinEdit)
        Me.LayoutControl1.Controls.Add(Me.TMEsloraSpinEdit)
        Me.LayoutControl1.Controls.Add(Me.TMNumCertificadoITCTextEdit)
        Me.LayoutControl1.Controls.Add(Me.TMTipoCargaButtonEdit)
        Me.LayoutControl1.Controls.Add(Me.TMUnidadesDeArqueoBrutoSpinEdit)
        Me.LayoutControl1.Controls.Add(Me.TMNacionalidadEmbarcacionButtonEdit)
        Me.LayoutControl1.Controls.Add(Me.TMNombreEmbarcacionTextEdit)
        Me.LayoutControl1.Controls.Add(Me.TMAnioEmbarcacionSpinEdit)
        Me.LayoutControl1.Controls.Add(Me.TMNumeroOMITextEdit)
        Me.LayoutControl1.Controls.Add(Me.TMMatriculaTextEdit)
        Me.LayoutControl1.Controls.Add(Me.TMTipoEmbarcacionButtonEdit)
        Me.LayoutControl1.Controls.Add(Me.TMNumConocimientoEmbarcacionTextEdit)
        Me.LayoutControl1.Controls.Add(Me.TMNumViajeTextEdit)
        Me.LayoutControl1.Controls.Add(Me.TMNumAutorizacionNavieroButtonEdit)
        Me.LayoutControl1.Controls.Add(Me.TMNombreAgenteNavieroTextEdit)
        Me.LayoutControl1.Controls.Add(Me.TMLineaNavieraTextEdit)
        Me.LayoutControl1.Controls.Add(Me.MercNumTotalMercanciaSpinEdit)
        Me.LayoutControl1.Controls.Add(Me.MercPesoBrutoTotalSpinEdit)
        Me.LayoutControl1.Controls.Add(Me.MercCargoPorTasacionSpinEdit)
        Me.LayoutControl1.Controls.Add(Me.MercPesoNetoTotalSpinEdit)
        Me.LayoutControl1.Controls.Add(Me.TAResidenciaFiscalEmbarcadorButtonEdit)
        Me.LayoutControl1.Controls.Add(Me.TANumRegTribEmbarcadorTextEdit)
        Me.LayoutControl1.Controls.Add(Me.TANombreEmbarcadorTextEdit)
        Me.LayoutControl1.Controls.Add(Me.TARFCEmbarcadorButtonEdit)
        Me.LayoutControl1.Controls.Add(Me.TAResidenciaFiscalTransportistaButtonEdit)
        Me.LayoutControl1.Controls.Add(Me.TACodigoTransportistaButtonEdit)
        Me.LayoutControl1.Controls.Add(Me.TANumRegTribTransportistaTextEdit)
        Me.LayoutControl1.Controls.Add(Me.TANombreTransportistaTextEdit)
        Me.LayoutControl1.Controls.Add(Me.TARFCTransportistaButtonEdit)
        Me.LayoutControl1.Controls.Add(Me.TALugarContratoTextEdit)
        Me.LayoutControl1.Controls.Add(Me.TANumeroGuiaTextEdit)
        Me.LayoutControl1.Controls.Add(Me.TANumPolizaSeguroTextEdit)
        Me.LayoutControl1.Controls.Add(Me.TANombreAseguradoraTextEdit)
        Me.LayoutControl1.Controls.Add(Me.TAMatriculaAeronaveTextEdit)
        Me.LayoutControl1.Controls.Add(Me.TANumPermisoSCTTextEdit)
        Me.LayoutControl1.Controls.Add(Me.TAPermisoSCTButtonEdit)
        Me.LayoutControl1.Controls.Add(Me.TMContenedoresAgregarSimpleButton)
        Me.LayoutControl1.Controls.Add(Me.TMContenedoresEditarSimpleButton)
        Me.LayoutControl1.Controls.Add(Me.TMContenedoresBorrarSimpleButton)
        Me.LayoutControl1.Controls.Add(Me.TFCarrosGridControl)
        Me.LayoutControl1.Controls.Add(Me.TFDerechosDePasoGridControl)
        Me.LayoutControl1.Controls.Add(Me.TFConcecionarioButtonEdit)
        Me.LayoutControl1.Controls.Add(Me.TFNumPolizaSeguroTextEdit)
        Me.LayoutControl1.Controls.Add(Me.TFNombreAseguradoraTextEdit)
        Me.LayoutControl1.Controls.Add(Me.TFTipoDeServicioButtonEdit)
        Me.LayoutControl1.Controls.Add(Me.TFDerPasoAgregarSimpleButton)
        Me.LayoutControl1.Controls.Add(Me.TFDerPasoEditarSimpleButton)
        Me.LayoutControl1.Controls.Add(Me.TFDerPasoBorrarSimpleButton)
        Me.LayoutControl1.Controls.Add(Me.TFCarrosAgregarSimpleButton)
        Me.LayoutControl1.Controls.Add(Me.TFCarrosEditarSimpleButton)
        Me.LayoutControl1.Controls.Add(Me.TFCarrosBorrarSimpleButton)
        Me.LayoutControl1.Controls.Add(Me.CtrL_UbicacionOrigen)
        Me.LayoutControl1.Controls.Add(Me.CtrL_UbicacionDestino)
        Me.LayoutControl1.Controls.Add(Me.TotalDIstanciaRecorridaSpinEdit)
        Me.LayoutControl1.Controls.Add(Me.ViaEntradaSalidaButtonEdit)
        Me.LayoutControl1.Controls.Add(Me.EntradaSalidaComboBoxEdit)
        Me.LayoutControl1.Controls.Add(Me.TranspInternacionalCheckEdit)
        Me.LayoutControl1.Controls.Add(Me.ReferenciaTextEdit)
        Me.LayoutControl1.Controls.Add(Me.NumInteriorTextEdit)
        Me.LayoutControl1.Controls.Add(Me.NumExteriorTextEdit)
        Me.LayoutControl1.Controls.Add(Me.CalleTextEdit)
        Me.LayoutControl1.Controls.Add(Me.RazonSocialTextEdit)
        Me.LayoutControl1.Controls.Add(Me.NombreComercialTextEdit)
        Me.LayoutControl1.Controls.Add(Me.NumOrdenTextEdit)
        Me.LayoutControl1.Controls.Add(Me.CondPagoTextEdit)
        Me.LayoutControl1.Controls.Add(Me.CorreoTextEdit)
        Me.LayoutControl1.Controls.Add(Me.NumRegIdTribTextEdit)
        Me.LayoutControl1.Controls.Add(Me.MercanciasGridControl)
        Me.LayoutControl1.Controls.Add(Me.NotificadosGridControl)
        Me.LayoutControl1.Controls.Add(Me.ArrendatariosGridControl)
        Me.LayoutControl1.Controls.Add(Me.PropietariosGridControl)
        Me.LayoutControl1.Controls.Add(Me.AutotransporteFederalCheckEdit)
        Me.LayoutControl1.Controls.Add(Me.TransporteMaritimoCheckEdit)
        Me.LayoutControl1.Controls.Add(Me.TransporteAereoCheckEdit)
        Me.LayoutControl1.Controls.Add(Me.TransporteFerroviarioCheckEdit)
        Me.LayoutControl1.Controls.Add(Me.UbicAgregarDestinoSimpleButton)
        Me.LayoutControl1.Controls.Add(Me.PaisButtonEdit)
        Me.LayoutControl1.Controls.Add(Me.CodigoPostalButtonEdit)
        Me.LayoutControl1.Controls.Add(Me.EstadoButtonEdit)
        Me.LayoutControl1.Controls.Add(Me.MunicipioButtonEdit)
        Me.LayoutControl1.Controls.Add(Me.LocalidadButtonEdit)
        Me.LayoutControl1.Controls.Add(Me.ColoniaButtonEdit)
        Me.LayoutControl1.Controls.Add(Me.MetodoPagoButtonEdit)
        Me.LayoutControl1.Controls.Add(Me.FormaPagoButtonEdit)
        Me.LayoutControl1.Controls.Add(Me.UsoCFDIButtonEdit)
        Me.LayoutControl1.Controls.Add(Me.MonedaButtonEdit)
        Me.LayoutControl1.Controls.Add(Me.ConceptosGridControl)
        Me.LayoutControl1.Controls.Add(Me.ConcBorrarSimpleButton)
        Me.LayoutControl1.Controls.Add(Me.ConcEditarSimpleButton)
        Me.LayoutControl1.Controls.Add(Me.ConcAgregarSimpleButton)
        Me.LayoutControl1.Controls.Add(Me.SubtotalTextEdit)
        Me.LayoutControl1.Controls.Add(Me.DescuentoTextEdit)
        Me.LayoutControl1.Controls.Add(Me.IVACalculadoTextEdit)
        Me.LayoutControl1.Controls.Add(Me.TotalAPagarTextEdit)
        Me.LayoutControl1.Controls.Add(Me.ResidenciaFiscalButtonEdit)
        Me.LayoutControl1.Controls.Add(Me.ATFNumPolizaSeguroTextEdit)
        Me.LayoutControl1.Controls.Add(Me.ATFButtonEdit)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.Root = Me.Root
        Me.LayoutControl1.Size = New System.Drawing.Size(880, 594)
        Me.LayoutControl1.TabIndex = 0
        Me.LayoutControl1.Text = "LayoutControl1"
        'ExpedidoEnButtonEdit
        Me.ExpedidoEnButtonEdit.Location = New System.Drawing.Point(155, 65)
        Me.ExpedidoEnButtonEdit.Name = "ExpedidoEnButtonEdit"
        Me.ExpedidoEnButtonEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.ExpedidoEnButtonEdit.Size = New System.Drawing.Size(283, 20)
        Me.ExpedidoEnButtonEdit.StyleController = Me.LayoutControl1
        Me.ExpedidoEnButtonEdit.TabIndex = 1
        'RFCReceptorButtonEdit
        Me.RFCReceptorButtonEdit.Location = New System.Drawing.Point(575, 65)
        Me.RFCReceptorButtonEdit.Name = "RFCReceptorButtonEdit"
        Me.RFCReceptorButtonEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RFCReceptorButtonEdit.Size = New System.Drawing.Size(283, 20)
        Me.RFCReceptorButtonEdit.StyleController = Me.LayoutControl1
        Me.RFCReceptorButtonEdit.TabIndex = 2
        'CveTransporteButtonEdit
        Me.CveTransporteButtonEdit.Location = New System.Drawing.Point(145, 35)
        Me.CveTransporteButtonEdit.Name = "CveTransporteButtonEdit"
        Me.CveTransporteButtonEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.CveTransporteButtonEdit.Size = New System.Drawing.Size(293, 20)
        Me.CveTransporteButtonEdit.StyleController = Me.LayoutControl1
        Me.CveTransporteButtonEdit.TabIndex = 3
        'OperadoresGridControl
        Me.OperadoresGridControl.Location = New System.Drawing.Point(22, 92)
        Me.OperadoresGridControl.Name = "OperadoresGridControl"
        Me.OperadoresGridControl.MainView = Me.OperadoresGridView
        Me.OperadoresGridControl.Size = New System.Drawing.Size(736, 176)
        Me.OperadoresGridControl.TabIndex = 4
        Me.OperadoresGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.OperadoresGridView})
        'OperadoresGridView
        Me.OperadoresGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.OperRFCGridColumn, Me.OperNombreGridColumn, Me.OperNumRegIdTribGridColumn, Me.OperResidenciaFiscalGridColumn, Me.OperNumLicenciaGridColumn, Me.OperPaisGridColumn, Me.OperEstadoGridColumn, Me.OperMunicipioGridColumn, Me.OperLocalidadGridColumn, Me.OperColoniaGridColumn, Me.OperCodigoPostalGridColumn, Me.OperCalleGridColumn, Me.OperNumExteriorGridColumn, Me.OperNumInteriorGridColumn, Me.OperReferenciaGridColumn})
        Me.OperadoresGridView.GridControl = Me.OperadoresGridControl
        Me.OperadoresGridView.Name = "OperadoresGridView"
        Me.OperadoresGridView.OptionsBehavior.Editable = False
        Me.OperadoresGridView.OptionsBehavior.ReadOnly = True
        Me.OperadoresGridView.OptionsView.ShowGroupPanel = False
        'OperRFCGridColumn
        Me.OperRFCGridColumn.Caption = "RFC"
        Me.OperRFCGridColumn.FieldName = "RFC"
        Me.OperRFCGridColumn.Name = "OperRFCGridColumn"
        Me.OperRFCGridColumn.Visible = True
        Me.OperRFCGridColumn.VisibleIndex = 0
        'OperNombreGridColumn
        Me.OperNombreGridColumn.Caption = "Nombre"
        Me.OperNombreGridColumn.FieldName = "Nombre"
        Me.OperNombreGridColumn.Name = "OperNombreGridColumn"
        Me.OperNombreGridColumn.Visible = True
        Me.OperNombreGridColumn.VisibleIndex = 1
        'OperNumRegIdTribGridColumn
        Me.OperNumRegIdTribGridColumn.Caption = "Núm. Reg. Id. Trib."
        Me.OperNumRegIdTribGridColumn.FieldName = "NumRegIdTrib"
        Me.OperNumRegIdTribGridColumn.Name = "OperNumRegIdTribGridColumn"
        Me.OperNumRegIdTribGridColumn.Visible = True
        Me.OperNumRegIdTribGridColumn.VisibleIndex = 2
        'OperResidenciaFiscalGridColumn
        Me.OperResidenciaFiscalGridColumn.Caption = "Residencia Fiscal"
        Me.OperResidenciaFiscalGridColumn.FieldName = "ResidenciaFiscal"
        Me.OperResidenciaFiscalGridColumn.Name = "OperResidenciaFiscalGridColumn"
        Me.OperResidenciaFiscalGridColumn.Visible = True
        Me.OperResidenciaFiscalGridColumn.VisibleIndex = 3
        'OperNumLicenciaGridColumn
        Me.OperNumLicenciaGridColumn.Caption = "Núm. Licencia"
        Me.OperNumLicenciaGridColumn.FieldName = "NumLicencia"
        Me.OperNumLicenciaGridColumn.Name = "OperNumLicenciaGridColumn"
        Me.OperNumLicenciaGridColumn.Visible = True
        Me.OperNumLicenciaGridColumn.VisibleIndex = 4
        'OperPaisGridColumn
        Me.OperPaisGridColumn.Caption = "País"
        Me.OperPaisGridColumn.FieldName = "Domicilio.Pais"
        Me.OperPaisGridColumn.Name = "OperPaisGridColumn"
        Me.OperPaisGridColumn.Visible = True
        Me.OperPaisGridColumn.VisibleIndex = 5
        'OperEstadoGridColumn
        Me.OperEstadoGridColumn.Caption = "Estado"
        Me.OperEstadoGridColumn.FieldName = "Domicilio.Estado"
        Me.OperEstadoGridColumn.Name = "OperEstadoGridColumn"
        Me.OperEstadoGridColumn.Visible = True
        Me.OperEstadoGridColumn.VisibleIndex = 6
        'OperMunicipioGridColumn
        Me.OperMunicipioGridColumn.Caption = "Municipio"
        Me.OperMunicipioGridColumn.FieldName = "Domicilio.Municipio"
        Me.OperMunicipioGridColumn.Name = "OperMunicipioGridColumn"
        Me.OperMunicipioGridColumn.Visible = True
        Me.OperMunicipioGridColumn.VisibleIndex = 7
        'OperLocalidadGridColumn
        Me.OperLocalidadGridColumn.Caption = "Localidad"
        Me.OperLocalidadGridColumn.FieldName = "Domicilio.Localidad"
        Me.OperLocalidadGridColumn.Name = "OperLocalidadGridColumn"
        Me.OperLocalidadGridColumn.Visible = True
        Me.OperLocalidadGridColumn.VisibleIndex = 8
        'OperColoniaGridColumn
        Me.OperColoniaGridColumn.Caption = "Colonia"
        Me.OperColoniaGridColumn.FieldName = "Domicilio.Colonia"
        Me.OperColoniaGridColumn.Name = "OperColoniaGridColumn"
        Me.OperColoniaGridColumn.Visible = True
        Me.OperColoniaGridColumn.VisibleIndex = 9
        'OperCodigoPostalGridColumn
        Me.OperCodigoPostalGridColumn.Caption = "Código Postal"
        Me.OperCodigoPostalGridColumn.FieldName = "Domicilio.CodigoPostal"
        Me.OperCodigoPostalGridColumn.Name = "OperCodigoPostalGridColumn"
        Me.OperCodigoPostalGridColumn.Visible = True
        Me.OperCodigoPostalGridColumn.VisibleIndex = 10
        'OperCalleGridColumn
        Me.OperCalleGridColumn.Caption = "Calle"
        Me.OperCalleGridColumn.FieldName = "Domicilio.Calle"
        Me.OperCalleGridColumn.Name = "OperCalleGridColumn"
        Me.OperCalleGridColumn.Visible = True
        Me.OperCalleGridColumn.VisibleIndex = 11
        'OperNumExteriorGridColumn
        Me.OperNumExteriorGridColumn.Caption = "Núm. Exterior"
        Me.OperNumExteriorGridColumn.FieldName = "Domicilio.NumeroExterior"
        Me.OperNumExteriorGridColumn.Name = "OperNumExteriorGridColumn"
        Me.OperNumExteriorGridColumn.Visible = True
        Me.OperNumExteriorGridColumn.VisibleIndex = 12
        'OperNumInteriorGridColumn
        Me.OperNumInteriorGridColumn.Caption = "Núm. Interior"
        Me.OperNumInteriorGridColumn.FieldName = "Domicilio.NumeroInterior"
        Me.OperNumInteriorGridColumn.Name = "OperNumInteriorGridColumn"
        Me.OperNumInteriorGridColumn.Visible = True
        Me.OperNumInteriorGridColumn.VisibleIndex = 13
        'OperReferenciaGridColumn
        Me.OperReferenciaGridColumn.Caption = "Referencia"
        Me.OperReferenciaGridColumn.FieldName = "Domicilio.Referencia"
        Me.OperReferenciaGridColumn.Name = "OperReferenciaGridColumn"
        Me.OperReferenciaGridColumn.Visible = True
        Me.OperReferenciaGridColumn.VisibleIndex = 14
        'OperBorrarSimpleButton
        Me.OperBorrarSimpleButton.Location = New System.Drawing.Point(762, 144)
        Me.OperBorrarSimpleButton.Name = "OperBorrarSimpleButton"
        Me.OperBorrarSimpleButton.Size = New System.Drawing.Size(96, 22)
        Me.OperBorrarSimpleButton.StyleController = Me.LayoutControl1
        Me.OperBorrarSimpleButton.TabIndex = 5
        Me.OperBorrarSimpleButton.Text = "Borrar"
        'OperEditarSimpleButton
        Me.OperEditarSimpleButton.Location = New System.Drawing.Point(762, 118)
        Me.OperEditarSimpleButton.Name = "OperEditarSimpleButton"
        Me.OperEditarSimpleButton.Size = New System.Drawing.Size(96, 22)
        Me.OperEditarSimpleButton.StyleController = Me.LayoutControl1
        Me.OperEditarSimpleButton.TabIndex = 6
        Me.OperEditarSimpleButton.Text = "Editar"
        'OperAgregarSimpleButton
        Me.OperAgregarSimpleButton.Location = New System.Drawing.Point(762, 92)
        Me.OperAgregarSimpleButton.Name = "OperAgregarSimpleButton"
        Me.OperAgregarSimpleButton.Size = New System.Drawing.Size(96, 22)
        Me.OperAgregarSimpleButton.StyleController = Me.LayoutControl1
        Me.OperAgregarSimpleButton.TabIndex = 7
        Me.OperAgregarSimpleButton.Text = "Agregar"
        'PropEditarSimpleButton
        Me.PropEditarSimpleButton.Location = New System.Drawing.Point(762, 118)
        Me.PropEditarSimpleButton.Name = "PropEditarSimpleButton"
        Me.PropEditarSimpleButton.Size = New System.Drawing.Size(96, 22)
        Me.PropEditarSimpleButton.StyleController = Me.LayoutControl1
        Me.PropEditarSimpleButton.TabIndex = 8
        Me.PropEditarSimpleButton.Text = "Editar"
        'PropBorrarSimpleButton
        Me.PropBorrarSimpleButton.Location = New System.Drawing.Point(762, 144)
        Me.PropBorrarSimpleButton.Name = "PropBorrarSimpleButton"
        Me.PropBorrarSimpleButton.Size = New System.Drawing.Size(96, 22)
        Me.PropBorrarSimpleButton.StyleController = Me.LayoutControl1
        Me.PropBorrarSimpleButton.TabIndex = 9
        Me.PropBorrarSimpleButton.Text = "Borrar"
        'PropAgregarSimpleButton
        Me.PropAgregarSimpleButton.Location = New System.Drawing.Point(762, 92)
        Me.PropAgregarSimpleButton.Name = "PropAgregarSimpleButton"
        Me.PropAgregarSimpleButton.Size = New System.Drawing.Size(96, 22)
        Me.PropAgregarSimpleButton.StyleController = Me.LayoutControl1
        Me.PropAgregarSimpleButton.TabIndex = 10
        Me.PropAgregarSimpleButton.Text = "Agregar"
        'ArreEditarSimpleButton
        Me.ArreEditarSimpleButton.Location = New System.Drawing.Point(762, 118)
        Me.ArreEditarSimpleButton.Name = "ArreEditarSimpleButton"
        Me.ArreEditarSimpleButton.Size = New System.Drawing.Size(96, 22)
        Me.ArreEditarSimpleButton.StyleController = Me.LayoutControl1
        Me.ArreEditarSimpleButton.TabIndex = 11
        Me.ArreEditarSimpleButton.Text = "Editar"
        'ArreBorrarSimpleButton
        Me.ArreBorrarSimpleButton.Location = New System.Drawing.Point(762, 144)
        Me.ArreBorrarSimpleButton.Name = "ArreBorrarSimpleButton"
        Me.ArreBorrarSimpleButton.Size = New System.Drawing.Size(96, 22)
        Me.ArreBorrarSimpleButton.StyleController = Me.LayoutControl1
        Me.ArreBorrarSimpleButton.TabIndex = 12
        Me.ArreBorrarSimpleButton.Text = "Borrar"
        'ArreAgregarSimpleButton
        Me.ArreAgregarSimpleButton.Location = New System.Drawing.Point(762, 92)
        Me.ArreAgregarSimpleButton.Name = "ArreAgregarSimpleButton"
        Me.ArreAgregarSimpleButton.Size = New System.Drawing.Size(96, 22)
        Me.ArreAgregarSimpleButton.StyleController = Me.LayoutControl1
        Me.ArreAgregarSimpleButton.TabIndex = 13
        Me.ArreAgregarSimpleButton.Text = "Agregar"
        'NotiEditarSimpleButton
        Me.NotiEditarSimpleButton.Location = New System.Drawing.Point(762, 118)
        Me.NotiEditarSimpleButton.Name = "NotiEditarSimpleButton"
        Me.NotiEditarSimpleButton.Size = New System.Drawing.Size(96, 22)
        Me.NotiEditarSimpleButton.StyleController = Me.LayoutControl1
        Me.NotiEditarSimpleButton.TabIndex = 14
        Me.NotiEditarSimpleButton.Text = "Editar"
        'NotiBorrarSimpleButton
        Me.NotiBorrarSimpleButton.Location = New System.Drawing.Point(762, 144)
        Me.NotiBorrarSimpleButton.Name = "NotiBorrarSimpleButton"
        Me.NotiBorrarSimpleButton.Size = New System.Drawing.Size(96, 22)
        Me.NotiBorrarSimpleButton.StyleController = Me.LayoutControl1
        Me.NotiBorrarSimpleButton.TabIndex = 15
        Me.NotiBorrarSimpleButton.Text = "Borrar"
        'NotiAgregarSimpleButton
        Me.NotiAgregarSimpleButton.Location = New System.Drawing.Point(762, 92)
        Me.NotiAgregarSimpleButton.Name = "NotiAgregarSimpleButton"
        Me.NotiAgregarSimpleButton.Size = New System.Drawing.Size(96, 22)
        Me.NotiAgregarSimpleButton.StyleController = Me.LayoutControl1
        Me.NotiAgregarSimpleButton.TabIndex = 16
        Me.NotiAgregarSimpleButton.Text = "Agregar"
        'UbicacionesGridControl
        Me.UbicacionesGridControl.Location = New System.Drawing.Point(22, 68)
        Me.UbicacionesGridControl.Name = "UbicacionesGridControl"
        Me.UbicacionesGridControl.MainView = Me.UbicacionesGridView
        Me.UbicacionesGridControl.Size = New System.Drawing.Size(736, 176)
        Me.UbicacionesGridControl.TabIndex = 17
        Me.UbicacionesGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.UbicacionesGridView})
        'UbicacionesGridView
        Me.UbicacionesGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.UbicIDUbicacionGridColumn, Me.UbicRFCGridColumn, Me.UbicNombreGridColumn, Me.UbicNumRegIdTribGridColumn, Me.UbicResidenciaFiscalGridColumn5, Me.UbicNumEstacionGridColumn, Me.UbicNombreEstacionGridColumn, Me.UbicNavegacionTraficoGridColumn, Me.UbicFechaHoraGridColumn, Me.UbicTipoEstacionGridColumn, Me.UbicDistanciaRecorridaGridColumn, Me.UbicCalleGridColumn, Me.UbicNumeroExteriorGridColumn, Me.UbicNumeroInteriorGridColumn, Me.UbicColoniaGridColumn, Me.UbicLocalidadGridColumn, Me.UbicReferenciaGridColumn, Me.UbicMunicipioGridColumn, Me.UbicEstadoGridColumn, Me.UbicPaisGridColumn, Me.UbicCodigoPostalGridColumn})
        Me.UbicacionesGridView.GridControl = Me.UbicacionesGridControl
        Me.UbicacionesGridView.Name = "UbicacionesGridView"
        Me.UbicacionesGridView.OptionsBehavior.Editable = False
        Me.UbicacionesGridView.OptionsBehavior.ReadOnly = True
        Me.UbicacionesGridView.OptionsView.ShowGroupPanel = False
        'UbicIDUbicacionGridColumn
        Me.UbicIDUbicacionGridColumn.Caption = "ID Ubicación"
        Me.UbicIDUbicacionGridColumn.FieldName = "IDUbicacion"
        Me.UbicIDUbicacionGridColumn.Name = "UbicIDUbicacionGridColumn"
        Me.UbicIDUbicacionGridColumn.Visible = True
        Me.UbicIDUbicacionGridColumn.VisibleIndex = 0
        'UbicRFCGridColumn
        Me.UbicRFCGridColumn.Caption = "RFC"
        Me.UbicRFCGridColumn.FieldName = "RFC"
        Me.UbicRFCGridColumn.Name = "UbicRFCGridColumn"
        Me.UbicRFCGridColumn.Visible = True
        Me.UbicRFCGridColumn.VisibleIndex = 1
        'UbicNombreGridColumn
        Me.UbicNombreGridColumn.Caption = "Nombre"
        Me.UbicNombreGridColumn.FieldName = "Nombre"
        Me.UbicNombreGridColumn.Name = "UbicNombreGridColumn"
        Me.UbicNombreGridColumn.Visible = True
        Me.UbicNombreGridColumn.VisibleIndex = 2
        'UbicNumRegIdTribGridColumn
        Me.UbicNumRegIdTribGridColumn.Caption = "Núm. Reg. Id. Trib."
        Me.UbicNumRegIdTribGridColumn.FieldName = "NumRegIdTrib"
        Me.UbicNumRegIdTribGridColumn.Name = "UbicNumRegIdTribGridColumn"
        Me.UbicNumRegIdTribGridColumn.Visible = True
        Me.UbicNumRegIdTribGridColumn.VisibleIndex = 3
        'UbicResidenciaFiscalGridColumn5
        Me.UbicResidenciaFiscalGridColumn5.Caption = "Residencia Fiscal"
        Me.UbicResidenciaFiscalGridColumn5.FieldName = "ResidenciaFiscal"
        Me.UbicResidenciaFiscalGridColumn5.Name = "UbicResidenciaFiscalGridColumn5"
        Me.UbicResidenciaFiscalGridColumn5.Visible = True
        Me.UbicResidenciaFiscalGridColumn5.VisibleIndex = 4
        'UbicNumEstacionGridColumn
        Me.UbicNumEstacionGridColumn.Caption = "Núm. Estación"
        Me.UbicNumEstacionGridColumn.FieldName = "NumEstacion"
        Me.UbicNumEstacionGridColumn.Name = "UbicNumEstacionGridColumn"
        Me.UbicNumEstacionGridColumn.Visible = True
        Me.UbicNumEstacionGridColumn.VisibleIndex = 5
        'UbicNombreEstacionGridColumn
        Me.UbicNombreEstacionGridColumn.Caption = "Nombre Estación"
        Me.UbicNombreEstacionGridColumn.FieldName = "NombreEstacion"
        Me.UbicNombreEstacionGridColumn.Name = "UbicNombreEstacionGridColumn"
        Me.UbicNombreEstacionGridColumn.Visible = True
        Me.UbicNombreEstacionGridColumn.VisibleIndex = 6
        'UbicNavegacionTraficoGridColumn
        Me.UbicNavegacionTraficoGridColumn.Caption = "Navegación Tráfico"
        Me.UbicNavegacionTraficoGridColumn.FieldName = "NavegacionTrafico"
        Me.UbicNavegacionTraficoGridColumn.Name = "UbicNavegacionTraficoGridColumn"
        Me.UbicNavegacionTraficoGridColumn.Visible = True
        Me.UbicNavegacionTraficoGridColumn.VisibleIndex = 7
        'UbicFechaHoraGridColumn
        Me.UbicFechaHoraGridColumn.Caption = "Fecha / Hora"
        Me.UbicFechaHoraGridColumn.FieldName = "FechaHora"
        Me.UbicFechaHoraGridColumn.Name = "UbicFechaHoraGridColumn"
        Me.UbicFechaHoraGridColumn.Visible = True
        Me.UbicFechaHoraGridColumn.VisibleIndex = 8
        'UbicTipoEstacionGridColumn
        Me.UbicTipoEstacionGridColumn.Caption = "Tipo Estación"
        Me.UbicTipoEstacionGridColumn.FieldName = "TipoEstacion"
        Me.UbicTipoEstacionGridColumn.Name = "UbicTipoEstacionGridColumn"
        Me.UbicTipoEstacionGridColumn.Visible = True
        Me.UbicTipoEstacionGridColumn.VisibleIndex = 9
        'UbicDistanciaRecorridaGridColumn
        Me.UbicDistanciaRecorridaGridColumn.Caption = "Distancia Recorrida"
        Me.UbicDistanciaRecorridaGridColumn.FieldName = "DistanciaRecorrida"
        Me.UbicDistanciaRecorridaGridColumn.Name = "UbicDistanciaRecorridaGridColumn"
        Me.UbicDistanciaRecorridaGridColumn.Visible = True
        Me.UbicDistanciaRecorridaGridColumn.VisibleIndex = 10
        'UbicCalleGridColumn
        Me.UbicCalleGridColumn.Caption = "Calle"
        Me.UbicCalleGridColumn.FieldName = "Domicilio.Calle"
        Me.UbicCalleGridColumn.Name = "UbicCalleGridColumn"
        Me.UbicCalleGridColumn.Visible = True
        Me.UbicCalleGridColumn.VisibleIndex = 11
        'UbicNumeroExteriorGridColumn
        Me.UbicNumeroExteriorGridColumn.Caption = "NumeroExterior"
        Me.UbicNumeroExteriorGridColumn.FieldName = "Domicilio.NumeroExterior"
        Me.UbicNumeroExteriorGridColumn.Name = "UbicNumeroExteriorGridColumn"
        Me.UbicNumeroExteriorGridColumn.Visible = True
        Me.UbicNumeroExteriorGridColumn.VisibleIndex = 12
        'UbicNumeroInteriorGridColumn
        Me.UbicNumeroInteriorGridColumn.Caption = "NumeroInterior"
        Me.UbicNumeroInteriorGridColumn.FieldName = "Domicilio.NumeroInterior"
        Me.UbicNumeroInteriorGridColumn.Name = "UbicNumeroInteriorGridColumn"
        Me.UbicNumeroInteriorGridColumn.Visible = True
        Me.UbicNumeroInteriorGridColumn.VisibleIndex = 13
        'UbicColoniaGridColumn
        Me.UbicColoniaGridColumn.Caption = "Colonia"
        Me.UbicColoniaGridColumn.FieldName = "Domicilio.Colonia"
        Me.UbicColoniaGridColumn.Name = "UbicColoniaGridColumn"
        Me.UbicColoniaGridColumn.Visible = True
        Me.UbicColoniaGridColumn.VisibleIndex = 14
        'UbicLocalidadGridColumn
        Me.UbicLocalidadGridColumn.Caption = "Localidad"
        Me.UbicLocalidadGridColumn.FieldName = "Domicilio.Localidad"
        Me.UbicLocalidadGridColumn.Name = "UbicLocalidadGridColumn"
        Me.UbicLocalidadGridColumn.Visible = True
        Me.UbicLocalidadGridColumn.VisibleIndex = 15
        'UbicReferenciaGridColumn
        Me.UbicReferenciaGridColumn.Caption = "Referencia"
        Me.UbicReferenciaGridColumn.FieldName = "Domicilio.Referencia"
        Me.UbicReferenciaGridColumn.Name = "UbicReferenciaGridColumn"
        Me.UbicReferenciaGridColumn.Visible = True
        Me.UbicReferenciaGridColumn.VisibleIndex = 16
        'UbicMunicipioGridColumn
        Me.UbicMunicipioGridColumn.Caption = "Municipio"
        Me.UbicMunicipioGridColumn.FieldName = "Domicilio.Municipio"
        Me.UbicMunicipioGridColumn.Name = "UbicMunicipioGridColumn"
        Me.UbicMunicipioGridColumn.Visible = True
        Me.UbicMunicipioGridColumn.VisibleIndex = 17
        'UbicEstadoGridColumn
        Me.UbicEstadoGridColumn.Caption = "Estado"
        Me.UbicEstadoGridColumn.FieldName = "Domicilio.Estado"
        Me.UbicEstadoGridColumn.Name = "UbicEstadoGridColumn"
        Me.UbicEstadoGridColumn.Visible = True
        Me.UbicEstadoGridColumn.VisibleIndex = 18
        'UbicPaisGridColumn
        Me.UbicPaisGridColumn.Caption = "País"
        Me.UbicPaisGridColumn.FieldName = "Domicilio.Pais"
        Me.UbicPaisGridColumn.Name = "UbicPaisGridColumn"
        Me.UbicPaisGridColumn.Visible = True
        Me.UbicPaisGridColumn.VisibleIndex = 19
        'UbicCodigoPostalGridColumn
        Me.UbicCodigoPostalGridColumn.Caption = "Código Postal"
        Me.UbicCodigoPostalGridColumn.FieldName = "Domicilio.CodigoPostal"
        Me.UbicCodigoPostalGridColumn.Name = "UbicCodigoPostalGridColumn"
        Me.UbicCodigoPostalGridColumn.Visible = True
        Me.UbicCodigoPostalGridColumn.VisibleIndex = 20
        'UbicBorrarSimpleButton
        Me.UbicBorrarSimpleButton.Location = New System.Drawing.Point(762, 146)
        Me.UbicBorrarSimpleButton.Name = "UbicBorrarSimpleButton"
        Me.UbicBorrarSimpleButton.Size = New System.Drawing.Size(96, 22)
        Me.UbicBorrarSimpleButton.StyleController = Me.LayoutControl1
        Me.UbicBorrarSimpleButton.TabIndex = 18
        Me.UbicBorrarSimpleButton.Text = "Borrar"
        'UbicEditarSimpleButton
        Me.UbicEditarSimpleButton.Location = New System.Drawing.Point(762, 120)
        Me.UbicEditarSimpleButton.Name = "UbicEditarSimpleButton"
        Me.UbicEditarSimpleButton.Size = New System.Drawing.Size(96, 22)
        Me.UbicEditarSimpleButton.StyleController = Me.LayoutControl1
        Me.UbicEditarSimpleButton.TabIndex = 19
        Me.UbicEditarSimpleButton.Text = "Editar"
        'UbicAgregarOrigenSimpleButton
        Me.UbicAgregarOrigenSimpleButton.Location = New System.Drawing.Point(762, 68)
        Me.UbicAgregarOrigenSimpleButton.Name = "UbicAgregarOrigenSimpleButton"
        Me.UbicAgregarOrigenSimpleButton.Size = New System.Drawing.Size(96, 22)
        Me.UbicAgregarOrigenSimpleButton.StyleController = Me.LayoutControl1
        Me.UbicAgregarOrigenSimpleButton.TabIndex = 20
        Me.UbicAgregarOrigenSimpleButton.Text = "Agregar origen"
        'MercUnidadPesoButtonEdit
        Me.MercUnidadPesoButtonEdit.Location = New System.Drawing.Point(575, 65)
        Me.MercUnidadPesoButtonEdit.Name = "MercUnidadPesoButtonEdit"
        Me.MercUnidadPesoButtonEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.MercUnidadPesoButtonEdit.Size = New System.Drawing.Size(283, 20)
        Me.MercUnidadPesoButtonEdit.StyleController = Me.LayoutControl1
        Me.MercUnidadPesoButtonEdit.TabIndex = 21
        'MercBorrarSimpleButton
        Me.MercBorrarSimpleButton.Location = New System.Drawing.Point(762, 229)
        Me.MercBorrarSimpleButton.Name = "MercBorrarSimpleButton"
        Me.MercBorrarSimpleButton.Size = New System.Drawing.Size(96, 22)
        Me.MercBorrarSimpleButton.StyleController = Me.LayoutControl1
        Me.MercBorrarSimpleButton.TabIndex = 22
        Me.MercBorrarSimpleButton.Text = "Borrar"
        'MercEditarSimpleButton
        Me.MercEditarSimpleButton.Location = New System.Drawing.Point(762, 203)
        Me.MercEditarSimpleButton.Name = "MercEditarSimpleButton"
        Me.MercEditarSimpleButton.Size = New System.Drawing.Size(96, 22)
        Me.MercEditarSimpleButton.StyleController = Me.LayoutControl1
        Me.MercEditarSimpleButton.TabIndex = 23
        Me.MercEditarSimpleButton.Text = "Editar"
        'MercAgregarSimpleButton
        Me.MercAgregarSimpleButton.Location = New System.Drawing.Point(762, 177)
        Me.MercAgregarSimpleButton.Name = "MercAgregarSimpleButton"
        Me.MercAgregarSimpleButton.Size = New System.Drawing.Size(96, 22)
        Me.MercAgregarSimpleButton.StyleController = Me.LayoutControl1
        Me.MercAgregarSimpleButton.TabIndex = 24
        Me.MercAgregarSimpleButton.Text = "Agregar"
        'ATFAnioModeloSpinEdit
        Me.ATFAnioModeloSpinEdit.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ATFAnioModeloSpinEdit.Location = New System.Drawing.Point(575, 140)
        Me.ATFAnioModeloSpinEdit.Name = "ATFAnioModeloSpinEdit"
        Me.ATFAnioModeloSpinEdit.Size = New System.Drawing.Size(283, 20)
        Me.ATFAnioModeloSpinEdit.StyleController = Me.LayoutControl1
        Me.ATFAnioModeloSpinEdit.TabIndex = 25
        'ATFPlacaVMTextEdit
        Me.ATFPlacaVMTextEdit.Location = New System.Drawing.Point(155, 140)
        Me.ATFPlacaVMTextEdit.Name = "ATFPlacaVMTextEdit"
        Me.ATFPlacaVMTextEdit.Size = New System.Drawing.Size(283, 20)
        Me.ATFPlacaVMTextEdit.StyleController = Me.LayoutControl1
        Me.ATFPlacaVMTextEdit.TabIndex = 26
        'ATFConfigVehicularButtonEdit
        Me.ATFConfigVehicularButtonEdit.Location = New System.Drawing.Point(575, 116)
        Me.ATFConfigVehicularButtonEdit.Name = "ATFConfigVehicularButtonEdit"
        Me.ATFConfigVehicularButtonEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.ATFConfigVehicularButtonEdit.Size = New System.Drawing.Size(283, 20)
        Me.ATFConfigVehicularButtonEdit.StyleController = Me.LayoutControl1
        Me.ATFConfigVehicularButtonEdit.TabIndex = 27
        'ATFNombreAsegTextEdit
        Me.ATFNombreAsegTextEdit.Location = New System.Drawing.Point(575, 92)
        Me.ATFNombreAsegTextEdit.Name = "ATFNombreAsegTextEdit"
        Me.ATFNombreAsegTextEdit.Size = New System.Drawing.Size(283, 20)
        Me.ATFNombreAsegTextEdit.StyleController = Me.LayoutControl1
        Me.ATFNombreAsegTextEdit.TabIndex = 28
        'ATFNumPermSCTTextEdit
        Me.ATFNumPermSCTTextEdit.Location = New System.Drawing.Point(155, 92)
        Me.ATFNumPermSCTTextEdit.Name = "ATFNumPermSCTTextEdit"
        Me.ATFNumPermSCTTextEdit.Size = New System.Drawing.Size(283, 20)
        Me.ATFNumPermSCTTextEdit.StyleController = Me.LayoutControl1
        Me.ATFNumPermSCTTextEdit.TabIndex = 29
        'ATFPermSCTButtonEdit
        Me.ATFPermSCTButtonEdit.Location = New System.Drawing.Point(575, 68)
        Me.ATFPermSCTButtonEdit.Name = "ATFPermSCTButtonEdit"
        Me.ATFPermSCTButtonEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.ATFPermSCTButtonEdit.Size = New System.Drawing.Size(283, 20)
        Me.ATFPermSCTButtonEdit.StyleController = Me.LayoutControl1
        Me.ATFPermSCTButtonEdit.TabIndex = 30
        'ATFRemolquesGridControl
        Me.ATFRemolquesGridControl.Location = New System.Drawing.Point(22, 164)
        Me.ATFRemolquesGridControl.Name = "ATFRemolquesGridControl"
        Me.ATFRemolquesGridControl.MainView = Me.ATFRemolquesGridView
        Me.ATFRemolquesGridControl.Size = New System.Drawing.Size(736, 176)
        Me.ATFRemolquesGridControl.TabIndex = 31
        Me.ATFRemolquesGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.ATFRemolquesGridView})
        'ATFRemolquesGridView
        Me.ATFRemolquesGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.ATFSubTipoRemolqueGridColumn, Me.ATFPlacaGridColumn})
        Me.ATFRemolquesGridView.GridControl = Me.ATFRemolquesGridControl
        Me.ATFRemolquesGridView.Name = "ATFRemolquesGridView"
        Me.ATFRemolquesGridView.OptionsBehavior.Editable = False
        Me.ATFRemolquesGridView.OptionsBehavior.ReadOnly = True
        Me.ATFRemolquesGridView.OptionsView.ShowGroupPanel = False
        'ATFSubTipoRemolqueGridColumn
        Me.ATFSubTipoRemolqueGridColumn.Caption = "Subtipo Remolque"
        Me.ATFSubTipoRemolqueGridColumn.FieldName = "SubTipoRemolque"
        Me.ATFSubTipoRemolqueGridColumn.Name = "ATFSubTipoRemolqueGridColumn"
        Me.ATFSubTipoRemolqueGridColumn.Visible = True
        Me.ATFSubTipoRemolqueGridColumn.VisibleIndex = 0
        'ATFPlacaGridColumn
        Me.ATFPlacaGridColumn.Caption = "Placa"
        Me.ATFPlacaGridColumn.FieldName = "Placa"
        Me.ATFPlacaGridColumn.Name = "ATFPlacaGridColumn"
        Me.ATFPlacaGridColumn.Visible = True
        Me.ATFPlacaGridColumn.VisibleIndex = 1
        'ATFRemolquesBorrarSimpleButton
        Me.ATFRemolquesBorrarSimpleButton.Location = New System.Drawing.Point(762, 216)
        Me.ATFRemolquesBorrarSimpleButton.Name = "ATFRemolquesBorrarSimpleButton"
        Me.ATFRemolquesBorrarSimpleButton.Size = New System.Drawing.Size(96, 22)
        Me.ATFRemolquesBorrarSimpleButton.StyleController = Me.LayoutControl1
        Me.ATFRemolquesBorrarSimpleButton.TabIndex = 32
        Me.ATFRemolquesBorrarSimpleButton.Text = "Borrar"
        'ATFRemolquesEditarSimpleButton
        Me.ATFRemolquesEditarSimpleButton.Location = New System.Drawing.Point(762, 190)
        Me.ATFRemolquesEditarSimpleButton.Name = "ATFRemolquesEditarSimpleButton"
        Me.ATFRemolquesEditarSimpleButton.Size = New System.Drawing.Size(96, 22)
        Me.ATFRemolquesEditarSimpleButton.StyleController = Me.LayoutControl1
        Me.ATFRemolquesEditarSimpleButton.TabIndex = 33
        Me.ATFRemolquesEditarSimpleButton.Text = "Editar"
        'ATFRemolquesAgregarSimpleButton
        Me.ATFRemolquesAgregarSimpleButton.Location = New System.Drawing.Point(762, 164)
        Me.ATFRemolquesAgregarSimpleButton.Name = "ATFRemolquesAgregarSimpleButton"
        Me.ATFRemolquesAgregarSimpleButton.Size = New System.Drawing.Size(96, 22)
        Me.ATFRemolquesAgregarSimpleButton.StyleController = Me.LayoutControl1
        Me.ATFRemolquesAgregarSimpleButton.TabIndex = 34
        Me.ATFRemolquesAgregarSimpleButton.Text = "Agregar"
        'TMContenedoresGridControl
        Me.TMContenedoresGridControl.Location = New System.Drawing.Point(22, 332)
        Me.TMContenedoresGridControl.Name = "TMContenedoresGridControl"
        Me.TMContenedoresGridControl.MainView = Me.TMContenedoresGridView
        Me.TMContenedoresGridControl.Size = New System.Drawing.Size(736, 176)
        Me.TMContenedoresGridControl.TabIndex = 35
        Me.TMContenedoresGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.TMContenedoresGridView})
        'TMContenedoresGridView
        Me.TMContenedoresGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.TMCTipoContenedorGridColumn, Me.TMMatriculaContenedorGridColumn, Me.TMNumPrecintoGridColumn})
        Me.TMContenedoresGridView.GridControl = Me.TMContenedoresGridControl
        Me.TMContenedoresGridView.Name = "TMContenedoresGridView"
        Me.TMContenedoresGridView.OptionsBehavior.Editable = False
        Me.TMContenedoresGridView.OptionsBehavior.ReadOnly = True
        Me.TMContenedoresGridView.OptionsView.ShowGroupPanel = False
        'TMCTipoContenedorGridColumn
        Me.TMCTipoContenedorGridColumn.Caption = "Tipo Contenedor"
        Me.TMCTipoContenedorGridColumn.FieldName = "TipoContenedor"
        Me.TMCTipoContenedorGridColumn.Name = "TMCTipoContenedorGridColumn"
        Me.TMCTipoContenedorGridColumn.Visible = True
        Me.TMCTipoContenedorGridColumn.VisibleIndex = 0
        'TMMatriculaContenedorGridColumn
        Me.TMMatriculaContenedorGridColumn.Caption = "Matrícula Contenedor"
        Me.TMMatriculaContenedorGridColumn.FieldName = "MatriculaContenedor"
        Me.TMMatriculaContenedorGridColumn.Name = "TMMatriculaContenedorGridColumn"
        Me.TMMatriculaContenedorGridColumn.Visible = True
        Me.TMMatriculaContenedorGridColumn.VisibleIndex = 1
        'TMNumPrecintoGridColumn
        Me.TMNumPrecintoGridColumn.Caption = "Núm. Precinto"
        Me.TMNumPrecintoGridColumn.FieldName = "NumPrecinto"
        Me.TMNumPrecintoGridColumn.Name = "TMNumPrecintoGridColumn"
        Me.TMNumPrecintoGridColumn.Visible = True
        Me.TMNumPrecintoGridColumn.VisibleIndex = 2
        'TMNumPolizaSeguroTextEdit
        Me.TMNumPolizaSeguroTextEdit.Location = New System.Drawing.Point(575, 92)
        Me.TMNumPolizaSeguroTextEdit.Name = "TMNumPolizaSeguroTextEdit"
        Me.TMNumPolizaSeguroTextEdit.Size = New System.Drawing.Size(283, 20)
        Me.TMNumPolizaSeguroTextEdit.StyleController = Me.LayoutControl1
        Me.TMNumPolizaSeguroTextEdit.TabIndex = 36
        'TMNombreAseguradoraTextEdit
        Me.TMNombreAseguradoraTextEdit.Location = New System.Drawing.Point(155, 92)
        Me.TMNombreAseguradoraTextEdit.Name = "TMNombreAseguradoraTextEdit"
        Me.TMNombreAseguradoraTextEdit.Size = New System.Drawing.Size(283, 20)
        Me.TMNombreAseguradoraTextEdit.StyleController = Me.LayoutControl1
        Me.TMNombreAseguradoraTextEdit.TabIndex = 37
        'TMNumPermisoSCTTextEdit
        Me.TMNumPermisoSCTTextEdit.Location = New System.Drawing.Point(575, 68)
        Me.TMNumPermisoSCTTextEdit.Name = "TMNumPermisoSCTTextEdit"
        Me.TMNumPermisoSCTTextEdit.Size = New System.Drawing.Size(283, 20)
        Me.TMNumPermisoSCTTextEdit.StyleController = Me.LayoutControl1
        Me.TMNumPermisoSCTTextEdit.TabIndex = 38
        'TMPermisoSCTButtonEdit
        Me.TMPermisoSCTButtonEdit.Location = New System.Drawing.Point(155, 68)
        Me.TMPermisoSCTButtonEdit.Name = "TMPermisoSCTButtonEdit"
        Me.TMPermisoSCTButtonEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TMPermisoSCTButtonEdit.Size = New System.Drawing.Size(283, 20)
        Me.TMPermisoSCTButtonEdit.StyleController = Me.LayoutControl1
        Me.TMPermisoSCTButtonEdit.TabIndex = 39
        'TMCaladoSpinEdit
        Me.TMCaladoSpinEdit.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.TMCaladoSpinEdit.Location = New System.Drawing.Point(575, 236)
        Me.TMCaladoSpinEdit.Name = "TMCaladoSpinEdit"
        Me.TMCaladoSpinEdit.Size = New System.Drawing.Size(283, 20)
        Me.TMCaladoSpinEdit.StyleController = Me.LayoutControl1
        Me.TMCaladoSpinEdit.TabIndex = 40
        'TMMangaSpinEdit
        Me.TMMangaSpinEdit.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.TMMangaSpinEdit.Location = New System.Drawing.Point(155, 236)
        Me.TMMangaSpinEdit.Name = "TMMangaSpinEdit"
        Me.TMMangaSpinEdit.Size = New System.Drawing.Size(283, 20)
        Me.TMMangaSpinEdit.StyleController = Me.LayoutControl1
        Me.TMMangaSpinEdit.TabIndex = 41
        'TMEsloraSpinEdit
        Me.TMEsloraSpinEdit.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.TMEsloraSpinEdit.Location = New System.Drawing.Point(575, 212)
        Me.TMEsloraSpinEdit.Name = "TMEsloraSpinEdit"
        Me.TMEsloraSpinEdit.Size = New System.Drawing.Size(283, 20)
        Me.TMEsloraSpinEdit.StyleController = Me.LayoutControl1
        Me.TMEsloraSpinEdit.TabIndex = 42
        'TMNumCertificadoITCTextEdit
        Me.TMNumCertificadoITCTextEdit.Location = New System.Drawing.Point(155, 212)
        Me.TMNumCertificadoITCTextEdit.Name = "TMNumCertificadoITCTextEdit"
        Me.TMNumCertificadoITCTextEdit.Size = New System.Drawing.Size(283, 20)
        Me.TMNumCertificadoITCTextEdit.StyleController = Me.LayoutControl1
        Me.TMNumCertificadoITCTextEdit.TabIndex = 43
        'TMTipoCargaButtonEdit
        Me.TMTipoCargaButtonEdit.Location = New System.Drawing.Point(575, 188)
        Me.TMTipoCargaButtonEdit.Name = "TMTipoCargaButtonEdit"
        Me.TMTipoCargaButtonEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TMTipoCargaButtonEdit.Size = New System.Drawing.Size(283, 20)
        Me.TMTipoCargaButtonEdit.StyleController = Me.LayoutControl1
        Me.TMTipoCargaButtonEdit.TabIndex = 44
        'TMUnidadesDeArqueoBrutoSpinEdit
        Me.TMUnidadesDeArqueoBrutoSpinEdit.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.TMUnidadesDeArqueoBrutoSpinEdit.Location = New System.Drawing.Point(155, 188)
        Me.TMUnidadesDeArqueoBrutoSpinEdit.Name = "TMUnidadesDeArqueoBrutoSpinEdit"
        Me.TMUnidadesDeArqueoBrutoSpinEdit.Size = New System.Drawing.Size(283, 20)
        Me.TMUnidadesDeArqueoBrutoSpinEdit.StyleController = Me.LayoutControl1
        Me.TMUnidadesDeArqueoBrutoSpinEdit.TabIndex = 45
        'TMNacionalidadEmbarcacionButtonEdit
        Me.TMNacionalidadEmbarcacionButtonEdit.Location = New System.Drawing.Point(575, 164)
        Me.TMNacionalidadEmbarcacionButtonEdit.Name = "TMNacionalidadEmbarcacionButtonEdit"
        Me.TMNacionalidadEmbarcacionButtonEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TMNacionalidadEmbarcacionButtonEdit.Size = New System.Drawing.Size(283, 20)
        Me.TMNacionalidadEmbarcacionButtonEdit.StyleController = Me.LayoutControl1
        Me.TMNacionalidadEmbarcacionButtonEdit.TabIndex = 46
        'TMNombreEmbarcacionTextEdit
        Me.TMNombreEmbarcacionTextEdit.Location = New System.Drawing.Point(155, 164)
        Me.TMNombreEmbarcacionTextEdit.Name = "TMNombreEmbarcacionTextEdit"
        Me.TMNombreEmbarcacionTextEdit.Size = New System.Drawing.Size(283, 20)
        Me.TMNombreEmbarcacionTextEdit.StyleController = Me.LayoutControl1
        Me.TMNombreEmbarcacionTextEdit.TabIndex = 47
        'TMAnioEmbarcacionSpinEdit
        Me.TMAnioEmbarcacionSpinEdit.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.TMAnioEmbarcacionSpinEdit.Location = New System.Drawing.Point(575, 140)
        Me.TMAnioEmbarcacionSpinEdit.Name = "TMAnioEmbarcacionSpinEdit"
        Me.TMAnioEmbarcacionSpinEdit.Size = New System.Drawing.Size(283, 20)
        Me.TMAnioEmbarcacionSpinEdit.StyleController = Me.LayoutControl1
        Me.TMAnioEmbarcacionSpinEdit.TabIndex = 48
        'TMNumeroOMITextEdit
        Me.TMNumeroOMITextEdit.Location = New System.Drawing.Point(155, 140)
        Me.TMNumeroOMITextEdit.Name = "TMNumeroOMITextEdit"
        Me.TMNumeroOMITextEdit.Size = New System.Drawing.Size(283, 20)
        Me.TMNumeroOMITextEdit.StyleController = Me.LayoutControl1
        Me.TMNumeroOMITextEdit.TabIndex = 49
        'TMMatriculaTextEdit
        Me.TMMatriculaTextEdit.Location = New System.Drawing.Point(575, 116)
        Me.TMMatriculaTextEdit.Name = "TMMatriculaTextEdit"
        Me.TMMatriculaTextEdit.Size = New System.Drawing.Size(283, 20)
        Me.TMMatriculaTextEdit.StyleController = Me.LayoutControl1
        Me.TMMatriculaTextEdit.TabIndex = 50
        'TMTipoEmbarcacionButtonEdit
        Me.TMTipoEmbarcacionButtonEdit.Location = New System.Drawing.Point(155, 116)
        Me.TMTipoEmbarcacionButtonEdit.Name = "TMTipoEmbarcacionButtonEdit"
        Me.TMTipoEmbarcacionButtonEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TMTipoEmbarcacionButtonEdit.Size = New System.Drawing.Size(283, 20)
        Me.TMTipoEmbarcacionButtonEdit.StyleController = Me.LayoutControl1
        Me.TMTipoEmbarcacionButtonEdit.TabIndex = 51
        'TMNumConocimientoEmbarcacionTextEdit
        Me.TMNumConocimientoEmbarcacionTextEdit.Location = New System.Drawing.Point(155, 308)
        Me.TMNumConocimientoEmbarcacionTextEdit.Name = "TMNumConocimientoEmbarcacionTextEdit"
        Me.TMNumConocimientoEmbarcacionTextEdit.Size = New System.Drawing.Size(283, 20)
        Me.TMNumConocimientoEmbarcacionTextEdit.StyleController = Me.LayoutControl1
        Me.TMNumConocimientoEmbarcacionTextEdit.TabIndex = 52
        'TMNumViajeTextEdit
        Me.TMNumViajeTextEdit.Location = New System.Drawing.Point(575, 284)
        Me.TMNumViajeTextEdit.Name = "TMNumViajeTextEdit"
        Me.TMNumViajeTextEdit.Size = New System.Drawing.Size(283, 20)
        Me.TMNumViajeTextEdit.StyleController = Me.LayoutControl1
        Me.TMNumViajeTextEdit.TabIndex = 53
        'TMNumAutorizacionNavieroButtonEdit
        Me.TMNumAutorizacionNavieroButtonEdit.Location = New System.Drawing.Point(155, 284)
        Me.TMNumAutorizacionNavieroButtonEdit.Name = "TMNumAutorizacionNavieroButtonEdit"
        Me.TMNumAutorizacionNavieroButtonEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TMNumAutorizacionNavieroButtonEdit.Size = New System.Drawing.Size(283, 20)
        Me.TMNumAutorizacionNavieroButtonEdit.StyleController = Me.LayoutControl1
        Me.TMNumAutorizacionNavieroButtonEdit.TabIndex = 54
        'TMNombreAgenteNavieroTextEdit
        Me.TMNombreAgenteNavieroTextEdit.Location = New System.Drawing.Point(575, 260)
        Me.TMNombreAgenteNavieroTextEdit.Name = "TMNombreAgenteNavieroTextEdit"
        Me.TMNombreAgenteNavieroTextEdit.Size = New System.Drawing.Size(283, 20)
        Me.TMNombreAgenteNavieroTextEdit.StyleController = Me.LayoutControl1
        Me.TMNombreAgenteNavieroTextEdit.TabIndex = 55
        'TMLineaNavieraTextEdit
        Me.TMLineaNavieraTextEdit.Location = New System.Drawing.Point(155, 260)
        Me.TMLineaNavieraTextEdit.Name = "TMLineaNavieraTextEdit"
        Me.TMLineaNavieraTextEdit.Size = New System.Drawing.Size(283, 20)
        Me.TMLineaNavieraTextEdit.StyleController = Me.LayoutControl1
        Me.TMLineaNavieraTextEdit.TabIndex = 56
        'MercNumTotalMercanciaSpinEdit
        Me.MercNumTotalMercanciaSpinEdit.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.MercNumTotalMercanciaSpinEdit.Location = New System.Drawing.Point(575, 89)
        Me.MercNumTotalMercanciaSpinEdit.Name = "MercNumTotalMercanciaSpinEdit"
        Me.MercNumTotalMercanciaSpinEdit.Size = New System.Drawing.Size(283, 20)
        Me.MercNumTotalMercanciaSpinEdit.StyleController = Me.LayoutControl1
        Me.MercNumTotalMercanciaSpinEdit.TabIndex = 57
        'MercPesoBrutoTotalSpinEdit
        Me.MercPesoBrutoTotalSpinEdit.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.MercPesoBrutoTotalSpinEdit.Location = New System.Drawing.Point(155, 65)
        Me.MercPesoBrutoTotalSpinEdit.Name = "MercPesoBrutoTotalSpinEdit"
        Me.MercPesoBrutoTotalSpinEdit.Size = New System.Drawing.Size(283, 20)
        Me.MercPesoBrutoTotalSpinEdit.StyleController = Me.LayoutControl1
        Me.MercPesoBrutoTotalSpinEdit.TabIndex = 58
        'MercCargoPorTasacionSpinEdit
        Me.MercCargoPorTasacionSpinEdit.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.MercCargoPorTasacionSpinEdit.Location = New System.Drawing.Point(155, 113)
        Me.MercCargoPorTasacionSpinEdit.Name = "MercCargoPorTasacionSpinEdit"
        Me.MercCargoPorTasacionSpinEdit.Size = New System.Drawing.Size(283, 20)
        Me.MercCargoPorTasacionSpinEdit.StyleController = Me.LayoutControl1
        Me.MercCargoPorTasacionSpinEdit.TabIndex = 59
        'MercPesoNetoTotalSpinEdit
        Me.MercPesoNetoTotalSpinEdit.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.MercPesoNetoTotalSpinEdit.Location = New System.Drawing.Point(155, 89)
        Me.MercPesoNetoTotalSpinEdit.Name = "MercPesoNetoTotalSpinEdit"
        Me.MercPesoNetoTotalSpinEdit.Size = New System.Drawing.Size(283, 20)
        Me.MercPesoNetoTotalSpinEdit.StyleController = Me.LayoutControl1
        Me.MercPesoNetoTotalSpinEdit.TabIndex = 60
        'TAResidenciaFiscalEmbarcadorButtonEdit
        Me.TAResidenciaFiscalEmbarcadorButtonEdit.Location = New System.Drawing.Point(585, 266)
        Me.TAResidenciaFiscalEmbarcadorButtonEdit.Name = "TAResidenciaFiscalEmbarcadorButtonEdit"
        Me.TAResidenciaFiscalEmbarcadorButtonEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TAResidenciaFiscalEmbarcadorButtonEdit.Size = New System.Drawing.Size(263, 20)
        Me.TAResidenciaFiscalEmbarcadorButtonEdit.StyleController = Me.LayoutControl1
        Me.TAResidenciaFiscalEmbarcadorButtonEdit.TabIndex = 61
        'TANumRegTribEmbarcadorTextEdit
        Me.TANumRegTribEmbarcadorTextEdit.Location = New System.Drawing.Point(585, 242)
        Me.TANumRegTribEmbarcadorTextEdit.Name = "TANumRegTribEmbarcadorTextEdit"
        Me.TANumRegTribEmbarcadorTextEdit.Size = New System.Drawing.Size(263, 20)
        Me.TANumRegTribEmbarcadorTextEdit.StyleController = Me.LayoutControl1
        Me.TANumRegTribEmbarcadorTextEdit.TabIndex = 62
        'TANombreEmbarcadorTextEdit
        Me.TANombreEmbarcadorTextEdit.Location = New System.Drawing.Point(585, 218)
        Me.TANombreEmbarcadorTextEdit.Name = "TANombreEmbarcadorTextEdit"
        Me.TANombreEmbarcadorTextEdit.Size = New System.Drawing.Size(263, 20)
        Me.TANombreEmbarcadorTextEdit.StyleController = Me.LayoutControl1
        Me.TANombreEmbarcadorTextEdit.TabIndex = 63
        'TARFCEmbarcadorButtonEdit
        Me.TARFCEmbarcadorButtonEdit.Location = New System.Drawing.Point(585, 194)
        Me.TARFCEmbarcadorButtonEdit.Name = "TARFCEmbarcadorButtonEdit"
        Me.TARFCEmbarcadorButtonEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TARFCEmbarcadorButtonEdit.Size = New System.Drawing.Size(263, 20)
        Me.TARFCEmbarcadorButtonEdit.StyleController = Me.LayoutControl1
        Me.TARFCEmbarcadorButtonEdit.TabIndex = 64
        'TAResidenciaFiscalTransportistaButtonEdit
        Me.TAResidenciaFiscalTransportistaButtonEdit.Location = New System.Drawing.Point(165, 266)
        Me.TAResidenciaFiscalTransportistaButtonEdit.Name = "TAResidenciaFiscalTransportistaButtonEdit"
        Me.TAResidenciaFiscalTransportistaButtonEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TAResidenciaFiscalTransportistaButtonEdit.Size = New System.Drawing.Size(263, 20)
        Me.TAResidenciaFiscalTransportistaButtonEdit.StyleController = Me.LayoutControl1
        Me.TAResidenciaFiscalTransportistaButtonEdit.TabIndex = 65
        'TACodigoTransportistaButtonEdit
        Me.TACodigoTransportistaButtonEdit.Location = New System.Drawing.Point(575, 140)
        Me.TACodigoTransportistaButtonEdit.Name = "TACodigoTransportistaButtonEdit"
        Me.TACodigoTransportistaButtonEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TACodigoTransportistaButtonEdit.Size = New System.Drawing.Size(283, 20)
        Me.TACodigoTransportistaButtonEdit.StyleController = Me.LayoutControl1
        Me.TACodigoTransportistaButtonEdit.TabIndex = 66
        'TANumRegTribTransportistaTextEdit
        Me.TANumRegTribTransportistaTextEdit.Location = New System.Drawing.Point(165, 242)
        Me.TANumRegTribTransportistaTextEdit.Name = "TANumRegTribTransportistaTextEdit"
        Me.TANumRegTribTransportistaTextEdit.Size = New System.Drawing.Size(263, 20)
        Me.TANumRegTribTransportistaTextEdit.StyleController = Me.LayoutControl1
        Me.TANumRegTribTransportistaTextEdit.TabIndex = 67
        'TANombreTransportistaTextEdit
        Me.TANombreTransportistaTextEdit.Location = New System.Drawing.Point(165, 218)
        Me.TANombreTransportistaTextEdit.Name = "TANombreTransportistaTextEdit"
        Me.TANombreTransportistaTextEdit.Size = New System.Drawing.Size(263, 20)
        Me.TANombreTransportistaTextEdit.StyleController = Me.LayoutControl1
        Me.TANombreTransportistaTextEdit.TabIndex = 68
        'TARFCTransportistaButtonEdit
        Me.TARFCTransportistaButtonEdit.Location = New System.Drawing.Point(165, 194)
        Me.TARFCTransportistaButtonEdit.Name = "TARFCTransportistaButtonEdit"
        Me.TARFCTransportistaButtonEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TARFCTransportistaButtonEdit.Size = New System.Drawing.Size(263, 20)
        Me.TARFCTransportistaButtonEdit.StyleController = Me.LayoutControl1
        Me.TARFCTransportistaButtonEdit.TabIndex = 69
        'TALugarContratoTextEdit
        Me.TALugarContratoTextEdit.Location = New System.Drawing.Point(155, 140)
        Me.TALugarContratoTextEdit.Name = "TALugarContratoTextEdit"
        Me.TALugarContratoTextEdit.Size = New System.Drawing.Size(283, 20)
        Me.TALugarContratoTextEdit.StyleController = Me.LayoutControl1
        Me.TALugarContratoTextEdit.TabIndex = 70
        'TANumeroGuiaTextEdit
        Me.TANumeroGuiaTextEdit.Location = New System.Drawing.Point(575, 116)
        Me.TANumeroGuiaTextEdit.Name = "TANumeroGuiaTextEdit"
        Me.TANumeroGuiaTextEdit.Size = New System.Drawing.Size(283, 20)
        Me.TANumeroGuiaTextEdit.StyleController = Me.LayoutControl1
        Me.TANumeroGuiaTextEdit.TabIndex = 71
        'TANumPolizaSeguroTextEdit
        Me.TANumPolizaSeguroTextEdit.Location = New System.Drawing.Point(155, 116)
        Me.TANumPolizaSeguroTextEdit.Name = "TANumPolizaSeguroTextEdit"
        Me.TANumPolizaSeguroTextEdit.Size = New System.Drawing.Size(283, 20)
        Me.TANumPolizaSeguroTextEdit.StyleController = Me.LayoutControl1
        Me.TANumPolizaSeguroTextEdit.TabIndex = 72
        'TANombreAseguradoraTextEdit
        Me.TANombreAseguradoraTextEdit.Location = New System.Drawing.Point(575, 92)
        Me.TANombreAseguradoraTextEdit.Name = "TANombreAseguradoraTextEdit"
        Me.TANombreAseguradoraTextEdit.Size = New System.Drawing.Size(283, 20)
        Me.TANombreAseguradoraTextEdit.StyleController = Me.LayoutControl1
        Me.TANombreAseguradoraTextEdit.TabIndex = 73
        'TAMatriculaAeronaveTextEdit
        Me.TAMatriculaAeronaveTextEdit.Location = New System.Drawing.Point(155, 92)
        Me.TAMatriculaAeronaveTextEdit.Name = "TAMatriculaAeronaveTextEdit"
        Me.TAMatriculaAeronaveTextEdit.Size = New System.Drawing.Size(283, 20)
        Me.TAMatriculaAeronaveTextEdit.StyleController = Me.LayoutControl1
        Me.TAMatriculaAeronaveTextEdit.TabIndex = 74
        'TANumPermisoSCTTextEdit
        Me.TANumPermisoSCTTextEdit.Location = New System.Drawing.Point(575, 68)
        Me.TANumPermisoSCTTextEdit.Name = "TANumPermisoSCTTextEdit"
        Me.TANumPermisoSCTTextEdit.Size = New System.Drawing.Size(283, 20)
        Me.TANumPermisoSCTTextEdit.StyleController = Me.LayoutControl1
        Me.TANumPermisoSCTTextEdit.TabIndex = 75
        'TAPermisoSCTButtonEdit
        Me.TAPermisoSCTButtonEdit.Location = New System.Drawing.Point(155, 68)
        Me.TAPermisoSCTButtonEdit.Name = "TAPermisoSCTButtonEdit"
        Me.TAPermisoSCTButtonEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TAPermisoSCTButtonEdit.Size = New System.Drawing.Size(283, 20)
        Me.TAPermisoSCTButtonEdit.StyleController = Me.LayoutControl1
        Me.TAPermisoSCTButtonEdit.TabIndex = 76
        'TMContenedoresAgregarSimpleButton
        Me.TMContenedoresAgregarSimpleButton.Location = New System.Drawing.Point(762, 332)
        Me.TMContenedoresAgregarSimpleButton.Name = "TMContenedoresAgregarSimpleButton"
        Me.TMContenedoresAgregarSimpleButton.Size = New System.Drawing.Size(96, 22)
        Me.TMContenedoresAgregarSimpleButton.StyleController = Me.LayoutControl1
        Me.TMContenedoresAgregarSimpleButton.TabIndex = 77
        Me.TMContenedoresAgregarSimpleButton.Text = "Agregar"
        'TMContenedoresEditarSimpleButton
        Me.TMContenedoresEditarSimpleButton.Location = New System.Drawing.Point(762, 358)
        Me.TMContenedoresEditarSimpleButton.Name = "TMContenedoresEditarSimpleButton"
        Me.TMContenedoresEditarSimpleButton.Size = New System.Drawing.Size(96, 22)
        Me.TMContenedoresEditarSimpleButton.StyleController = Me.LayoutControl1
        Me.TMContenedoresEditarSimpleButton.TabIndex = 78
        Me.TMContenedoresEditarSimpleButton.Text = "Editar"
        'TMContenedoresBorrarSimpleButton
        Me.TMContenedoresBorrarSimpleButton.Location = New System.Drawing.Point(762, 384)
        Me.TMContenedoresBorrarSimpleButton.Name = "TMContenedoresBorrarSimpleButton"
        Me.TMContenedoresBorrarSimpleButton.Size = New System.Drawing.Size(96, 22)
        Me.TMContenedoresBorrarSimpleButton.StyleController = Me.LayoutControl1
        Me.TMContenedoresBorrarSimpleButton.TabIndex = 79
        Me.TMContenedoresBorrarSimpleButton.Text = "Borrar"
        'TFCarrosGridControl
        Me.TFCarrosGridControl.Location = New System.Drawing.Point(32, 366)
        Me.TFCarrosGridControl.Name = "TFCarrosGridControl"
        Me.TFCarrosGridControl.MainView = Me.TFCarrosGridView
        GridLevelNode2.LevelTemplate = Me.TFCarrosContenedoresGridView
        GridLevelNode2.RelationName = "Contenedores"
        Me.TFCarrosGridControl.LevelTree.Nodes.AddRange(New DevExpress.XtraGrid.GridLevelNode() {GridLevelNode2})
        Me.TFCarrosGridControl.Size = New System.Drawing.Size(716, 176)
        Me.TFCarrosGridControl.TabIndex = 80
        Me.TFCarrosGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.TFCarrosGridView, Me.TFCarrosContenedoresGridView})
        'TFCarrosGridView
        Me.TFCarrosGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.TFTipoCarroGridColumn, Me.TFMatriculaCarroGridColumn, Me.TFGuiaCarroGridColumn, Me.TFToneladasNetasCarroGridColumn})
        Me.TFCarrosGridView.GridControl = Me.TFCarrosGridControl
        Me.TFCarrosGridView.Name = "TFCarrosGridView"
        Me.TFCarrosGridView.OptionsBehavior.Editable = False
        Me.TFCarrosGridView.OptionsBehavior.ReadOnly = True
        Me.TFCarrosGridView.OptionsView.ShowGroupPanel = False
        'TFTipoCarroGridColumn
        Me.TFTipoCarroGridColumn.Caption = "Tipo Carro"
        Me.TFTipoCarroGridColumn.FieldName = "TipoCarro"
        Me.TFTipoCarroGridColumn.Name = "TFTipoCarroGridColumn"
        Me.TFTipoCarroGridColumn.Visible = True
        Me.TFTipoCarroGridColumn.VisibleIndex = 0
        'TFMatriculaCarroGridColumn
        Me.TFMatriculaCarroGridColumn.Caption = "Matrícula Carro"
        Me.TFMatriculaCarroGridColumn.FieldName = "MatriculaCarro"
        Me.TFMatriculaCarroGridColumn.Name = "TFMatriculaCarroGridColumn"
        Me.TFMatriculaCarroGridColumn.Visible = True
        Me.TFMatriculaCarroGridColumn.VisibleIndex = 1
        'TFGuiaCarroGridColumn
        Me.TFGuiaCarroGridColumn.Caption = "Guía Carro"
        Me.TFGuiaCarroGridColumn.FieldName = "GuiaCarro"
        Me.TFGuiaCarroGridColumn.Name = "TFGuiaCarroGridColumn"
        Me.TFGuiaCarroGridColumn.Visible = True
        Me.TFGuiaCarroGridColumn.VisibleIndex = 2
        'TFToneladasNetasCarroGridColumn
        Me.TFToneladasNetasCarroGridColumn.Caption = "Toneladas Netas"
        Me.TFToneladasNetasCarroGridColumn.FieldName = "ToneladasNetasCarro"
        Me.TFToneladasNetasCarroGridColumn.Name = "TFToneladasNetasCarroGridColumn"
        Me.TFToneladasNetasCarroGridColumn.Visible = True
        Me.TFToneladasNetasCarroGridColumn.VisibleIndex = 3
        'TFCarrosContenedoresGridView
        Me.TFCarrosContenedoresGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.TFTipoContenedorGridColumn, Me.TFPesoContenedorVacioGridColumn, Me.TFPesoNetoMercanciaGridColumn})
        Me.TFCarrosContenedoresGridView.GridControl = Me.TFCarrosGridControl
        Me.TFCarrosContenedoresGridView.Name = "TFCarrosContenedoresGridView"
        Me.TFCarrosContenedoresGridView.OptionsBehavior.Editable = False
        Me.TFCarrosContenedoresGridView.OptionsBehavior.ReadOnly = True
        Me.TFCarrosContenedoresGridView.OptionsView.ShowGroupPanel = False
        'TFTipoContenedorGridColumn
        Me.TFTipoContenedorGridColumn.Caption = "Tipo Contenedor"
        Me.TFTipoContenedorGridColumn.FieldName = "TipoContenedor"
        Me.TFTipoContenedorGridColumn.Name = "TFTipoContenedorGridColumn"
        Me.TFTipoContenedorGridColumn.Visible = True
        Me.TFTipoContenedorGridColumn.VisibleIndex = 0
        'TFPesoContenedorVacioGridColumn
        Me.TFPesoContenedorVacioGridColumn.Caption = "Peso Contenedor Vacío"
        Me.TFPesoContenedorVacioGridColumn.FieldName = "PesoContenedorVacio"
        Me.TFPesoContenedorVacioGridColumn.Name = "TFPesoContenedorVacioGridColumn"
        Me.TFPesoContenedorVacioGridColumn.Visible = True
        Me.TFPesoContenedorVacioGridColumn.VisibleIndex = 1
        'TFPesoNetoMercanciaGridColumn
        Me.TFPesoNetoMercanciaGridColumn.Caption = "Peso Neto Mercancía"
        Me.TFPesoNetoMercanciaGridColumn.FieldName = "PesoNetoMercancia"
        Me.TFPesoNetoMercanciaGridColumn.Name = "TFPesoNetoMercanciaGridColumn"
        Me.TFPesoNetoMercanciaGridColumn.Visible = True
        Me.TFPesoNetoMercanciaGridColumn.VisibleIndex = 2
        'TFDerechosDePasoGridControl
        Me.TFDerechosDePasoGridControl.Location = New System.Drawing.Point(32, 146)
        Me.TFDerechosDePasoGridControl.Name = "TFDerechosDePasoGridControl"
        Me.TFDerechosDePasoGridControl.MainView = Me.TFDerechosDePasoGridView
        Me.TFDerechosDePasoGridControl.Size = New System.Drawing.Size(716, 176)
        Me.TFDerechosDePasoGridControl.TabIndex = 81
        Me.TFDerechosDePasoGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.TFDerechosDePasoGridView})
        'TFDerechosDePasoGridView
        Me.TFDerechosDePasoGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.TFTipoDerechoDePasoGridColumn, Me.TFKilometrajePagadoGridColumn})
        Me.TFDerechosDePasoGridView.GridControl = Me.TFDerechosDePasoGridControl
        Me.TFDerechosDePasoGridView.Name = "TFDerechosDePasoGridView"
        Me.TFDerechosDePasoGridView.OptionsBehavior.Editable = False
        Me.TFDerechosDePasoGridView.OptionsBehavior.ReadOnly = True
        Me.TFDerechosDePasoGridView.OptionsView.ShowGroupPanel = False
        'TFTipoDerechoDePasoGridColumn
        Me.TFTipoDerechoDePasoGridColumn.Caption = "Tipo Derecho de Paso"
        Me.TFTipoDerechoDePasoGridColumn.FieldName = "TipoDerechoDePaso"
        Me.TFTipoDerechoDePasoGridColumn.Name = "TFTipoDerechoDePasoGridColumn"
        Me.TFTipoDerechoDePasoGridColumn.Visible = True
        Me.TFTipoDerechoDePasoGridColumn.VisibleIndex = 0
        'TFKilometrajePagadoGridColumn
        Me.TFKilometrajePagadoGridColumn.Caption = "Kilometraje Pagado"
        Me.TFKilometrajePagadoGridColumn.FieldName = "KilometrajePagado"
        Me.TFKilometrajePagadoGridColumn.Name = "TFKilometrajePagadoGridColumn"
        Me.TFKilometrajePagadoGridColumn.Visible = True
        Me.TFKilometrajePagadoGridColumn.VisibleIndex = 1
        'TFConcecionarioButtonEdit
        Me.TFConcecionarioButtonEdit.Location = New System.Drawing.Point(575, 68)
        Me.TFConcecionarioButtonEdit.Name = "TFConcecionarioButtonEdit"
        Me.TFConcecionarioButtonEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TFConcecionarioButtonEdit.Size = New System.Drawing.Size(283, 20)
        Me.TFConcecionarioButtonEdit.StyleController = Me.LayoutControl1
        Me.TFConcecionarioButtonEdit.TabIndex = 82
        'TFNumPolizaSeguroTextEdit
        Me.TFNumPolizaSeguroTextEdit.Location = New System.Drawing.Point(575, 92)
        Me.TFNumPolizaSeguroTextEdit.Name = "TFNumPolizaSeguroTextEdit"
        Me.TFNumPolizaSeguroTextEdit.Size = New System.Drawing.Size(283, 20)
        Me.TFNumPolizaSeguroTextEdit.StyleController = Me.LayoutControl1
        Me.TFNumPolizaSeguroTextEdit.TabIndex = 83
        'TFNombreAseguradoraTextEdit
        Me.TFNombreAseguradoraTextEdit.Location = New System.Drawing.Point(155, 92)
        Me.TFNombreAseguradoraTextEdit.Name = "TFNombreAseguradoraTextEdit"
        Me.TFNombreAseguradoraTextEdit.Size = New System.Drawing.Size(283, 20)
        Me.TFNombreAseguradoraTextEdit.StyleController = Me.LayoutControl1
        Me.TFNombreAseguradoraTextEdit.TabIndex = 84
        'TFTipoDeServicioButtonEdit
        Me.TFTipoDeServicioButtonEdit.Location = New System.Drawing.Point(155, 68)
        Me.TFTipoDeServicioButtonEdit.Name = "TFTipoDeServicioButtonEdit"
        Me.TFTipoDeServicioButtonEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TFTipoDeServicioButtonEdit.Size = New System.Drawing.Size(283, 20)
        Me.TFTipoDeServicioButtonEdit.StyleController = Me.LayoutControl1
        Me.TFTipoDeServicioButtonEdit.TabIndex = 85
        'TFDerPasoAgregarSimpleButton
        Me.TFDerPasoAgregarSimpleButton.Location = New System.Drawing.Point(752, 146)
        Me.TFDerPasoAgregarSimpleButton.Name = "TFDerPasoAgregarSimpleButton"
        Me.TFDerPasoAgregarSimpleButton.Size = New System.Drawing.Size(96, 22)
        Me.TFDerPasoAgregarSimpleButton.StyleController = Me.LayoutControl1
        Me.TFDerPasoAgregarSimpleButton.TabIndex = 86
        Me.TFDerPasoAgregarSimpleButton.Text = "Agregar"
        'TFDerPasoEditarSimpleButton
        Me.TFDerPasoEditarSimpleButton.Location = New System.Drawing.Point(752, 172)
        Me.TFDerPasoEditarSimpleButton.Name = "TFDerPasoEditarSimpleButton"
        Me.TFDerPasoEditarSimpleButton.Size = New System.Drawing.Size(96, 22)
        Me.TFDerPasoEditarSimpleButton.StyleController = Me.LayoutControl1
        Me.TFDerPasoEditarSimpleButton.TabIndex = 87
        Me.TFDerPasoEditarSimpleButton.Text = "Editar"
        'TFDerPasoBorrarSimpleButton
        Me.TFDerPasoBorrarSimpleButton.Location = New System.Drawing.Point(752, 198)
        Me.TFDerPasoBorrarSimpleButton.Name = "TFDerPasoBorrarSimpleButton"
        Me.TFDerPasoBorrarSimpleButton.Size = New System.Drawing.Size(96, 22)
        Me.TFDerPasoBorrarSimpleButton.StyleController = Me.LayoutControl1
        Me.TFDerPasoBorrarSimpleButton.TabIndex = 88
        Me.TFDerPasoBorrarSimpleButton.Text = "Borrar"
        'TFCarrosAgregarSimpleButton
        Me.TFCarrosAgregarSimpleButton.Location = New System.Drawing.Point(752, 366)
        Me.TFCarrosAgregarSimpleButton.Name = "TFCarrosAgregarSimpleButton"
        Me.TFCarrosAgregarSimpleButton.Size = New System.Drawing.Size(96, 22)
        Me.TFCarrosAgregarSimpleButton.StyleController = Me.LayoutControl1
        Me.TFCarrosAgregarSimpleButton.TabIndex = 89
        Me.TFCarrosAgregarSimpleButton.Text = "Agregar"
        'TFCarrosEditarSimpleButton
        Me.TFCarrosEditarSimpleButton.Location = New System.Drawing.Point(752, 392)
        Me.TFCarrosEditarSimpleButton.Name = "TFCarrosEditarSimpleButton"
        Me.TFCarrosEditarSimpleButton.Size = New System.Drawing.Size(96, 22)
        Me.TFCarrosEditarSimpleButton.StyleController = Me.LayoutControl1
        Me.TFCarrosEditarSimpleButton.TabIndex = 90
        Me.TFCarrosEditarSimpleButton.Text = "Editar"
        'TFCarrosBorrarSimpleButton
        Me.TFCarrosBorrarSimpleButton.Location = New System.Drawing.Point(752, 418)
        Me.TFCarrosBorrarSimpleButton.Name = "TFCarrosBorrarSimpleButton"
        Me.TFCarrosBorrarSimpleButton.Size = New System.Drawing.Size(96, 22)
        Me.TFCarrosBorrarSimpleButton.StyleController = Me.LayoutControl1
        Me.TFCarrosBorrarSimpleButton.TabIndex = 91
        Me.TFCarrosBorrarSimpleButton.Text = "Borrar"
        'CtrL_UbicacionOrigen
        Me.CtrL_UbicacionOrigen.Location = New System.Drawing.Point(22, 68)
        Me.CtrL_UbicacionOrigen.Name = "CtrL_UbicacionOrigen"
        Me.CtrL_UbicacionOrigen.Size = New System.Drawing.Size(836, 342)
        Me.CtrL_UbicacionOrigen.TabIndex = 92
        Me.CtrL_UbicacionOrigen.TipoUbicacion = CartaPorteCore.General.CLS_Enumeradores.eTipoUbicacion.Origen
        'CtrL_UbicacionDestino
        Me.CtrL_UbicacionDestino.Location = New System.Drawing.Point(22, 68)
        Me.CtrL_UbicacionDestino.Name = "CtrL_UbicacionDestino"
        Me.CtrL_UbicacionDestino.Size = New System.Drawing.Size(836, 342)
        Me.CtrL_UbicacionDestino.TabIndex = 93
        Me.CtrL_UbicacionDestino.TipoUbicacion = CartaPorteCore.General.CLS_Enumeradores.eTipoUbicacion.Destino
        'TotalDIstanciaRecorridaSpinEdit
        Me.TotalDIstanciaRecorridaSpinEdit.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.TotalDIstanciaRecorridaSpinEdit.Location = New System.Drawing.Point(575, 89)
        Me.TotalDIstanciaRecorridaSpinEdit.Name = "TotalDIstanciaRecorridaSpinEdit"
        Me.TotalDIstanciaRecorridaSpinEdit.Size = New System.Drawing.Size(283, 20)
        Me.TotalDIstanciaRecorridaSpinEdit.StyleController = Me.LayoutControl1
        Me.TotalDIstanciaRecorridaSpinEdit.TabIndex = 94
        'ViaEntradaSalidaButtonEdit
        Me.ViaEntradaSalidaButtonEdit.Location = New System.Drawing.Point(155, 89)
        Me.ViaEntradaSalidaButtonEdit.Name = "ViaEntradaSalidaButtonEdit"
        Me.ViaEntradaSalidaButtonEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.ViaEntradaSalidaButtonEdit.Size = New System.Drawing.Size(283, 20)
        Me.ViaEntradaSalidaButtonEdit.StyleController = Me.LayoutControl1
        Me.ViaEntradaSalidaButtonEdit.TabIndex = 95
        'EntradaSalidaComboBoxEdit
        Me.EntradaSalidaComboBoxEdit.Location = New System.Drawing.Point(575, 65)
        Me.EntradaSalidaComboBoxEdit.Name = "EntradaSalidaComboBoxEdit"
        Me.EntradaSalidaComboBoxEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.EntradaSalidaComboBoxEdit.Properties.Items.AddRange(New Object() {"Entrada", "Salida"})
        Me.EntradaSalidaComboBoxEdit.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.EntradaSalidaComboBoxEdit.Size = New System.Drawing.Size(283, 20)
        Me.EntradaSalidaComboBoxEdit.StyleController = Me.LayoutControl1
        Me.EntradaSalidaComboBoxEdit.TabIndex = 96
        'TranspInternacionalCheckEdit
        Me.TranspInternacionalCheckEdit.Location = New System.Drawing.Point(22, 65)
        Me.TranspInternacionalCheckEdit.Name = "TranspInternacionalCheckEdit"
        Me.TranspInternacionalCheckEdit.Properties.Caption = "Transporte Internacional"
        Me.TranspInternacionalCheckEdit.Size = New System.Drawing.Size(416, 19)
        Me.TranspInternacionalCheckEdit.StyleController = Me.LayoutControl1
        Me.TranspInternacionalCheckEdit.TabIndex = 97
        'ReferenciaTextEdit
        Me.ReferenciaTextEdit.Location = New System.Drawing.Point(575, 307)
        Me.ReferenciaTextEdit.Name = "ReferenciaTextEdit"
        Me.ReferenciaTextEdit.Size = New System.Drawing.Size(283, 20)
        Me.ReferenciaTextEdit.StyleController = Me.LayoutControl1
        Me.ReferenciaTextEdit.TabIndex = 98
        'NumInteriorTextEdit
        Me.NumInteriorTextEdit.Location = New System.Drawing.Point(155, 307)
        Me.NumInteriorTextEdit.Name = "NumInteriorTextEdit"
        Me.NumInteriorTextEdit.Size = New System.Drawing.Size(283, 20)
        Me.NumInteriorTextEdit.StyleController = Me.LayoutControl1
        Me.NumInteriorTextEdit.TabIndex = 99
        'NumExteriorTextEdit
        Me.NumExteriorTextEdit.Location = New System.Drawing.Point(575, 283)
        Me.NumExteriorTextEdit.Name = "NumExteriorTextEdit"
        Me.NumExteriorTextEdit.Size = New System.Drawing.Size(283, 20)
        Me.NumExteriorTextEdit.StyleController = Me.LayoutControl1
        Me.NumExteriorTextEdit.TabIndex = 100
        'CalleTextEdit
        Me.CalleTextEdit.Location = New System.Drawing.Point(155, 283)
        Me.CalleTextEdit.Name = "CalleTextEdit"
        Me.CalleTextEdit.Size = New System.Drawing.Size(283, 20)
        Me.CalleTextEdit.StyleController = Me.LayoutControl1
        Me.CalleTextEdit.TabIndex = 101
        'RazonSocialTextEdit
        Me.RazonSocialTextEdit.Location = New System.Drawing.Point(575, 89)
        Me.RazonSocialTextEdit.Name = "RazonSocialTextEdit"
        Me.RazonSocialTextEdit.Size = New System.Drawing.Size(283, 20)
        Me.RazonSocialTextEdit.StyleController = Me.LayoutControl1
        Me.RazonSocialTextEdit.TabIndex = 102
        'NombreComercialTextEdit
        Me.NombreComercialTextEdit.Location = New System.Drawing.Point(155, 89)
        Me.NombreComercialTextEdit.Name = "NombreComercialTextEdit"
        Me.NombreComercialTextEdit.Size = New System.Drawing.Size(283, 20)
        Me.NombreComercialTextEdit.StyleController = Me.LayoutControl1
        Me.NombreComercialTextEdit.TabIndex = 103
        'NumOrdenTextEdit
        Me.NumOrdenTextEdit.Location = New System.Drawing.Point(155, 419)
        Me.NumOrdenTextEdit.Name = "NumOrdenTextEdit"
        Me.NumOrdenTextEdit.Size = New System.Drawing.Size(283, 20)
        Me.NumOrdenTextEdit.StyleController = Me.LayoutControl1
        Me.NumOrdenTextEdit.TabIndex = 104
        'CondPagoTextEdit
        Me.CondPagoTextEdit.Location = New System.Drawing.Point(155, 371)
        Me.CondPagoTextEdit.Name = "CondPagoTextEdit"
        Me.CondPagoTextEdit.Size = New System.Drawing.Size(283, 20)
        Me.CondPagoTextEdit.StyleController = Me.LayoutControl1
        Me.CondPagoTextEdit.TabIndex = 105
        'CorreoTextEdit
        Me.CorreoTextEdit.Location = New System.Drawing.Point(155, 113)
        Me.CorreoTextEdit.Name = "CorreoTextEdit"
        Me.CorreoTextEdit.Size = New System.Drawing.Size(283, 20)
        Me.CorreoTextEdit.StyleController = Me.LayoutControl1
        Me.CorreoTextEdit.TabIndex = 106
        'NumRegIdTribTextEdit
        Me.NumRegIdTribTextEdit.Location = New System.Drawing.Point(575, 137)
        Me.NumRegIdTribTextEdit.Name = "NumRegIdTribTextEdit"
        Me.NumRegIdTribTextEdit.Size = New System.Drawing.Size(283, 20)
        Me.NumRegIdTribTextEdit.StyleController = Me.LayoutControl1
        Me.NumRegIdTribTextEdit.TabIndex = 107
        'MercanciasGridControl
        Me.MercanciasGridControl.Location = New System.Drawing.Point(22, 177)
        Me.MercanciasGridControl.Name = "MercanciasGridControl"
        Me.MercanciasGridControl.MainView = Me.MercanciasGridView
        GridLevelNode1.LevelTemplate = Me.CantidadTransportaGridView
        GridLevelNode1.RelationName = "CantidadesTransportadas"
        Me.MercanciasGridControl.LevelTree.Nodes.AddRange(New DevExpress.XtraGrid.GridLevelNode() {GridLevelNode1})
        Me.MercanciasGridControl.Size = New System.Drawing.Size(736, 176)
        Me.MercanciasGridControl.TabIndex = 108
        Me.MercanciasGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.MercanciasGridView, Me.CantidadTransportaGridView})
        'MercanciasGridView
        Me.MercanciasGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.MercBienesTranspGridColumn, Me.MercClaveSTCCGridColumn, Me.MercDescripcionGridColumn, Me.MercCantidadGridColumn, Me.MercClaveUnidadGridColumn, Me.MercUnidadGridColumn, Me.MercDimensionesGridColumn, Me.MercMaterialPeligrosoGridColumn, Me.MercCveMaterialPeligrosoGridColumn, Me.MercEmbalajeGridColumn, Me.MercDescripEmbalajeGridColumn, Me.MercPesoEnKgGridColumn, Me.MercValorMercanciaGridColumn, Me.MercMonedaGridColumn, Me.MercFraccionArancelariaGridColumn, Me.MercUUIDComercioExtGridColumn, Me.MercUnidadPesoGridColumn, Me.MercPesoBrutoGridColumn, Me.MercPesoNetoGridColumn, Me.MercPesoTaraGridColumn, Me.MercNumPiezasGridColumn})
        Me.MercanciasGridView.GridControl = Me.MercanciasGridControl
        Me.MercanciasGridView.Name = "MercanciasGridView"
        Me.MercanciasGridView.OptionsBehavior.Editable = False
        Me.MercanciasGridView.OptionsBehavior.ReadOnly = True
        Me.MercanciasGridView.OptionsView.ShowGroupPanel = False
        'MercBienesTranspGridColumn
        Me.MercBienesTranspGridColumn.Caption = "Bienes Transp."
        Me.MercBienesTranspGridColumn.FieldName = "BienesTransportados"
        Me.MercBienesTranspGridColumn.Name = "MercBienesTranspGridColumn"
        Me.MercBienesTranspGridColumn.Visible = True
        Me.MercBienesTranspGridColumn.VisibleIndex = 0
        'MercClaveSTCCGridColumn
        Me.MercClaveSTCCGridColumn.Caption = "Clave STCC"
        Me.MercClaveSTCCGridColumn.FieldName = "ClaveSTCC"
        Me.MercClaveSTCCGridColumn.Name = "MercClaveSTCCGridColumn"
        Me.MercClaveSTCCGridColumn.Visible = True
        Me.MercClaveSTCCGridColumn.VisibleIndex = 1
        'MercDescripcionGridColumn
        Me.MercDescripcionGridColumn.Caption = "Descripción"
        Me.MercDescripcionGridColumn.FieldName = "Descripcion"
        Me.MercDescripcionGridColumn.Name = "MercDescripcionGridColumn"
        Me.MercDescripcionGridColumn.Visible = True
        Me.MercDescripcionGridColumn.VisibleIndex = 2
        'MercCantidadGridColumn
        Me.MercCantidadGridColumn.Caption = "Cantidad"
        Me.MercCantidadGridColumn.FieldName = "Cantidad"
        Me.MercCantidadGridColumn.Name = "MercCantidadGridColumn"
        Me.MercCantidadGridColumn.Visible = True
        Me.MercCantidadGridColumn.VisibleIndex = 3
        'MercClaveUnidadGridColumn
        Me.MercClaveUnidadGridColumn.Caption = "Clave Unidad"
        Me.MercClaveUnidadGridColumn.FieldName = "ClaveUnidad"
        Me.MercClaveUnidadGridColumn.Name = "MercClaveUnidadGridColumn"
        Me.MercClaveUnidadGridColumn.Visible = True
        Me.MercClaveUnidadGridColumn.VisibleIndex = 4
        'MercUnidadGridColumn
        Me.MercUnidadGridColumn.Caption = "Unidad"
        Me.MercUnidadGridColumn.FieldName = "Unidad"
        Me.MercUnidadGridColumn.Name = "MercUnidadGridColumn"
        Me.MercUnidadGridColumn.Visible = True
        Me.MercUnidadGridColumn.VisibleIndex = 5
        'MercDimensionesGridColumn
        Me.MercDimensionesGridColumn.Caption = "Dimensiones"
        Me.MercDimensionesGridColumn.FieldName = "Dimensiones"
        Me.MercDimensionesGridColumn.Name = "MercDimensionesGridColumn"
        Me.MercDimensionesGridColumn.Visible = True
        Me.MercDimensionesGridColumn.VisibleIndex = 6
        'MercMaterialPeligrosoGridColumn
        Me.MercMaterialPeligrosoGridColumn.Caption = "Material Peligroso"
        Me.MercMaterialPeligrosoGridColumn.FieldName = "MaterialPeligroso"
        Me.MercMaterialPeligrosoGridColumn.Name = "MercMaterialPeligrosoGridColumn"
        Me.MercMaterialPeligrosoGridColumn.Visible = True
        Me.MercMaterialPeligrosoGridColumn.VisibleIndex = 7
        'MercCveMaterialPeligrosoGridColumn
        Me.MercCveMaterialPeligrosoGridColumn.Caption = "Cve. Material Peligroso"
        Me.MercCveMaterialPeligrosoGridColumn.FieldName = "CveMaterialPeligroso"
        Me.MercCveMaterialPeligrosoGridColumn.Name = "MercCveMaterialPeligrosoGridColumn"
        Me.MercCveMaterialPeligrosoGridColumn.Visible = True
        Me.MercCveMaterialPeligrosoGridColumn.VisibleIndex = 8
        'MercEmbalajeGridColumn
        Me.MercEmbalajeGridColumn.Caption = "Embalaje"
        Me.MercEmbalajeGridColumn.FieldName = "Embalaje"
        Me.MercEmbalajeGridColumn.Name = "MercEmbalajeGridColumn"
        Me.MercEmbalajeGridColumn.Visible = True
        Me.MercEmbalajeGridColumn.VisibleIndex = 9
        'MercDescripEmbalajeGridColumn
        Me.MercDescripEmbalajeGridColumn.Caption = "Descrip. Embalaje"
        Me.MercDescripEmbalajeGridColumn.FieldName = "DescripcionEmbalaje"
        Me.MercDescripEmbalajeGridColumn.Name = "MercDescripEmbalajeGridColumn"
        Me.MercDescripEmbalajeGridColumn.Visible = True
        Me.MercDescripEmbalajeGridColumn.VisibleIndex = 10
        'MercPesoEnKgGridColumn
        Me.MercPesoEnKgGridColumn.Caption = "Peso en Kg"
        Me.MercPesoEnKgGridColumn.FieldName = "PesoEnKg"
        Me.MercPesoEnKgGridColumn.Name = "MercPesoEnKgGridColumn"
        Me.MercPesoEnKgGridColumn.Visible = True
        Me.MercPesoEnKgGridColumn.VisibleIndex = 11
        'MercValorMercanciaGridColumn
        Me.MercValorMercanciaGridColumn.Caption = "Valor Mercancía"
        Me.MercValorMercanciaGridColumn.FieldName = "ValorMercancia"
        Me.MercValorMercanciaGridColumn.Name = "MercValorMercanciaGridColumn"
        Me.MercValorMercanciaGridColumn.Visible = True
        Me.MercValorMercanciaGridColumn.VisibleIndex = 12
        'MercMonedaGridColumn
        Me.MercMonedaGridColumn.Caption = "Moneda"
        Me.MercMonedaGridColumn.FieldName = "Moneda"
        Me.MercMonedaGridColumn.Name = "MercMonedaGridColumn"
        Me.MercMonedaGridColumn.Visible = True
        Me.MercMonedaGridColumn.VisibleIndex = 13
        'MercFraccionArancelariaGridColumn
        Me.MercFraccionArancelariaGridColumn.Caption = "Fracción Arancelaria"
        Me.MercFraccionArancelariaGridColumn.FieldName = "FraccionArancelaria"
        Me.MercFraccionArancelariaGridColumn.Name = "MercFraccionArancelariaGridColumn"
        Me.MercFraccionArancelariaGridColumn.Visible = True
        Me.MercFraccionArancelariaGridColumn.VisibleIndex = 14
        'MercUUIDComercioExtGridColumn
        Me.MercUUIDComercioExtGridColumn.Caption = "UUID Comercio Ext."
        Me.MercUUIDComercioExtGridColumn.FieldName = "UUIDComercioExterior"
        Me.MercUUIDComercioExtGridColumn.Name = "MercUUIDComercioExtGridColumn"
        Me.MercUUIDComercioExtGridColumn.Visible = True
        Me.MercUUIDComercioExtGridColumn.VisibleIndex = 15
        'MercUnidadPesoGridColumn
        Me.MercUnidadPesoGridColumn.Caption = "Unidad Peso"
        Me.MercUnidadPesoGridColumn.FieldName = "DetalleMercancia.UnidadPeso"
        Me.MercUnidadPesoGridColumn.Name = "MercUnidadPesoGridColumn"
        Me.MercUnidadPesoGridColumn.Visible = True
        Me.MercUnidadPesoGridColumn.VisibleIndex = 16
        'MercPesoBrutoGridColumn
        Me.MercPesoBrutoGridColumn.Caption = "Peso Bruto"
        Me.MercPesoBrutoGridColumn.FieldName = "DetalleMercancia.PesoBruto"
        Me.MercPesoBrutoGridColumn.Name = "MercPesoBrutoGridColumn"
        Me.MercPesoBrutoGridColumn.Visible = True
        Me.MercPesoBrutoGridColumn.VisibleIndex = 17
        'MercPesoNetoGridColumn
        Me.MercPesoNetoGridColumn.Caption = "Peso Neto"
        Me.MercPesoNetoGridColumn.FieldName = "DetalleMercancia.PesoNeto"
        Me.MercPesoNetoGridColumn.Name = "MercPesoNetoGridColumn"
        Me.MercPesoNetoGridColumn.Visible = True
        Me.MercPesoNetoGridColumn.VisibleIndex = 18
        'MercPesoTaraGridColumn
        Me.MercPesoTaraGridColumn.Caption = "Peso Tara"
        Me.MercPesoTaraGridColumn.FieldName = "DetalleMercancia.PesoTara"
        Me.MercPesoTaraGridColumn.Name = "MercPesoTaraGridColumn"
        Me.MercPesoTaraGridColumn.Visible = True
        Me.MercPesoTaraGridColumn.VisibleIndex = 19
        'MercNumPiezasGridColumn
        Me.MercNumPiezasGridColumn.Caption = "Núm. Piezas"
        Me.MercNumPiezasGridColumn.FieldName = "DetalleMercancia.NumPiezas"
        Me.MercNumPiezasGridColumn.Name = "MercNumPiezasGridColumn"
        Me.MercNumPiezasGridColumn.Visible = True
        Me.MercNumPiezasGridColumn.VisibleIndex = 20
        'CantidadTransportaGridView
        Me.CantidadTransportaGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.CanTrCantidadGridColumn, Me.CanTrIDOrigenGridColumn, Me.CanTrIDDestinoGridColumn, Me.CanTrCveTransporteGridColumn})
        Me.CantidadTransportaGridView.GridControl = Me.MercanciasGridControl
        Me.CantidadTransportaGridView.Name = "CantidadTransportaGridView"
        Me.CantidadTransportaGridView.OptionsBehavior.Editable = False
        Me.CantidadTransportaGridView.OptionsBehavior.ReadOnly = True
        Me.CantidadTransportaGridView.OptionsView.ShowGroupPanel = False
        'CanTrCantidadGridColumn
        Me.CanTrCantidadGridColumn.Caption = "Cantidad"
        Me.CanTrCantidadGridColumn.FieldName = "CantidadTransporta"
        Me.CanTrCantidadGridColumn.Name = "CanTrCantidadGridColumn"
        Me.CanTrCantidadGridColumn.Visible = True
        Me.CanTrCantidadGridColumn.VisibleIndex = 0
        'CanTrIDOrigenGridColumn
        Me.CanTrIDOrigenGridColumn.Caption = "ID Origen"
        Me.CanTrIDOrigenGridColumn.FieldName = "IDOrigen"
        Me.CanTrIDOrigenGridColumn.Name = "CanTrIDOrigenGridColumn"
        Me.CanTrIDOrigenGridColumn.Visible = True
        Me.CanTrIDOrigenGridColumn.VisibleIndex = 1
        'CanTrIDDestinoGridColumn
        Me.CanTrIDDestinoGridColumn.Caption = "ID Destino"
        Me.CanTrIDDestinoGridColumn.FieldName = "IDDestino"
        Me.CanTrIDDestinoGridColumn.Name = "CanTrIDDestinoGridColumn"
        Me.CanTrIDDestinoGridColumn.Visible = True
        Me.CanTrIDDestinoGridColumn.VisibleIndex = 2
        'CanTrCveTransporteGridColumn
        Me.CanTrCveTransporteGridColumn.Caption = "Cve. Transporte"
        Me.CanTrCveTransporteGridColumn.FieldName = "CveTransporte"
        Me.CanTrCveTransporteGridColumn.Name = "CanTrCveTransporteGridColumn"
        Me.CanTrCveTransporteGridColumn.Visible = True
        Me.CanTrCveTransporteGridColumn.VisibleIndex = 3
        'NotificadosGridControl
        Me.NotificadosGridControl.Location = New System.Drawing.Point(22, 92)
        Me.NotificadosGridControl.Name = "NotificadosGridControl"
        Me.NotificadosGridControl.MainView = Me.NotificadosGridView
        Me.NotificadosGridControl.Size = New System.Drawing.Size(736, 176)
        Me.NotificadosGridControl.TabIndex = 109
        Me.NotificadosGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.NotificadosGridView})
        'NotificadosGridView
        Me.NotificadosGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.NotifRFCGridColumn, Me.NotifNombreGridColumn, Me.NotifNumRegIdTribGridColumn, Me.NotifResidenciaFiscalGridColumn, Me.NotifPaisGridColumn, Me.NotifEstadoGridColumn, Me.NotifMunicipioGridColumn, Me.NotifLocalidadGridColumn, Me.NotifColoniaGridColumn, Me.NotifCodigoPostalGridColumn, Me.NotifCalleGridColumn, Me.NotifNumExteriorGridColumn, Me.NotifNumInteriorGridColumn, Me.NotifReferenciaGridColumn})
        Me.NotificadosGridView.GridControl = Me.NotificadosGridControl
        Me.NotificadosGridView.Name = "NotificadosGridView"
        Me.NotificadosGridView.OptionsBehavior.Editable = False
        Me.NotificadosGridView.OptionsBehavior.ReadOnly = True
        Me.NotificadosGridView.OptionsView.ShowGroupPanel = False
        'NotifRFCGridColumn
        Me.NotifRFCGridColumn.Caption = "RFC"
        Me.NotifRFCGridColumn.FieldName = "RFC"
        Me.NotifRFCGridColumn.Name = "NotifRFCGridColumn"
        Me.NotifRFCGridColumn.Visible = True
        Me.NotifRFCGridColumn.VisibleIndex = 0
        'NotifNombreGridColumn
        Me.NotifNombreGridColumn.Caption = "Nombre"
        Me.NotifNombreGridColumn.FieldName = "Nombre"
        Me.NotifNombreGridColumn.Name = "NotifNombreGridColumn"
        Me.NotifNombreGridColumn.Visible = True
        Me.NotifNombreGridColumn.VisibleIndex = 1
        'NotifNumRegIdTribGridColumn
        Me.NotifNumRegIdTribGridColumn.Caption = "Núm. Reg. Id. Trib."
        Me.NotifNumRegIdTribGridColumn.FieldName = "NumRegIdTrib"
        Me.NotifNumRegIdTribGridColumn.Name = "NotifNumRegIdTribGridColumn"
        Me.NotifNumRegIdTribGridColumn.Visible = True
        Me.NotifNumRegIdTribGridColumn.VisibleIndex = 2
        'NotifResidenciaFiscalGridColumn
        Me.NotifResidenciaFiscalGridColumn.Caption = "Residencia Fiscal"
        Me.NotifResidenciaFiscalGridColumn.FieldName = "ResidenciaFiscal"
        Me.NotifResidenciaFiscalGridColumn.Name = "NotifResidenciaFiscalGridColumn"
        Me.NotifResidenciaFiscalGridColumn.Visible = True
        Me.NotifResidenciaFiscalGridColumn.VisibleIndex = 3
        'NotifPaisGridColumn
        Me.NotifPaisGridColumn.Caption = "País"
        Me.NotifPaisGridColumn.FieldName = "Domicilio.Pais"
        Me.NotifPaisGridColumn.Name = "NotifPaisGridColumn"
        Me.NotifPaisGridColumn.Visible = True
        Me.NotifPaisGridColumn.VisibleIndex = 4
        'NotifEstadoGridColumn
        Me.NotifEstadoGridColumn.Caption = "Estado"
        Me.NotifEstadoGridColumn.FieldName = "Domicilio.Estado"
        Me.NotifEstadoGridColumn.Name = "NotifEstadoGridColumn"
        Me.NotifEstadoGridColumn.Visible = True
        Me.NotifEstadoGridColumn.VisibleIndex = 5
        'NotifMunicipioGridColumn
        Me.NotifMunicipioGridColumn.Caption = "Municipio"
        Me.NotifMunicipioGridColumn.FieldName = "Domicilio.Municipio"
        Me.NotifMunicipioGridColumn.Name = "NotifMunicipioGridColumn"
        Me.NotifMunicipioGridColumn.Visible = True
        Me.NotifMunicipioGridColumn.VisibleIndex = 6
        'NotifLocalidadGridColumn
        Me.NotifLocalidadGridColumn.Caption = "Localidad"
        Me.NotifLocalidadGridColumn.FieldName = "Domicilio.Localidad"
        Me.NotifLocalidadGridColumn.Name = "NotifLocalidadGridColumn"
        Me.NotifLocalidadGridColumn.Visible = True
        Me.NotifLocalidadGridColumn.VisibleIndex = 7
        'NotifColoniaGridColumn
        Me.NotifColoniaGridColumn.Caption = "Colonia"
        Me.NotifColoniaGridColumn.FieldName = "Domicilio.Colonia"
        Me.NotifColoniaGridColumn.Name = "NotifColoniaGridColumn"
        Me.NotifColoniaGridColumn.Visible = True
        Me.NotifColoniaGridColumn.VisibleIndex = 8
        'NotifCodigoPostalGridColumn
        Me.NotifCodigoPostalGridColumn.Caption = "Código Postal"
        Me.NotifCodigoPostalGridColumn.FieldName = "Domicilio.CodigoPostal"
        Me.NotifCodigoPostalGridColumn.Name = "NotifCodigoPostalGridColumn"
        Me.NotifCodigoPostalGridColumn.Visible = True
        Me.NotifCodigoPostalGridColumn.VisibleIndex = 9
        'NotifCalleGridColumn
        Me.NotifCalleGridColumn.Caption = "Calle"
        Me.NotifCalleGridColumn.FieldName = "Domicilio.Calle"
        Me.NotifCalleGridColumn.Name = "NotifCalleGridColumn"
        Me.NotifCalleGridColumn.Visible = True
        Me.NotifCalleGridColumn.VisibleIndex = 10
        'NotifNumExteriorGridColumn
        Me.NotifNumExteriorGridColumn.Caption = "Núm. Exterior"
        Me.NotifNumExteriorGridColumn.FieldName = "Domicilio.NumeroExterior"
        Me.NotifNumExteriorGridColumn.Name = "NotifNumExteriorGridColumn"
        Me.NotifNumExteriorGridColumn.Visible = True
        Me.NotifNumExteriorGridColumn.VisibleIndex = 11
        'NotifNumInteriorGridColumn
        Me.NotifNumInteriorGridColumn.Caption = "Núm. Interior"
        Me.NotifNumInteriorGridColumn.FieldName = "Domicilio.NumeroInterior"
        Me.NotifNumInteriorGridColumn.Name = "NotifNumInteriorGridColumn"
        Me.NotifNumInteriorGridColumn.Visible = True
        Me.NotifNumInteriorGridColumn.VisibleIndex = 12
        'NotifReferenciaGridColumn
        Me.NotifReferenciaGridColumn.Caption = "Referencia"
        Me.NotifReferenciaGridColumn.FieldName = "Domicilio.Referencia"
        Me.NotifReferenciaGridColumn.Name = "NotifReferenciaGridColumn"
        Me.NotifReferenciaGridColumn.Visible = True
        Me.NotifReferenciaGridColumn.VisibleIndex = 13
        'ArrendatariosGridControl
        Me.ArrendatariosGridControl.Location = New System.Drawing.Point(22, 92)
        Me.ArrendatariosGridControl.Name = "ArrendatariosGridControl"
        Me.ArrendatariosGridControl.MainView = Me.ArrendatariosGridView
        Me.ArrendatariosGridControl.Size = New System.Drawing.Size(736, 176)
        Me.ArrendatariosGridControl.TabIndex = 110
        Me.ArrendatariosGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.ArrendatariosGridView})
        'ArrendatariosGridView
        Me.ArrendatariosGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.ArrenRFCGridColumn, Me.ArrenNombreGridColumn, Me.ArrenNumRegIdTribGridColumn, Me.ArrenResidenciaFiscalGridColumn, Me.ArrenPaisGridColumn, Me.ArrenEstadoGridColumn, Me.ArrenMunicipioGridColumn, Me.ArrenLocalidadGridColumn, Me.ArrenColoniaGridColumn, Me.ArrenCodigoPostalGridColumn, Me.ArrenCalleGridColumn, Me.ArrenNumExteriorGridColumn, Me.ArrenNumInteriorGridColumn, Me.ArrenReferenciaGridColumn})
        Me.ArrendatariosGridView.GridControl = Me.ArrendatariosGridControl
        Me.ArrendatariosGridView.Name = "ArrendatariosGridView"
        Me.ArrendatariosGridView.OptionsBehavior.Editable = False
        Me.ArrendatariosGridView.OptionsBehavior.ReadOnly = True
        Me.ArrendatariosGridView.OptionsView.ShowGroupPanel = False
        'ArrenRFCGridColumn
        Me.ArrenRFCGridColumn.Caption = "RFC"
        Me.ArrenRFCGridColumn.FieldName = "RFC"
        Me.ArrenRFCGridColumn.Name = "ArrenRFCGridColumn"
        Me.ArrenRFCGridColumn.Visible = True
        Me.ArrenRFCGridColumn.VisibleIndex = 0
        'ArrenNombreGridColumn
        Me.ArrenNombreGridColumn.Caption = "Nombre"
        Me.ArrenNombreGridColumn.FieldName = "Nombre"
        Me.ArrenNombreGridColumn.Name = "ArrenNombreGridColumn"
        Me.ArrenNombreGridColumn.Visible = True
        Me.ArrenNombreGridColumn.VisibleIndex = 1
        'ArrenNumRegIdTribGridColumn
        Me.ArrenNumRegIdTribGridColumn.Caption = "Núm. Reg. Id. Trib."
        Me.ArrenNumRegIdTribGridColumn.FieldName = "NumRegIdTrib"
        Me.ArrenNumRegIdTribGridColumn.Name = "ArrenNumRegIdTribGridColumn"
        Me.ArrenNumRegIdTribGridColumn.Visible = True
        Me.ArrenNumRegIdTribGridColumn.VisibleIndex = 2
        'ArrenResidenciaFiscalGridColumn
        Me.ArrenResidenciaFiscalGridColumn.Caption = "Residencia Fiscal"
        Me.ArrenResidenciaFiscalGridColumn.FieldName = "ResidenciaFiscal"
        Me.ArrenResidenciaFiscalGridColumn.Name = "ArrenResidenciaFiscalGridColumn"
        Me.ArrenResidenciaFiscalGridColumn.Visible = True
        Me.ArrenResidenciaFiscalGridColumn.VisibleIndex = 3
        'ArrenPaisGridColumn
        Me.ArrenPaisGridColumn.Caption = "País"
        Me.ArrenPaisGridColumn.FieldName = "Domicilio.Pais"
        Me.ArrenPaisGridColumn.Name = "ArrenPaisGridColumn"
        Me.ArrenPaisGridColumn.Visible = True
        Me.ArrenPaisGridColumn.VisibleIndex = 4
        'ArrenEstadoGridColumn
        Me.ArrenEstadoGridColumn.Caption = "Estado"
        Me.ArrenEstadoGridColumn.FieldName = "Domicilio.Estado"
        Me.ArrenEstadoGridColumn.Name = "ArrenEstadoGridColumn"
        Me.ArrenEstadoGridColumn.Visible = True
        Me.ArrenEstadoGridColumn.VisibleIndex = 5
        'ArrenMunicipioGridColumn
        Me.ArrenMunicipioGridColumn.Caption = "Municipio"
        Me.ArrenMunicipioGridColumn.FieldName = "Domicilio.Municipio"
        Me.ArrenMunicipioGridColumn.Name = "ArrenMunicipioGridColumn"
        Me.ArrenMunicipioGridColumn.Visible = True
        Me.ArrenMunicipioGridColumn.VisibleIndex = 6
        'ArrenLocalidadGridColumn
        Me.ArrenLocalidadGridColumn.Caption = "Localidad"
        Me.ArrenLocalidadGridColumn.FieldName = "Domicilio.Localidad"
        Me.ArrenLocalidadGridColumn.Name = "ArrenLocalidadGridColumn"
        Me.ArrenLocalidadGridColumn.Visible = True
        Me.ArrenLocalidadGridColumn.VisibleIndex = 7
        'ArrenColoniaGridColumn
        Me.ArrenColoniaGridColumn.Caption = "Colonia"
        Me.ArrenColoniaGridColumn.FieldName = "Domicilio.Colonia"
        Me.ArrenColoniaGridColumn.Name = "ArrenColoniaGridColumn"
        Me.ArrenColoniaGridColumn.Visible = True
        Me.ArrenColoniaGridColumn.VisibleIndex = 8
        'ArrenCodigoPostalGridColumn
        Me.ArrenCodigoPostalGridColumn.Caption = "Código Postal"
        Me.ArrenCodigoPostalGridColumn.FieldName = "Domicilio.CodigoPostal"
        Me.ArrenCodigoPostalGridColumn.Name = "ArrenCodigoPostalGridColumn"
        Me.ArrenCodigoPostalGridColumn.Visible = True
        Me.ArrenCodigoPostalGridColumn.VisibleIndex = 9
        'ArrenCalleGridColumn
        Me.ArrenCalleGridColumn.Caption = "Calle"
        Me.ArrenCalleGridColumn.FieldName = "Domicilio.Calle"
        Me.ArrenCalleGridColumn.Name = "ArrenCalleGridColumn"
        Me.ArrenCalleGridColumn.Visible = True
        Me.ArrenCalleGridColumn.VisibleIndex = 10
        'ArrenNumExteriorGridColumn
        Me.ArrenNumExteriorGridColumn.Caption = "Núm. Exterior"
        Me.ArrenNumExteriorGridColumn.FieldName = "Domicilio.NumeroExterior"
        Me.ArrenNumExteriorGridColumn.Name = "ArrenNumExteriorGridColumn"
        Me.ArrenNumExteriorGridColumn.Visible = True
        Me.ArrenNumExteriorGridColumn.VisibleIndex = 11
        'ArrenNumInteriorGridColumn
        Me.ArrenNumInteriorGridColumn.Caption = "Núm. Interior"
        Me.ArrenNumInteriorGridColumn.FieldName = "Domicilio.NumeroInterior"
        Me.ArrenNumInteriorGridColumn.Name = "ArrenNumInteriorGridColumn"
        Me.ArrenNumInteriorGridColumn.Visible = True
        Me.ArrenNumInteriorGridColumn.VisibleIndex = 12
        'ArrenReferenciaGridColumn
        Me.ArrenReferenciaGridColumn.Caption = "Referencia"
        Me.ArrenReferenciaGridColumn.FieldName = "Domicilio.Referencia"
        Me.ArrenReferenciaGridColumn.Name = "ArrenReferenciaGridColumn"
        Me.ArrenReferenciaGridColumn.Visible = True
        Me.ArrenReferenciaGridColumn.VisibleIndex = 13
        'PropietariosGridControl
        Me.PropietariosGridControl.Location = New System.Drawing.Point(22, 92)
        Me.PropietariosGridControl.Name = "PropietariosGridControl"
        Me.PropietariosGridControl.MainView = Me.PropietariosGridView
        Me.PropietariosGridControl.Size = New System.Drawing.Size(736, 176)
        Me.PropietariosGridControl.TabIndex = 111
        Me.PropietariosGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.PropietariosGridView})
        'PropietariosGridView
        Me.PropietariosGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.PropRFCGridColumn, Me.PropNombreGridColumn, Me.PropNumRegIdTribGridColumn, Me.PropResidenciaFiscalGridColumn, Me.PropPaisGridColumn, Me.PropEstadoGridColumn, Me.PropMunicipioGridColumn, Me.PropLocalidadGridColumn, Me.PropColoniaGridColumn, Me.PropCodigoPostalGridColumn, Me.PropCalleGridColumn, Me.PropNumExteriorGridColumn, Me.PropNumInteriorGridColumn, Me.PropReferenciaGridColumn})
        Me.PropietariosGridView.GridControl = Me.PropietariosGridControl
        Me.PropietariosGridView.Name = "PropietariosGridView"
        Me.PropietariosGridView.OptionsBehavior.Editable = False
        Me.PropietariosGridView.OptionsBehavior.ReadOnly = True
        Me.PropietariosGridView.OptionsView.ShowGroupPanel = False
        'PropRFCGridColumn
        Me.PropRFCGridColumn.Caption = "RFC"
        Me.PropRFCGridColumn.FieldName = "RFC"
        Me.PropRFCGridColumn.Name = "PropRFCGridColumn"
        Me.PropRFCGridColumn.Visible = True
        Me.PropRFCGridColumn.VisibleIndex = 0
        'PropNombreGridColumn
        Me.PropNombreGridColumn.Caption = "Nombre"
        Me.PropNombreGridColumn.FieldName = "Nombre"
        Me.PropNombreGridColumn.Name = "PropNombreGridColumn"
        Me.PropNombreGridColumn.Visible = True
        Me.PropNombreGridColumn.VisibleIndex = 1
        'PropNumRegIdTribGridColumn
        Me.PropNumRegIdTribGridColumn.Caption = "Núm. Reg. Id. Trib."
        Me.PropNumRegIdTribGridColumn.FieldName = "NumRegIdTrib"
        Me.PropNumRegIdTribGridColumn.Name = "PropNumRegIdTribGridColumn"
        Me.PropNumRegIdTribGridColumn.Visible = True
        Me.PropNumRegIdTribGridColumn.VisibleIndex = 2
        'PropResidenciaFiscalGridColumn
        Me.PropResidenciaFiscalGridColumn.Caption = "Residencia Fiscal"
        Me.PropResidenciaFiscalGridColumn.FieldName = "ResidenciaFiscal"
        Me.PropResidenciaFiscalGridColumn.Name = "PropResidenciaFiscalGridColumn"
        Me.PropResidenciaFiscalGridColumn.Visible = True
        Me.PropResidenciaFiscalGridColumn.VisibleIndex = 3
        'PropPaisGridColumn
        Me.PropPaisGridColumn.Caption = "País"
        Me.PropPaisGridColumn.FieldName = "Domicilio.Pais"
        Me.PropPaisGridColumn.Name = "PropPaisGridColumn"
        Me.PropPaisGridColumn.Visible = True
        Me.PropPaisGridColumn.VisibleIndex = 4
        'PropEstadoGridColumn
        Me.PropEstadoGridColumn.Caption = "Estado"
        Me.PropEstadoGridColumn.FieldName = "Domicilio.Estado"
        Me.PropEstadoGridColumn.Name = "PropEstadoGridColumn"
        Me.PropEstadoGridColumn.Visible = True
        Me.PropEstadoGridColumn.VisibleIndex = 5
        'PropMunicipioGridColumn
        Me.PropMunicipioGridColumn.Caption = "Municipio"
        Me.PropMunicipioGridColumn.FieldName = "Domicilio.Municipio"
        Me.PropMunicipioGridColumn.Name = "PropMunicipioGridColumn"
        Me.PropMunicipioGridColumn.Visible = True
        Me.PropMunicipioGridColumn.VisibleIndex = 6
        'PropLocalidadGridColumn
        Me.PropLocalidadGridColumn.Caption = "Localidad"
        Me.PropLocalidadGridColumn.FieldName = "Domicilio.Localidad"
        Me.PropLocalidadGridColumn.Name = "PropLocalidadGridColumn"
        Me.PropLocalidadGridColumn.Visible = True
        Me.PropLocalidadGridColumn.VisibleIndex = 7
        'PropColoniaGridColumn
        Me.PropColoniaGridColumn.Caption = "Colonia"
        Me.PropColoniaGridColumn.FieldName = "Domicilio.Colonia"
        Me.PropColoniaGridColumn.Name = "PropColoniaGridColumn"
        Me.PropColoniaGridColumn.Visible = True
        Me.PropColoniaGridColumn.VisibleIndex = 8
        'PropCodigoPostalGridColumn
        Me.PropCodigoPostalGridColumn.Caption = "Código Postal"
        Me.PropCodigoPostalGridColumn.FieldName = "Domicilio.CodigoPostal"
        Me.PropCodigoPostalGridColumn.Name = "PropCodigoPostalGridColumn"
        Me.PropCodigoPostalGridColumn.Visible = True
        Me.PropCodigoPostalGridColumn.VisibleIndex = 9
        'PropCalleGridColumn
        Me.PropCalleGridColumn.Caption = "Calle"
        Me.PropCalleGridColumn.FieldName = "Domicilio.Calle"
        Me.PropCalleGridColumn.Name = "PropCalleGridColumn"
        Me.PropCalleGridColumn.Visible = True
        Me.PropCalleGridColumn.VisibleIndex = 10
        'PropNumExteriorGridColumn
        Me.PropNumExteriorGridColumn.Caption = "Núm. Exterior"
        Me.PropNumExteriorGridColumn.FieldName = "Domicilio.NumeroExterior"
        Me.PropNumExteriorGridColumn.Name = "PropNumExteriorGridColumn"
        Me.PropNumExteriorGridColumn.Visible = True
        Me.PropNumExteriorGridColumn.VisibleIndex = 11
        'PropNumInteriorGridColumn
        Me.PropNumInteriorGridColumn.Caption = "Núm. Interior"
        Me.PropNumInteriorGridColumn.FieldName = "Domicilio.NumeroInterior"
        Me.PropNumInteriorGridColumn.Name = "PropNumInteriorGridColumn"
        Me.PropNumInteriorGridColumn.Visible = True
        Me.PropNumInteriorGridColumn.VisibleIndex = 12
        'PropReferenciaGridColumn
        Me.PropReferenciaGridColumn.Caption = "Referencia"
        Me.PropReferenciaGridColumn.FieldName = "Domicilio.Referencia"
        Me.PropReferenciaGridColumn.Name = "PropReferenciaGridColumn"
        Me.PropReferenciaGridColumn.Visible = True
        Me.PropReferenciaGridColumn.VisibleIndex = 13
        'AutotransporteFederalCheckEdit
        Me.AutotransporteFederalCheckEdit.Location = New System.Drawing.Point(12, 123)
        Me.AutotransporteFederalCheckEdit.Name = "AutotransporteFederalCheckEdit"
        Me.AutotransporteFederalCheckEdit.Properties.Caption = "Autotransporte Federal"
        Me.AutotransporteFederalCheckEdit.Size = New System.Drawing.Size(282, 19)
        Me.AutotransporteFederalCheckEdit.StyleController = Me.LayoutControl1
        Me.AutotransporteFederalCheckEdit.TabIndex = 112
        'TransporteMaritimoCheckEdit
        Me.TransporteMaritimoCheckEdit.Location = New System.Drawing.Point(298, 123)
        Me.TransporteMaritimoCheckEdit.Name = "TransporteMaritimoCheckEdit"
        Me.TransporteMaritimoCheckEdit.Properties.Caption = "Transporte Marítimo"
        Me.TransporteMaritimoCheckEdit.Size = New System.Drawing.Size(282, 19)
        Me.TransporteMaritimoCheckEdit.StyleController = Me.LayoutControl1
        Me.TransporteMaritimoCheckEdit.TabIndex = 113
        'TransporteAereoCheckEdit
        Me.TransporteAereoCheckEdit.Location = New System.Drawing.Point(12, 146)
        Me.TransporteAereoCheckEdit.Name = "TransporteAereoCheckEdit"
        Me.TransporteAereoCheckEdit.Properties.Caption = "Transporte Aéreo"
        Me.TransporteAereoCheckEdit.Size = New System.Drawing.Size(282, 19)
        Me.TransporteAereoCheckEdit.StyleController = Me.LayoutControl1
        Me.TransporteAereoCheckEdit.TabIndex = 114
        'TransporteFerroviarioCheckEdit
        Me.TransporteFerroviarioCheckEdit.Location = New System.Drawing.Point(298, 146)
        Me.TransporteFerroviarioCheckEdit.Name = "TransporteFerroviarioCheckEdit"
        Me.TransporteFerroviarioCheckEdit.Properties.Caption = "Transporte Ferroviario"
        Me.TransporteFerroviarioCheckEdit.Size = New System.Drawing.Size(282, 19)
        Me.TransporteFerroviarioCheckEdit.StyleController = Me.LayoutControl1
        Me.TransporteFerroviarioCheckEdit.TabIndex = 115
        'UbicAgregarDestinoSimpleButton
        Me.UbicAgregarDestinoSimpleButton.Location = New System.Drawing.Point(762, 94)
        Me.UbicAgregarDestinoSimpleButton.Name = "UbicAgregarDestinoSimpleButton"
        Me.UbicAgregarDestinoSimpleButton.Size = New System.Drawing.Size(96, 22)
        Me.UbicAgregarDestinoSimpleButton.StyleController = Me.LayoutControl1
        Me.UbicAgregarDestinoSimpleButton.TabIndex = 116
        Me.UbicAgregarDestinoSimpleButton.Text = "Agregar destino"
        'PaisButtonEdit
        Me.PaisButtonEdit.Location = New System.Drawing.Point(155, 211)
        Me.PaisButtonEdit.Name = "PaisButtonEdit"
        Me.PaisButtonEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.PaisButtonEdit.Size = New System.Drawing.Size(283, 20)
        Me.PaisButtonEdit.StyleController = Me.LayoutControl1
        Me.PaisButtonEdit.TabIndex = 117
        'CodigoPostalButtonEdit
        Me.CodigoPostalButtonEdit.Location = New System.Drawing.Point(575, 211)
        Me.CodigoPostalButtonEdit.Name = "CodigoPostalButtonEdit"
        Me.CodigoPostalButtonEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.CodigoPostalButtonEdit.Size = New System.Drawing.Size(283, 20)
        Me.CodigoPostalButtonEdit.StyleController = Me.LayoutControl1
        Me.CodigoPostalButtonEdit.TabIndex = 118
        'EstadoButtonEdit
        Me.EstadoButtonEdit.Location = New System.Drawing.Point(155, 235)
        Me.EstadoButtonEdit.Name = "EstadoButtonEdit"
        Me.EstadoButtonEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.EstadoButtonEdit.Size = New System.Drawing.Size(283, 20)
        Me.EstadoButtonEdit.StyleController = Me.LayoutControl1
        Me.EstadoButtonEdit.TabIndex = 119
        'MunicipioButtonEdit
        Me.MunicipioButtonEdit.Location = New System.Drawing.Point(575, 235)
        Me.MunicipioButtonEdit.Name = "MunicipioButtonEdit"
        Me.MunicipioButtonEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.MunicipioButtonEdit.Size = New System.Drawing.Size(283, 20)
        Me.MunicipioButtonEdit.StyleController = Me.LayoutControl1
        Me.MunicipioButtonEdit.TabIndex = 120
        'LocalidadButtonEdit
        Me.LocalidadButtonEdit.Location = New System.Drawing.Point(155, 259)
        Me.LocalidadButtonEdit.Name = "LocalidadButtonEdit"
        Me.LocalidadButtonEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.LocalidadButtonEdit.Size = New System.Drawing.Size(283, 20)
        Me.LocalidadButtonEdit.StyleController = Me.LayoutControl1
        Me.LocalidadButtonEdit.TabIndex = 121
        'ColoniaButtonEdit
        Me.ColoniaButtonEdit.Location = New System.Drawing.Point(575, 259)
        Me.ColoniaButtonEdit.Name = "ColoniaButtonEdit"
        Me.ColoniaButtonEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.ColoniaButtonEdit.Size = New System.Drawing.Size(283, 20)
        Me.ColoniaButtonEdit.StyleController = Me.LayoutControl1
        Me.ColoniaButtonEdit.TabIndex = 122
        'MetodoPagoButtonEdit
        Me.MetodoPagoButtonEdit.Location = New System.Drawing.Point(575, 371)
        Me.MetodoPagoButtonEdit.Name = "MetodoPagoButtonEdit"
        Me.MetodoPagoButtonEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.MetodoPagoButtonEdit.Size = New System.Drawing.Size(283, 20)
        Me.MetodoPagoButtonEdit.StyleController = Me.LayoutControl1
        Me.MetodoPagoButtonEdit.TabIndex = 123
        'FormaPagoButtonEdit
        Me.FormaPagoButtonEdit.Location = New System.Drawing.Point(155, 395)
        Me.FormaPagoButtonEdit.Name = "FormaPagoButtonEdit"
        Me.FormaPagoButtonEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.FormaPagoButtonEdit.Size = New System.Drawing.Size(283, 20)
        Me.FormaPagoButtonEdit.StyleController = Me.LayoutControl1
        Me.FormaPagoButtonEdit.TabIndex = 124
        'UsoCFDIButtonEdit
        Me.UsoCFDIButtonEdit.Location = New System.Drawing.Point(575, 113)
        Me.UsoCFDIButtonEdit.Name = "UsoCFDIButtonEdit"
        Me.UsoCFDIButtonEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.UsoCFDIButtonEdit.Size = New System.Drawing.Size(283, 20)
        Me.UsoCFDIButtonEdit.StyleController = Me.LayoutControl1
        Me.UsoCFDIButtonEdit.TabIndex = 125
        'MonedaButtonEdit
        Me.MonedaButtonEdit.Location = New System.Drawing.Point(575, 395)
        Me.MonedaButtonEdit.Name = "MonedaButtonEdit"
        Me.MonedaButtonEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.MonedaButtonEdit.Size = New System.Drawing.Size(283, 20)
        Me.MonedaButtonEdit.StyleController = Me.LayoutControl1
        Me.MonedaButtonEdit.TabIndex = 126
        'ConceptosGridControl
        Me.ConceptosGridControl.Location = New System.Drawing.Point(12, 35)
        Me.ConceptosGridControl.Name = "ConceptosGridControl"
        Me.ConceptosGridControl.MainView = Me.ConceptosGridView
        Me.ConceptosGridControl.Size = New System.Drawing.Size(756, 176)
        Me.ConceptosGridControl.TabIndex = 127
        Me.ConceptosGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.ConceptosGridView})
        'ConceptosGridView
        Me.ConceptosGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.ConcClaveProductoGridColumn, Me.ConcClaveProdServGridColumn, Me.ConcCantidadGridColumn, Me.ConcClaveUnidadGridColumn, Me.ConcMedidaGridColumn, Me.ConcDescripcionGridColumn, Me.ConcValorUnitarioGridColumn, Me.ConcDescuentoGridColumn, Me.ConcIVAPorcientoGridColumn, Me.ConcIVAImporteGridColumn, Me.ConcImporteGridColumn})
        Me.ConceptosGridView.GridControl = Me.ConceptosGridControl
        Me.ConceptosGridView.Name = "ConceptosGridView"
        Me.ConceptosGridView.OptionsBehavior.Editable = False
        Me.ConceptosGridView.OptionsBehavior.ReadOnly = True
        Me.ConceptosGridView.OptionsView.ShowGroupPanel = False
        'ConcClaveProductoGridColumn
        Me.ConcClaveProductoGridColumn.Caption = "Clave Producto"
        Me.ConcClaveProductoGridColumn.FieldName = "Identificacion"
        Me.ConcClaveProductoGridColumn.Name = "ConcClaveProductoGridColumn"
        Me.ConcClaveProductoGridColumn.Visible = True
        Me.ConcClaveProductoGridColumn.VisibleIndex = 0
        'ConcClaveProdServGridColumn
        Me.ConcClaveProdServGridColumn.Caption = "Clave Prod. Serv."
        Me.ConcClaveProdServGridColumn.FieldName = "ClaveProdServ"
        Me.ConcClaveProdServGridColumn.Name = "ConcClaveProdServGridColumn"
        Me.ConcClaveProdServGridColumn.Visible = True
        Me.ConcClaveProdServGridColumn.VisibleIndex = 1
        'ConcCantidadGridColumn
        Me.ConcCantidadGridColumn.Caption = "Cantidad"
        Me.ConcCantidadGridColumn.FieldName = "Cantidad"
        Me.ConcCantidadGridColumn.Name = "ConcCantidadGridColumn"
        Me.ConcCantidadGridColumn.Visible = True
        Me.ConcCantidadGridColumn.VisibleIndex = 2
        'ConcClaveUnidadGridColumn
        Me.ConcClaveUnidadGridColumn.Caption = "Clave Unidad"
        Me.ConcClaveUnidadGridColumn.FieldName = "ClaveUnidad"
        Me.ConcClaveUnidadGridColumn.Name = "ConcClaveUnidadGridColumn"
        Me.ConcClaveUnidadGridColumn.Visible = True
        Me.ConcClaveUnidadGridColumn.VisibleIndex = 3
        'ConcMedidaGridColumn
        Me.ConcMedidaGridColumn.Caption = "Medida"
        Me.ConcMedidaGridColumn.FieldName = "Unidades"
        Me.ConcMedidaGridColumn.Name = "ConcMedidaGridColumn"
        Me.ConcMedidaGridColumn.Visible = True
        Me.ConcMedidaGridColumn.VisibleIndex = 4
        'ConcDescripcionGridColumn
        Me.ConcDescripcionGridColumn.Caption = "Descripción"
        Me.ConcDescripcionGridColumn.FieldName = "Descripcion"
        Me.ConcDescripcionGridColumn.Name = "ConcDescripcionGridColumn"
        Me.ConcDescripcionGridColumn.Visible = True
        Me.ConcDescripcionGridColumn.VisibleIndex = 5
        'ConcValorUnitarioGridColumn
        Me.ConcValorUnitarioGridColumn.Caption = "Valor Unitario"
        Me.ConcValorUnitarioGridColumn.FieldName = "ValorUnitario"
        Me.ConcValorUnitarioGridColumn.Name = "ConcValorUnitarioGridColumn"
        Me.ConcValorUnitarioGridColumn.Visible = True
        Me.ConcValorUnitarioGridColumn.VisibleIndex = 6
        'ConcDescuentoGridColumn
        Me.ConcDescuentoGridColumn.Caption = "Descuento"
        Me.ConcDescuentoGridColumn.FieldName = "DescuentoImporte"
        Me.ConcDescuentoGridColumn.Name = "ConcDescuentoGridColumn"
        Me.ConcDescuentoGridColumn.Visible = True
        Me.ConcDescuentoGridColumn.VisibleIndex = 7
        'ConcIVAPorcientoGridColumn
        Me.ConcIVAPorcientoGridColumn.Caption = "IVA %"
        Me.ConcIVAPorcientoGridColumn.FieldName = "IvaPorciento"
        Me.ConcIVAPorcientoGridColumn.Name = "ConcIVAPorcientoGridColumn"
        Me.ConcIVAPorcientoGridColumn.Visible = True
        Me.ConcIVAPorcientoGridColumn.VisibleIndex = 8
        'ConcIVAImporteGridColumn
        Me.ConcIVAImporteGridColumn.Caption = "IVA"
        Me.ConcIVAImporteGridColumn.FieldName = "IvaImporte"
        Me.ConcIVAImporteGridColumn.Name = "ConcIVAImporteGridColumn"
        Me.ConcIVAImporteGridColumn.Visible = True
        Me.ConcIVAImporteGridColumn.VisibleIndex = 9
        'ConcImporteGridColumn
        Me.ConcImporteGridColumn.Caption = "Importe"
        Me.ConcImporteGridColumn.FieldName = "Importe"
        Me.ConcImporteGridColumn.Name = "ConcImporteGridColumn"
        Me.ConcImporteGridColumn.Visible = True
        Me.ConcImporteGridColumn.VisibleIndex = 10
        'ConcBorrarSimpleButton
        Me.ConcBorrarSimpleButton.Location = New System.Drawing.Point(772, 87)
        Me.ConcBorrarSimpleButton.Name = "ConcBorrarSimpleButton"
        Me.ConcBorrarSimpleButton.Size = New System.Drawing.Size(96, 22)
        Me.ConcBorrarSimpleButton.StyleController = Me.LayoutControl1
        Me.ConcBorrarSimpleButton.TabIndex = 128
        Me.ConcBorrarSimpleButton.Text = "Borrar"
        'ConcEditarSimpleButton
        Me.ConcEditarSimpleButton.Location = New System.Drawing.Point(772, 61)
        Me.ConcEditarSimpleButton.Name = "ConcEditarSimpleButton"
        Me.ConcEditarSimpleButton.Size = New System.Drawing.Size(96, 22)
        Me.ConcEditarSimpleButton.StyleController = Me.LayoutControl1
        Me.ConcEditarSimpleButton.TabIndex = 129
        Me.ConcEditarSimpleButton.Text = "Editar"
        'ConcAgregarSimpleButton
        Me.ConcAgregarSimpleButton.Location = New System.Drawing.Point(772, 35)
        Me.ConcAgregarSimpleButton.Name = "ConcAgregarSimpleButton"
        Me.ConcAgregarSimpleButton.Size = New System.Drawing.Size(96, 22)
        Me.ConcAgregarSimpleButton.StyleController = Me.LayoutControl1
        Me.ConcAgregarSimpleButton.TabIndex = 130
        Me.ConcAgregarSimpleButton.Text = "Agregar"
        'SubtotalTextEdit
        Me.SubtotalTextEdit.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SubtotalTextEdit.Location = New System.Drawing.Point(575, 245)
        Me.SubtotalTextEdit.Name = "SubtotalTextEdit"
        Me.SubtotalTextEdit.Size = New System.Drawing.Size(283, 20)
        Me.SubtotalTextEdit.StyleController = Me.LayoutControl1
        Me.SubtotalTextEdit.TabIndex = 131
        'DescuentoTextEdit
        Me.DescuentoTextEdit.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.DescuentoTextEdit.Location = New System.Drawing.Point(575, 269)
        Me.DescuentoTextEdit.Name = "DescuentoTextEdit"
        Me.DescuentoTextEdit.Size = New System.Drawing.Size(283, 20)
        Me.DescuentoTextEdit.StyleController = Me.LayoutControl1
        Me.DescuentoTextEdit.TabIndex = 132
        'IVACalculadoTextEdit
        Me.IVACalculadoTextEdit.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.IVACalculadoTextEdit.Location = New System.Drawing.Point(575, 293)
        Me.IVACalculadoTextEdit.Name = "IVACalculadoTextEdit"
        Me.IVACalculadoTextEdit.Size = New System.Drawing.Size(283, 20)
        Me.IVACalculadoTextEdit.StyleController = Me.LayoutControl1
        Me.IVACalculadoTextEdit.TabIndex = 133
        'TotalAPagarTextEdit
        Me.TotalAPagarTextEdit.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.TotalAPagarTextEdit.Location = New System.Drawing.Point(575, 317)
        Me.TotalAPagarTextEdit.Name = "TotalAPagarTextEdit"
        Me.TotalAPagarTextEdit.Size = New System.Drawing.Size(283, 20)
        Me.TotalAPagarTextEdit.StyleController = Me.LayoutControl1
        Me.TotalAPagarTextEdit.TabIndex = 134
        'ResidenciaFiscalButtonEdit
        Me.ResidenciaFiscalButtonEdit.Location = New System.Drawing.Point(155, 137)
        Me.ResidenciaFiscalButtonEdit.Name = "ResidenciaFiscalButtonEdit"
        Me.ResidenciaFiscalButtonEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.ResidenciaFiscalButtonEdit.Size = New System.Drawing.Size(283, 20)
        Me.ResidenciaFiscalButtonEdit.StyleController = Me.LayoutControl1
        Me.ResidenciaFiscalButtonEdit.TabIndex = 135
        'ATFNumPolizaSeguroTextEdit
        Me.ATFNumPolizaSeguroTextEdit.Location = New System.Drawing.Point(155, 116)
        Me.ATFNumPolizaSeguroTextEdit.Name = "ATFNumPolizaSeguroTextEdit"
        Me.ATFNumPolizaSeguroTextEdit.Size = New System.Drawing.Size(283, 20)
        Me.ATFNumPolizaSeguroTextEdit.StyleController = Me.LayoutControl1
        Me.ATFNumPolizaSeguroTextEdit.TabIndex = 136
        'ATFButtonEdit
        Me.ATFButtonEdit.Location = New System.Drawing.Point(155, 68)
        Me.ATFButtonEdit.Name = "ATFButtonEdit"
        Me.ATFButtonEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.ATFButtonEdit.Size = New System.Drawing.Size(283, 20)
        Me.ATFButtonEdit.StyleController = Me.LayoutControl1
        Me.ATFButtonEdit.TabIndex = 137
        'Root
        Me.Root.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.Root.GroupBordersVisible = False
        Me.Root.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.TabbedControlGroup4})
        Me.Root.Location = New System.Drawing.Point(0, 0)
        Me.Root.Name = "Root"
        Me.Root.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.Root.Size = New System.Drawing.Size(880, 594)
        Me.Root.TextVisible = False
        'TabbedControlGroup4
        Me.TabbedControlGroup4.Location = New System.Drawing.Point(0, 0)
        Me.TabbedControlGroup4.Name = "TabbedControlGroup4"
        Me.TabbedControlGroup4.SelectedTabPage = Me.LayoutControlGroup2
        Me.TabbedControlGroup4.Size = New System.Drawing.Size(880, 594)
        Me.TabbedControlGroup4.TabPages.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup2, Me.LayoutControlGroup6, Me.LayoutControlGroup22, Me.LayoutControlGroup23, Me.LayoutControlGroup24, Me.TransporteLayoutControlGroup, Me.FiguraTransporteLayoutControlGroup})
        'LayoutControlGroup2
        Me.LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup3, Me.LayoutControlGroup27, Me.LayoutControlGroup28, Me.EmptySpaceItem6})
        Me.LayoutControlGroup2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup2.Name = "LayoutControlGroup2"
        Me.LayoutControlGroup2.Size = New System.Drawing.Size(870, 561)
        Me.LayoutControlGroup2.Text = "Comprobante"
        'LayoutControlGroup3
        Me.LayoutControlGroup3.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.ExpedidoEnLayoutControlItem, Me.RFCReceptorLayoutControlItem, Me.NombreComercialLayoutControlItem, Me.RazonSocialLayoutControlItem, Me.CorreoLayoutControlItem, Me.UsoCFDILayoutControlItem, Me.ResidenciaFiscalLayoutControlItem, Me.NumRegIdTribLayoutControlItem, Me.EmptySpaceItem7})
        Me.LayoutControlGroup3.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup3.Name = "LayoutControlGroup3"
        Me.LayoutControlGroup3.Size = New System.Drawing.Size(860, 146)
        Me.LayoutControlGroup3.Text = "Receptor"
        'ExpedidoEnLayoutControlItem
        Me.ExpedidoEnLayoutControlItem.Control = Me.ExpedidoEnButtonEdit
        Me.ExpedidoEnLayoutControlItem.Location = New System.Drawing.Point(0, 0)
        Me.ExpedidoEnLayoutControlItem.Name = "ExpedidoEnLayoutControlItem"
        Me.ExpedidoEnLayoutControlItem.Size = New System.Drawing.Size(420, 24)
        Me.ExpedidoEnLayoutControlItem.Text = "Expedido En"
        Me.ExpedidoEnLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'RFCReceptorLayoutControlItem
        Me.RFCReceptorLayoutControlItem.Control = Me.RFCReceptorButtonEdit
        Me.RFCReceptorLayoutControlItem.Location = New System.Drawing.Point(420, 0)
        Me.RFCReceptorLayoutControlItem.Name = "RFCReceptorLayoutControlItem"
        Me.RFCReceptorLayoutControlItem.Size = New System.Drawing.Size(420, 24)
        Me.RFCReceptorLayoutControlItem.Text = "RFC"
        Me.RFCReceptorLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'NombreComercialLayoutControlItem
        Me.NombreComercialLayoutControlItem.Control = Me.NombreComercialTextEdit
        Me.NombreComercialLayoutControlItem.Location = New System.Drawing.Point(0, 24)
        Me.NombreComercialLayoutControlItem.Name = "NombreComercialLayoutControlItem"
        Me.NombreComercialLayoutControlItem.Size = New System.Drawing.Size(420, 24)
        Me.NombreComercialLayoutControlItem.Text = "Nombre Comercial"
        Me.NombreComercialLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'RazonSocialLayoutControlItem
        Me.RazonSocialLayoutControlItem.Control = Me.RazonSocialTextEdit
        Me.RazonSocialLayoutControlItem.Location = New System.Drawing.Point(420, 24)
        Me.RazonSocialLayoutControlItem.Name = "RazonSocialLayoutControlItem"
        Me.RazonSocialLayoutControlItem.Size = New System.Drawing.Size(420, 24)
        Me.RazonSocialLayoutControlItem.Text = "Razón Social"
        Me.RazonSocialLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'CorreoLayoutControlItem
        Me.CorreoLayoutControlItem.Control = Me.CorreoTextEdit
        Me.CorreoLayoutControlItem.Location = New System.Drawing.Point(0, 48)
        Me.CorreoLayoutControlItem.Name = "CorreoLayoutControlItem"
        Me.CorreoLayoutControlItem.Size = New System.Drawing.Size(420, 24)
        Me.CorreoLayoutControlItem.Text = "Correo"
        Me.CorreoLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'UsoCFDILayoutControlItem
        Me.UsoCFDILayoutControlItem.Control = Me.UsoCFDIButtonEdit
        Me.UsoCFDILayoutControlItem.Location = New System.Drawing.Point(420, 48)
        Me.UsoCFDILayoutControlItem.Name = "UsoCFDILayoutControlItem"
        Me.UsoCFDILayoutControlItem.Size = New System.Drawing.Size(420, 24)
        Me.UsoCFDILayoutControlItem.Text = "Uso CFDI"
        Me.UsoCFDILayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'ResidenciaFiscalLayoutControlItem
        Me.ResidenciaFiscalLayoutControlItem.Control = Me.ResidenciaFiscalButtonEdit
        Me.ResidenciaFiscalLayoutControlItem.Location = New System.Drawing.Point(0, 72)
        Me.ResidenciaFiscalLayoutControlItem.Name = "ResidenciaFiscalLayoutControlItem"
        Me.ResidenciaFiscalLayoutControlItem.Size = New System.Drawing.Size(420, 24)
        Me.ResidenciaFiscalLayoutControlItem.Text = "Residencia Fiscal"
        Me.ResidenciaFiscalLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'NumRegIdTribLayoutControlItem
        Me.NumRegIdTribLayoutControlItem.Control = Me.NumRegIdTribTextEdit
        Me.NumRegIdTribLayoutControlItem.Location = New System.Drawing.Point(420, 72)
        Me.NumRegIdTribLayoutControlItem.Name = "NumRegIdTribLayoutControlItem"
        Me.NumRegIdTribLayoutControlItem.Size = New System.Drawing.Size(420, 24)
        Me.NumRegIdTribLayoutControlItem.Text = "Núm. Reg. Id. Trib."
        Me.NumRegIdTribLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'EmptySpaceItem7
        Me.EmptySpaceItem7.AllowHotTrack = False
        Me.EmptySpaceItem7.Location = New System.Drawing.Point(0, 96)
        Me.EmptySpaceItem7.Name = "EmptySpaceItem7"
        Me.EmptySpaceItem7.Size = New System.Drawing.Size(840, 10)
        Me.EmptySpaceItem7.TextSize = New System.Drawing.Size(0, 0)
        'LayoutControlGroup27
        Me.LayoutControlGroup27.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.PaisLayoutControlItem, Me.CodigoPostalLayoutControlItem, Me.EstadoLayoutControlItem, Me.MunicipioLayoutControlItem, Me.LocalidadLayoutControlItem, Me.ColoniaLayoutControlItem, Me.CalleLayoutControlItem, Me.NumeroExteriorLayoutControlItem, Me.NumeroInteriorLayoutControlItem, Me.ReferenciaLayoutControlItem})
        Me.LayoutControlGroup27.Location = New System.Drawing.Point(0, 146)
        Me.LayoutControlGroup27.Name = "LayoutControlGroup27"
        Me.LayoutControlGroup27.Size = New System.Drawing.Size(860, 160)
        Me.LayoutControlGroup27.Text = "Domicilio"
        'PaisLayoutControlItem
        Me.PaisLayoutControlItem.Control = Me.PaisButtonEdit
        Me.PaisLayoutControlItem.Location = New System.Drawing.Point(0, 0)
        Me.PaisLayoutControlItem.Name = "PaisLayoutControlItem"
        Me.PaisLayoutControlItem.Size = New System.Drawing.Size(420, 24)
        Me.PaisLayoutControlItem.Text = "País"
        Me.PaisLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'CodigoPostalLayoutControlItem
        Me.CodigoPostalLayoutControlItem.Control = Me.CodigoPostalButtonEdit
        Me.CodigoPostalLayoutControlItem.Location = New System.Drawing.Point(420, 0)
        Me.CodigoPostalLayoutControlItem.Name = "CodigoPostalLayoutControlItem"
        Me.CodigoPostalLayoutControlItem.Size = New System.Drawing.Size(420, 24)
        Me.CodigoPostalLayoutControlItem.Text = "Código Postal"
        Me.CodigoPostalLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'EstadoLayoutControlItem
        Me.EstadoLayoutControlItem.Control = Me.EstadoButtonEdit
        Me.EstadoLayoutControlItem.Location = New System.Drawing.Point(0, 24)
        Me.EstadoLayoutControlItem.Name = "EstadoLayoutControlItem"
        Me.EstadoLayoutControlItem.Size = New System.Drawing.Size(420, 24)
        Me.EstadoLayoutControlItem.Text = "Estado"
        Me.EstadoLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'MunicipioLayoutControlItem
        Me.MunicipioLayoutControlItem.Control = Me.MunicipioButtonEdit
        Me.MunicipioLayoutControlItem.Location = New System.Drawing.Point(420, 24)
        Me.MunicipioLayoutControlItem.Name = "MunicipioLayoutControlItem"
        Me.MunicipioLayoutControlItem.Size = New System.Drawing.Size(420, 24)
        Me.MunicipioLayoutControlItem.Text = "Municipio"
        Me.MunicipioLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'LocalidadLayoutControlItem
        Me.LocalidadLayoutControlItem.Control = Me.LocalidadButtonEdit
        Me.LocalidadLayoutControlItem.Location = New System.Drawing.Point(0, 48)
        Me.LocalidadLayoutControlItem.Name = "LocalidadLayoutControlItem"
        Me.LocalidadLayoutControlItem.Size = New System.Drawing.Size(420, 24)
        Me.LocalidadLayoutControlItem.Text = "Localidad"
        Me.LocalidadLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'ColoniaLayoutControlItem
        Me.ColoniaLayoutControlItem.Control = Me.ColoniaButtonEdit
        Me.ColoniaLayoutControlItem.Location = New System.Drawing.Point(420, 48)
        Me.ColoniaLayoutControlItem.Name = "ColoniaLayoutControlItem"
        Me.ColoniaLayoutControlItem.Size = New System.Drawing.Size(420, 24)
        Me.ColoniaLayoutControlItem.Text = "Colonia"
        Me.ColoniaLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'CalleLayoutControlItem
        Me.CalleLayoutControlItem.Control = Me.CalleTextEdit
        Me.CalleLayoutControlItem.Location = New System.Drawing.Point(0, 72)
        Me.CalleLayoutControlItem.Name = "CalleLayoutControlItem"
        Me.CalleLayoutControlItem.Size = New System.Drawing.Size(420, 24)
        Me.CalleLayoutControlItem.Text = "Calle"
        Me.CalleLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'NumeroExteriorLayoutControlItem
        Me.NumeroExteriorLayoutControlItem.Control = Me.NumExteriorTextEdit
        Me.NumeroExteriorLayoutControlItem.Location = New System.Drawing.Point(420, 72)
        Me.NumeroExteriorLayoutControlItem.Name = "NumeroExteriorLayoutControlItem"
        Me.NumeroExteriorLayoutControlItem.Size = New System.Drawing.Size(420, 24)
        Me.NumeroExteriorLayoutControlItem.Text = "Núm. Exterior"
        Me.NumeroExteriorLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'NumeroInteriorLayoutControlItem
        Me.NumeroInteriorLayoutControlItem.Control = Me.NumInteriorTextEdit
        Me.NumeroInteriorLayoutControlItem.Location = New System.Drawing.Point(0, 96)
        Me.NumeroInteriorLayoutControlItem.Name = "NumeroInteriorLayoutControlItem"
        Me.NumeroInteriorLayoutControlItem.Size = New System.Drawing.Size(420, 24)
        Me.NumeroInteriorLayoutControlItem.Text = "Núm. Interior"
        Me.NumeroInteriorLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'ReferenciaLayoutControlItem
        Me.ReferenciaLayoutControlItem.Control = Me.ReferenciaTextEdit
        Me.ReferenciaLayoutControlItem.Location = New System.Drawing.Point(420, 96)
        Me.ReferenciaLayoutControlItem.Name = "ReferenciaLayoutControlItem"
        Me.ReferenciaLayoutControlItem.Size = New System.Drawing.Size(420, 24)
        Me.ReferenciaLayoutControlItem.Text = "Referencia"
        Me.ReferenciaLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'LayoutControlGroup28
        Me.LayoutControlGroup28.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.CondicionesDePagoLayoutControlItem, Me.MetodoPagoLayoutControlItem, Me.FormaPagoLayoutControlItem, Me.MonedaLayoutControlItem, Me.NumOrdenLayoutControlItem, Me.EmptySpaceItem5})
        Me.LayoutControlGroup28.Location = New System.Drawing.Point(0, 306)
        Me.LayoutControlGroup28.Name = "LayoutControlGroup28"
        Me.LayoutControlGroup28.Size = New System.Drawing.Size(860, 112)
        Me.LayoutControlGroup28.Text = "Pago"
        'CondicionesDePagoLayoutControlItem
        Me.CondicionesDePagoLayoutControlItem.Control = Me.CondPagoTextEdit
        Me.CondicionesDePagoLayoutControlItem.Location = New System.Drawing.Point(0, 0)
        Me.CondicionesDePagoLayoutControlItem.Name = "CondicionesDePagoLayoutControlItem"
        Me.CondicionesDePagoLayoutControlItem.Size = New System.Drawing.Size(420, 24)
        Me.CondicionesDePagoLayoutControlItem.Text = "Condiciones de Pago"
        Me.CondicionesDePagoLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'MetodoPagoLayoutControlItem
        Me.MetodoPagoLayoutControlItem.Control = Me.MetodoPagoButtonEdit
        Me.MetodoPagoLayoutControlItem.Location = New System.Drawing.Point(420, 0)
        Me.MetodoPagoLayoutControlItem.Name = "MetodoPagoLayoutControlItem"
        Me.MetodoPagoLayoutControlItem.Size = New System.Drawing.Size(420, 24)
        Me.MetodoPagoLayoutControlItem.Text = "Método de Pago"
        Me.MetodoPagoLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'FormaPagoLayoutControlItem
        Me.FormaPagoLayoutControlItem.Control = Me.FormaPagoButtonEdit
        Me.FormaPagoLayoutControlItem.Location = New System.Drawing.Point(0, 24)
        Me.FormaPagoLayoutControlItem.Name = "FormaPagoLayoutControlItem"
        Me.FormaPagoLayoutControlItem.Size = New System.Drawing.Size(420, 24)
        Me.FormaPagoLayoutControlItem.Text = "Forma de Pago"
        Me.FormaPagoLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'MonedaLayoutControlItem
        Me.MonedaLayoutControlItem.Control = Me.MonedaButtonEdit
        Me.MonedaLayoutControlItem.Location = New System.Drawing.Point(420, 24)
        Me.MonedaLayoutControlItem.Name = "MonedaLayoutControlItem"
        Me.MonedaLayoutControlItem.Size = New System.Drawing.Size(420, 24)
        Me.MonedaLayoutControlItem.Text = "Moneda"
        Me.MonedaLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'NumOrdenLayoutControlItem
        Me.NumOrdenLayoutControlItem.Control = Me.NumOrdenTextEdit
        Me.NumOrdenLayoutControlItem.Location = New System.Drawing.Point(0, 48)
        Me.NumOrdenLayoutControlItem.Name = "NumOrdenLayoutControlItem"
        Me.NumOrdenLayoutControlItem.Size = New System.Drawing.Size(420, 24)
        Me.NumOrdenLayoutControlItem.Text = "Núm. Orden"
        Me.NumOrdenLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'EmptySpaceItem5
        Me.EmptySpaceItem5.AllowHotTrack = False
        Me.EmptySpaceItem5.Location = New System.Drawing.Point(420, 48)
        Me.EmptySpaceItem5.Name = "EmptySpaceItem5"
        Me.EmptySpaceItem5.Size = New System.Drawing.Size(420, 24)
        Me.EmptySpaceItem5.TextSize = New System.Drawing.Size(0, 0)
        'EmptySpaceItem6
        Me.EmptySpaceItem6.AllowHotTrack = False
        Me.EmptySpaceItem6.Location = New System.Drawing.Point(0, 418)
        Me.EmptySpaceItem6.Name = "EmptySpaceItem6"
        Me.EmptySpaceItem6.Size = New System.Drawing.Size(860, 133)
        Me.EmptySpaceItem6.TextSize = New System.Drawing.Size(0, 0)
        'LayoutControlGroup6
        Me.LayoutControlGroup6.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem132, Me.LayoutControlItem133, Me.LayoutControlItem134, Me.LayoutControlItem135, Me.EmptySpaceItem8, Me.LayoutControlGroup1, Me.EmptySpaceItem16})
        Me.LayoutControlGroup6.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup6.Name = "LayoutControlGroup6"
        Me.LayoutControlGroup6.Size = New System.Drawing.Size(870, 561)
        Me.LayoutControlGroup6.Text = "Conceptos"
        'LayoutControlItem132
        Me.LayoutControlItem132.Control = Me.ConceptosGridControl
        Me.LayoutControlItem132.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem132.Name = "LayoutControlItem132"
        Me.LayoutControlItem132.Size = New System.Drawing.Size(760, 180)
        Me.LayoutControlItem132.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem132.TextVisible = False
        'LayoutControlItem133
        Me.LayoutControlItem133.Control = Me.ConcAgregarSimpleButton
        Me.LayoutControlItem133.Location = New System.Drawing.Point(760, 0)
        Me.LayoutControlItem133.Name = "LayoutControlItem133"
        Me.LayoutControlItem133.Size = New System.Drawing.Size(100, 26)
        Me.LayoutControlItem133.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem133.TextVisible = False
        'LayoutControlItem134
        Me.LayoutControlItem134.Control = Me.ConcEditarSimpleButton
        Me.LayoutControlItem134.Location = New System.Drawing.Point(760, 26)
        Me.LayoutControlItem134.Name = "LayoutControlItem134"
        Me.LayoutControlItem134.Size = New System.Drawing.Size(100, 26)
        Me.LayoutControlItem134.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem134.TextVisible = False
        'LayoutControlItem135
        Me.LayoutControlItem135.Control = Me.ConcBorrarSimpleButton
        Me.LayoutControlItem135.Location = New System.Drawing.Point(760, 52)
        Me.LayoutControlItem135.Name = "LayoutControlItem135"
        Me.LayoutControlItem135.Size = New System.Drawing.Size(100, 26)
        Me.LayoutControlItem135.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem135.TextVisible = False
        'EmptySpaceItem8
        Me.EmptySpaceItem8.AllowHotTrack = False
        Me.EmptySpaceItem8.Location = New System.Drawing.Point(760, 78)
        Me.EmptySpaceItem8.Name = "EmptySpaceItem8"
        Me.EmptySpaceItem8.Size = New System.Drawing.Size(100, 102)
        Me.EmptySpaceItem8.TextSize = New System.Drawing.Size(0, 0)
        'LayoutControlGroup1
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.EmptySpaceItem12, Me.SubtotalLayoutControlItem, Me.EmptySpaceItem13, Me.DescuentoLayoutControlItem, Me.EmptySpaceItem14, Me.IVACalculadoLayoutControlItem, Me.EmptySpaceItem15, Me.TotalAPagarLayoutControlItem})
        Me.LayoutControlGroup1.Location = New System.Drawing.Point(0, 180)
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(860, 136)
        Me.LayoutControlGroup1.Text = "Totales"
        'EmptySpaceItem12
        Me.EmptySpaceItem12.AllowHotTrack = False
        Me.EmptySpaceItem12.Location = New System.Drawing.Point(0, 0)
        Me.EmptySpaceItem12.Name = "EmptySpaceItem12"
        Me.EmptySpaceItem12.Size = New System.Drawing.Size(420, 24)
        Me.EmptySpaceItem12.TextSize = New System.Drawing.Size(0, 0)
        'SubtotalLayoutControlItem
        Me.SubtotalLayoutControlItem.Control = Me.SubtotalTextEdit
        Me.SubtotalLayoutControlItem.Location = New System.Drawing.Point(420, 0)
        Me.SubtotalLayoutControlItem.Name = "SubtotalLayoutControlItem"
        Me.SubtotalLayoutControlItem.Size = New System.Drawing.Size(420, 24)
        Me.SubtotalLayoutControlItem.Text = "Subtotal"
        Me.SubtotalLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'EmptySpaceItem13
        Me.EmptySpaceItem13.AllowHotTrack = False
        Me.EmptySpaceItem13.Location = New System.Drawing.Point(0, 24)
        Me.EmptySpaceItem13.Name = "EmptySpaceItem13"
        Me.EmptySpaceItem13.Size = New System.Drawing.Size(420, 24)
        Me.EmptySpaceItem13.TextSize = New System.Drawing.Size(0, 0)
        'DescuentoLayoutControlItem
        Me.DescuentoLayoutControlItem.Control = Me.DescuentoTextEdit
        Me.DescuentoLayoutControlItem.Location = New System.Drawing.Point(420, 24)
        Me.DescuentoLayoutControlItem.Name = "DescuentoLayoutControlItem"
        Me.DescuentoLayoutControlItem.Size = New System.Drawing.Size(420, 24)
        Me.DescuentoLayoutControlItem.Text = "Descuento"
        Me.DescuentoLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'EmptySpaceItem14
        Me.EmptySpaceItem14.AllowHotTrack = False
        Me.EmptySpaceItem14.Location = New System.Drawing.Point(0, 48)
        Me.EmptySpaceItem14.Name = "EmptySpaceItem14"
        Me.EmptySpaceItem14.Size = New System.Drawing.Size(420, 24)
        Me.EmptySpaceItem14.TextSize = New System.Drawing.Size(0, 0)
        'IVACalculadoLayoutControlItem
        Me.IVACalculadoLayoutControlItem.Control = Me.IVACalculadoTextEdit
        Me.IVACalculadoLayoutControlItem.Location = New System.Drawing.Point(420, 48)
        Me.IVACalculadoLayoutControlItem.Name = "IVACalculadoLayoutControlItem"
        Me.IVACalculadoLayoutControlItem.Size = New System.Drawing.Size(420, 24)
        Me.IVACalculadoLayoutControlItem.Text = "IVA"
        Me.IVACalculadoLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'EmptySpaceItem15
        Me.EmptySpaceItem15.AllowHotTrack = False
        Me.EmptySpaceItem15.Location = New System.Drawing.Point(0, 72)
        Me.EmptySpaceItem15.Name = "EmptySpaceItem15"
        Me.EmptySpaceItem15.Size = New System.Drawing.Size(420, 24)
        Me.EmptySpaceItem15.TextSize = New System.Drawing.Size(0, 0)
        'TotalAPagarLayoutControlItem
        Me.TotalAPagarLayoutControlItem.Control = Me.TotalAPagarTextEdit
        Me.TotalAPagarLayoutControlItem.Location = New System.Drawing.Point(420, 72)
        Me.TotalAPagarLayoutControlItem.Name = "TotalAPagarLayoutControlItem"
        Me.TotalAPagarLayoutControlItem.Size = New System.Drawing.Size(420, 24)
        Me.TotalAPagarLayoutControlItem.Text = "Total a Pagar"
        Me.TotalAPagarLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'EmptySpaceItem16
        Me.EmptySpaceItem16.AllowHotTrack = False
        Me.EmptySpaceItem16.Location = New System.Drawing.Point(0, 316)
        Me.EmptySpaceItem16.Name = "EmptySpaceItem16"
        Me.EmptySpaceItem16.Size = New System.Drawing.Size(860, 235)
        Me.EmptySpaceItem16.TextSize = New System.Drawing.Size(0, 0)
        'LayoutControlGroup22
        Me.LayoutControlGroup22.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup26, Me.AutoTransporteFederalCheckLayoutControlItem, Me.TransporteMaritimoCheckLayoutControlItem, Me.EmptySpaceItem17, Me.TransporteAereoCheckLayoutControlItem, Me.TransporteFerroviarioCheckLayoutControlItem, Me.EmptySpaceItem18, Me.EmptySpaceItem20})
        Me.LayoutControlGroup22.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup22.Name = "LayoutControlGroup22"
        Me.LayoutControlGroup22.Size = New System.Drawing.Size(870, 561)
        Me.LayoutControlGroup22.Text = "Carta Porte"
        'LayoutControlGroup26
        Me.LayoutControlGroup26.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.TransporteInternacionalLayoutControlItem, Me.EntradaSalidaLayoutControlItem, Me.ViaEntradaSalidaLayoutControlItem, Me.TotalDistanciaRecorridaLayoutControlItem})
        Me.LayoutControlGroup26.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup26.Name = "LayoutControlGroup26"
        Me.LayoutControlGroup26.Size = New System.Drawing.Size(860, 88)
        Me.LayoutControlGroup26.Text = "Datos generales"
        'TransporteInternacionalLayoutControlItem
        Me.TransporteInternacionalLayoutControlItem.Control = Me.TranspInternacionalCheckEdit
        Me.TransporteInternacionalLayoutControlItem.Location = New System.Drawing.Point(0, 0)
        Me.TransporteInternacionalLayoutControlItem.Name = "TransporteInternacionalLayoutControlItem"
        Me.TransporteInternacionalLayoutControlItem.Size = New System.Drawing.Size(420, 24)
        Me.TransporteInternacionalLayoutControlItem.Text = "Transporte Internacional"
        Me.TransporteInternacionalLayoutControlItem.TextSize = New System.Drawing.Size(0, 0)
        Me.TransporteInternacionalLayoutControlItem.TextVisible = False
        'EntradaSalidaLayoutControlItem
        Me.EntradaSalidaLayoutControlItem.Control = Me.EntradaSalidaComboBoxEdit
        Me.EntradaSalidaLayoutControlItem.Location = New System.Drawing.Point(420, 0)
        Me.EntradaSalidaLayoutControlItem.Name = "EntradaSalidaLayoutControlItem"
        Me.EntradaSalidaLayoutControlItem.Size = New System.Drawing.Size(420, 24)
        Me.EntradaSalidaLayoutControlItem.Text = "Entrada / Salida"
        Me.EntradaSalidaLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'ViaEntradaSalidaLayoutControlItem
        Me.ViaEntradaSalidaLayoutControlItem.Control = Me.ViaEntradaSalidaButtonEdit
        Me.ViaEntradaSalidaLayoutControlItem.Location = New System.Drawing.Point(0, 24)
        Me.ViaEntradaSalidaLayoutControlItem.Name = "ViaEntradaSalidaLayoutControlItem"
        Me.ViaEntradaSalidaLayoutControlItem.Size = New System.Drawing.Size(420, 24)
        Me.ViaEntradaSalidaLayoutControlItem.Text = "Vía Entrada / Salida"
        Me.ViaEntradaSalidaLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'TotalDistanciaRecorridaLayoutControlItem
        Me.TotalDistanciaRecorridaLayoutControlItem.Control = Me.TotalDIstanciaRecorridaSpinEdit
        Me.TotalDistanciaRecorridaLayoutControlItem.Location = New System.Drawing.Point(420, 24)
        Me.TotalDistanciaRecorridaLayoutControlItem.Name = "TotalDistanciaRecorridaLayoutControlItem"
        Me.TotalDistanciaRecorridaLayoutControlItem.Size = New System.Drawing.Size(420, 24)
        Me.TotalDistanciaRecorridaLayoutControlItem.Text = "Total Distancia Recorrida"
        Me.TotalDistanciaRecorridaLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'AutoTransporteFederalCheckLayoutControlItem
        Me.AutoTransporteFederalCheckLayoutControlItem.Control = Me.AutotransporteFederalCheckEdit
        Me.AutoTransporteFederalCheckLayoutControlItem.Location = New System.Drawing.Point(0, 88)
        Me.AutoTransporteFederalCheckLayoutControlItem.Name = "AutoTransporteFederalCheckLayoutControlItem"
        Me.AutoTransporteFederalCheckLayoutControlItem.Size = New System.Drawing.Size(286, 23)
        Me.AutoTransporteFederalCheckLayoutControlItem.Text = "Autotransporte Federal"
        Me.AutoTransporteFederalCheckLayoutControlItem.TextSize = New System.Drawing.Size(0, 0)
        Me.AutoTransporteFederalCheckLayoutControlItem.TextVisible = False
        'TransporteMaritimoCheckLayoutControlItem
        Me.TransporteMaritimoCheckLayoutControlItem.Control = Me.TransporteMaritimoCheckEdit
        Me.TransporteMaritimoCheckLayoutControlItem.Location = New System.Drawing.Point(286, 88)
        Me.TransporteMaritimoCheckLayoutControlItem.Name = "TransporteMaritimoCheckLayoutControlItem"
        Me.TransporteMaritimoCheckLayoutControlItem.Size = New System.Drawing.Size(286, 23)
        Me.TransporteMaritimoCheckLayoutControlItem.Text = "Transporte Marítimo"
        Me.TransporteMaritimoCheckLayoutControlItem.TextSize = New System.Drawing.Size(0, 0)
        Me.TransporteMaritimoCheckLayoutControlItem.TextVisible = False
        'EmptySpaceItem17
        Me.EmptySpaceItem17.AllowHotTrack = False
        Me.EmptySpaceItem17.Location = New System.Drawing.Point(572, 88)
        Me.EmptySpaceItem17.Name = "EmptySpaceItem17"
        Me.EmptySpaceItem17.Size = New System.Drawing.Size(288, 23)
        Me.EmptySpaceItem17.TextSize = New System.Drawing.Size(0, 0)
        'TransporteAereoCheckLayoutControlItem
        Me.TransporteAereoCheckLayoutControlItem.Control = Me.TransporteAereoCheckEdit
        Me.TransporteAereoCheckLayoutControlItem.Location = New System.Drawing.Point(0, 111)
        Me.TransporteAereoCheckLayoutControlItem.Name = "TransporteAereoCheckLayoutControlItem"
        Me.TransporteAereoCheckLayoutControlItem.Size = New System.Drawing.Size(286, 23)
        Me.TransporteAereoCheckLayoutControlItem.Text = "Transporte Aéreo"
        Me.TransporteAereoCheckLayoutControlItem.TextSize = New System.Drawing.Size(0, 0)
        Me.TransporteAereoCheckLayoutControlItem.TextVisible = False
        'TransporteFerroviarioCheckLayoutControlItem
        Me.TransporteFerroviarioCheckLayoutControlItem.Control = Me.TransporteFerroviarioCheckEdit
        Me.TransporteFerroviarioCheckLayoutControlItem.Location = New System.Drawing.Point(286, 111)
        Me.TransporteFerroviarioCheckLayoutControlItem.Name = "TransporteFerroviarioCheckLayoutControlItem"
        Me.TransporteFerroviarioCheckLayoutControlItem.Size = New System.Drawing.Size(286, 23)
        Me.TransporteFerroviarioCheckLayoutControlItem.Text = "Transporte Ferroviario"
        Me.TransporteFerroviarioCheckLayoutControlItem.TextSize = New System.Drawing.Size(0, 0)
        Me.TransporteFerroviarioCheckLayoutControlItem.TextVisible = False
        'EmptySpaceItem18
        Me.EmptySpaceItem18.AllowHotTrack = False
        Me.EmptySpaceItem18.Location = New System.Drawing.Point(572, 111)
        Me.EmptySpaceItem18.Name = "EmptySpaceItem18"
        Me.EmptySpaceItem18.Size = New System.Drawing.Size(288, 23)
        Me.EmptySpaceItem18.TextSize = New System.Drawing.Size(0, 0)
        'EmptySpaceItem20
        Me.EmptySpaceItem20.AllowHotTrack = False
        Me.EmptySpaceItem20.Location = New System.Drawing.Point(0, 134)
        Me.EmptySpaceItem20.Name = "EmptySpaceItem20"
        Me.EmptySpaceItem20.Size = New System.Drawing.Size(860, 417)
        Me.EmptySpaceItem20.TextSize = New System.Drawing.Size(0, 0)
        'LayoutControlGroup23
        Me.LayoutControlGroup23.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.TabbedControlGroup3, Me.EmptySpaceItem28})
        Me.LayoutControlGroup23.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup23.Name = "LayoutControlGroup23"
        Me.LayoutControlGroup23.Size = New System.Drawing.Size(870, 561)
        Me.LayoutControlGroup23.Text = "Ubicaciones"
        'TabbedControlGroup3
        Me.TabbedControlGroup3.Location = New System.Drawing.Point(0, 0)
        Me.TabbedControlGroup3.Name = "TabbedControlGroup3"
        Me.TabbedControlGroup3.SelectedTabPage = Me.LayoutControlGroup20
        Me.TabbedControlGroup3.Size = New System.Drawing.Size(860, 399)
        Me.TabbedControlGroup3.TabPages.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup20, Me.LayoutControlGroup21, Me.UbicacionesLayoutControlGroup})
        'LayoutControlGroup20
        Me.LayoutControlGroup20.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem89, Me.EmptySpaceItem22})
        Me.LayoutControlGroup20.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup20.Name = "LayoutControlGroup20"
        Me.LayoutControlGroup20.Size = New System.Drawing.Size(850, 366)
        Me.LayoutControlGroup20.Text = "Origen"
        'LayoutControlItem89
        Me.LayoutControlItem89.Control = Me.CtrL_UbicacionOrigen
        Me.LayoutControlItem89.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem89.Name = "LayoutControlItem89"
        Me.LayoutControlItem89.Size = New System.Drawing.Size(840, 346)
        Me.LayoutControlItem89.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem89.TextVisible = False
        'EmptySpaceItem22
        Me.EmptySpaceItem22.AllowHotTrack = False
        Me.EmptySpaceItem22.Location = New System.Drawing.Point(0, 346)
        Me.EmptySpaceItem22.Name = "EmptySpaceItem22"
        Me.EmptySpaceItem22.Size = New System.Drawing.Size(840, 10)
        Me.EmptySpaceItem22.TextSize = New System.Drawing.Size(0, 0)
        'LayoutControlGroup21
        Me.LayoutControlGroup21.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem127, Me.EmptySpaceItem24})
        Me.LayoutControlGroup21.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup21.Name = "LayoutControlGroup21"
        Me.LayoutControlGroup21.Size = New System.Drawing.Size(850, 366)
        Me.LayoutControlGroup21.Text = "Destino"
        'LayoutControlItem127
        Me.LayoutControlItem127.Control = Me.CtrL_UbicacionDestino
        Me.LayoutControlItem127.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem127.Name = "LayoutControlItem127"
        Me.LayoutControlItem127.Size = New System.Drawing.Size(840, 346)
        Me.LayoutControlItem127.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem127.TextVisible = False
        'EmptySpaceItem24
        Me.EmptySpaceItem24.AllowHotTrack = False
        Me.EmptySpaceItem24.Location = New System.Drawing.Point(0, 346)
        Me.EmptySpaceItem24.Name = "EmptySpaceItem24"
        Me.EmptySpaceItem24.Size = New System.Drawing.Size(840, 10)
        Me.EmptySpaceItem24.TextSize = New System.Drawing.Size(0, 0)
        'UbicacionesLayoutControlGroup
        Me.UbicacionesLayoutControlGroup.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem19, Me.LayoutControlItem20, Me.LayoutControlItem131, Me.LayoutControlItem21, Me.LayoutControlItem25, Me.EmptySpaceItem23, Me.EmptySpaceItem25})
        Me.UbicacionesLayoutControlGroup.Location = New System.Drawing.Point(0, 0)
        Me.UbicacionesLayoutControlGroup.Name = "UbicacionesLayoutControlGroup"
        Me.UbicacionesLayoutControlGroup.Size = New System.Drawing.Size(850, 366)
        Me.UbicacionesLayoutControlGroup.Text = "Ubicaciones intermedias"
        'LayoutControlItem19
        Me.LayoutControlItem19.Control = Me.UbicacionesGridControl
        Me.LayoutControlItem19.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem19.Name = "LayoutControlItem19"
        Me.LayoutControlItem19.Size = New System.Drawing.Size(740, 180)
        Me.LayoutControlItem19.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem19.TextVisible = False
        'LayoutControlItem20
        Me.LayoutControlItem20.Control = Me.UbicAgregarOrigenSimpleButton
        Me.LayoutControlItem20.Location = New System.Drawing.Point(740, 0)
        Me.LayoutControlItem20.Name = "LayoutControlItem20"
        Me.LayoutControlItem20.Size = New System.Drawing.Size(100, 26)
        Me.LayoutControlItem20.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem20.TextVisible = False
        'LayoutControlItem131
        Me.LayoutControlItem131.Control = Me.UbicAgregarDestinoSimpleButton
        Me.LayoutControlItem131.Location = New System.Drawing.Point(740, 26)
        Me.LayoutControlItem131.Name = "LayoutControlItem131"
        Me.LayoutControlItem131.Size = New System.Drawing.Size(100, 26)
        Me.LayoutControlItem131.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem131.TextVisible = False
        'LayoutControlItem21
        Me.LayoutControlItem21.Control = Me.UbicEditarSimpleButton
        Me.LayoutControlItem21.Location = New System.Drawing.Point(740, 52)
        Me.LayoutControlItem21.Name = "LayoutControlItem21"
        Me.LayoutControlItem21.Size = New System.Drawing.Size(100, 26)
        Me.LayoutControlItem21.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem21.TextVisible = False
        'LayoutControlItem25
        Me.LayoutControlItem25.Control = Me.UbicBorrarSimpleButton
        Me.LayoutControlItem25.Location = New System.Drawing.Point(740, 78)
        Me.LayoutControlItem25.Name = "LayoutControlItem25"
        Me.LayoutControlItem25.Size = New System.Drawing.Size(100, 26)
        Me.LayoutControlItem25.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem25.TextVisible = False
        'EmptySpaceItem23
        Me.EmptySpaceItem23.AllowHotTrack = False
        Me.EmptySpaceItem23.Location = New System.Drawing.Point(740, 104)
        Me.EmptySpaceItem23.Name = "EmptySpaceItem23"
        Me.EmptySpaceItem23.Size = New System.Drawing.Size(100, 76)
        Me.EmptySpaceItem23.TextSize = New System.Drawing.Size(0, 0)
        'EmptySpaceItem25
        Me.EmptySpaceItem25.AllowHotTrack = False
        Me.EmptySpaceItem25.Location = New System.Drawing.Point(0, 180)
        Me.EmptySpaceItem25.Name = "EmptySpaceItem25"
        Me.EmptySpaceItem25.Size = New System.Drawing.Size(840, 176)
        Me.EmptySpaceItem25.TextSize = New System.Drawing.Size(0, 0)
        'EmptySpaceItem28
        Me.EmptySpaceItem28.AllowHotTrack = False
        Me.EmptySpaceItem28.Location = New System.Drawing.Point(0, 399)
        Me.EmptySpaceItem28.Name = "EmptySpaceItem28"
        Me.EmptySpaceItem28.Size = New System.Drawing.Size(860, 152)
        Me.EmptySpaceItem28.TextSize = New System.Drawing.Size(0, 0)
        'LayoutControlGroup24
        Me.LayoutControlGroup24.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.MercanciasLayoutControlGroup, Me.LayoutControlGroup29, Me.EmptySpaceItem29})
        Me.LayoutControlGroup24.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup24.Name = "LayoutControlGroup24"
        Me.LayoutControlGroup24.Size = New System.Drawing.Size(870, 561)
        Me.LayoutControlGroup24.Text = "Mercancías"
        'MercanciasLayoutControlGroup
        Me.MercanciasLayoutControlGroup.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.MercPesoBrutoTotalLayoutControlItem, Me.MercUnidadPesoLayoutControlItem, Me.MercPesoNetoTotalLayoutControlItem, Me.MercNumTotalMercanciasLayoutControlItem, Me.MercCargoPorTasacionLayoutControlItem, Me.EmptySpaceItem27})
        Me.MercanciasLayoutControlGroup.Location = New System.Drawing.Point(0, 0)
        Me.MercanciasLayoutControlGroup.Name = "MercanciasLayoutControlGroup"
        Me.MercanciasLayoutControlGroup.Size = New System.Drawing.Size(860, 112)
        Me.MercanciasLayoutControlGroup.Text = "Totales"
        'MercPesoBrutoTotalLayoutControlItem
        Me.MercPesoBrutoTotalLayoutControlItem.Control = Me.MercPesoBrutoTotalSpinEdit
        Me.MercPesoBrutoTotalLayoutControlItem.Location = New System.Drawing.Point(0, 0)
        Me.MercPesoBrutoTotalLayoutControlItem.Name = "MercPesoBrutoTotalLayoutControlItem"
        Me.MercPesoBrutoTotalLayoutControlItem.Size = New System.Drawing.Size(420, 24)
        Me.MercPesoBrutoTotalLayoutControlItem.Text = "Peso Bruto Total"
        Me.MercPesoBrutoTotalLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'MercUnidadPesoLayoutControlItem
        Me.MercUnidadPesoLayoutControlItem.Control = Me.MercUnidadPesoButtonEdit
        Me.MercUnidadPesoLayoutControlItem.Location = New System.Drawing.Point(420, 0)
        Me.MercUnidadPesoLayoutControlItem.Name = "MercUnidadPesoLayoutControlItem"
        Me.MercUnidadPesoLayoutControlItem.Size = New System.Drawing.Size(420, 24)
        Me.MercUnidadPesoLayoutControlItem.Text = "Unidad Peso"
        Me.MercUnidadPesoLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'MercPesoNetoTotalLayoutControlItem
        Me.MercPesoNetoTotalLayoutControlItem.Control = Me.MercPesoNetoTotalSpinEdit
        Me.MercPesoNetoTotalLayoutControlItem.Location = New System.Drawing.Point(0, 24)
        Me.MercPesoNetoTotalLayoutControlItem.Name = "MercPesoNetoTotalLayoutControlItem"
        Me.MercPesoNetoTotalLayoutControlItem.Size = New System.Drawing.Size(420, 24)
        Me.MercPesoNetoTotalLayoutControlItem.Text = "Peso Neto Total"
        Me.MercPesoNetoTotalLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'MercNumTotalMercanciasLayoutControlItem
        Me.MercNumTotalMercanciasLayoutControlItem.Control = Me.MercNumTotalMercanciaSpinEdit
        Me.MercNumTotalMercanciasLayoutControlItem.Location = New System.Drawing.Point(420, 24)
        Me.MercNumTotalMercanciasLayoutControlItem.Name = "MercNumTotalMercanciasLayoutControlItem"
        Me.MercNumTotalMercanciasLayoutControlItem.Size = New System.Drawing.Size(420, 24)
        Me.MercNumTotalMercanciasLayoutControlItem.Text = "Núm. Total Mercancías"
        Me.MercNumTotalMercanciasLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'MercCargoPorTasacionLayoutControlItem
        Me.MercCargoPorTasacionLayoutControlItem.Control = Me.MercCargoPorTasacionSpinEdit
        Me.MercCargoPorTasacionLayoutControlItem.Location = New System.Drawing.Point(0, 48)
        Me.MercCargoPorTasacionLayoutControlItem.Name = "MercCargoPorTasacionLayoutControlItem"
        Me.MercCargoPorTasacionLayoutControlItem.Size = New System.Drawing.Size(420, 24)
        Me.MercCargoPorTasacionLayoutControlItem.Text = "Cargo por Tasación"
        Me.MercCargoPorTasacionLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'EmptySpaceItem27
        Me.EmptySpaceItem27.AllowHotTrack = False
        Me.EmptySpaceItem27.Location = New System.Drawing.Point(420, 48)
        Me.EmptySpaceItem27.Name = "EmptySpaceItem27"
        Me.EmptySpaceItem27.Size = New System.Drawing.Size(420, 24)
        Me.EmptySpaceItem27.TextSize = New System.Drawing.Size(0, 0)
        'LayoutControlGroup29
        Me.LayoutControlGroup29.GroupBordersVisible = False
        Me.LayoutControlGroup29.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup25})
        Me.LayoutControlGroup29.Location = New System.Drawing.Point(0, 112)
        Me.LayoutControlGroup29.Name = "LayoutControlGroup29"
        Me.LayoutControlGroup29.Size = New System.Drawing.Size(860, 220)
        Me.LayoutControlGroup29.TextVisible = False
        'LayoutControlGroup25
        Me.LayoutControlGroup25.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem5, Me.LayoutControlItem26, Me.LayoutControlItem27, Me.LayoutControlItem28, Me.EmptySpaceItem9})
        Me.LayoutControlGroup25.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup25.Name = "LayoutControlGroup25"
        Me.LayoutControlGroup25.Size = New System.Drawing.Size(860, 220)
        Me.LayoutControlGroup25.Text = "Mercancías"
        'LayoutControlItem5
        Me.LayoutControlItem5.Control = Me.MercanciasGridControl
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(740, 180)
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem5.TextVisible = False
        'LayoutControlItem26
        Me.LayoutControlItem26.Control = Me.MercAgregarSimpleButton
        Me.LayoutControlItem26.Location = New System.Drawing.Point(740, 0)
        Me.LayoutControlItem26.Name = "LayoutControlItem26"
        Me.LayoutControlItem26.Size = New System.Drawing.Size(100, 26)
        Me.LayoutControlItem26.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem26.TextVisible = False
        'LayoutControlItem27
        Me.LayoutControlItem27.Control = Me.MercEditarSimpleButton
        Me.LayoutControlItem27.Location = New System.Drawing.Point(740, 26)
        Me.LayoutControlItem27.Name = "LayoutControlItem27"
        Me.LayoutControlItem27.Size = New System.Drawing.Size(100, 26)
        Me.LayoutControlItem27.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem27.TextVisible = False
        'LayoutControlItem28
        Me.LayoutControlItem28.Control = Me.MercBorrarSimpleButton
        Me.LayoutControlItem28.Location = New System.Drawing.Point(740, 52)
        Me.LayoutControlItem28.Name = "LayoutControlItem28"
        Me.LayoutControlItem28.Size = New System.Drawing.Size(100, 26)
        Me.LayoutControlItem28.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem28.TextVisible = False
        'EmptySpaceItem9
        Me.EmptySpaceItem9.AllowHotTrack = False
        Me.EmptySpaceItem9.Location = New System.Drawing.Point(740, 78)
        Me.EmptySpaceItem9.Name = "EmptySpaceItem9"
        Me.EmptySpaceItem9.Size = New System.Drawing.Size(100, 102)
        Me.EmptySpaceItem9.TextSize = New System.Drawing.Size(0, 0)
        'EmptySpaceItem29
        Me.EmptySpaceItem29.AllowHotTrack = False
        Me.EmptySpaceItem29.Location = New System.Drawing.Point(0, 332)
        Me.EmptySpaceItem29.Name = "EmptySpaceItem29"
        Me.EmptySpaceItem29.Size = New System.Drawing.Size(860, 219)
        Me.EmptySpaceItem29.TextSize = New System.Drawing.Size(0, 0)
        'TransporteLayoutControlGroup
        Me.TransporteLayoutControlGroup.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.TiposTransporteTabbedControlGroup, Me.EmptySpaceItem39})
        Me.TransporteLayoutControlGroup.Location = New System.Drawing.Point(0, 0)
        Me.TransporteLayoutControlGroup.Name = "TransporteLayoutControlGroup"
        Me.TransporteLayoutControlGroup.Size = New System.Drawing.Size(870, 561)
        Me.TransporteLayoutControlGroup.Text = "Transporte"
        'TiposTransporteTabbedControlGroup
        Me.TiposTransporteTabbedControlGroup.Location = New System.Drawing.Point(0, 0)
        Me.TiposTransporteTabbedControlGroup.Name = "TiposTransporteTabbedControlGroup"
        Me.TiposTransporteTabbedControlGroup.SelectedTabPage = Me.AutotransporteFederalLayoutControlGroup
        Me.TiposTransporteTabbedControlGroup.Size = New System.Drawing.Size(860, 541)
        Me.TiposTransporteTabbedControlGroup.TabPages.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.AutotransporteFederalLayoutControlGroup, Me.TransporteMaritimoLayoutControlGroup, Me.TransporteAereoLayoutControlGroup, Me.TransporteFerroviarioLayoutControlGroup})
        'AutotransporteFederalLayoutControlGroup
        Me.AutotransporteFederalLayoutControlGroup.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.ATFLayoutControlItem, Me.ATFPermisoSCTLayoutControlItem, Me.ATFNumPermisoSCTLayoutControlItem, Me.ATFNombreAseguradoraLayoutControlItem, Me.ATFNumPolizaSeguroLayoutControlItem, Me.ATFConfigVehicularLayoutControlItem, Me.ATFPlacaVMLayoutControlItem, Me.ATFAnioModeloVMLayoutControlItem, Me.LayoutControlItem41, Me.LayoutControlItem42, Me.LayoutControlItem43, Me.LayoutControlItem44, Me.EmptySpaceItem30, Me.EmptySpaceItem31})
        Me.AutotransporteFederalLayoutControlGroup.Location = New System.Drawing.Point(0, 0)
        Me.AutotransporteFederalLayoutControlGroup.Name = "AutotransporteFederalLayoutControlGroup"
        Me.AutotransporteFederalLayoutControlGroup.Size = New System.Drawing.Size(850, 508)
        Me.AutotransporteFederalLayoutControlGroup.Text = "Autotransporte Federal"
        'ATFLayoutControlItem
        Me.ATFLayoutControlItem.Control = Me.ATFButtonEdit
        Me.ATFLayoutControlItem.Location = New System.Drawing.Point(0, 0)
        Me.ATFLayoutControlItem.Name = "ATFLayoutControlItem"
        Me.ATFLayoutControlItem.Size = New System.Drawing.Size(420, 24)
        Me.ATFLayoutControlItem.Text = "Autotransporte"
        Me.ATFLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'ATFPermisoSCTLayoutControlItem
        Me.ATFPermisoSCTLayoutControlItem.Control = Me.ATFPermSCTButtonEdit
        Me.ATFPermisoSCTLayoutControlItem.Location = New System.Drawing.Point(420, 0)
        Me.ATFPermisoSCTLayoutControlItem.Name = "ATFPermisoSCTLayoutControlItem"
        Me.ATFPermisoSCTLayoutControlItem.Size = New System.Drawing.Size(420, 24)
        Me.ATFPermisoSCTLayoutControlItem.Text = "Permiso SCT"
        Me.ATFPermisoSCTLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'ATFNumPermisoSCTLayoutControlItem
        Me.ATFNumPermisoSCTLayoutControlItem.Control = Me.ATFNumPermSCTTextEdit
        Me.ATFNumPermisoSCTLayoutControlItem.Location = New System.Drawing.Point(0, 24)
        Me.ATFNumPermisoSCTLayoutControlItem.Name = "ATFNumPermisoSCTLayoutControlItem"
        Me.ATFNumPermisoSCTLayoutControlItem.Size = New System.Drawing.Size(420, 24)
        Me.ATFNumPermisoSCTLayoutControlItem.Text = "Núm. Permiso SCT"
        Me.ATFNumPermisoSCTLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'ATFNombreAseguradoraLayoutControlItem
        Me.ATFNombreAseguradoraLayoutControlItem.Control = Me.ATFNombreAsegTextEdit
        Me.ATFNombreAseguradoraLayoutControlItem.Location = New System.Drawing.Point(420, 24)
        Me.ATFNombreAseguradoraLayoutControlItem.Name = "ATFNombreAseguradoraLayoutControlItem"
        Me.ATFNombreAseguradoraLayoutControlItem.Size = New System.Drawing.Size(420, 24)
        Me.ATFNombreAseguradoraLayoutControlItem.Text = "Nombre Aseguradora"
        Me.ATFNombreAseguradoraLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'ATFNumPolizaSeguroLayoutControlItem
        Me.ATFNumPolizaSeguroLayoutControlItem.Control = Me.ATFNumPolizaSeguroTextEdit
        Me.ATFNumPolizaSeguroLayoutControlItem.Location = New System.Drawing.Point(0, 48)
        Me.ATFNumPolizaSeguroLayoutControlItem.Name = "ATFNumPolizaSeguroLayoutControlItem"
        Me.ATFNumPolizaSeguroLayoutControlItem.Size = New System.Drawing.Size(420, 24)
        Me.ATFNumPolizaSeguroLayoutControlItem.Text = "Núm. Póliza Seguro"
        Me.ATFNumPolizaSeguroLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'ATFConfigVehicularLayoutControlItem
        Me.ATFConfigVehicularLayoutControlItem.Control = Me.ATFConfigVehicularButtonEdit
        Me.ATFConfigVehicularLayoutControlItem.Location = New System.Drawing.Point(420, 48)
        Me.ATFConfigVehicularLayoutControlItem.Name = "ATFConfigVehicularLayoutControlItem"
        Me.ATFConfigVehicularLayoutControlItem.Size = New System.Drawing.Size(420, 24)
        Me.ATFConfigVehicularLayoutControlItem.Text = "Config. Vehicular"
        Me.ATFConfigVehicularLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'ATFPlacaVMLayoutControlItem
        Me.ATFPlacaVMLayoutControlItem.Control = Me.ATFPlacaVMTextEdit
        Me.ATFPlacaVMLayoutControlItem.Location = New System.Drawing.Point(0, 72)
        Me.ATFPlacaVMLayoutControlItem.Name = "ATFPlacaVMLayoutControlItem"
        Me.ATFPlacaVMLayoutControlItem.Size = New System.Drawing.Size(420, 24)
        Me.ATFPlacaVMLayoutControlItem.Text = "Placa"
        Me.ATFPlacaVMLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'ATFAnioModeloVMLayoutControlItem
        Me.ATFAnioModeloVMLayoutControlItem.Control = Me.ATFAnioModeloSpinEdit
        Me.ATFAnioModeloVMLayoutControlItem.Location = New System.Drawing.Point(420, 72)
        Me.ATFAnioModeloVMLayoutControlItem.Name = "ATFAnioModeloVMLayoutControlItem"
        Me.ATFAnioModeloVMLayoutControlItem.Size = New System.Drawing.Size(420, 24)
        Me.ATFAnioModeloVMLayoutControlItem.Text = "Año Modelo"
        Me.ATFAnioModeloVMLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'LayoutControlItem41
        Me.LayoutControlItem41.Control = Me.ATFRemolquesGridControl
        Me.LayoutControlItem41.Location = New System.Drawing.Point(0, 96)
        Me.LayoutControlItem41.Name = "LayoutControlItem41"
        Me.LayoutControlItem41.Size = New System.Drawing.Size(740, 180)
        Me.LayoutControlItem41.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem41.TextVisible = False
        'LayoutControlItem42
        Me.LayoutControlItem42.Control = Me.ATFRemolquesAgregarSimpleButton
        Me.LayoutControlItem42.Location = New System.Drawing.Point(740, 96)
        Me.LayoutControlItem42.Name = "LayoutControlItem42"
        Me.LayoutControlItem42.Size = New System.Drawing.Size(100, 26)
        Me.LayoutControlItem42.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem42.TextVisible = False
        'LayoutControlItem43
        Me.LayoutControlItem43.Control = Me.ATFRemolquesEditarSimpleButton
        Me.LayoutControlItem43.Location = New System.Drawing.Point(740, 122)
        Me.LayoutControlItem43.Name = "LayoutControlItem43"
        Me.LayoutControlItem43.Size = New System.Drawing.Size(100, 26)
        Me.LayoutControlItem43.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem43.TextVisible = False
        'LayoutControlItem44
        Me.LayoutControlItem44.Control = Me.ATFRemolquesBorrarSimpleButton
        Me.LayoutControlItem44.Location = New System.Drawing.Point(740, 148)
        Me.LayoutControlItem44.Name = "LayoutControlItem44"
        Me.LayoutControlItem44.Size = New System.Drawing.Size(100, 26)
        Me.LayoutControlItem44.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem44.TextVisible = False
        'EmptySpaceItem30
        Me.EmptySpaceItem30.AllowHotTrack = False
        Me.EmptySpaceItem30.Location = New System.Drawing.Point(740, 174)
        Me.EmptySpaceItem30.Name = "EmptySpaceItem30"
        Me.EmptySpaceItem30.Size = New System.Drawing.Size(100, 102)
        Me.EmptySpaceItem30.TextSize = New System.Drawing.Size(0, 0)
        'EmptySpaceItem31
        Me.EmptySpaceItem31.AllowHotTrack = False
        Me.EmptySpaceItem31.Location = New System.Drawing.Point(0, 276)
        Me.EmptySpaceItem31.Name = "EmptySpaceItem31"
        Me.EmptySpaceItem31.Size = New System.Drawing.Size(840, 222)
        Me.EmptySpaceItem31.TextSize = New System.Drawing.Size(0, 0)
        'TransporteMaritimoLayoutControlGroup
        Me.TransporteMaritimoLayoutControlGroup.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.TMPermisoSCTLayoutControlItem, Me.TMNumPermisoSCTLayoutControlItem, Me.TMNombreAseguradoraLayoutControlItem, Me.TMNumPolizaSeguroLayoutControlItem, Me.TMTipoEmbarcacionLayoutControlItem, Me.TMMatriculaLayoutControlItem, Me.TMNumeroOMILayoutControlItem, Me.TMAnioEmbarcacionLayoutControlItem, Me.TMNombreEmbarcacionLayoutControlItem, Me.TMNacionalidadEmbarcacionLayoutControlItem, Me.TMUnidadesDeAqueoBrutoLayoutControlItem, Me.TMTipoCargaLayoutControlItem, Me.TMNumeroCertificadoITCLayoutControlItem, Me.TMEsloraLayoutControlItem, Me.TMMangaLayoutControlItem, Me.TMCaladoLayoutControlItem, Me.TMLineaNavieraLayoutControlItem, Me.TMNombreAgenteNavieroLayoutControlItem, Me.TMNumAutorizacionNavieroLayoutControlItem, Me.TMNumViajeLayoutControlItem, Me.TMNumConocEmbarcacionLayoutControlItem, Me.EmptySpaceItem33, Me.LayoutControlItem45, Me.LayoutControlItem83, Me.LayoutControlItem84, Me.LayoutControlItem85, Me.EmptySpaceItem34, Me.EmptySpaceItem35})
        Me.TransporteMaritimoLayoutControlGroup.Location = New System.Drawing.Point(0, 0)
        Me.TransporteMaritimoLayoutControlGroup.Name = "TransporteMaritimoLayoutControlGroup"
        Me.TransporteMaritimoLayoutControlGroup.Size = New System.Drawing.Size(850, 508)
        Me.TransporteMaritimoLayoutControlGroup.Text = "Transporte Marítimo"
        'TMPermisoSCTLayoutControlItem
        Me.TMPermisoSCTLayoutControlItem.Control = Me.TMPermisoSCTButtonEdit
        Me.TMPermisoSCTLayoutControlItem.Location = New System.Drawing.Point(0, 0)
        Me.TMPermisoSCTLayoutControlItem.Name = "TMPermisoSCTLayoutControlItem"
        Me.TMPermisoSCTLayoutControlItem.Size = New System.Drawing.Size(420, 24)
        Me.TMPermisoSCTLayoutControlItem.Text = "Permiso SCT"
        Me.TMPermisoSCTLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'TMNumPermisoSCTLayoutControlItem
        Me.TMNumPermisoSCTLayoutControlItem.Control = Me.TMNumPermisoSCTTextEdit
        Me.TMNumPermisoSCTLayoutControlItem.Location = New System.Drawing.Point(420, 0)
        Me.TMNumPermisoSCTLayoutControlItem.Name = "TMNumPermisoSCTLayoutControlItem"
        Me.TMNumPermisoSCTLayoutControlItem.Size = New System.Drawing.Size(420, 24)
        Me.TMNumPermisoSCTLayoutControlItem.Text = "Núm. Permiso SCT"
        Me.TMNumPermisoSCTLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'TMNombreAseguradoraLayoutControlItem
        Me.TMNombreAseguradoraLayoutControlItem.Control = Me.TMNombreAseguradoraTextEdit
        Me.TMNombreAseguradoraLayoutControlItem.Location = New System.Drawing.Point(0, 24)
        Me.TMNombreAseguradoraLayoutControlItem.Name = "TMNombreAseguradoraLayoutControlItem"
        Me.TMNombreAseguradoraLayoutControlItem.Size = New System.Drawing.Size(420, 24)
        Me.TMNombreAseguradoraLayoutControlItem.Text = "Nombre Aseguradora"
        Me.TMNombreAseguradoraLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'TMNumPolizaSeguroLayoutControlItem
        Me.TMNumPolizaSeguroLayoutControlItem.Control = Me.TMNumPolizaSeguroTextEdit
        Me.TMNumPolizaSeguroLayoutControlItem.Location = New System.Drawing.Point(420, 24)
        Me.TMNumPolizaSeguroLayoutControlItem.Name = "TMNumPolizaSeguroLayoutControlItem"
        Me.TMNumPolizaSeguroLayoutControlItem.Size = New System.Drawing.Size(420, 24)
        Me.TMNumPolizaSeguroLayoutControlItem.Text = "Núm. Póliza Seguro"
        Me.TMNumPolizaSeguroLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'TMTipoEmbarcacionLayoutControlItem
        Me.TMTipoEmbarcacionLayoutControlItem.Control = Me.TMTipoEmbarcacionButtonEdit
        Me.TMTipoEmbarcacionLayoutControlItem.Location = New System.Drawing.Point(0, 48)
        Me.TMTipoEmbarcacionLayoutControlItem.Name = "TMTipoEmbarcacionLayoutControlItem"
        Me.TMTipoEmbarcacionLayoutControlItem.Size = New System.Drawing.Size(420, 24)
        Me.TMTipoEmbarcacionLayoutControlItem.Text = "Tipo Embarcación"
        Me.TMTipoEmbarcacionLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'TMMatriculaLayoutControlItem
        Me.TMMatriculaLayoutControlItem.Control = Me.TMMatriculaTextEdit
        Me.TMMatriculaLayoutControlItem.Location = New System.Drawing.Point(420, 48)
        Me.TMMatriculaLayoutControlItem.Name = "TMMatriculaLayoutControlItem"
        Me.TMMatriculaLayoutControlItem.Size = New System.Drawing.Size(420, 24)
        Me.TMMatriculaLayoutControlItem.Text = "Matrícula"
        Me.TMMatriculaLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'TMNumeroOMILayoutControlItem
        Me.TMNumeroOMILayoutControlItem.Control = Me.TMNumeroOMITextEdit
        Me.TMNumeroOMILayoutControlItem.Location = New System.Drawing.Point(0, 72)
        Me.TMNumeroOMILayoutControlItem.Name = "TMNumeroOMILayoutControlItem"
        Me.TMNumeroOMILayoutControlItem.Size = New System.Drawing.Size(420, 24)
        Me.TMNumeroOMILayoutControlItem.Text = "Número OMI"
        Me.TMNumeroOMILayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'TMAnioEmbarcacionLayoutControlItem
        Me.TMAnioEmbarcacionLayoutControlItem.Control = Me.TMAnioEmbarcacionSpinEdit
        Me.TMAnioEmbarcacionLayoutControlItem.Location = New System.Drawing.Point(420, 72)
        Me.TMAnioEmbarcacionLayoutControlItem.Name = "TMAnioEmbarcacionLayoutControlItem"
        Me.TMAnioEmbarcacionLayoutControlItem.Size = New System.Drawing.Size(420, 24)
        Me.TMAnioEmbarcacionLayoutControlItem.Text = "Año Embarcación"
        Me.TMAnioEmbarcacionLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'TMNombreEmbarcacionLayoutControlItem
        Me.TMNombreEmbarcacionLayoutControlItem.Control = Me.TMNombreEmbarcacionTextEdit
        Me.TMNombreEmbarcacionLayoutControlItem.Location = New System.Drawing.Point(0, 96)
        Me.TMNombreEmbarcacionLayoutControlItem.Name = "TMNombreEmbarcacionLayoutControlItem"
        Me.TMNombreEmbarcacionLayoutControlItem.Size = New System.Drawing.Size(420, 24)
        Me.TMNombreEmbarcacionLayoutControlItem.Text = "Nombre Embarcación"
        Me.TMNombreEmbarcacionLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'TMNacionalidadEmbarcacionLayoutControlItem
        Me.TMNacionalidadEmbarcacionLayoutControlItem.Control = Me.TMNacionalidadEmbarcacionButtonEdit
        Me.TMNacionalidadEmbarcacionLayoutControlItem.Location = New System.Drawing.Point(420, 96)
        Me.TMNacionalidadEmbarcacionLayoutControlItem.Name = "TMNacionalidadEmbarcacionLayoutControlItem"
        Me.TMNacionalidadEmbarcacionLayoutControlItem.Size = New System.Drawing.Size(420, 24)
        Me.TMNacionalidadEmbarcacionLayoutControlItem.Text = "Nacionalidad Embarcación"
        Me.TMNacionalidadEmbarcacionLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'TMUnidadesDeAqueoBrutoLayoutControlItem
        Me.TMUnidadesDeAqueoBrutoLayoutControlItem.Control = Me.TMUnidadesDeArqueoBrutoSpinEdit
        Me.TMUnidadesDeAqueoBrutoLayoutControlItem.Location = New System.Drawing.Point(0, 120)
        Me.TMUnidadesDeAqueoBrutoLayoutControlItem.Name = "TMUnidadesDeAqueoBrutoLayoutControlItem"
        Me.TMUnidadesDeAqueoBrutoLayoutControlItem.Size = New System.Drawing.Size(420, 24)
        Me.TMUnidadesDeAqueoBrutoLayoutControlItem.Text = "Unidades de Arqueo Bruto"
        Me.TMUnidadesDeAqueoBrutoLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'TMTipoCargaLayoutControlItem
        Me.TMTipoCargaLayoutControlItem.Control = Me.TMTipoCargaButtonEdit
        Me.TMTipoCargaLayoutControlItem.Location = New System.Drawing.Point(420, 120)
        Me.TMTipoCargaLayoutControlItem.Name = "TMTipoCargaLayoutControlItem"
        Me.TMTipoCargaLayoutControlItem.Size = New System.Drawing.Size(420, 24)
        Me.TMTipoCargaLayoutControlItem.Text = "Tipo Carga"
        Me.TMTipoCargaLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'TMNumeroCertificadoITCLayoutControlItem
        Me.TMNumeroCertificadoITCLayoutControlItem.Control = Me.TMNumCertificadoITCTextEdit
        Me.TMNumeroCertificadoITCLayoutControlItem.Location = New System.Drawing.Point(0, 144)
        Me.TMNumeroCertificadoITCLayoutControlItem.Name = "TMNumeroCertificadoITCLayoutControlItem"
        Me.TMNumeroCertificadoITCLayoutControlItem.Size = New System.Drawing.Size(420, 24)
        Me.TMNumeroCertificadoITCLayoutControlItem.Text = "Núm. Certificado ITC"
        Me.TMNumeroCertificadoITCLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'TMEsloraLayoutControlItem
        Me.TMEsloraLayoutControlItem.Control = Me.TMEsloraSpinEdit
        Me.TMEsloraLayoutControlItem.Location = New System.Drawing.Point(420, 144)
        Me.TMEsloraLayoutControlItem.Name = "TMEsloraLayoutControlItem"
        Me.TMEsloraLayoutControlItem.Size = New System.Drawing.Size(420, 24)
        Me.TMEsloraLayoutControlItem.Text = "Eslora"
        Me.TMEsloraLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'TMMangaLayoutControlItem
        Me.TMMangaLayoutControlItem.Control = Me.TMMangaSpinEdit
        Me.TMMangaLayoutControlItem.Location = New System.Drawing.Point(0, 168)
        Me.TMMangaLayoutControlItem.Name = "TMMangaLayoutControlItem"
        Me.TMMangaLayoutControlItem.Size = New System.Drawing.Size(420, 24)
        Me.TMMangaLayoutControlItem.Text = "Manga"
        Me.TMMangaLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'TMCaladoLayoutControlItem
        Me.TMCaladoLayoutControlItem.Control = Me.TMCaladoSpinEdit
        Me.TMCaladoLayoutControlItem.Location = New System.Drawing.Point(420, 168)
        Me.TMCaladoLayoutControlItem.Name = "TMCaladoLayoutControlItem"
        Me.TMCaladoLayoutControlItem.Size = New System.Drawing.Size(420, 24)
        Me.TMCaladoLayoutControlItem.Text = "Calado"
        Me.TMCaladoLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'TMLineaNavieraLayoutControlItem
        Me.TMLineaNavieraLayoutControlItem.Control = Me.TMLineaNavieraTextEdit
        Me.TMLineaNavieraLayoutControlItem.Location = New System.Drawing.Point(0, 192)
        Me.TMLineaNavieraLayoutControlItem.Name = "TMLineaNavieraLayoutControlItem"
        Me.TMLineaNavieraLayoutControlItem.Size = New System.Drawing.Size(420, 24)
        Me.TMLineaNavieraLayoutControlItem.Text = "Línea Naviera"
        Me.TMLineaNavieraLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'TMNombreAgenteNavieroLayoutControlItem
        Me.TMNombreAgenteNavieroLayoutControlItem.Control = Me.TMNombreAgenteNavieroTextEdit
        Me.TMNombreAgenteNavieroLayoutControlItem.Location = New System.Drawing.Point(420, 192)
        Me.TMNombreAgenteNavieroLayoutControlItem.Name = "TMNombreAgenteNavieroLayoutControlItem"
        Me.TMNombreAgenteNavieroLayoutControlItem.Size = New System.Drawing.Size(420, 24)
        Me.TMNombreAgenteNavieroLayoutControlItem.Text = "Nombre Agente Naviero"
        Me.TMNombreAgenteNavieroLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'TMNumAutorizacionNavieroLayoutControlItem
        Me.TMNumAutorizacionNavieroLayoutControlItem.Control = Me.TMNumAutorizacionNavieroButtonEdit
        Me.TMNumAutorizacionNavieroLayoutControlItem.Location = New System.Drawing.Point(0, 216)
        Me.TMNumAutorizacionNavieroLayoutControlItem.Name = "TMNumAutorizacionNavieroLayoutControlItem"
        Me.TMNumAutorizacionNavieroLayoutControlItem.Size = New System.Drawing.Size(420, 24)
        Me.TMNumAutorizacionNavieroLayoutControlItem.Text = "Núm. Autorización Naviero"
        Me.TMNumAutorizacionNavieroLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'TMNumViajeLayoutControlItem
        Me.TMNumViajeLayoutControlItem.Control = Me.TMNumViajeTextEdit
        Me.TMNumViajeLayoutControlItem.Location = New System.Drawing.Point(420, 216)
        Me.TMNumViajeLayoutControlItem.Name = "TMNumViajeLayoutControlItem"
        Me.TMNumViajeLayoutControlItem.Size = New System.Drawing.Size(420, 24)
        Me.TMNumViajeLayoutControlItem.Text = "Núm. Viaje"
        Me.TMNumViajeLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'TMNumConocEmbarcacionLayoutControlItem
        Me.TMNumConocEmbarcacionLayoutControlItem.Control = Me.TMNumConocimientoEmbarcacionTextEdit
        Me.TMNumConocEmbarcacionLayoutControlItem.Location = New System.Drawing.Point(0, 240)
        Me.TMNumConocEmbarcacionLayoutControlItem.Name = "TMNumConocEmbarcacionLayoutControlItem"
        Me.TMNumConocEmbarcacionLayoutControlItem.Size = New System.Drawing.Size(420, 24)
        Me.TMNumConocEmbarcacionLayoutControlItem.Text = "Núm. Conocimiento Embarque"
        Me.TMNumConocEmbarcacionLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'EmptySpaceItem33
        Me.EmptySpaceItem33.AllowHotTrack = False
        Me.EmptySpaceItem33.Location = New System.Drawing.Point(420, 240)
        Me.EmptySpaceItem33.Name = "EmptySpaceItem33"
        Me.EmptySpaceItem33.Size = New System.Drawing.Size(420, 24)
        Me.EmptySpaceItem33.TextSize = New System.Drawing.Size(0, 0)
        'LayoutControlItem45
        Me.LayoutControlItem45.Control = Me.TMContenedoresGridControl
        Me.LayoutControlItem45.Location = New System.Drawing.Point(0, 264)
        Me.LayoutControlItem45.Name = "LayoutControlItem45"
        Me.LayoutControlItem45.Size = New System.Drawing.Size(740, 180)
        Me.LayoutControlItem45.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem45.TextVisible = False
        'LayoutControlItem83
        Me.LayoutControlItem83.Control = Me.TMContenedoresAgregarSimpleButton
        Me.LayoutControlItem83.Location = New System.Drawing.Point(740, 264)
        Me.LayoutControlItem83.Name = "LayoutControlItem83"
        Me.LayoutControlItem83.Size = New System.Drawing.Size(100, 26)
        Me.LayoutControlItem83.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem83.TextVisible = False
        'LayoutControlItem84
        Me.LayoutControlItem84.Control = Me.TMContenedoresEditarSimpleButton
        Me.LayoutControlItem84.Location = New System.Drawing.Point(740, 290)
        Me.LayoutControlItem84.Name = "LayoutControlItem84"
        Me.LayoutControlItem84.Size = New System.Drawing.Size(100, 26)
        Me.LayoutControlItem84.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem84.TextVisible = False
        'LayoutControlItem85
        Me.LayoutControlItem85.Control = Me.TMContenedoresBorrarSimpleButton
        Me.LayoutControlItem85.Location = New System.Drawing.Point(740, 316)
        Me.LayoutControlItem85.Name = "LayoutControlItem85"
        Me.LayoutControlItem85.Size = New System.Drawing.Size(100, 26)
        Me.LayoutControlItem85.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem85.TextVisible = False
        'EmptySpaceItem34
        Me.EmptySpaceItem34.AllowHotTrack = False
        Me.EmptySpaceItem34.Location = New System.Drawing.Point(740, 342)
        Me.EmptySpaceItem34.Name = "EmptySpaceItem34"
        Me.EmptySpaceItem34.Size = New System.Drawing.Size(100, 102)
        Me.EmptySpaceItem34.TextSize = New System.Drawing.Size(0, 0)
        'EmptySpaceItem35
        Me.EmptySpaceItem35.AllowHotTrack = False
        Me.EmptySpaceItem35.Location = New System.Drawing.Point(0, 444)
        Me.EmptySpaceItem35.Name = "EmptySpaceItem35"
        Me.EmptySpaceItem35.Size = New System.Drawing.Size(840, 54)
        Me.EmptySpaceItem35.TextSize = New System.Drawing.Size(0, 0)
        'TransporteAereoLayoutControlGroup
        Me.TransporteAereoLayoutControlGroup.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.TAPermisoSCTLayoutControlItem, Me.TANumPermisoSCTLayoutControlItem, Me.TAMatriculaAeronaveLayoutControlItem, Me.TANombreAseguradoraLayoutControlItem, Me.TANumPolizaSeguroLayoutControlItem, Me.TANumeroGuiaLayoutControlItem, Me.TALugarContratoLayoutControlItem, Me.TACodigoTransportistaLayoutControlItem, Me.LayoutControlGroup16, Me.LayoutControlGroup17, Me.EmptySpaceItem19})
        Me.TransporteAereoLayoutControlGroup.Location = New System.Drawing.Point(0, 0)
        Me.TransporteAereoLayoutControlGroup.Name = "TransporteAereoLayoutControlGroup"
        Me.TransporteAereoLayoutControlGroup.Size = New System.Drawing.Size(850, 508)
        Me.TransporteAereoLayoutControlGroup.Text = "Transporte Aéreo"
        'TAPermisoSCTLayoutControlItem
        Me.TAPermisoSCTLayoutControlItem.Control = Me.TAPermisoSCTButtonEdit
        Me.TAPermisoSCTLayoutControlItem.Location = New System.Drawing.Point(0, 0)
        Me.TAPermisoSCTLayoutControlItem.Name = "TAPermisoSCTLayoutControlItem"
        Me.TAPermisoSCTLayoutControlItem.Size = New System.Drawing.Size(420, 24)
        Me.TAPermisoSCTLayoutControlItem.Text = "Permiso SCT"
        Me.TAPermisoSCTLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'TANumPermisoSCTLayoutControlItem
        Me.TANumPermisoSCTLayoutControlItem.Control = Me.TANumPermisoSCTTextEdit
        Me.TANumPermisoSCTLayoutControlItem.Location = New System.Drawing.Point(420, 0)
        Me.TANumPermisoSCTLayoutControlItem.Name = "TANumPermisoSCTLayoutControlItem"
        Me.TANumPermisoSCTLayoutControlItem.Size = New System.Drawing.Size(420, 24)
        Me.TANumPermisoSCTLayoutControlItem.Text = "Núm. Permiso SCT"
        Me.TANumPermisoSCTLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'TAMatriculaAeronaveLayoutControlItem
        Me.TAMatriculaAeronaveLayoutControlItem.Control = Me.TAMatriculaAeronaveTextEdit
        Me.TAMatriculaAeronaveLayoutControlItem.Location = New System.Drawing.Point(0, 24)
        Me.TAMatriculaAeronaveLayoutControlItem.Name = "TAMatriculaAeronaveLayoutControlItem"
        Me.TAMatriculaAeronaveLayoutControlItem.Size = New System.Drawing.Size(420, 24)
        Me.TAMatriculaAeronaveLayoutControlItem.Text = "Matrícula Aeronave"
        Me.TAMatriculaAeronaveLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'TANombreAseguradoraLayoutControlItem
        Me.TANombreAseguradoraLayoutControlItem.Control = Me.TANombreAseguradoraTextEdit
        Me.TANombreAseguradoraLayoutControlItem.Location = New System.Drawing.Point(420, 24)
        Me.TANombreAseguradoraLayoutControlItem.Name = "TANombreAseguradoraLayoutControlItem"
        Me.TANombreAseguradoraLayoutControlItem.Size = New System.Drawing.Size(420, 24)
        Me.TANombreAseguradoraLayoutControlItem.Text = "Nombre Aseguradora"
        Me.TANombreAseguradoraLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'TANumPolizaSeguroLayoutControlItem
        Me.TANumPolizaSeguroLayoutControlItem.Control = Me.TANumPolizaSeguroTextEdit
        Me.TANumPolizaSeguroLayoutControlItem.Location = New System.Drawing.Point(0, 48)
        Me.TANumPolizaSeguroLayoutControlItem.Name = "TANumPolizaSeguroLayoutControlItem"
        Me.TANumPolizaSeguroLayoutControlItem.Size = New System.Drawing.Size(420, 24)
        Me.TANumPolizaSeguroLayoutControlItem.Text = "Núm. Póliza Seguro"
        Me.TANumPolizaSeguroLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'TANumeroGuiaLayoutControlItem
        Me.TANumeroGuiaLayoutControlItem.Control = Me.TANumeroGuiaTextEdit
        Me.TANumeroGuiaLayoutControlItem.Location = New System.Drawing.Point(420, 48)
        Me.TANumeroGuiaLayoutControlItem.Name = "TANumeroGuiaLayoutControlItem"
        Me.TANumeroGuiaLayoutControlItem.Size = New System.Drawing.Size(420, 24)
        Me.TANumeroGuiaLayoutControlItem.Text = "Número Guía"
        Me.TANumeroGuiaLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'TALugarContratoLayoutControlItem
        Me.TALugarContratoLayoutControlItem.Control = Me.TALugarContratoTextEdit
        Me.TALugarContratoLayoutControlItem.Location = New System.Drawing.Point(0, 72)
        Me.TALugarContratoLayoutControlItem.Name = "TALugarContratoLayoutControlItem"
        Me.TALugarContratoLayoutControlItem.Size = New System.Drawing.Size(420, 24)
        Me.TALugarContratoLayoutControlItem.Text = "Lugar Contrato"
        Me.TALugarContratoLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'TACodigoTransportistaLayoutControlItem
        Me.TACodigoTransportistaLayoutControlItem.Control = Me.TACodigoTransportistaButtonEdit
        Me.TACodigoTransportistaLayoutControlItem.Location = New System.Drawing.Point(420, 72)
        Me.TACodigoTransportistaLayoutControlItem.Name = "TACodigoTransportistaLayoutControlItem"
        Me.TACodigoTransportistaLayoutControlItem.Size = New System.Drawing.Size(420, 24)
        Me.TACodigoTransportistaLayoutControlItem.Text = "Código Transportista"
        Me.TACodigoTransportistaLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'LayoutControlGroup16
        Me.LayoutControlGroup16.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.TARFCTranLayoutControlItem, Me.TANombreTranLayoutControlItem, Me.TANumRegIdTribTranLayoutControlItem, Me.TAResidenciaFiscalTranLayoutControlItem, Me.EmptySpaceItem36})
        Me.LayoutControlGroup16.Location = New System.Drawing.Point(0, 96)
        Me.LayoutControlGroup16.Name = "LayoutControlGroup16"
        Me.LayoutControlGroup16.Size = New System.Drawing.Size(420, 146)
        Me.LayoutControlGroup16.Text = "Transportista"
        'TARFCTranLayoutControlItem
        Me.TARFCTranLayoutControlItem.Control = Me.TARFCTransportistaButtonEdit
        Me.TARFCTranLayoutControlItem.Location = New System.Drawing.Point(0, 0)
        Me.TARFCTranLayoutControlItem.Name = "TARFCTranLayoutControlItem"
        Me.TARFCTranLayoutControlItem.Size = New System.Drawing.Size(400, 24)
        Me.TARFCTranLayoutControlItem.Text = "RFC"
        Me.TARFCTranLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'TANombreTranLayoutControlItem
        Me.TANombreTranLayoutControlItem.Control = Me.TANombreTransportistaTextEdit
        Me.TANombreTranLayoutControlItem.Location = New System.Drawing.Point(0, 24)
        Me.TANombreTranLayoutControlItem.Name = "TANombreTranLayoutControlItem"
        Me.TANombreTranLayoutControlItem.Size = New System.Drawing.Size(400, 24)
        Me.TANombreTranLayoutControlItem.Text = "Nombre"
        Me.TANombreTranLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'TANumRegIdTribTranLayoutControlItem
        Me.TANumRegIdTribTranLayoutControlItem.Control = Me.TANumRegTribTransportistaTextEdit
        Me.TANumRegIdTribTranLayoutControlItem.Location = New System.Drawing.Point(0, 48)
        Me.TANumRegIdTribTranLayoutControlItem.Name = "TANumRegIdTribTranLayoutControlItem"
        Me.TANumRegIdTribTranLayoutControlItem.Size = New System.Drawing.Size(400, 24)
        Me.TANumRegIdTribTranLayoutControlItem.Text = "Núm. Reg. Id. Trib."
        Me.TANumRegIdTribTranLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'TAResidenciaFiscalTranLayoutControlItem
        Me.TAResidenciaFiscalTranLayoutControlItem.Control = Me.TAResidenciaFiscalTransportistaButtonEdit
        Me.TAResidenciaFiscalTranLayoutControlItem.Location = New System.Drawing.Point(0, 72)
        Me.TAResidenciaFiscalTranLayoutControlItem.Name = "TAResidenciaFiscalTranLayoutControlItem"
        Me.TAResidenciaFiscalTranLayoutControlItem.Size = New System.Drawing.Size(400, 24)
        Me.TAResidenciaFiscalTranLayoutControlItem.Text = "Residencia Fiscal"
        Me.TAResidenciaFiscalTranLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'EmptySpaceItem36
        Me.EmptySpaceItem36.AllowHotTrack = False
        Me.EmptySpaceItem36.Location = New System.Drawing.Point(0, 96)
        Me.EmptySpaceItem36.Name = "EmptySpaceItem36"
        Me.EmptySpaceItem36.Size = New System.Drawing.Size(400, 10)
        Me.EmptySpaceItem36.TextSize = New System.Drawing.Size(0, 0)
        'LayoutControlGroup17
        Me.LayoutControlGroup17.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.TARFCEmbLayoutControlItem, Me.TANombreEmbLayoutControlItem, Me.TANumRegIdTribEmbLayoutControlItem, Me.TAResidenciaFiscalEmbLayoutControlItem, Me.EmptySpaceItem4})
        Me.LayoutControlGroup17.Location = New System.Drawing.Point(420, 96)
        Me.LayoutControlGroup17.Name = "LayoutControlGroup17"
        Me.LayoutControlGroup17.Size = New System.Drawing.Size(420, 146)
        Me.LayoutControlGroup17.Text = "Embarcador"
        'TARFCEmbLayoutControlItem
        Me.TARFCEmbLayoutControlItem.Control = Me.TARFCEmbarcadorButtonEdit
        Me.TARFCEmbLayoutControlItem.Location = New System.Drawing.Point(0, 0)
        Me.TARFCEmbLayoutControlItem.Name = "TARFCEmbLayoutControlItem"
        Me.TARFCEmbLayoutControlItem.Size = New System.Drawing.Size(400, 24)
        Me.TARFCEmbLayoutControlItem.Text = "RFC"
        Me.TARFCEmbLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'TANombreEmbLayoutControlItem
        Me.TANombreEmbLayoutControlItem.Control = Me.TANombreEmbarcadorTextEdit
        Me.TANombreEmbLayoutControlItem.Location = New System.Drawing.Point(0, 24)
        Me.TANombreEmbLayoutControlItem.Name = "TANombreEmbLayoutControlItem"
        Me.TANombreEmbLayoutControlItem.Size = New System.Drawing.Size(400, 24)
        Me.TANombreEmbLayoutControlItem.Text = "Nombre"
        Me.TANombreEmbLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'TANumRegIdTribEmbLayoutControlItem
        Me.TANumRegIdTribEmbLayoutControlItem.Control = Me.TANumRegTribEmbarcadorTextEdit
        Me.TANumRegIdTribEmbLayoutControlItem.Location = New System.Drawing.Point(0, 48)
        Me.TANumRegIdTribEmbLayoutControlItem.Name = "TANumRegIdTribEmbLayoutControlItem"
        Me.TANumRegIdTribEmbLayoutControlItem.Size = New System.Drawing.Size(400, 24)
        Me.TANumRegIdTribEmbLayoutControlItem.Text = "Núm. Reg. Id. Trib."
        Me.TANumRegIdTribEmbLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'TAResidenciaFiscalEmbLayoutControlItem
        Me.TAResidenciaFiscalEmbLayoutControlItem.Control = Me.TAResidenciaFiscalEmbarcadorButtonEdit
        Me.TAResidenciaFiscalEmbLayoutControlItem.Location = New System.Drawing.Point(0, 72)
        Me.TAResidenciaFiscalEmbLayoutControlItem.Name = "TAResidenciaFiscalEmbLayoutControlItem"
        Me.TAResidenciaFiscalEmbLayoutControlItem.Size = New System.Drawing.Size(400, 24)
        Me.TAResidenciaFiscalEmbLayoutControlItem.Text = "Residencia Fiscal"
        Me.TAResidenciaFiscalEmbLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'EmptySpaceItem4
        Me.EmptySpaceItem4.AllowHotTrack = False
        Me.EmptySpaceItem4.Location = New System.Drawing.Point(0, 96)
        Me.EmptySpaceItem4.Name = "EmptySpaceItem4"
        Me.EmptySpaceItem4.Size = New System.Drawing.Size(400, 10)
        Me.EmptySpaceItem4.TextSize = New System.Drawing.Size(0, 0)
        'EmptySpaceItem19
        Me.EmptySpaceItem19.AllowHotTrack = False
        Me.EmptySpaceItem19.Location = New System.Drawing.Point(0, 242)
        Me.EmptySpaceItem19.Name = "EmptySpaceItem19"
        Me.EmptySpaceItem19.Size = New System.Drawing.Size(840, 256)
        Me.EmptySpaceItem19.TextSize = New System.Drawing.Size(0, 0)
        'TransporteFerroviarioLayoutControlGroup
        Me.TransporteFerroviarioLayoutControlGroup.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.TFTipoServicioLayoutControlItem, Me.TFConcecionarioLayoutControlItem, Me.TFNombreAseguradoraLayoutControlItem, Me.TFNumPolizaSeguroLayoutControlItem, Me.LayoutControlGroup18, Me.LayoutControlGroup19, Me.EmptySpaceItem38})
        Me.TransporteFerroviarioLayoutControlGroup.Location = New System.Drawing.Point(0, 0)
        Me.TransporteFerroviarioLayoutControlGroup.Name = "TransporteFerroviarioLayoutControlGroup"
        Me.TransporteFerroviarioLayoutControlGroup.Size = New System.Drawing.Size(850, 508)
        Me.TransporteFerroviarioLayoutControlGroup.Text = "Transporte Ferroviario"
        'TFTipoServicioLayoutControlItem
        Me.TFTipoServicioLayoutControlItem.Control = Me.TFTipoDeServicioButtonEdit
        Me.TFTipoServicioLayoutControlItem.Location = New System.Drawing.Point(0, 0)
        Me.TFTipoServicioLayoutControlItem.Name = "TFTipoServicioLayoutControlItem"
        Me.TFTipoServicioLayoutControlItem.Size = New System.Drawing.Size(420, 24)
        Me.TFTipoServicioLayoutControlItem.Text = "Tipo de Servicio"
        Me.TFTipoServicioLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'TFConcecionarioLayoutControlItem
        Me.TFConcecionarioLayoutControlItem.Control = Me.TFConcecionarioButtonEdit
        Me.TFConcecionarioLayoutControlItem.Location = New System.Drawing.Point(420, 0)
        Me.TFConcecionarioLayoutControlItem.Name = "TFConcecionarioLayoutControlItem"
        Me.TFConcecionarioLayoutControlItem.Size = New System.Drawing.Size(420, 24)
        Me.TFConcecionarioLayoutControlItem.Text = "Concesionario"
        Me.TFConcecionarioLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'TFNombreAseguradoraLayoutControlItem
        Me.TFNombreAseguradoraLayoutControlItem.Control = Me.TFNombreAseguradoraTextEdit
        Me.TFNombreAseguradoraLayoutControlItem.Location = New System.Drawing.Point(0, 24)
        Me.TFNombreAseguradoraLayoutControlItem.Name = "TFNombreAseguradoraLayoutControlItem"
        Me.TFNombreAseguradoraLayoutControlItem.Size = New System.Drawing.Size(420, 24)
        Me.TFNombreAseguradoraLayoutControlItem.Text = "Nombre Aseguradora"
        Me.TFNombreAseguradoraLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'TFNumPolizaSeguroLayoutControlItem
        Me.TFNumPolizaSeguroLayoutControlItem.Control = Me.TFNumPolizaSeguroTextEdit
        Me.TFNumPolizaSeguroLayoutControlItem.Location = New System.Drawing.Point(420, 24)
        Me.TFNumPolizaSeguroLayoutControlItem.Name = "TFNumPolizaSeguroLayoutControlItem"
        Me.TFNumPolizaSeguroLayoutControlItem.Size = New System.Drawing.Size(420, 24)
        Me.TFNumPolizaSeguroLayoutControlItem.Text = "Núm. Póliza Seguro"
        Me.TFNumPolizaSeguroLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'LayoutControlGroup18
        Me.LayoutControlGroup18.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem90, Me.LayoutControlItem92, Me.LayoutControlItem93, Me.LayoutControlItem94, Me.EmptySpaceItem21})
        Me.LayoutControlGroup18.Location = New System.Drawing.Point(0, 48)
        Me.LayoutControlGroup18.Name = "LayoutControlGroup18"
        Me.LayoutControlGroup18.Size = New System.Drawing.Size(840, 220)
        Me.LayoutControlGroup18.Text = "Derechos de Paso"
        'LayoutControlItem90
        Me.LayoutControlItem90.Control = Me.TFDerechosDePasoGridControl
        Me.LayoutControlItem90.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem90.Name = "LayoutControlItem90"
        Me.LayoutControlItem90.Size = New System.Drawing.Size(720, 180)
        Me.LayoutControlItem90.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem90.TextVisible = False
        'LayoutControlItem92
        Me.LayoutControlItem92.Control = Me.TFDerPasoAgregarSimpleButton
        Me.LayoutControlItem92.Location = New System.Drawing.Point(720, 0)
        Me.LayoutControlItem92.Name = "LayoutControlItem92"
        Me.LayoutControlItem92.Size = New System.Drawing.Size(100, 26)
        Me.LayoutControlItem92.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem92.TextVisible = False
        'LayoutControlItem93
        Me.LayoutControlItem93.Control = Me.TFDerPasoEditarSimpleButton
        Me.LayoutControlItem93.Location = New System.Drawing.Point(720, 26)
        Me.LayoutControlItem93.Name = "LayoutControlItem93"
        Me.LayoutControlItem93.Size = New System.Drawing.Size(100, 26)
        Me.LayoutControlItem93.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem93.TextVisible = False
        'LayoutControlItem94
        Me.LayoutControlItem94.Control = Me.TFDerPasoBorrarSimpleButton
        Me.LayoutControlItem94.Location = New System.Drawing.Point(720, 52)
        Me.LayoutControlItem94.Name = "LayoutControlItem94"
        Me.LayoutControlItem94.Size = New System.Drawing.Size(100, 26)
        Me.LayoutControlItem94.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem94.TextVisible = False
        'EmptySpaceItem21
        Me.EmptySpaceItem21.AllowHotTrack = False
        Me.EmptySpaceItem21.Location = New System.Drawing.Point(720, 78)
        Me.EmptySpaceItem21.Name = "EmptySpaceItem21"
        Me.EmptySpaceItem21.Size = New System.Drawing.Size(100, 102)
        Me.EmptySpaceItem21.TextSize = New System.Drawing.Size(0, 0)
        'LayoutControlGroup19
        Me.LayoutControlGroup19.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem91, Me.LayoutControlItem95, Me.LayoutControlItem96, Me.LayoutControlItem97, Me.EmptySpaceItem37})
        Me.LayoutControlGroup19.Location = New System.Drawing.Point(0, 268)
        Me.LayoutControlGroup19.Name = "LayoutControlGroup19"
        Me.LayoutControlGroup19.Size = New System.Drawing.Size(840, 220)
        Me.LayoutControlGroup19.Text = "Carros"
        'LayoutControlItem91
        Me.LayoutControlItem91.Control = Me.TFCarrosGridControl
        Me.LayoutControlItem91.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem91.Name = "LayoutControlItem91"
        Me.LayoutControlItem91.Size = New System.Drawing.Size(720, 180)
        Me.LayoutControlItem91.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem91.TextVisible = False
        'LayoutControlItem95
        Me.LayoutControlItem95.Control = Me.TFCarrosAgregarSimpleButton
        Me.LayoutControlItem95.Location = New System.Drawing.Point(720, 0)
        Me.LayoutControlItem95.Name = "LayoutControlItem95"
        Me.LayoutControlItem95.Size = New System.Drawing.Size(100, 26)
        Me.LayoutControlItem95.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem95.TextVisible = False
        'LayoutControlItem96
        Me.LayoutControlItem96.Control = Me.TFCarrosEditarSimpleButton
        Me.LayoutControlItem96.Location = New System.Drawing.Point(720, 26)
        Me.LayoutControlItem96.Name = "LayoutControlItem96"
        Me.LayoutControlItem96.Size = New System.Drawing.Size(100, 26)
        Me.LayoutControlItem96.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem96.TextVisible = False
        'LayoutControlItem97
        Me.LayoutControlItem97.Control = Me.TFCarrosBorrarSimpleButton
        Me.LayoutControlItem97.Location = New System.Drawing.Point(720, 52)
        Me.LayoutControlItem97.Name = "LayoutControlItem97"
        Me.LayoutControlItem97.Size = New System.Drawing.Size(100, 26)
        Me.LayoutControlItem97.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem97.TextVisible = False
        'EmptySpaceItem37
        Me.EmptySpaceItem37.AllowHotTrack = False
        Me.EmptySpaceItem37.Location = New System.Drawing.Point(720, 78)
        Me.EmptySpaceItem37.Name = "EmptySpaceItem37"
        Me.EmptySpaceItem37.Size = New System.Drawing.Size(100, 102)
        Me.EmptySpaceItem37.TextSize = New System.Drawing.Size(0, 0)
        'EmptySpaceItem38
        Me.EmptySpaceItem38.AllowHotTrack = False
        Me.EmptySpaceItem38.Location = New System.Drawing.Point(0, 488)
        Me.EmptySpaceItem38.Name = "EmptySpaceItem38"
        Me.EmptySpaceItem38.Size = New System.Drawing.Size(840, 10)
        Me.EmptySpaceItem38.TextSize = New System.Drawing.Size(0, 0)
        'EmptySpaceItem39
        Me.EmptySpaceItem39.AllowHotTrack = False
        Me.EmptySpaceItem39.Location = New System.Drawing.Point(0, 541)
        Me.EmptySpaceItem39.Name = "EmptySpaceItem39"
        Me.EmptySpaceItem39.Size = New System.Drawing.Size(860, 10)
        Me.EmptySpaceItem39.TextSize = New System.Drawing.Size(0, 0)
        'FiguraTransporteLayoutControlGroup
        Me.FiguraTransporteLayoutControlGroup.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.ClaveTransporteLayoutControlItem, Me.EmptySpaceItem40, Me.TabbedControlGroup2, Me.EmptySpaceItem2})
        Me.FiguraTransporteLayoutControlGroup.Location = New System.Drawing.Point(0, 0)
        Me.FiguraTransporteLayoutControlGroup.Name = "FiguraTransporteLayoutControlGroup"
        Me.FiguraTransporteLayoutControlGroup.Size = New System.Drawing.Size(870, 561)
        Me.FiguraTransporteLayoutControlGroup.Text = "Figura Transporte"
        'ClaveTransporteLayoutControlItem
        Me.ClaveTransporteLayoutControlItem.Control = Me.CveTransporteButtonEdit
        Me.ClaveTransporteLayoutControlItem.Location = New System.Drawing.Point(0, 0)
        Me.ClaveTransporteLayoutControlItem.Name = "ClaveTransporteLayoutControlItem"
        Me.ClaveTransporteLayoutControlItem.Size = New System.Drawing.Size(430, 24)
        Me.ClaveTransporteLayoutControlItem.Text = "Clave Transporte"
        Me.ClaveTransporteLayoutControlItem.TextSize = New System.Drawing.Size(130, 13)
        'EmptySpaceItem40
        Me.EmptySpaceItem40.AllowHotTrack = False
        Me.EmptySpaceItem40.Location = New System.Drawing.Point(430, 0)
        Me.EmptySpaceItem40.Name = "EmptySpaceItem40"
        Me.EmptySpaceItem40.Size = New System.Drawing.Size(430, 24)
        Me.EmptySpaceItem40.TextSize = New System.Drawing.Size(0, 0)
        'TabbedControlGroup2
        Me.TabbedControlGroup2.Location = New System.Drawing.Point(0, 24)
        Me.TabbedControlGroup2.Name = "TabbedControlGroup2"
        Me.TabbedControlGroup2.SelectedTabPage = Me.OperadoresLayoutControlGroup
        Me.TabbedControlGroup2.Size = New System.Drawing.Size(860, 233)
        Me.TabbedControlGroup2.TabPages.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.OperadoresLayoutControlGroup, Me.LayoutControlGroup13, Me.LayoutControlGroup14, Me.LayoutControlGroup15})
        'OperadoresLayoutControlGroup
        Me.OperadoresLayoutControlGroup.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem6, Me.LayoutControlItem10, Me.LayoutControlItem12, Me.LayoutControlItem11, Me.EmptySpaceItem42, Me.EmptySpaceItem3})
        Me.OperadoresLayoutControlGroup.Location = New System.Drawing.Point(0, 0)
        Me.OperadoresLayoutControlGroup.Name = "OperadoresLayoutControlGroup"
        Me.OperadoresLayoutControlGroup.Size = New System.Drawing.Size(850, 200)
        Me.OperadoresLayoutControlGroup.Text = "Operadores"
        Me.OperadoresLayoutControlGroup.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        'LayoutControlItem6
        Me.LayoutControlItem6.Control = Me.OperadoresGridControl
        Me.LayoutControlItem6.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(740, 180)
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem6.TextVisible = False
        'LayoutControlItem10
        Me.LayoutControlItem10.Control = Me.OperAgregarSimpleButton
        Me.LayoutControlItem10.Location = New System.Drawing.Point(740, 0)
        Me.LayoutControlItem10.Name = "LayoutControlItem10"
        Me.LayoutControlItem10.Size = New System.Drawing.Size(100, 26)
        Me.LayoutControlItem10.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem10.TextVisible = False
        'LayoutControlItem12
        Me.LayoutControlItem12.Control = Me.OperEditarSimpleButton
        Me.LayoutControlItem12.Location = New System.Drawing.Point(740, 26)
        Me.LayoutControlItem12.Name = "LayoutControlItem12"
        Me.LayoutControlItem12.Size = New System.Drawing.Size(100, 26)
        Me.LayoutControlItem12.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem12.TextVisible = False
        'LayoutControlItem11
        Me.LayoutControlItem11.Control = Me.OperBorrarSimpleButton
        Me.LayoutControlItem11.Location = New System.Drawing.Point(740, 52)
        Me.LayoutControlItem11.Name = "LayoutControlItem11"
        Me.LayoutControlItem11.Size = New System.Drawing.Size(100, 26)
        Me.LayoutControlItem11.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem11.TextVisible = False
        'EmptySpaceItem42
        Me.EmptySpaceItem42.AllowHotTrack = False
        Me.EmptySpaceItem42.Location = New System.Drawing.Point(740, 78)
        Me.EmptySpaceItem42.Name = "EmptySpaceItem42"
        Me.EmptySpaceItem42.Size = New System.Drawing.Size(100, 102)
        Me.EmptySpaceItem42.TextSize = New System.Drawing.Size(0, 0)
        'EmptySpaceItem3
        Me.EmptySpaceItem3.AllowHotTrack = False
        Me.EmptySpaceItem3.Location = New System.Drawing.Point(0, 180)
        Me.EmptySpaceItem3.Name = "EmptySpaceItem3"
        Me.EmptySpaceItem3.Size = New System.Drawing.Size(840, 10)
        Me.EmptySpaceItem3.TextSize = New System.Drawing.Size(0, 0)
        'LayoutControlGroup13
        Me.LayoutControlGroup13.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem22, Me.LayoutControlItem23, Me.LayoutControlItem24, Me.EmptySpaceItem1, Me.EmptySpaceItem41})
        Me.LayoutControlGroup13.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup13.Name = "LayoutControlGroup13"
        Me.LayoutControlGroup13.Size = New System.Drawing.Size(850, 200)
        Me.LayoutControlGroup13.Text = "Propietarios"
        'LayoutControlItem1
        Me.LayoutControlItem1.Control = Me.PropietariosGridControl
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(740, 180)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        'LayoutControlItem22
        Me.LayoutControlItem22.Control = Me.PropAgregarSimpleButton
        Me.LayoutControlItem22.Location = New System.Drawing.Point(740, 0)
        Me.LayoutControlItem22.Name = "LayoutControlItem22"
        Me.LayoutControlItem22.Size = New System.Drawing.Size(100, 26)
        Me.LayoutControlItem22.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem22.TextVisible = False
        'LayoutControlItem23
        Me.LayoutControlItem23.Control = Me.PropEditarSimpleButton
        Me.LayoutControlItem23.Location = New System.Drawing.Point(740, 26)
        Me.LayoutControlItem23.Name = "LayoutControlItem23"
        Me.LayoutControlItem23.Size = New System.Drawing.Size(100, 26)
        Me.LayoutControlItem23.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem23.TextVisible = False
        'LayoutControlItem24
        Me.LayoutControlItem24.Control = Me.PropBorrarSimpleButton
        Me.LayoutControlItem24.Location = New System.Drawing.Point(740, 52)
        Me.LayoutControlItem24.Name = "LayoutControlItem24"
        Me.LayoutControlItem24.Size = New System.Drawing.Size(100, 26)
        Me.LayoutControlItem24.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem24.TextVisible = False
        'EmptySpaceItem1
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(740, 78)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(100, 102)
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        'EmptySpaceItem41
        Me.EmptySpaceItem41.AllowHotTrack = False
        Me.EmptySpaceItem41.Location = New System.Drawing.Point(0, 180)
        Me.EmptySpaceItem41.Name = "EmptySpaceItem41"
        Me.EmptySpaceItem41.Size = New System.Drawing.Size(840, 10)
        Me.EmptySpaceItem41.TextSize = New System.Drawing.Size(0, 0)
        'LayoutControlGroup14
        Me.LayoutControlGroup14.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem7, Me.LayoutControlItem13, Me.LayoutControlItem14, Me.LayoutControlItem15, Me.EmptySpaceItem43, Me.EmptySpaceItem10})
        Me.LayoutControlGroup14.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup14.Name = "LayoutControlGroup14"
        Me.LayoutControlGroup14.Size = New System.Drawing.Size(850, 200)
        Me.LayoutControlGroup14.Text = "Arrendatarios"
        'LayoutControlItem7
        Me.LayoutControlItem7.Control = Me.ArrendatariosGridControl
        Me.LayoutControlItem7.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(740, 180)
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem7.TextVisible = False
        'LayoutControlItem13
        Me.LayoutControlItem13.Control = Me.ArreAgregarSimpleButton
        Me.LayoutControlItem13.Location = New System.Drawing.Point(740, 0)
        Me.LayoutControlItem13.Name = "LayoutControlItem13"
        Me.LayoutControlItem13.Size = New System.Drawing.Size(100, 26)
        Me.LayoutControlItem13.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem13.TextVisible = False
        'LayoutControlItem14
        Me.LayoutControlItem14.Control = Me.ArreEditarSimpleButton
        Me.LayoutControlItem14.Location = New System.Drawing.Point(740, 26)
        Me.LayoutControlItem14.Name = "LayoutControlItem14"
        Me.LayoutControlItem14.Size = New System.Drawing.Size(100, 26)
        Me.LayoutControlItem14.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem14.TextVisible = False
        'LayoutControlItem15
        Me.LayoutControlItem15.Control = Me.ArreBorrarSimpleButton
        Me.LayoutControlItem15.Location = New System.Drawing.Point(740, 52)
        Me.LayoutControlItem15.Name = "LayoutControlItem15"
        Me.LayoutControlItem15.Size = New System.Drawing.Size(100, 26)
        Me.LayoutControlItem15.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem15.TextVisible = False
        'EmptySpaceItem43
        Me.EmptySpaceItem43.AllowHotTrack = False
        Me.EmptySpaceItem43.Location = New System.Drawing.Point(740, 78)
        Me.EmptySpaceItem43.Name = "EmptySpaceItem43"
        Me.EmptySpaceItem43.Size = New System.Drawing.Size(100, 102)
        Me.EmptySpaceItem43.TextSize = New System.Drawing.Size(0, 0)
        'EmptySpaceItem10
        Me.EmptySpaceItem10.AllowHotTrack = False
        Me.EmptySpaceItem10.Location = New System.Drawing.Point(0, 180)
        Me.EmptySpaceItem10.Name = "EmptySpaceItem10"
        Me.EmptySpaceItem10.Size = New System.Drawing.Size(840, 10)
        Me.EmptySpaceItem10.TextSize = New System.Drawing.Size(0, 0)
        'LayoutControlGroup15
        Me.LayoutControlGroup15.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem8, Me.LayoutControlItem16, Me.LayoutControlItem17, Me.LayoutControlItem18, Me.EmptySpaceItem11, Me.EmptySpaceItem26})
        Me.LayoutControlGroup15.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup15.Name = "LayoutControlGroup15"
        Me.LayoutControlGroup15.Size = New System.Drawing.Size(850, 200)
        Me.LayoutControlGroup15.Text = "Notificados"
        'LayoutControlItem8
        Me.LayoutControlItem8.Control = Me.NotificadosGridControl
        Me.LayoutControlItem8.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(740, 180)
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem8.TextVisible = False
        'LayoutControlItem16
        Me.LayoutControlItem16.Control = Me.NotiAgregarSimpleButton
        Me.LayoutControlItem16.Location = New System.Drawing.Point(740, 0)
        Me.LayoutControlItem16.Name = "LayoutControlItem16"
        Me.LayoutControlItem16.Size = New System.Drawing.Size(100, 26)
        Me.LayoutControlItem16.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem16.TextVisible = False
        'LayoutControlItem17
        Me.LayoutControlItem17.Control = Me.NotiEditarSimpleButton
        Me.LayoutControlItem17.Location = New System.Drawing.Point(740, 26)
        Me.LayoutControlItem17.Name = "LayoutControlItem17"
        Me.LayoutControlItem17.Size = New System.Drawing.Size(100, 26)
        Me.LayoutControlItem17.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem17.TextVisible = False
        'LayoutControlItem18
        Me.LayoutControlItem18.Control = Me.NotiBorrarSimpleButton
        Me.LayoutControlItem18.Location = New System.Drawing.Point(740, 52)
        Me.LayoutControlItem18.Name = "LayoutControlItem18"
        Me.LayoutControlItem18.Size = New System.Drawing.Size(100, 26)
        Me.LayoutControlItem18.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem18.TextVisible = False
        'EmptySpaceItem11
        Me.EmptySpaceItem11.AllowHotTrack = False
        Me.EmptySpaceItem11.Location = New System.Drawing.Point(740, 78)
        Me.EmptySpaceItem11.Name = "EmptySpaceItem11"
        Me.EmptySpaceItem11.Size = New System.Drawing.Size(100, 102)
        Me.EmptySpaceItem11.TextSize = New System.Drawing.Size(0, 0)
        'EmptySpaceItem26
        Me.EmptySpaceItem26.AllowHotTrack = False
        Me.EmptySpaceItem26.Location = New System.Drawing.Point(0, 180)
        Me.EmptySpaceItem26.Name = "EmptySpaceItem26"
        Me.EmptySpaceItem26.Size = New System.Drawing.Size(840, 10)
        Me.EmptySpaceItem26.TextSize = New System.Drawing.Size(0, 0)
        'EmptySpaceItem2
        Me.EmptySpaceItem2.AllowHotTrack = False
        Me.EmptySpaceItem2.Location = New System.Drawing.Point(0, 257)
        Me.EmptySpaceItem2.Name = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Size = New System.Drawing.Size(860, 294)
        Me.EmptySpaceItem2.TextSize = New System.Drawing.Size(0, 0)
        'Mandatory header fields (always checked by FormIsValid): dark red captions
        For Each mandatoryItem In {Me.ExpedidoEnLayoutControlItem, Me.RFCReceptorLayoutControlItem, Me.RazonSocialLayoutControlItem, Me.CorreoLayoutControlItem, Me.UsoCFDILayoutControlItem, Me.PaisLayoutControlItem,
                                   Me.CodigoPostalLayoutControlItem, Me.EstadoLayoutControlItem, Me.MunicipioLayoutControlItem, Me.CalleLayoutControlItem, Me.NumeroExteriorLayoutControlItem}
            mandatoryItem.AppearanceItemCaption.ForeColor = System.Drawing.Color.FromArgb(192, 0, 0)
        Next
        'CartaPorteForm
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(880, 766)
        Me.Name = "CartaPorteForm"
        Me.Text = "CAPTURA DE PRE-FACTURA"
        CType(Me.RibbonControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClientPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ClientPanel.ResumeLayout(False)
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.OperadoresGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OperadoresGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UbicacionesGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UbicacionesGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ATFRemolquesGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ATFRemolquesGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TMContenedoresGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TMContenedoresGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TFCarrosGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TFCarrosGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TFDerechosDePasoGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TFDerechosDePasoGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TFCarrosContenedoresGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MercanciasGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MercanciasGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CantidadTransportaGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NotificadosGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NotificadosGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ArrendatariosGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ArrendatariosGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PropietariosGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PropietariosGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ConceptosGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ConceptosGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

End Class
End Namespace
