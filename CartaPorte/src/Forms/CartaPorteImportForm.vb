' Lets a user pick one XML file or a folder of XML files, lists them in a grid, and then imports
' them through the CartaPorteCore business layer, showing a result row per file. Picking a file or
' a folder fills the grid with a two-column FileName/FilePath table and sets OnlyFile. The start
' button then swaps in the full result table and either imports the single file on the UI thread
' or starts a background thread that walks the folder. That thread reports its progress and
' results by raising CLS_BackgroundCallBack events, which EventCallBackGral dispatches by their
' StepCustom text. The flags bEnableEvents, CancelProcess and StartImportProcess coordinate the
' buttons, cancellation and row colouring.
Imports System.IO
Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid.Views.Grid
Imports LORVAVEX.MINETRA.Common
Imports LORVAVEX.MINETRA.WinForms.Common.Classes
Imports LORVAVEX.EVRERA.Controls
Imports LORVAVEX.EVRERA.BackgroundTask


Namespace Forms
Public Class CartaPorteImportForm
    Inherits LORVAVEX.MINETRA.WinForms.eBookGeneralRibbonForm

#Region "Variables Generales"
    ''' <summary>
    ''' True after a single file is chosen and False after a folder is listed;
    ''' StartImportBarButtonItem_ItemClick uses it to choose the synchronous or the threaded import.
    ''' </summary>
    Private OnlyFile As Boolean
    ''' <summary>
    ''' Holds the folder listing table built by GetDirectoryFiles, so its row count is the total
    ''' shown in progress messages even after the grid's DataSource is replaced.
    ''' </summary>
    Dim dtData As DataTable
    ''' <summary>
    ''' Set only when an import starts, so RowStyle highlights failed rows only once results exist,
    ''' not while the grid shows the plain listing.
    ''' </summary>
    Dim StartImportProcess As Boolean
    ''' <summary>
    ''' Set by the cancel button and read by the background loop in ImportFilesXML; each new file or
    ''' folder selection resets it to False.
    ''' </summary>
    Dim CancelProcess As Boolean
    Private LoadingSplash As CTRL_LoadingSplash

    Private CallBack As CLS_BackgroundCallBack

#End Region

