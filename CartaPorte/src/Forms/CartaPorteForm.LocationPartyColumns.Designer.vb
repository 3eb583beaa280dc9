Namespace Forms
Partial Class CartaPorteForm
    Inherits LORVAVEX.MINETRA.WinForms.eBookGeneralRibbonForm

#Region "Clases Generadas"

    Friend WithEvents MercUnidadPesoGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents MercPesoBrutoGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents MercPesoNetoGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents MercPesoTaraGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents MercNumPiezasGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents UbicIDUbicacionGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents UbicRFCGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents UbicNombreGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents UbicNumRegIdTribGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents UbicResidenciaFiscalGridColumn5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents UbicNumEstacionGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents UbicNombreEstacionGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents UbicNavegacionTraficoGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents UbicFechaHoraGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents UbicTipoEstacionGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents UbicDistanciaRecorridaGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents UbicCalleGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents UbicNumeroExteriorGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents UbicNumeroInteriorGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents UbicColoniaGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents UbicLocalidadGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents UbicReferenciaGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents UbicMunicipioGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents UbicEstadoGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents UbicPaisGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents UbicCodigoPostalGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents CantidadTransportaGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents CanTrCantidadGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents CanTrIDOrigenGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents CanTrIDDestinoGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents CanTrCveTransporteGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents NotificadosGridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents NotificadosGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents NotifRFCGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents NotifNombreGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents NotifNumRegIdTribGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents NotifResidenciaFiscalGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents NotifPaisGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents NotifEstadoGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents NotifMunicipioGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents NotifLocalidadGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents NotifColoniaGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents NotifCodigoPostalGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents NotifCalleGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents NotifNumExteriorGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents NotifNumInteriorGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents NotifReferenciaGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ArrendatariosGridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents ArrendatariosGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents ArrenRFCGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ArrenNombreGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ArrenNumRegIdTribGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ArrenResidenciaFiscalGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ArrenPaisGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ArrenEstadoGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ArrenMunicipioGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ArrenLocalidadGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ArrenColoniaGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ArrenCodigoPostalGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ArrenCalleGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ArrenNumExteriorGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ArrenNumInteriorGridColumn As DevExpress.XtraGrid.Columns.GridColumn
#End Region

End Class
End Namespace
