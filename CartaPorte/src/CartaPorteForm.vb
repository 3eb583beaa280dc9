' Declares one part of a partial ribbon form class: the DevExpress bar buttons, ribbon page
' groups, grid columns and check-box repository items the designer creates, plus a few private
' helper references and a string field. The controls are Friend WithEvents, so handlers in the
' class can bind to them with Handles clauses. Dispose releases the designer's component
' container, then hands off to the base form's disposal.
Imports LORVAVEX.MINETRA.WinForms.Common
Imports LORVAVEX.EVRERA.Classes
Imports LORVAVEX.MINETRA.Satelites.Dalvatix.eFacturasWinForms
Imports LORVAVEX.MINETRA.Satelites.Dalvatix.EntityObjects.Complementos

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class CartaPorteForm
    Inherits LORVAVEX.MINETRA.WinForms.eBookGeneralRibbonForm

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents means that assigning a different control to one of these fields detaches
    ''' Handles-bound handlers from the old instance and attaches them to the new one. Friend scope
    ''' makes each control reachable from anywhere in the assembly, not only from this form.
    ''' </summary>
    Friend WithEvents BarButtonItemHEB As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents PreviewBarButtonItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents GridColumnCancelledOnSAT As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents IsCancelledSATRepositoryItemCheckEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents RibbonPageGroup1 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents GuardataRibbonPageGroup As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents GuardataBarButtonItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RepositoryItemCheckEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents IsInGuardataGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents DigitalizacionBarButtonItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents DigitalizadorRibbonPageGroup As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents GridColumnUltimoUSR As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents IsCancelledInGuardataGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents VerPDFFileBarButtonItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BuscarXFolioBarButtonItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents VerAcuseBarButtonItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ExportarAcuseBarButtonItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ValidarVsSATBarButtonItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents PagarFacturaBarButtonItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents SaldoGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents LiquidadoGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' This is a separate GridView from the form's main view. Which view a column belongs to is
    ''' decided when it is added to that view's Columns collection, not by the order of the
    ''' declarations here.
    ''' </summary>
    Friend WithEvents PagosGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents PUUIDGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RelGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents PIdGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents PFolioSeriesGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents PBookIdGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents PImporteGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents PFechaGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents OperacionIdGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents OperationBookIdGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents LiquidadoRepositoryItemCheckEdit As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents FolioNumberGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents PIsCancelledGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents PIsCancelledRepositoryItemCheckEdit As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents cxcFolioPolizaP As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents cxcFolioPolizaCancP As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumnEstatusCancelacion As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumnECancelacion As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents BarButtonItemFactoraje As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents CancelacionesPendientesBarButtonItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RefacturacionBarButtonItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ComprobanteBookIdGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents DalvatixBarButtonItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents DalvatixRibbonPageGroup As DevExpress.XtraBars.Ribbon.RibbonPageGroup

    ''' <summary>
    ''' This is a plain Private field without WithEvents, so any events of this selection helper
    ''' cannot be wired through Handles clauses.
    ''' </summary>
    Private TempGridCheckMarksSelection As GridCheckMarksSelection

    ''' <summary>
    ''' These references have no initializer, so each stays Nothing until it is assigned, and using
    ''' one earlier throws a NullReferenceException.
    ''' </summary>
    Private DalvatixPermissions As CLS_PERMISOS
    Private InvoiceFunctions As CLS_Invoices
    Private InvoiceFunctionsCP As CartaPorteCore.BusinessLayer.CLS_InvoicesCartaPorte
    Private _FieldOperation As String

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components stays Nothing when the designer created no component that needs the
        ' container, so this check avoids a NullReferenceException. disposing is False on the
        ' finalizer path, where other managed objects must not be touched.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' This call runs unconditionally and last, so the base form releases its own resources
        ' whether or not the container existed or disposing was True.
        MyBase.Dispose(disposing)
    End Sub
End Class
