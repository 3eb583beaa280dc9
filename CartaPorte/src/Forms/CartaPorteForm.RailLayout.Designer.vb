Namespace Forms
Partial Class CartaPorteForm
    Inherits LORVAVEX.MINETRA.WinForms.eBookGeneralRibbonForm

    Friend WithEvents TFDerPasoEditarSimpleButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TFDerPasoBorrarSimpleButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TFCarrosAgregarSimpleButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TFCarrosEditarSimpleButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TFCarrosBorrarSimpleButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlGroup18 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem92 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem93 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem94 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup19 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem95 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem96 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem97 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TFCarrosContenedoresGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents TFTipoContenedorGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents TFPesoContenedorVacioGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents TFPesoNetoMercanciaGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents EmptySpaceItem33 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem34 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem35 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem36 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents TabbedControlGroup3 As DevExpress.XtraLayout.TabbedControlGroup
    Friend WithEvents LayoutControlGroup20 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlGroup21 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents UbicacionesLayoutControlGroup As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem19 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem25 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem20 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem21 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup23 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlGroup24 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents MercanciasLayoutControlGroup As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem28 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem27 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem26 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents MercPesoBrutoTotalLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents MercUnidadPesoLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents MercNumTotalMercanciasLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents MercCargoPorTasacionLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem4 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents MercPesoNetoTotalLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CtrL_UbicacionOrigen As Controles.CTRL_Ubicacion
    Friend WithEvents CtrL_UbicacionDestino As Controles.CTRL_Ubicacion
    Friend WithEvents LayoutControlItem89 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TotalDIstanciaRecorridaSpinEdit As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents ViaEntradaSalidaButtonEdit As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents EntradaSalidaComboBoxEdit As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents TranspInternacionalCheckEdit As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LayoutControlGroup26 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents TransporteInternacionalLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EntradaSalidaLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents ViaEntradaSalidaLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TotalDistanciaRecorridaLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem19 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents ReferenciaTextEdit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents NumInteriorTextEdit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents NumExteriorTextEdit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents CalleTextEdit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents RazonSocialTextEdit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents NombreComercialTextEdit As DevExpress.XtraEditors.TextEdit
End Class
End Namespace
