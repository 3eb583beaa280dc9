Namespace Forms
Partial Class CartaPorteForm
    Inherits LORVAVEX.MINETRA.WinForms.eBookGeneralRibbonForm

    Friend WithEvents TMCaladoSpinEdit As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents TMMangaSpinEdit As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents TMEsloraSpinEdit As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents TMNumCertificadoITCTextEdit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TMTipoCargaButtonEdit As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents TMUnidadesDeArqueoBrutoSpinEdit As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents TMNacionalidadEmbarcacionButtonEdit As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents TMNombreEmbarcacionTextEdit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TMAnioEmbarcacionSpinEdit As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents TMNumeroOMITextEdit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TMMatriculaTextEdit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TMTipoEmbarcacionButtonEdit As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents TMTipoEmbarcacionLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TMMatriculaLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TMNumeroOMILayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TMAnioEmbarcacionLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TMNombreEmbarcacionLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TMNacionalidadEmbarcacionLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TMUnidadesDeAqueoBrutoLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TMTipoCargaLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TMNumeroCertificadoITCLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TMEsloraLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TMMangaLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TMCaladoLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TMNumConocimientoEmbarcacionTextEdit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TMNumViajeTextEdit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TMNumAutorizacionNavieroButtonEdit As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents TMNombreAgenteNavieroTextEdit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TMLineaNavieraTextEdit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TMLineaNavieraLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TMNumAutorizacionNavieroLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TMNumViajeLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TMNumConocEmbarcacionLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents MercNumTotalMercanciaSpinEdit As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents MercPesoBrutoTotalSpinEdit As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents MercCargoPorTasacionSpinEdit As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents MercPesoNetoTotalSpinEdit As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents EmptySpaceItem12 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem13 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem14 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem15 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem16 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem17 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem18 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents TMNombreAgenteNavieroLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem20 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents TAResidenciaFiscalEmbarcadorButtonEdit As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents TANumRegTribEmbarcadorTextEdit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TANombreEmbarcadorTextEdit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TARFCEmbarcadorButtonEdit As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents TAResidenciaFiscalTransportistaButtonEdit As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents TACodigoTransportistaButtonEdit As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents TANumRegTribTransportistaTextEdit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TANombreTransportistaTextEdit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TARFCTransportistaButtonEdit As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents TALugarContratoTextEdit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TANumeroGuiaTextEdit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TANumPolizaSeguroTextEdit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TANombreAseguradoraTextEdit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TAMatriculaAeronaveTextEdit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TANumPermisoSCTTextEdit As DevExpress.XtraEditors.TextEdit
End Class
End Namespace
