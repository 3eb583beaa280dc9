Namespace Forms
Partial Class CartaPorteForm
    Inherits LORVAVEX.MINETRA.WinForms.eBookGeneralRibbonForm

    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents Root As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlGroup2 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlGroup3 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents TransporteLayoutControlGroup As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents TiposTransporteTabbedControlGroup As DevExpress.XtraLayout.TabbedControlGroup
    Friend WithEvents TransporteFerroviarioLayoutControlGroup As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents AutotransporteFederalLayoutControlGroup As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents TransporteMaritimoLayoutControlGroup As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents TransporteAereoLayoutControlGroup As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents ExpedidoEnButtonEdit As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents RFCReceptorButtonEdit As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents ExpedidoEnLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents RFCReceptorLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents RibbonPage1 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroup1 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents GuardarBarButtonItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents FiguraTransporteLayoutControlGroup As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents CveTransporteButtonEdit As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents TabbedControlGroup2 As DevExpress.XtraLayout.TabbedControlGroup
    Friend WithEvents LayoutControlGroup15 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents OperadoresLayoutControlGroup As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlGroup13 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlGroup14 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents ClaveTransporteLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem7 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents OperadoresGridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents OperadoresGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents OperBorrarSimpleButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents OperEditarSimpleButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents OperAgregarSimpleButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem11 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem12 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem10 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents PropEditarSimpleButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PropBorrarSimpleButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PropAgregarSimpleButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ArreEditarSimpleButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ArreBorrarSimpleButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ArreAgregarSimpleButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents NotiEditarSimpleButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents NotiBorrarSimpleButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents NotiAgregarSimpleButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem23 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem24 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem22 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem15 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem13 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem14 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem17 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem16 As DevExpress.XtraLayout.LayoutControlItem
End Class
End Namespace
