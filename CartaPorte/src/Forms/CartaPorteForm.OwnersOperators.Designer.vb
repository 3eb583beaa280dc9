Namespace Forms
Partial Class CartaPorteForm
    Inherits LORVAVEX.MINETRA.WinForms.eBookGeneralRibbonForm

    Friend WithEvents ArrenReferenciaGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents PropietariosGridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents PropietariosGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents PropRFCGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents PropNombreGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents PropNumRegIdTribGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents PropResidenciaFiscalGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents PropPaisGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents PropEstadoGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents PropMunicipioGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents PropLocalidadGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents PropColoniaGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents PropCodigoPostalGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents PropCalleGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents PropNumExteriorGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents PropNumInteriorGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents PropReferenciaGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents OperRFCGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents OperNombreGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents OperNumRegIdTribGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents OperResidenciaFiscalGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents OperNumLicenciaGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents OperPaisGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents OperEstadoGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents OperMunicipioGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents OperLocalidadGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents OperColoniaGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents OperCodigoPostalGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents OperCalleGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents OperNumExteriorGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents OperNumInteriorGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents OperReferenciaGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents LayoutControlItem127 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem7 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem8 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents AutotransporteFederalCheckEdit As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents TransporteMaritimoCheckEdit As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents TransporteAereoCheckEdit As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents TransporteFerroviarioCheckEdit As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents TabbedControlGroup4 As DevExpress.XtraLayout.TabbedControlGroup
    Friend WithEvents LayoutControlGroup22 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents AutoTransporteFederalCheckLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TransporteMaritimoCheckLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TransporteAereoCheckLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TransporteFerroviarioCheckLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents UbicAgregarDestinoSimpleButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem131 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents PaisButtonEdit As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents CodigoPostalButtonEdit As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents EstadoButtonEdit As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents MunicipioButtonEdit As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LocalidadButtonEdit As DevExpress.XtraEditors.ButtonEdit
End Class
End Namespace
