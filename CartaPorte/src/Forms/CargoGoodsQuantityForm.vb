' Designer half of a partial DevExpress ribbon form: the constructor builds the controls through
' InitializeComponent, and Dispose frees the designer's component container before handing off to
' the base form. The WithEvents fields hold the layout items, buttons, grid columns and ribbon
' items that the layout wires up. Two private lists sit in the Campos region: FieldsControls
' starts empty and CamposCartaPorte starts as Nothing.
Imports DevExpress.XtraEditors

Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class CargoGoodsQuantityForm
    Inherits LORVAVEX.MINETRA.WinForms.eBookGeneralRibbonForm

    ''' <summary>
    ''' InitializeComponent must run before any WithEvents field is used, since each one is Nothing
    ''' until it does.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes MyBase.Dispose run even if disposing the container throws.
        Try
            ' Managed components are released only on an explicit Dispose; components stays
            ' Nothing when the designer created none.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses attach to whichever instance InitializeComponent assigns.
    ''' </summary>
    Friend WithEvents CantidadLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents UnidadLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents DimensionesLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents ClaveUnidadLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem2 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents ComercioExteriorLayoutControlGroup As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents EmptySpaceItem6 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem5 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents BorrarSimpleButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents EditarSimpleButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem24 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem25 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents IDOrigenGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents IDDestinoGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents CantidadGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents CveTransporteGridColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents LayoutControlGroup5 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents AceptarBarButtonItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPage1 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroup1 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents EmptySpaceItem7 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem8 As DevExpress.XtraLayout.EmptySpaceItem

#Region "Campos"

  ''' <summary>
  ''' Created together with the form, so items can be added without a Nothing check.
  ''' </summary>
  Private FieldsControls As New List(Of Control)
  ''' <summary>
  ''' Not created here, so it stays Nothing until assigned and reading it first needs a check.
  ''' </summary>
  Private CamposCartaPorte As List(Of CartaPorteCore.EntityObjects.CLS_Field_Info)

#End Region

End Class
End Namespace
