' Shows a fixed list of catalogs in a DataTable, starts a background download of them, and updates
' each catalog's row and a progress splash as the download reports back. DescargarCatalogos runs
' CatalogosBAL.DescargarCatalogos on a new thread and passes it CallBack. The download raises
' GralCallBack with a step name, and CallBack_GralCallBack turns each step into row updates,
' splash changes or message boxes. ProcessTableStructure fills the backing field of ProcessTable,
' so calling it builds the table that progress events look up. bEnableEvents is shared between the
' start method and the SHOWLOADING/HIDELOADING steps, so a second download cannot start while one
' is running.
Imports CartaPorteCore
Imports CartaPorteCore.BusinessLayer
Imports CartaPorteCore.General
Imports LORVAVEX.PROCNASA.BackgroundTask
Imports LORVAVEX.PROCNASA.Controls

Namespace Controles
Public Class CTRL_ImportacionCatalogo

#Region "Properties"
    Private ProcessCatalogo As DataTable
    ''' <summary>
    ''' Business object that performs the download. It receives CallBack so it can report each
    ''' catalog's result and the loading steps back to this control.
    ''' </summary>
    Dim CatalogosBAL As New BusinessLayer.CLS_Catalogos_BAL
    ''' <summary>
    ''' This field-initialized instance is replaced in the Load handler, and GralCallBack is
    ''' subscribed only on the replacement. Load must run before DescargarCatalogos for any step to
    ''' reach this control.
    ''' </summary>
    Dim CallBack As New CLS_BackgroundCallBack
    ''' <summary>
    ''' Gate for starting a download: True means idle. It is cleared when a download starts and on
    ''' SHOWLOADING. It is set again only by HIDELOADING or by a failure to start the thread.
    ''' </summary>
    Dim bEnableEvents As Boolean = True
    ''' <summary>
    ''' Splash attached to this control, centered horizontally. The callback handler reuses it for
    ''' every show, hide, description and progress update.
    ''' </summary>
    Dim splash As New CTRL_LoadingSplash(Me, CTRL_LoadingSplash.eLoadingType.Windows, DevExpress.Utils.HorzAlignment.Center)

#End Region


#Region "ProcessTable"
    Sub New()
        ' Llamada necesaria para el diseñador.
        InitializeComponent()
        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

    End Sub
    ''' <summary>
    ''' These constants name the columns when the table is built and when rows are written. The
    ''' filter strings in the callback handler spell out "Catalogo" and "Mensaje" literally, so
    ''' renaming a constant also needs those strings changed.
    ''' </summary>
    Public Class ColumnNames
        Public Const Catalogo As String = "Catalogo"
        Public Const Estatus As String = "Estatus"
        Public Const Mensaje As String = "Mensaje"

    End Class
    ''' <summary>
    ''' The auto-property's backing field _ProcessTable is written directly by
    ''' ProcessTableStructure. The callback handler, SetMessage and SetStatus all read the table
    ''' through this property, so assigning a different table redirects every update.
    ''' </summary>
    Public Property ProcessTable As DataTable
#End Region

    ''' <summary>
    ''' Subscribes the step handler on a fresh callback object each time the control loads, before
    ''' any download can report through it.
    ''' </summary>
    Private Sub CTRL_ImportacionCatalogo_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        CallBack = New CLS_BackgroundCallBack

        AddHandler CallBack.GralCallBack, AddressOf CallBack_GralCallBack

    End Sub
    ''' <summary>
    ''' Steps are matched by exact, case-sensitive string, and any other StepCustom value is
    ''' ignored. Any exception while handling a step, including those rethrown by SetMessage or
    ''' SetStatus, ends up in the catch below.
    ''' </summary>
    Private Sub CallBack_GralCallBack(sender As Object, e As CLS_BackgroundResponse)
        Try
            Select Case e.Response.StepCustom
                Case "PROGRESS"
                    ' The result object carries the catalog name, its message and its status enum
                    ' for one finished catalog.
                    Dim oCatalogo As CLS_Catalogos_BAL.DescargaCatalogoResult
                    Dim sRows() As DataRow
                    Dim RowIndex As Integer
                    If e.Response.Obj IsNot Nothing Then
                        ' Late-bound conversion from Obj. If the object is not a
                        ' DescargaCatalogoResult, the conversion throws and the catch shows it as
                        ' an error box.
                        oCatalogo = e.Response.Obj
                        ' The lookup matches on the exact catalog name reported by the download,
                        ' and only the first match is updated. Names added in
                        ' ProcessTableStructure must match those names and stay unique.
                        ' ProcessTable must already be assigned when PROGRESS arrives, because
                        ' this line reads it without a null check. When no row matches, nothing is
                        ' updated, but the progress below is still recalculated.
                        sRows = ProcessTable.Select(String.Format("Catalogo = '{0}'", oCatalogo.Catalogo))
                        If sRows.Count > 0 Then
                            ' SetMessage and SetStatus take a row position, so the matched row is
                            ' turned back into its index in the table.
                            RowIndex = ProcessTable.Rows.IndexOf(sRows(0))
                            ' The message is what marks a catalog as processed for the progress
                            ' count below. A result with an empty message updates the status image
                            ' but does not advance the bar.
                            Call SetMessage(RowIndex, oCatalogo.Mensaje)
                            Call SetStatus(RowIndex, oCatalogo.Estatus)
                        End If
                    End If
                    ' Unlike the lookup above, this part tolerates a missing or empty table and
                    ' simply leaves the splash as it was.
                    If ProcessTable IsNot Nothing AndAlso ProcessTable.Rows.Count > 0 Then
                        ' Counts rows whose Mensaje is neither DBNull nor empty.
                        ' ProcessTableStructure leaves Mensaje as DBNull, so a freshly built table
                        ' counts zero.
                        Dim sRowsProcessed() As DataRow = ProcessTable.Select("isnull([Mensaje],'') <> ''")
                        ' With the 63 rows built by ProcessTableStructure and 21 messages set, 100
                        ' / 63 * 21 is about 33.33. The division is done in Double before being
                        ' stored as Decimal.
                        Dim ItemProgress As Decimal = 100 / ProcessTable.Rows.Count * sRowsProcessed.Count
                        ' Shows, for example, "Procesando 21 de 63". The processed figure counts
                        ' messages set, not the order in which results arrived.
                        splash.SetDescription(String.Format("Procesando {0} de {1}", sRowsProcessed.Count, ProcessTable.Rows.Count))
                        ' Math.Min keeps the value at or below 100. Convert.ToInt32 rounds to the
                        ' nearest integer with ties to even, so 33.33 becomes 33.
                        splash.SetProgressValue(Convert.ToInt32(Math.Min(ItemProgress, 100)))
                    End If
                ' Clearing the gate here also blocks a start when the loading step is raised by
                ' the download itself. The bar is reset before the splash appears, so it does not
                ' show the previous run's value.
                Case "SHOWLOADING"
                    bEnableEvents = False
                    splash.SetProgressValue(0)
                    splash.Show()
                ' Only this step reopens the gate for a new download, so a run that never sends
                ' HIDELOADING leaves DescargarCatalogos doing nothing.
                Case "HIDELOADING"
                    bEnableEvents = True
                    splash.Hide()
                ' Forces the bar to 100 even if some catalogs never reported a message. The
                ' summary box appears only when StrValue has visible text.
                Case "FINISHED"
                    splash.SetProgressValue(100)
                    If Not String.IsNullOrWhiteSpace(e.Response.StrValue) Then MessageBox.Show(e.Response.StrValue, "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Only shows a warning. It neither hides the splash nor reopens the gate; that is
                ' left to HIDELOADING.
                Case "ERROR"
                    If Not String.IsNullOrWhiteSpace(e.Response.StrValue) Then MessageBox.Show(e.Response.StrValue, "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Select
        Catch ex As Exception
            ' Prefixes the handler name so the box identifies where a failed row update or
            ' conversion came from.
            MessageBox.Show(String.Format("CallBack_GralCallBack: {0}", ex.Message), "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Asks the callback object to stop the running work, and shows any failure as a warning. It
    ''' does not itself hide the splash or reset bEnableEvents.
    ''' </summary>
    Public Sub Cancelar()
        Try
            CallBack.Abort()
        Catch ex As Exception
            MessageBox.Show(String.Format("Cancelar: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub


    ''' <summary>
    ''' Returns silently when a download is already marked as running. The flag is cleared before
    ''' the thread is started, so a second call made right away finds the gate closed.
    ''' </summary>
    Public Sub DescargarCatalogos()
        If bEnableEvents Then
            bEnableEvents = False
            Try
                ' The lambda reads the CatalogosBAL and CallBack fields when the thread runs, so
                ' it uses whatever instances the fields hold at that time. RunMethod receives the
                ' unstarted thread.
                CallBack.RunMethod(New System.Threading.Thread(Sub()
                                                                   CatalogosBAL.DescargarCatalogos(CallBack)
                                                               End Sub))
            Catch ex As Exception
                ' Reopens the gate only when handing the thread to RunMethod fails synchronously.
                ' Errors raised inside the download arrive instead as the ERROR step.
                bEnableEvents = True
                MessageBox.Show(String.Format("DescargarCatalogos: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Builds or resets the table of catalogs and returns the same instance that ProcessTable
    ''' exposes. Calling it again keeps the schema, rebuilds all 63 rows and discards any messages
    ''' or statuses from a previous run. The row order sets the indexes later used by SetMessage and
    ''' SetStatus.
    ''' </summary>
    Public Function ProcessTableStructure() As DataTable
        Dim Row As DataRow

        ' Reuses an existing table instead of creating a new one, so anything already holding a
        ' reference to it sees the rebuilt rows.
        If _ProcessTable Is Nothing Then _ProcessTable = New DataTable
        ' Columns are added only when the table has none, which keeps repeated calls from adding
        ' duplicate columns.
        If _ProcessTable.Columns.Count = 0 Then
            _ProcessTable.Columns.Add(ColumnNames.Catalogo, Type.GetType("System.String"))
            ' The status is stored as PNG bytes produced by GetImageFromCollection, not as the
            ' enum value.
            _ProcessTable.Columns.Add(ColumnNames.Estatus, Type.GetType("System.Byte[]"))
            _ProcessTable.Columns.Add(ColumnNames.Mensaje, Type.GetType("System.String"))
        End If
        ' Removes every row but keeps the columns, so each call starts from a complete,
        ' unprocessed list.
        _ProcessTable.Rows.Clear()

        ' Each row starts with the None status image and a DBNull message, which the progress
        ' filter counts as not yet processed.
        Row = _ProcessTable.NewRow
        Row(ColumnNames.Catalogo) = "CFDIAduana"
        Row(ColumnNames.Estatus) = GetImageFromCollection(CLS_Enumeradores.eStatusStepType.None)
        _ProcessTable.Rows.Add(Row)


        Row = _ProcessTable.NewRow
        Row(ColumnNames.Catalogo) = "CFDIClaveProdServ"
        Row(ColumnNames.Estatus) = GetImageFromCollection(CLS_Enumeradores.eStatusStepType.None)
        _ProcessTable.Rows.Add(Row)


        Row = _ProcessTable.NewRow
        Row(ColumnNames.Catalogo) = "CFDIClaveUnidad"
        Row(ColumnNames.Estatus) = GetImageFromCollection(CLS_Enumeradores.eStatusStepType.None)
        _ProcessTable.Rows.Add(Row)


        Row = _ProcessTable.NewRow
        Row(ColumnNames.Catalogo) = "CFDICodigoPostal"
        Row(ColumnNames.Estatus) = GetImageFromCollection(CLS_Enumeradores.eStatusStepType.None)
        _ProcessTable.Rows.Add(Row)


        Row = _ProcessTable.NewRow
        Row(ColumnNames.Catalogo) = "CFDICodigoPostal2"
        Row(ColumnNames.Estatus) = GetImageFromCollection(CLS_Enumeradores.eStatusStepType.None)
        _ProcessTable.Rows.Add(Row)


        Row = _ProcessTable.NewRow
        Row(ColumnNames.Catalogo) = "CFDIFormaPago"
        Row(ColumnNames.Estatus) = GetImageFromCollection(CLS_Enumeradores.eStatusStepType.None)
        _ProcessTable.Rows.Add(Row)


        Row = _ProcessTable.NewRow
        Row(ColumnNames.Catalogo) = "CFDIImpuesto"
        Row(ColumnNames.Estatus) = GetImageFromCollection(CLS_Enumeradores.eStatusStepType.None)
        _ProcessTable.Rows.Add(Row)


        Row = _ProcessTable.NewRow
        Row(ColumnNames.Catalogo) = "CFDIMetodoPago"
        Row(ColumnNames.Estatus) = GetImageFromCollection(CLS_Enumeradores.eStatusStepType.None)
        _ProcessTable.Rows.Add(Row)


        Row = _ProcessTable.NewRow
        Row(ColumnNames.Catalogo) = "CFDIMoneda"
        Row(ColumnNames.Estatus) = GetImageFromCollection(CLS_Enumeradores.eStatusStepType.None)
        _ProcessTable.Rows.Add(Row)


        Row = _ProcessTable.NewRow
        Row(ColumnNames.Catalogo) = "CFDINumPedimentoAduana"
        Row(ColumnNames.Estatus) = GetImageFromCollection(CLS_Enumeradores.eStatusStepType.None)
        _ProcessTable.Rows.Add(Row)


        Row = _ProcessTable.NewRow
        Row(ColumnNames.Catalogo) = "CFDIPais"
        Row(ColumnNames.Estatus) = GetImageFromCollection(CLS_Enumeradores.eStatusStepType.None)
        _ProcessTable.Rows.Add(Row)


        Row = _ProcessTable.NewRow
        Row(ColumnNames.Catalogo) = "CFDIPatenteAduanal"
        Row(ColumnNames.Estatus) = GetImageFromCollection(CLS_Enumeradores.eStatusStepType.None)
        _ProcessTable.Rows.Add(Row)


        Row = _ProcessTable.NewRow
        Row(ColumnNames.Catalogo) = "CFDIRegimenFiscal"
        Row(ColumnNames.Estatus) = GetImageFromCollection(CLS_Enumeradores.eStatusStepType.None)
        _ProcessTable.Rows.Add(Row)


        Row = _ProcessTable.NewRow
        Row(ColumnNames.Catalogo) = "CFDITipoComprobante"
        Row(ColumnNames.Estatus) = GetImageFromCollection(CLS_Enumeradores.eStatusStepType.None)
        _ProcessTable.Rows.Add(Row)


        Row = _ProcessTable.NewRow
        Row(ColumnNames.Catalogo) = "CFDITipoFactor"
        Row(ColumnNames.Estatus) = GetImageFromCollection(CLS_Enumeradores.eStatusStepType.None)
        _ProcessTable.Rows.Add(Row)


        Row = _ProcessTable.NewRow
        Row(ColumnNames.Catalogo) = "CFDITipoRelacion"
        Row(ColumnNames.Estatus) = GetImageFromCollection(CLS_Enumeradores.eStatusStepType.None)
        _ProcessTable.Rows.Add(Row)


        Row = _ProcessTable.NewRow
        Row(ColumnNames.Catalogo) = "CFDIUsoCfdi"
        Row(ColumnNames.Estatus) = GetImageFromCollection(CLS_Enumeradores.eStatusStepType.None)
        _ProcessTable.Rows.Add(Row)


        Row = _ProcessTable.NewRow
        Row(ColumnNames.Catalogo) = "CCEColonia"
        Row(ColumnNames.Estatus) = GetImageFromCollection(CLS_Enumeradores.eStatusStepType.None)
        _ProcessTable.Rows.Add(Row)


        Row = _ProcessTable.NewRow
        Row(ColumnNames.Catalogo) = "CCEEstado"
        Row(ColumnNames.Estatus) = GetImageFromCollection(CLS_Enumeradores.eStatusStepType.None)
        _ProcessTable.Rows.Add(Row)


        Row = _ProcessTable.NewRow
        Row(ColumnNames.Catalogo) = "CCEIncoterm"
        Row(ColumnNames.Estatus) = GetImageFromCollection(CLS_Enumeradores.eStatusStepType.None)
        _ProcessTable.Rows.Add(Row)


        Row = _ProcessTable.NewRow
        Row(ColumnNames.Catalogo) = "CCELocalidad"
        Row(ColumnNames.Estatus) = GetImageFromCollection(CLS_Enumeradores.eStatusStepType.None)
        _ProcessTable.Rows.Add(Row)


        Row = _ProcessTable.NewRow
        Row(ColumnNames.Catalogo) = "CCEMotivoTraslado"
        Row(ColumnNames.Estatus) = GetImageFromCollection(CLS_Enumeradores.eStatusStepType.None)
        _ProcessTable.Rows.Add(Row)


        Row = _ProcessTable.NewRow
        Row(ColumnNames.Catalogo) = "CCEMunicipio"
        Row(ColumnNames.Estatus) = GetImageFromCollection(CLS_Enumeradores.eStatusStepType.None)
        _ProcessTable.Rows.Add(Row)


        Row = _ProcessTable.NewRow
        Row(ColumnNames.Catalogo) = "CCEUnidadAduana"
        Row(ColumnNames.Estatus) = GetImageFromCollection(CLS_Enumeradores.eStatusStepType.None)
        _ProcessTable.Rows.Add(Row)


        Row = _ProcessTable.NewRow
        Row(ColumnNames.Catalogo) = "CCEFraccionArancelaria"
        Row(ColumnNames.Estatus) = GetImageFromCollection(CLS_Enumeradores.eStatusStepType.None)
        _ProcessTable.Rows.Add(Row)


        Row = _ProcessTable.NewRow
        Row(ColumnNames.Catalogo) = "CFDIExportacion"
        Row(ColumnNames.Estatus) = GetImageFromCollection(CLS_Enumeradores.eStatusStepType.None)
        _ProcessTable.Rows.Add(Row)


        Row = _ProcessTable.NewRow
        Row(ColumnNames.Catalogo) = "CFDIPeriodicidad"
        Row(ColumnNames.Estatus) = GetImageFromCollection(CLS_Enumeradores.eStatusStepType.None)
        _ProcessTable.Rows.Add(Row)


        Row = _ProcessTable.NewRow
        Row(ColumnNames.Catalogo) = "CFDIMeses"
        Row(ColumnNames.Estatus) = GetImageFromCollection(CLS_Enumeradores.eStatusStepType.None)
        _ProcessTable.Rows.Add(Row)


        Row = _ProcessTable.NewRow
        Row(ColumnNames.Catalogo) = "ObjetoImpuesto"
        Row(ColumnNames.Estatus) = GetImageFromCollection(CLS_Enumeradores.eStatusStepType.None)
        _ProcessTable.Rows.Add(Row)


        ' The catalog names from here on follow a different naming pattern. The download must
        ' report names exactly as written here for the row lookup to find them.
        Row = _ProcessTable.NewRow
        Row(ColumnNames.Catalogo) = "c_CartaPorteCatalogosVersiones"
        Row(ColumnNames.Estatus) = GetImageFromCollection(CLS_Enumeradores.eStatusStepType.None)
        _ProcessTable.Rows.Add(Row)

        Row = _ProcessTable.NewRow
        Row(ColumnNames.Catalogo) = "c_CveTransporte"
        Row(ColumnNames.Estatus) = GetImageFromCollection(CLS_Enumeradores.eStatusStepType.None)
        _ProcessTable.Rows.Add(Row)

        Row = _ProcessTable.NewRow
        Row(ColumnNames.Catalogo) = "c_TipoEstacion"
        Row(ColumnNames.Estatus) = GetImageFromCollection(CLS_Enumeradores.eStatusStepType.None)
        _ProcessTable.Rows.Add(Row)

        Row = _ProcessTable.NewRow
        Row(ColumnNames.Catalogo) = "c_Estaciones"
        Row(ColumnNames.Estatus) = GetImageFromCollection(CLS_Enumeradores.eStatusStepType.None)
        _ProcessTable.Rows.Add(Row)

        Row = _ProcessTable.NewRow
        Row(ColumnNames.Catalogo) = "c_ClaveUnidadPeso"
        Row(ColumnNames.Estatus) = GetImageFromCollection(CLS_Enumeradores.eStatusStepType.None)
        _ProcessTable.Rows.Add(Row)

        Row = _ProcessTable.NewRow
        Row(ColumnNames.Catalogo) = "c_ClaveProdServCP"
        Row(ColumnNames.Estatus) = GetImageFromCollection(CLS_Enumeradores.eStatusStepType.None)
        _ProcessTable.Rows.Add(Row)

        Row = _ProcessTable.NewRow
        Row(ColumnNames.Catalogo) = "c_MaterialPeligroso"
        Row(ColumnNames.Estatus) = GetImageFromCollection(CLS_Enumeradores.eStatusStepType.None)
        _ProcessTable.Rows.Add(Row)

        Row = _ProcessTable.NewRow
        Row(ColumnNames.Catalogo) = "c_TipoEmbalaje"
        Row(ColumnNames.Estatus) = GetImageFromCollection(CLS_Enumeradores.eStatusStepType.None)
        _ProcessTable.Rows.Add(Row)

        Row = _ProcessTable.NewRow
        Row(ColumnNames.Catalogo) = "c_TipoPermiso"
        Row(ColumnNames.Estatus) = GetImageFromCollection(CLS_Enumeradores.eStatusStepType.None)
        _ProcessTable.Rows.Add(Row)

        Row = _ProcessTable.NewRow
        Row(ColumnNames.Catalogo) = "c_Colonia"
        Row(ColumnNames.Estatus) = GetImageFromCollection(CLS_Enumeradores.eStatusStepType.None)
        _ProcessTable.Rows.Add(Row)

        Row = _ProcessTable.NewRow
        Row(ColumnNames.Catalogo) = "c_Localidad"
        Row(ColumnNames.Estatus) = GetImageFromCollection(CLS_Enumeradores.eStatusStepType.None)
        _ProcessTable.Rows.Add(Row)

        Row = _ProcessTable.NewRow
        Row(ColumnNames.Catalogo) = "c_Municipio"
        Row(ColumnNames.Estatus) = GetImageFromCollection(CLS_Enumeradores.eStatusStepType.None)
        _ProcessTable.Rows.Add(Row)

        Row = _ProcessTable.NewRow
        Row(ColumnNames.Catalogo) = "c_ConfigAutoTransporte"
        Row(ColumnNames.Estatus) = GetImageFromCollection(CLS_Enumeradores.eStatusStepType.None)
        _ProcessTable.Rows.Add(Row)

        Row = _ProcessTable.NewRow
        Row(ColumnNames.Catalogo) = "c_SubTipoRem"
        Row(ColumnNames.Estatus) = GetImageFromCollection(CLS_Enumeradores.eStatusStepType.None)
        _ProcessTable.Rows.Add(Row)

        Row = _ProcessTable.NewRow
        Row(ColumnNames.Catalogo) = "c_ConfigMaritima"
        Row(ColumnNames.Estatus) = GetImageFromCollection(CLS_Enumeradores.eStatusStepType.None)
        _ProcessTable.Rows.Add(Row)

        Row = _ProcessTable.NewRow
        Row(ColumnNames.Catalogo) = "c_ClaveTipoCarga"
        Row(ColumnNames.Estatus) = GetImageFromCollection(CLS_Enumeradores.eStatusStepType.None)
        _ProcessTable.Rows.Add(Row)

        Row = _ProcessTable.NewRow
        Row(ColumnNames.Catalogo) = "c_ContenedorMaritimo"
        Row(ColumnNames.Estatus) = GetImageFromCollection(CLS_Enumeradores.eStatusStepType.None)
        _ProcessTable.Rows.Add(Row)

        Row = _ProcessTable.NewRow
        Row(ColumnNames.Catalogo) = "c_NumAutorizacionNaviero"
        Row(ColumnNames.Estatus) = GetImageFromCollection(CLS_Enumeradores.eStatusStepType.None)
        _ProcessTable.Rows.Add(Row)

        Row = _ProcessTable.NewRow
        Row(ColumnNames.Catalogo) = "c_CodigoTransporteAereo"
        Row(ColumnNames.Estatus) = GetImageFromCollection(CLS_Enumeradores.eStatusStepType.None)
        _ProcessTable.Rows.Add(Row)

        Row = _ProcessTable.NewRow
        Row(ColumnNames.Catalogo) = "c_ClaveProdSTCC"
        Row(ColumnNames.Estatus) = GetImageFromCollection(CLS_Enumeradores.eStatusStepType.None)
        _ProcessTable.Rows.Add(Row)

        Row = _ProcessTable.NewRow
        Row(ColumnNames.Catalogo) = "c_TipoDeServicio"
        Row(ColumnNames.Estatus) = GetImageFromCollection(CLS_Enumeradores.eStatusStepType.None)
        _ProcessTable.Rows.Add(Row)

        Row = _ProcessTable.NewRow
        Row(ColumnNames.Catalogo) = "c_DerechosDePaso"
        Row(ColumnNames.Estatus) = GetImageFromCollection(CLS_Enumeradores.eStatusStepType.None)
        _ProcessTable.Rows.Add(Row)

        Row = _ProcessTable.NewRow
        Row(ColumnNames.Catalogo) = "c_TipoCarro"
        Row(ColumnNames.Estatus) = GetImageFromCollection(CLS_Enumeradores.eStatusStepType.None)
        _ProcessTable.Rows.Add(Row)

        Row = _ProcessTable.NewRow
        Row(ColumnNames.Catalogo) = "c_Contenedor"
        Row(ColumnNames.Estatus) = GetImageFromCollection(CLS_Enumeradores.eStatusStepType.None)
        _ProcessTable.Rows.Add(Row)

        Row = _ProcessTable.NewRow
        Row(ColumnNames.Catalogo) = "c_TipoDeTrafico"
        Row(ColumnNames.Estatus) = GetImageFromCollection(CLS_Enumeradores.eStatusStepType.None)
        _ProcessTable.Rows.Add(Row)

        Row = _ProcessTable.NewRow
        Row(ColumnNames.Catalogo) = "c_ParteTransporte"
        Row(ColumnNames.Estatus) = GetImageFromCollection(CLS_Enumeradores.eStatusStepType.None)
        _ProcessTable.Rows.Add(Row)

        Row = _ProcessTable.NewRow
        Row(ColumnNames.Catalogo) = "c_FiguraTransporte"
        Row(ColumnNames.Estatus) = GetImageFromCollection(CLS_Enumeradores.eStatusStepType.None)
        _ProcessTable.Rows.Add(Row)

        Row = _ProcessTable.NewRow
        Row(ColumnNames.Catalogo) = "c_RegimenAduanero"
        Row(ColumnNames.Estatus) = GetImageFromCollection(CLS_Enumeradores.eStatusStepType.None)
        _ProcessTable.Rows.Add(Row)

        Row = _ProcessTable.NewRow
        Row(ColumnNames.Catalogo) = "c_DocumentoAduanero"
        Row(ColumnNames.Estatus) = GetImageFromCollection(CLS_Enumeradores.eStatusStepType.None)
        _ProcessTable.Rows.Add(Row)

        Row = _ProcessTable.NewRow
        Row(ColumnNames.Catalogo) = "c_TipoMateria"
        Row(ColumnNames.Estatus) = GetImageFromCollection(CLS_Enumeradores.eStatusStepType.None)
        _ProcessTable.Rows.Add(Row)

        Row = _ProcessTable.NewRow
        Row(ColumnNames.Catalogo) = "c_SectorCOFEPRIS"
        Row(ColumnNames.Estatus) = GetImageFromCollection(CLS_Enumeradores.eStatusStepType.None)
        _ProcessTable.Rows.Add(Row)

        Row = _ProcessTable.NewRow
        Row(ColumnNames.Catalogo) = "c_FormaFarmaceutica"
        Row(ColumnNames.Estatus) = GetImageFromCollection(CLS_Enumeradores.eStatusStepType.None)
        _ProcessTable.Rows.Add(Row)

        Row = _ProcessTable.NewRow
        Row(ColumnNames.Catalogo) = "c_CondicionesEspeciales"
        Row(ColumnNames.Estatus) = GetImageFromCollection(CLS_Enumeradores.eStatusStepType.None)
        _ProcessTable.Rows.Add(Row)

        Row = _ProcessTable.NewRow
        Row(ColumnNames.Catalogo) = "c_RegistroISTMO"
        Row(ColumnNames.Estatus) = GetImageFromCollection(CLS_Enumeradores.eStatusStepType.None)
        _ProcessTable.Rows.Add(Row)


        ' Returns the backing field itself, so the caller and ProcessTable share one table.
        Return _ProcessTable
    End Function

    ''' <summary>
    ''' Writes the message into the row at a table position. An out-of-range index or a missing
    ''' table throws, and the exception is rethrown with the method name and only the original
    ''' message text.
    ''' </summary>
    Public Sub SetMessage(index As Integer, Message As String)
        Try
            ' BeginEdit and EndEdit wrap the single change so it is committed as one row edit.
            ProcessTable.Rows(index).BeginEdit()
            ProcessTable.Rows(index).Item(ColumnNames.Mensaje) = Message
            ProcessTable.Rows(index).EndEdit()
        Catch ex As Exception
            Throw New Exception(String.Format("SetMessage: {0}", ex.Message))
        End Try

    End Sub
    ''' <summary>
    ''' Turns the status enum into image bytes before storing it, so the Estatus column always holds
    ''' bytes or whatever GetImageFromCollection returns. Failures are rethrown with the method name
    ''' as in SetMessage.
    ''' </summary>
    Public Sub SetStatus(index As Integer, Status As CLS_Enumeradores.eStatusStepType)
        Try
            ProcessTable.Rows(index).BeginEdit()
            ProcessTable.Rows(index).Item(ColumnNames.Estatus) = GetImageFromCollection(Status)
            ProcessTable.Rows(index).EndEdit()
        Catch ex As Exception
            Throw New Exception(String.Format("SetStatus: {0}", ex.Message))
        End Try

    End Sub

    ''' <summary>
    ''' Uses the enum value as a position in StatusImageCollection, encodes that image as PNG and
    ''' returns the bytes. A status with no image at that position, or any encoding failure, yields
    ''' Nothing instead of an exception.
    ''' </summary>
    Public Function GetImageFromCollection(StatusType As CLS_Enumeradores.eStatusStepType) As Byte()
        Dim ms As System.IO.MemoryStream
        Try
            ms = New System.IO.MemoryStream
            StatusImageCollection.Images(StatusType).Save(ms, System.Drawing.Imaging.ImageFormat.Png)
            ' ToArray copies the whole stream content regardless of the current position, so there
            ' is no need to rewind after Save.
            Return ms.ToArray
        Catch ex As Exception
            ' Returning Nothing lets callers store a row without an image instead of failing the
            ' whole update.
            Return Nothing
        End Try
    End Function

End Class

End Namespace
