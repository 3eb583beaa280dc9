' Declares the controls and private state of a DevExpress ribbon form that derives from
' eBookGeneralRibbonForm. It has button editors for several coded values, a concepts grid with
' add, edit and delete buttons, spin editors for the document totals, ATF fields and a ribbon
' button for saving a draft. Each control is Friend WithEvents, so methods of the class can bind
' to its events with Handles clauses. Assigning a new instance to one of these fields moves those
' handlers to the new control. The private fields at the end hold the form's working data.
Imports LORVAVEX.MINETRA.Satelites
Imports CartaPorteCore.EntityObjects
Imports CartaPorteCore.General

Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class CartaPorteForm
    Inherits LORVAVEX.MINETRA.WinForms.eBookGeneralRibbonForm

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' A ButtonEdit is a text editor with attached buttons; a ButtonClick event tells which button
    ''' was pressed.
    ''' </summary>
    Friend WithEvents ColoniaButtonEdit As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents MetodoPagoButtonEdit As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents FormaPagoButtonEdit As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents UsoCFDIButtonEdit As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents MonedaButtonEdit As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents ConceptosGridControl As DevExpress.XtraGrid.GridControl
    ''' <summary>
    ''' In DevExpress the GridView, not the GridControl, owns the columns, the focused row and the
    ''' row editing. The Conc-prefixed columns below are therefore reached through this view.
    ''' </summary>
    Friend WithEvents ConceptosGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents ConcClaveProductoGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ConcClaveProdServGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ConcCantidadGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ConcClaveUnidadGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ConcMedidaGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ConcDescripcionGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ConcValorUnitarioGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ConcDescuentoGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ConcIVAPorcientoGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ConcIVAImporteGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ConcImporteGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents LayoutControlGroup6 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents EmptySpaceItem11 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents LayoutControlItem132 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents ConcBorrarSimpleButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ConcEditarSimpleButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ConcAgregarSimpleButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem135 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem134 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem133 As DevExpress.XtraLayout.LayoutControlItem
    ''' <summary>
    ''' These four fields are typed SpinEdit despite the TextEdit suffix, so their EditValue is
    ''' numeric rather than free text.
    ''' </summary>
    Friend WithEvents SubtotalTextEdit As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents DescuentoTextEdit As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents IVACalculadoTextEdit As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents TotalAPagarTextEdit As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents ResidenciaFiscalButtonEdit As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents EmptySpaceItem26 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents ATFNumPolizaSeguroTextEdit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents ATFNumPolizaSeguroLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents GuardarBorradorBarButtonItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ATFButtonEdit As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents ATFLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem2 As DevExpress.XtraLayout.EmptySpaceItem

    ''' <summary>
    ''' These fields are not WithEvents, so no Handles clause can bind to them.
    ''' </summary>
    Private operacion_bal As CartaPorteCore.BusinessLayer.CLS_OperacionCartaPorte_BAL
    Private operation_info As Dalvatix.CLS_OperacionInfo
    Private cartaporte_info As CLS_ComplementoCartaPorte_Info
    Private ds_helps As DataSet
    Private TipoComprobanteinfo As Dalvatix.CLS_TipoComprobanteInfo
    Private CamposCartaPorte As List(Of CLS_Field_Info)
    ''' <summary>
    ''' A List(Of Control) accepts any control type, so code reading an entry must cast it before
    ''' using editor-specific members.
    ''' </summary>
    Private FieldsControls As List(Of Control)

End Class
End Namespace
