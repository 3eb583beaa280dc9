' Sets up the invoice list form and handles its toolbar actions: load-time configuration, saving
' the grid layout on close, row colouring by cancellation state, and showing a report, XML or PDF,
' or re-sending by email. The Load handler creates the check-mark selection object and
' InvoiceFunctions, and every toolbar handler and the closing handler depend on them. So Load must
' complete before any button works. Each handler clears bEnableEvents while it runs and restores
' it in Finally, so a click that arrives while another action is running is ignored rather than
' queued.
Imports DevExpress.XtraBars
Imports LORVAVEX.MINETRA.Satelites.Dalvatix.eFacturasWinForms.CLS_Invoices
Imports LORVAVEX.MINETRA.Satelites.Dalvatix.MOD_General
Imports LORVAVEX.MINETRA.WinForms
Imports LORVAVEX.MINETRA.CoreFoundation.eBook.BusinessLayer
Imports LORVAVEX.MINETRA.CoreFoundation.eBook.BusinessLayer.InternalBooks
Imports LORVAVEX.MINETRA.WinForms.eBook
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors.Repository
Imports LORVAVEX.MINETRA.WinForms.Common
Imports LORVAVEX.MINETRA.Satelites.Dalvatix.BusinessLayer
Imports LORVAVEX.MINETRA.CoreFoundation.eBook.EntityObjects
Imports LORVAVEX.MINETRA.WinForms.DataEntryWinForms
Imports LORVAVEX.MINETRA.Satelites.Dalvatix.eFacturasWinForms
Imports CartaPorte.Classes
Imports CartaPorteCore.BusinessLayer

Imports DevExpress.XtraEditors

