Imports DevExpress.Utils
Namespace Forms
Partial Class CartaPorteForm
    Inherits LORVAVEX.MINETRA.WinForms.eBookGeneralRibbonForm

    Friend WithEvents TAPermisoSCTButtonEdit As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents TAPermisoSCTLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TANumPermisoSCTLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TAMatriculaAeronaveLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TANombreAseguradoraLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TANumPolizaSeguroLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TANumeroGuiaLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TALugarContratoLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TARFCTranLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TANombreTranLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TANumRegIdTribTranLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TACodigoTransportistaLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TAResidenciaFiscalTranLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TARFCEmbLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TANombreEmbLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TANumRegIdTribEmbLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TAResidenciaFiscalEmbLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup16 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents EmptySpaceItem22 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem24 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents LayoutControlGroup17 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents EmptySpaceItem23 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem25 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents TMContenedoresAgregarSimpleButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TMContenedoresEditarSimpleButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TMContenedoresBorrarSimpleButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem83 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem84 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem85 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem28 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem27 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem9 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem29 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem30 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem31 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents TFCarrosGridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents TFCarrosGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents TFDerechosDePasoGridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents TFDerechosDePasoGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents TFConcecionarioButtonEdit As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents TFNumPolizaSeguroTextEdit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TFNombreAseguradoraTextEdit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TFTipoDeServicioButtonEdit As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents TFTipoServicioLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TFNombreAseguradoraLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TFNumPolizaSeguroLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TFConcecionarioLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem90 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem91 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TFTipoCarroGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents TFMatriculaCarroGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents TFGuiaCarroGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents TFToneladasNetasCarroGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents TFTipoDerechoDePasoGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents TFKilometrajePagadoGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents TFDerPasoAgregarSimpleButton As DevExpress.XtraEditors.SimpleButton
End Class
End Namespace