#Region "Metodos"
    ''' <summary>
    '''     Metodo encargado de configurar eb la carga del formulario
    ''' </summary>
    Private Sub CartaPorteImportForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' bEnableEvents blocks re-entry while a handler runs, and the Finally block always turns
        ' it back on, even after an exception.
        If bEnableEvents Then
            bEnableEvents = False
            Cursor = Cursors.WaitCursor
            Try

                FormNameBarStaticItem.Caption = Name
                PathProcesadasTextEdit.Text = System.Environment.CurrentDirectory + "\EDICartaPorteXM\Procesadas"
                PathErrorTextEdit.Text = System.Environment.CurrentDirectory + "\EDICartaPorteXM\Errores"
                VerifyDirectories()
                VisibleFields(False)

                ' The callback and its handler must exist before any import starts, because
                ' ImportFilesXML reports everything through CallBack.FireEvent.
                CallBack = New CLS_BackgroundCallBack
                AddHandler CallBack.GralCallBack, AddressOf EventCallBackGral

                dtData = New DataTable()

                LoadingSplash = New CTRL_LoadingSplash(Me, CTRL_LoadingSplash.eLoadingType.Circle)
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Informacion", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Finally
                bEnableEvents = True
                Cursor = Cursors.Default
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Receives the messages raised by ImportFilesXML and turns each StepCustom value into a
    ''' splash, progress, grid or message update; an unknown step is ignored.
    ''' </summary>
    Private Sub EventCallBackGral(sender As Object, e As CLS_BackgroundResponse)
        Try
            Select Case e.Response.StepCustom
                Case "SHOWMSSG"
                    MessageBox.Show(e.Response.MssgGral, "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Case "SHOWSPLASH"
                    LoadingSplash.Show(e.Response.MssgGral, e.Response.MssgDet)
                Case "PROGRESS"
                    ' The counter is shown one-based, and the percentage is worked out from the
                    ' zero-based index, for example index 2 of 10 listed files gives "Procesando
                    ' 3/10" and 20; Math.Max keeps an empty listing from dividing by zero.
                    LoadingSplash.SetDescription(String.Format("Procesando {0}/{1}", e.Response.IntValue + 1, dtData.Rows.Count))
                    LoadingSplash.SetProgressValue(CInt((100 * e.Response.IntValue) / Math.Max(1, dtData.Rows.Count)))
                Case "UPDATEGRID"
                    If Not e.Response.TableValue Is Nothing AndAlso Not e.Response.TableValue.Rows(0) Is Nothing Then
                        ' ImportRow copies the first result row into the grid's current table,
                        ' filling the columns whose names match those built by CreateSourceTable.
                        TryCast(ValidatedFilesGridControl.DataSource, DataTable).ImportRow(e.Response.TableValue.Rows(0))
                    End If
                Case "HIDESPLASH"
                    LoadingSplash.Hide()
                Case "PROGRAMMESSAGE"
                    SetProgramMessage(e.Response.MssgGral)
            End Select
        Catch ex As Exception
            MessageBox.Show(String.Format("EventCallBackGral: {0}", ex.Message))
        End Try
    End Sub

    Private Sub ImportXMLBarButtonItem_ItemClick(sender As Object, e As ItemClickEventArgs) Handles ImportXMLBarButtonItem.ItemClick
        If bEnableEvents Then
            bEnableEvents = False
            Cursor = Cursors.WaitCursor
            Try

                Dim FilePath = CLS_FileAccess.PerformOpenFileDialog("Carga de xml", "xml files (*.xml)|*.xml", ".xml")

                ' Exit Sub inside the Try still runs the Finally block, so a cancelled dialog
                ' re-enables events and restores the cursor.
                If String.IsNullOrWhiteSpace(FilePath) Then Exit Sub

                If MessageBox.Show("¿Desea Cargar el archivo seleccionado?" + vbNewLine + FilePath.Trim, "Información", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
                    VisibleFields(False)
                    ' The grid gets the two-column listing table first, because ImportDocumentGrid
                    ' adds the row for the chosen file to whatever table is currently bound.
                    ValidatedFilesGridControl.DataSource = CreateSourceTableInitial()
                    ImportDocumentGrid(FilePath)
                    ValidatedFilesGridView.OptionsView.ShowPreview = False
                    CancelProcess = False
                    OnlyFile = True
                End If

            Catch ex As Exception
                MessageBox.Show(ex.Message & vbNewLine & ex.StackTrace, "Informacion", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Finally
                bEnableEvents = True
                Cursor = Cursors.Default
            End Try
        End If
    End Sub

    Private Sub DirectoryBarButtonItem_ItemClick(sender As Object, e As ItemClickEventArgs) Handles DirectoryBarButtonItem.ItemClick
        If bEnableEvents Then
            bEnableEvents = False
            Cursor = Cursors.WaitCursor
            Try

                Dim Directory = CLS_Directory.SelectPath()

                If String.IsNullOrEmpty(Directory) Then Exit Sub

                ' The folder is listed recursively by GetDirectoryFiles, so files in subfolders
                ' are also included.
                If MessageBox.Show("¿Desea Cargar los archivos xml de la carpeta seleccionada ?" + vbNewLine + Directory.Trim, "Información", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
                    VisibleFields(False)
                    ValidatedFilesGridControl.DataSource = New DataTable
                    StartImportProcess = False
                    CancelProcess = False
                    ValidatedFilesGridView.OptionsView.ShowPreview = False
                    GetDirectoryFiles(Directory)
                End If

            Catch ex As Exception
                MessageBox.Show(String.Format("DirectoryBarButtonItem_ItemClick: {0}", ex.Message), "Informacion", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Finally
                bEnableEvents = True
                Cursor = Cursors.Default
            End Try
        End If
    End Sub

    Private Sub StartImportBarButtonItem_ItemClick(sender As Object, e As ItemClickEventArgs) Handles StartImportBarButtonItem.ItemClick
        If bEnableEvents Then
            bEnableEvents = False
            Cursor = Cursors.WaitCursor
            Try

                ' The first listed path is read before the DataSource is replaced below, since the
                ' new result table starts empty; an empty grid gives no path and the handler
                ' returns.
                Dim FilePath As String = CStr(ValidatedFilesGridView.GetRowCellValue(0, "FilePath"))

                If String.IsNullOrEmpty(FilePath) Then Exit Sub

                If MessageBox.Show("¿Desea iniciar la importación de los xml?", "Información", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then

                    ValidatedFilesGridControl.DataSource = New DataTable
                    ValidatedFilesGridControl.DataSource = CreateSourceTable()
                    VisibleFields(True)
                    StartImportProcess = True
                    ValidatedFilesGridView.OptionsView.ShowPreview = True
                    ' A single file is imported synchronously and its result table replaces the
                    ' grid, while folder mode runs ImportFilesXML on a separate thread started
                    ' through CallBack.RunMethod.
                    If OnlyFile Then
                        ImportFileXml(FilePath)
                    Else
                        CallBack.RunMethod(New Threading.Thread(Sub() ImportFilesXML(FilePath)))
                    End If

                Else
                    Exit Sub
                End If

            Catch ex As Exception
                ' The wrapped exception is rethrown to the caller of the event, but the Finally
                ' block still re-enables events and restores the cursor.
                Throw New Exception(String.Format("StartImportBarButtonItem_ItemClick: {0}", ex.Message))
            Finally
                bEnableEvents = True
                Cursor = Cursors.Default
            End Try
        End If
    End Sub

    Private Sub CancelImportBarButtonItem_ItemClick(sender As Object, e As ItemClickEventArgs) Handles CancelImportBarButtonItem.ItemClick
        Try
            ' Cancelling is offered only while the background thread is alive; it just sets
            ' CancelProcess, and the loop then skips the files it has not yet reached.
            If Not CallBack.ThreadToRun Is Nothing Then
                If CallBack.ThreadToRun.IsAlive Then
                    If MessageBox.Show("¿Desea cancelar la importación de los xml?", "Información", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
                        CancelProcess = True
                    End If
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(String.Format("CancelImportBarButtonItem_ItemClick: {0}", ex.Message), "Informacion", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub ValidatedFilesGridView_RowStyle(sender As Object, e As RowStyleEventArgs) Handles ValidatedFilesGridView.RowStyle
        Try
            ' Negative row handles are not data rows, so they are skipped, as are rows whose
            ' IsImport is DBNull; the value is stored as text, and CBool converts "True" or
            ' "False".
            If e.RowHandle >= 0 AndAlso Not IsDBNull(ValidatedFilesGridView.GetRowCellValue(e.RowHandle, ValidatedFilesGridView.Columns("IsImport"))) Then
                Dim IsImported = CBool(ValidatedFilesGridView.GetRowCellValue(e.RowHandle, ValidatedFilesGridView.Columns("IsImport")))
                If Not IsImported AndAlso StartImportProcess Then
                    ' Failed rows get a gradient from Salmon to SeaShell; imported rows keep the
                    ' default appearance.
                    e.Appearance.BackColor = Color.Salmon
                    e.Appearance.BackColor2 = Color.SeaShell
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(String.Format("ValidatedFilesGridView_RowStyle: {0}", ex.Message), "Informacion", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Function CreateSourceTable() As DataTable
        Dim dt = New DataTable

        ' Each DataColumn created by name has the String type, and these names must match the
        ' columns of the business layer's result rows so that ImportRow in the UPDATEGRID step
        ' fills them.
        Dim Columns As String() = {
            "FileName", "Version", "IdentificadorUUID", "S_NumeroGuiaIdentificacion", "S_DescripcionGuiaIdentificacion", "S_PesoGuiaIdentificacion",
            "Instruccion", "S_RFCRemitente", "RFCContratante", "RFCPagador", "IDRemitente", "IDContratante", "IDPagador", "SecuenciaEntradaOSalidaDelPais",
            "S_NombreRemitente", "S_NumRegIdTrib", "S_ResidenciaFiscal", "S_TranspInternacional", "S_EntradaMercancia", "S_SalidaMercancia", "S_ViaEntrada",
            "S_ViaSalida", "S_PaisOrigen", "S_PaisDestino", "ResultMessage", "FilePath", "IsImport"
                              }

        For Each item In Columns
            Dim column = New DataColumn(item)
            dt.Columns.Add(column)
        Next

        Return dt
    End Function
    ''' <summary>
    ''' Grid table for the listing shown before an import starts, with only the file name and the
    ''' full path.
    ''' </summary>
    Private Function CreateSourceTableInitial() As DataTable
        Dim dt = New DataTable

        Dim Columns As String() = {"FileName", "FilePath"
                              }

        For Each item In Columns
            Dim column = New DataColumn(item)
            dt.Columns.Add(column)
        Next

        Return dt
    End Function

    Private Sub GetDirectoryFiles(Directory As String)
        Try
            SetProgramMessage("Obteniendo información del directorio...")
            Dim FuncionesEDICP As New EDICartaPorteCore.Funciones.FuncionesEDICP()
            Dim FileList As FileInfo()
            OnlyFile = False
            ' Listing is recursive and matches only the .xml extension; if nothing is found the
            ' grid keeps the empty table its caller bound and dtData is left unchanged.
            FileList = (New DirectoryInfo(Directory)).GetFiles("*.xml", SearchOption.AllDirectories)
            If FileList.Length <= 0 Then Exit Sub
            ValidatedFilesGridControl.DataSource = CreateSourceTableInitial()
            For Each item In FileList
                ImportDocumentGrid(item.FullName)
            Next
            ' dtData keeps this listing table so the PROGRESS step can show totals after the grid
            ' has been switched to the result table.
            dtData = TryCast(ValidatedFilesGridControl.DataSource, DataTable)

        Catch ex As Exception
            Throw New Exception(String.Format("GetDirectoryFiles: {0}", ex.Message))
        Finally
            ' The status message is cleared in Finally, so it is removed even when the listing
            ' fails.
            SetProgramMessage("")
        End Try
    End Sub

    Private Sub ImportDocumentGrid(FilePath As Object)

        Dim EDICartaPorteBAL As New CartaPorteCore.BusinessLayer.CLS_EDICartaPorte_BAL
        ' The current grid table is passed in, and DataRowCollection.Add accepts only a row
        ' created from that same table, so the returned row must come from it; Nothing means no
        ' row is added for that file.
        Dim Row = EDICartaPorteBAL.ImportDocumentGrid(CStr(FilePath), TryCast(ValidatedFilesGridControl.DataSource, DataTable))
        If Row IsNot Nothing Then
            TryCast(ValidatedFilesGridControl.DataSource, DataTable).Rows.Add(Row)
        End If
    End Sub

    Private Sub VerifyDirectories()
        ' Ensures the working folder and its two subfolders exist under the process's current
        ' directory; CreateDirectory is called only for the missing ones.
        Dim Directory = System.Environment.CurrentDirectory + "\EDICartaPorteXML"
        Dim DirectoryProcesados = Directory + "\Procesados"
        Dim DirectoryErrores = Directory + "\Errores"

        If Not IO.Directory.Exists(Directory) Then IO.Directory.CreateDirectory(System.Environment.CurrentDirectory + "\EDICartaPorteXML")
        If Not IO.Directory.Exists(DirectoryProcesados) Then IO.Directory.CreateDirectory(DirectoryProcesados)
        If Not IO.Directory.Exists(DirectoryErrores) Then IO.Directory.CreateDirectory(DirectoryErrores)
    End Sub

    ''' <summary>
    ''' Runs on the background thread. It raises SHOWSPLASH first and HIDESPLASH in Finally, so the
    ''' splash is hidden whether the loop ends, is cancelled or fails; an exception is sent back as
    ''' a SHOWMSSG step.
    ''' </summary>
    Private Sub ImportFilesXML(FilePath As String)
        Try
            CallBack.FireEvent(New CLS_BackgroundResponseInfo With {.StepCustom = "SHOWSPLASH", .MssgGral = "Por favor espere...", .MssgDet = "Importando registros"})

            Dim EDICartaPorteBAL As New CartaPorteCore.BusinessLayer.CLS_EDICartaPorte_BAL
            ' Folder mode imports from the folder holding the first row's file, e.g. "C:\in\a.xml"
            ' gives "C:\in\". A path with no "\" or "/" leaves Folder empty, and the guard below returns.
            Dim FileName = FilePath.Split("\"c, "/"c).Last
            Dim Folder = FilePath.Replace(FileName, "")
            Dim TableValidate As DataTable = TryCast(ValidatedFilesGridControl.DataSource, DataTable)

            If String.IsNullOrWhiteSpace(Folder) Then Exit Sub

            Dim FileList As FileInfo()
            Dim FolderInfo = New DirectoryInfo(Folder)

            FileList = FolderInfo.GetFiles("*.xml", SearchOption.AllDirectories)

            If FileList.Length <= 0 Then Exit Sub

            Dim indexDoc As Integer = 0

            For Each Archivo In FileList
                ' Once CancelProcess is set the loop still runs to the end of the list but does no
                ' more work; the files already imported stay in the grid.
                If CancelProcess = False Then
                    CallBack.FireEvent(New CLS_BackgroundResponseInfo With {.StepCustom = "PROGRESS", .IntValue = indexDoc})
                    ' Each file is inserted first, and the returned document info is passed to
                    ' ImportDocument, which builds the result table whose first row is sent to the
                    ' grid.
                    Dim DocumentInfo As CartaPorteCore.EntityObjects.CLS_EDICartaPorte_Info = EDICartaPorteBAL.InsertCCartaPorteByEDI(Archivo.FullName, Nothing)
                    Dim resultTable = EDICartaPorteBAL.ImportDocument(Archivo.FullName, DocumentInfo, TableValidate)
                    CallBack.FireEvent(New CLS_BackgroundResponseInfo With {.StepCustom = "UPDATEGRID", .TableValue = resultTable})
                    indexDoc += 1
                End If
            Next
        Catch ex As Exception
            CallBack.FireEvent(New CLS_BackgroundResponseInfo With {.StepCustom = "SHOWMSSG", .MssgGral = ex.Message})
        Finally
            CallBack.FireEvent(New CLS_BackgroundResponseInfo With {.StepCustom = "HIDESPLASH"})
        End Try
    End Sub

    ''' <summary>
    ''' Single-file import on the UI thread: insert, then import, then bind the returned table
    ''' directly to the grid, replacing the empty result table.
    ''' </summary>
    Private Sub ImportFileXml(FilePath As String)
        Try
            ' Inserta el DocumentInfo
            Dim EDICartaPorteBAL As New CartaPorteCore.BusinessLayer.CLS_EDICartaPorte_BAL
            Dim TableValidate As DataTable = TryCast(ValidatedFilesGridControl.DataSource, DataTable)
            Dim DocumentInfo As CartaPorteCore.EntityObjects.CLS_EDICartaPorte_Info = EDICartaPorteBAL.InsertCCartaPorteByEDI(FilePath, Nothing) ' Captura el DocumentInfo insertado
            Dim resultTable = EDICartaPorteBAL.ImportDocument(FilePath, DocumentInfo, TableValidate)
            ValidatedFilesGridControl.DataSource = resultTable
        Catch ex As Exception
            ' The error is wrapped with this method's name and rethrown to
            ' StartImportBarButtonItem_ItemClick.
            Throw New Exception(String.Format("ImportFileXml: {0}", ex.Message))
        End Try
    End Sub

    ''' <summary>
    ''' Shows or hides the four result columns, which are hidden while the grid holds only the
    ''' listing and shown once an import starts.
    ''' </summary>
    Private Sub VisibleFields(IsVisible As Boolean)
        RFCRemitenteGridColumn.Visible = IsVisible
        NombreRemitenteGridColumn.Visible = IsVisible
        TranspInternacionalGridColumn.Visible = IsVisible
        ImportGridColumn.Visible = IsVisible
    End Sub

#End Region

End Class
End Namespace