Partial Public Class CartaPorteForm
    Inherits LORVAVEX.MINETRA.WinForms.eBookGeneralRibbonForm

    ''' <summary>
    ''' Simple string property backed by _FieldOperation, with no validation or side effects.
    ''' </summary>
    Public Property FieldOperation() As String
        Get
            Return _FieldOperation
        End Get
        Set(ByVal value As String)
            _FieldOperation = value
        End Set
    End Property

    Private Sub xCPC600010_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' bStart makes the setup run once, even if Load fires again; bEnableEvents also stops it
        ' from overlapping a running action.
        If bStart Then
            bStart = False
            If bEnableEvents Then
                bEnableEvents = False
                Cursor = Cursors.WaitCursor
                FormNameBarStaticItem.Caption = Me.Name

                Try
                    ' Activando la barra de busqueda del Grid
                    InvoicesGridView.ShowFindPanel()
                    ' The check-mark selection wraps InvoicesGridView, and all toolbar handlers
                    ' below read the chosen rows from it.
                    TempGridCheckMarksSelection = New GridCheckMarksSelection(InvoicesGridView)

                    'Cargando la configuración General
                    If gGeneralConfig Is Nothing Then
                        ' The general configuration is loaded only while gGeneralConfig is
                        ' Nothing, so later loads reuse it; the PDF button visibility further down
                        ' depends on it.
                        gGeneralConfig = New LORVAVEX.MINETRA.CoreFoundation.eBook.BusinessLayer.Dalvatix.CLS_GeneralConfigBAL().LoadGeneralConfiguracion
                    End If

                    'Cargando los permisos del Usuario para la ventana
                    LoadUserPermissions()

                    ' Verificando los permisos de las Columnas
                    VerifyExtraColumnsAndModulesConfiguration()

                    ' Ocultado las Columnas Extras
                    VerifyExtraColumnsOfOperation()

                    ' Estableciendo las Columnas que corresponde a las Cuentas por Cobrar
                    SetCxcColumns()

                    'Estableciendo la fecha de Facturacion
                    YearSpinEdit.Value = Now.Year()
                    ' MonthName with False gives the full month name for the current culture, e.g.
                    ' month 3 gives the full name of March, not its abbreviation.
                    MonthComboBoxEdit.Text = MonthName(Now.Month, False)

                    'Estableciendo la búsqueda automática
                    For columnIndex As Integer = 0 To InvoicesGridView.Columns.Count - 1
                        ' Every column's auto-filter row matches by substring rather than by
                        ' prefix, so typing part of a value finds it anywhere in the cell.
                        InvoicesGridView.Columns(columnIndex).OptionsFilter.AutoFilterCondition = AutoFilterCondition.Contains
                    Next

                    ' InvoiceFunctions is created here, after the permission and column setup; if
                    ' an earlier step throws, it stays Nothing, which the closing handler checks
                    ' for.
                    InvoiceFunctions = New CLS_Invoices()
                    InvoiceFunctionsCP = New CLS_InvoicesCartaPorte

                    'Recuperando la configuración del Grid
                    InvoiceFunctions.RestoreDevexpressLayout(Me, InvoicesGridView)
                    ' The caption depends on m_IsReciboNet, choosing between receipts and
                    ' invoices.
                    Me.Text = If(m_IsReciboNet, "Recibos Emitidos", "Facturas Emitidas")

                    'Si el subconjunto del folio en SubSet-GarberexFoliosEmitidos se encuentra activo
                    If Not IsNothing(New LORVAVEX.MINETRA.CoreFoundation.eBook.BusinessLayer.InternalBooks.CLS_SubSet().GetSubSetConfiguration("SubSet-GarberexFoliosEmitidos")) Then
                        ' The search-by-folio button is forced visible only when that subset
                        ' configuration exists; otherwise it keeps whatever visibility it already
                        ' had.
                        BuscarXFolioBarButtonItem.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
                    End If

                    'Validando la visibilidad con base en la configuración general
                    VerPDFFileBarButtonItem.Visibility = IIf(gGeneralConfig.SavePDFInDB, DevExpress.XtraBars.BarItemVisibility.Always, DevExpress.XtraBars.BarItemVisibility.Never)
                Catch ex As Exception
                    ' Any setup failure is shown with the handler name as prefix, and the form
                    ' stays open in a partly configured state.
                    MessageBox.Show(String.Format("xCPC600010_Load: {0}", ex.Message))
                Finally
                    MyBase.SetProgramMessage("")
                    bEnableEvents = True
                    Cursor = Cursors.Default
                End Try
            End If
        End If
    End Sub

    Private Sub xFEC540010_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'Salvando la configuración del Grid
        If InvoiceFunctions IsNot Nothing Then
            ' Saves the grid layout only when Load got far enough to create InvoiceFunctions, the
            ' same object that restored it.
            InvoiceFunctions.SaveDevexpressLayout(Me, InvoicesGridView)
        End If
    End Sub

    Private Sub InvoicesGridView_RowStyle(ByVal sender As Object, ByVal e As RowStyleEventArgs) Handles InvoicesGridView.RowStyle
        Dim View As GridView = DirectCast(sender, GridView)
        ' Negative row handles are not data rows (group rows, the filter row and similar), so only
        ' real data rows are coloured.
        If e.RowHandle >= 0 Then
            ' Cancelled rows get a salmon-to-seashell gradient; this check comes first, so a
            ' cancelled row never shows the pending-cancellation colour.
            If CBool(View.GetRowCellValue(e.RowHandle, View.Columns("isCancelled"))) = True Then
                e.Appearance.BackColor = Color.Salmon
                e.Appearance.BackColor2 = Color.SeaShell
            ElseIf Not IsDBNull(View.GetRowCellValue(e.RowHandle, View.Columns("EstatusCancelacion"))) AndAlso CType(View.GetRowCellValue(e.RowHandle, View.Columns("EstatusCancelacion")), Integer) = LORVAVEX.MINETRA.Satelites.Dalvatix.CLS_ComprobanteInfo.eEstatusCancelacion.EnProcesoDeCancelacion Then
                ' Si se ha solicitado la cancelación se pondrá con color amarillo
                e.Appearance.BackColor = Color.FromArgb(255, 200, 100)
                ' Reached only when the row is not cancelled and EstatusCancelacion is non-null
                ' and equal to EnProcesoDeCancelacion.
                e.Appearance.BackColor2 = Color.LightYellow
            End If
        End If
    End Sub

    Private Sub PagosGridView_RowStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs) Handles PagosGridView.RowStyle
        Dim View As GridView = DirectCast(sender, GridView)
        If e.RowHandle >= 0 Then
            ' The payments grid uses only the cancelled colouring, read from its own IsCancelled
            ' column.
            If CBool(View.GetRowCellValue(e.RowHandle, View.Columns("IsCancelled"))) = True Then
                e.Appearance.BackColor = Color.Salmon
                e.Appearance.BackColor2 = Color.SeaShell
            End If
        End If
    End Sub

    'Se hereda la funcionalidad del botón Visualizar de Finkok/PAC y se usa la función EDI para carta porte
    Private Sub ViewBarButtonItem_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles ViewBarButtonItem.ItemClick
        If bEnableEvents Then
            bEnableEvents = False
            Try
                XtraProgressControl1.Visible = True
                XtraProgressControl1.BringToFront()
                XtraProgressControl1.Reset()
                ' The progress maximum is the number of checked rows; only the single-row case
                ' goes on to report, so the bar advances by one step.
                XtraProgressControl1.MaxValue = TempGridCheckMarksSelection.SelectedCount
                Application.DoEvents()
                If TempGridCheckMarksSelection.SelectedCount = 0 Then
                    MessageBox.Show("No se ha seleccionado ninguna Factura para Visualizar.", "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ' Leaving here still runs Finally, which hides the progress bar and turns
                    ' events back on.
                    Exit Sub
                End If

                If TempGridCheckMarksSelection.SelectedCount > 1 Then
                    MessageBox.Show(String.Format("Se ha seleccionado más de una Factura para visualizar,{0}Debe seleccionar únicamente una factura a visualizar.{0}No se realizará ninguna acción.", vbNewLine), "Aviso", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ' With several rows checked, nothing is shown and the whole selection is
                    ' dropped, so the user must check a single row again.
                    TempGridCheckMarksSelection.ClearSelection()
                    Exit Sub
                End If

                If TempGridCheckMarksSelection.SelectedCount > 0 Then
                    ' All four keys come from the one checked row's DataRowView; a missing column
                    ' or a non-string value throws and is reported by the outer Catch.
                    Dim OperationId As String = TryCast(TempGridCheckMarksSelection.GetSelectedRow(0), DataRowView)("OperationId")
                    Dim OperationBookId As String = TryCast(TempGridCheckMarksSelection.GetSelectedRow(0), DataRowView)("OperationBookId")
                    Dim NUM_DOC As String = TryCast(TempGridCheckMarksSelection.GetSelectedRow(0), DataRowView)("NUM_DOC")
                    Dim CVE_BLOQ As String = TryCast(TempGridCheckMarksSelection.GetSelectedRow(0), DataRowView)("CVE_BLOQ")

                    'Se cambia la función Dalvatix por la función Carta Porte
                    Dim ReportInfo As CLS_ReportInfo = New CLS_ReportBAL().GetReport("Report_Fk_CCP_T")
                    ' Without the report definition nothing is inserted or printed, because this
                    ' throws before the QR steps.
                    If ReportInfo Is Nothing Then Throw New Exception("No se ha encontrado el reporte.")

                    Dim ReportFunctions As CLS_Report = New CLS_Report
                    Dim ParameterValues As ArrayList = New ArrayList
                    ' The report takes its parameters by position: the book id first, then the
                    ' operation id; either must be numeric text, or Convert.ToInt32 throws.
                    ParameterValues.Add(Convert.ToInt32(OperationBookId))
                    ParameterValues.Add(Convert.ToInt32(OperationId))

                    'Se proceso solo un elemento, se almacena el QR en una tabla temporal
                    Dim CLS_QRCodeBAL As New CLS_QRCodeBAL

                    ' Both QR records are keyed by CVE_BLOQ and NUM_DOC and are inserted before
                    ' PerformReport, so they already exist while the report runs.
                    CLS_QRCodeBAL.BuildAndInsertQRCode(CVE_BLOQ, NUM_DOC)

                    Dim CLS_CP_QRCode_BAL As New CLS_CP_QRCode_BAL
                    CLS_CP_QRCode_BAL.BuildAndInsertQRCode(CVE_BLOQ, NUM_DOC)

                    Application.DoEvents()
                    ' DoEvents before and after lets the progress bar and window repaint around
                    ' the report call, which runs on the UI thread.
                    ReportFunctions.PerformReport(ReportInfo.Id, ParameterValues, 0)
                    Application.DoEvents()

                    Try
                        ' The QR records are removed right after the report returns; any failure
                        ' here is ignored, so the view still counts as done.
                        CLS_QRCodeBAL.DeleteQRCode(CVE_BLOQ, NUM_DOC)
                        CLS_CP_QRCode_BAL.DeleteQRCode(CVE_BLOQ, NUM_DOC)
                    Catch ex As Exception

                    End Try

                    ' One step for the one document processed, which fills the bar given the
                    ' maximum of 1.
                    XtraProgressControl1.PerformStep()
                    Application.DoEvents()
                Else
                    MessageBox.Show("Debe seleccionar una factura para visualizar.")
                End If
                XtraProgressControl1.Visible = False
                TempGridCheckMarksSelection.ClearSelection()
            Catch ex As Exception
                ' Errors, including those from the report or the QR inserts, are shown as a
                ' warning; Finally still restores the form state.
                MessageBox.Show(String.Format("ViewBarButtonItem_ItemClick: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Finally
                XtraProgressControl1.Visible = False
                ' Clearing the selection in Finally means each view starts from an empty
                ' selection, whatever the outcome.
                TempGridCheckMarksSelection.ClearSelection()
                MyBase.SetProgramMessage("")
                bEnableEvents = True
                Cursor = Cursors.Default
            End Try
        End If
    End Sub

    Private Sub XMLViewerBarButtonItem_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles XMLViewerBarButtonItem.ItemClick
        If bEnableEvents Then
            bEnableEvents = False
            Cursor = Cursors.WaitCursor
            Try
                MyBase.SetProgramMessage("Intentando visualizar el XML de la factura...")

                ' The whole check-mark selection and this form are passed to InvoiceFunctions,
                ' which decides what to open from them.
                InvoiceFunctions.ShowXML(TempGridCheckMarksSelection, Me)
            Catch ex As Exception
                MessageBox.Show(String.Format("XMLViewerBarButtonItem_ItemClick: {0}", ex.Message))
            Finally
                MyBase.SetProgramMessage("")
                bEnableEvents = True
                Cursor = Cursors.Default
            End Try
        End If
    End Sub

    Private Sub VerPDFFileBarButtonItem_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles VerPDFFileBarButtonItem.ItemClick
        If bEnableEvents Then
            bEnableEvents = False
            Cursor = Cursors.WaitCursor
            Try
                MyBase.SetProgramMessage("Intentando visualizar el PDF de la factura...")

                ' This button only becomes visible during Load when gGeneralConfig.SavePDFInDB is
                ' set.
                InvoiceFunctions.ShowPDF(TempGridCheckMarksSelection, Me)
            Catch ex As Exception
                MessageBox.Show(String.Format("VerPDFFileBarButtonItem_ItemClick: {0}", ex.Message))
            Finally
                MyBase.SetProgramMessage("")
                bEnableEvents = True
                Cursor = Cursors.Default
            End Try
        End If
    End Sub

    Private Sub ReSendBarButtonItem_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles ReSendBarButtonItem.ItemClick
        If bEnableEvents Then
            bEnableEvents = False
            Cursor = Cursors.WaitCursor
            Try
                MyBase.SetProgramMessage("Intentando reenviar las facturas seleccionadas...")
                ' Moves focus forward to the next control, so the focused editor is left before
                ' the selected rows are read for sending.
                ProcessTabKey(True)
                ' The progress control is passed along, so the send routine reports its own
                ' progress over the selected rows.
                CLS_Funciones.ReSendByEmail(TempGridCheckMarksSelection, XtraProgressControl1, False) ' No llevará PDF
            Catch ex As Exception
                MessageBox.Show(String.Format("ReSendBarButtonItem_ItemClick: {0}", ex.Message))
            Finally
                MyBase.SetProgramMessage("")
                bEnableEvents = True
                Cursor = Cursors.Default
            End Try
        End If
    End Sub

End Class
