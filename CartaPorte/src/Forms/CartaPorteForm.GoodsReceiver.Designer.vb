Namespace Forms
Partial Class CartaPorteForm
    Inherits LORVAVEX.MINETRA.WinForms.eBookGeneralRibbonForm

    Friend WithEvents LayoutControlGroup27 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents PaisLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EstadoLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CodigoPostalLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents MunicipioLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LocalidadLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem21 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem37 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents ColoniaLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CalleLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents NumeroExteriorLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents ReferenciaLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents NumeroInteriorLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem38 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem39 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents NombreComercialLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents RazonSocialLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem40 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents NumOrdenTextEdit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents CondPagoTextEdit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents CorreoTextEdit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents EmptySpaceItem42 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem3 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents CorreoLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup28 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents CondicionesDePagoLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents MetodoPagoLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents FormaPagoLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents MonedaLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents NumOrdenLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem41 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents NumRegIdTribTextEdit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents UsoCFDILayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents ResidenciaFiscalLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents NumRegIdTribLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem43 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents SubtotalLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents DescuentoLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents IVACalculadoLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TotalAPagarLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup25 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents EmptySpaceItem10 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents MercanciasGridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents MercanciasGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LayoutControlGroup29 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents MercBienesTranspGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents MercClaveSTCCGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents MercDescripcionGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents MercCantidadGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents MercClaveUnidadGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents MercUnidadGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents MercDimensionesGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents MercMaterialPeligrosoGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents MercCveMaterialPeligrosoGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents MercEmbalajeGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents MercDescripEmbalajeGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents MercPesoEnKgGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents MercValorMercanciaGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents MercMonedaGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents MercFraccionArancelariaGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents MercUUIDComercioExtGridColumn As DevExpress.XtraGrid.Columns.GridColumn

End Class
End Namespace
