Namespace Forms
Partial Class CargoGoodsQuantityForm
    Inherits LORVAVEX.MINETRA.WinForms.eBookGeneralRibbonForm

    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents Root As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents AgregarSimpleButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CantidadTransportaGridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents CantidadTransportaGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents NumPiezasSpinEdit As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents PesoTaraSpinEdit As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents PesoNetoSpinEdit As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents PesoBrutoSpinEdit As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents UnidadPesoButtonEdit As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents UUIDComercioExtTextEdit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents FraccionArancelariaButtonEdit As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents MonedaButtonEdit As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents ValorMercanciaSpinEdit As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents PesoEnKgSpinEdit As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents DescripcionEmbalajeTextEdit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents EmbalajeButtonEdit As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents ClaveMaterialPeligrosoButtonEdit As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents MaterialPeligrosoCheckEdit As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents DescripcionTextEdit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents ClaveSTCCButtonEdit As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents BienesTransportadosButtonEdit As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents BienesTranspLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents ClaveSTCCLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents DescripcionLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents MaterialPeligrosoLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents ClaveMaterialPeligrosoLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmbalajeLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents DescripcionEmbalajeLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents PesoEnKgLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents ValorMercanciaLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents MonedaLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents FraccionArancelariaLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents UUIDComercioExtLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents UnidadPesoLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents PesoBrutoLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents PesoNetoLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents PesoTaraLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents NumPiezasLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem22 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem23 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents ClaveUnidadButtonEdit As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents DimensionesTextEdit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents UnidadTextEdit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents CantidadSpinEdit As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents DetallesLayoutControlGroup As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents LayoutControlGroup3 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents EmptySpaceItem4 As DevExpress.XtraLayout.EmptySpaceItem
End Class
End Namespace
