' Builds a progress table of views, series, integrators and help catalogues, then creates those
' resources on a worker thread and reports each step back into the table. ProcessTableStructure
' fills ProcessTable with one row per item and a blank status image. The public CrearIntegradores
' hands the private overload to CallBack.RunMethod. That overload fires PROGRESS, FINISHED or
' ERROR responses, and CallBack_GralCallBack finds rows by their Elemento text and rewrites
' Mensaje and Estatus. The field ItemProcess is shared between the steps: each step sets it before
' doing its work, so the worker's catch block can label the row it was working on when something
' failed.
Imports System.IO
Imports DevExpress.XtraEditors
Imports LORVAVEX.MINETRA.CoreFoundation
Imports LORVAVEX.MINETRA.CoreFoundation.Alert
Imports LORVAVEX.EVRERA.BackgroundTask

Namespace Controles
''' <summary>
''' User control whose visible state is the ProcessTable data table. Its methods are meant to be
''' called in order: Load, then ProcessTableStructure, then CrearIntegradores.
''' </summary>
Public Class CTRL_CrearIntegradores

    ''' <summary>
    ''' Constants that hold the same strings as the three column names created in
    ''' ProcessTableStructure and used as literals in the Select filter and the row setters.
    ''' </summary>
    Public Class ColumnNames
        Public Const Elemento As String = "Elemento"
        Public Const Estatus As String = "Estatus"
        Public Const Mensaje As String = "Mensaje"
    End Class

    ''' <summary>
    ''' Elemento of the row currently being worked on. It is written by the worker and read in its
    ''' catch blocks, so an error message lands on the row of the step that threw.
    ''' </summary>
    Private ItemProcess As String = String.Empty
    Private ProcessCatalogo As DataTable
    ''' <summary>
    ''' The initializer instance is replaced in Load. Only the instance created there has the
    ''' GralCallBack handler attached, and it is also the instance the worker and CreateHelpBooks
    ''' fire through.
    ''' </summary>
    Private CallBack As New CLS_BackgroundCallBack

    Private Sub CTRL_CrearIntegradores_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Replacing the instance here means a second Load would attach the handler to a fresh
        ' object, so each event would still be handled only once.
        CallBack = New CLS_BackgroundCallBack()
        AddHandler CallBack.GralCallBack, AddressOf CallBack_GralCallBack
    End Sub

    ''' <summary>
    ''' Raised from the FINISHED branch of the callback. The worker always sends FINISHED with a
    ''' non-null string, so the argument is always True, even after an error.
    ''' </summary>
    Friend Event OnFinish As EventHandler(Of Boolean)
    ''' <summary>
    ''' Obtiene la estructura de la tabla
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ProcessTableStructure(Integradores As List(Of String), Series As DataTable) As DataTable
        ' _ProcessTable is the backing field of the auto-property ProcessTable, so this method and
        ' the callback setters work on the same table. The columns are added only once, on the
        ' first call.
        If _ProcessTable Is Nothing Then _ProcessTable = New DataTable
        If _ProcessTable.Columns.Count = 0 Then
            _ProcessTable.Columns.Add("Elemento", Type.GetType("System.String"))
            _ProcessTable.Columns.Add("Estatus", Type.GetType("System.Byte[]"))
            _ProcessTable.Columns.Add("Mensaje", Type.GetType("System.String"))
        End If

        ' Repeated calls rebuild the row list from scratch but keep the column schema. Rows from
        ' an earlier run are discarded.
        _ProcessTable.Rows.Clear()

        '*************************************************************************
        '************                carga vistas          ***********************
        If (Integradores.FindAll(Function(x) x.Contains("_ATF_"))?.Count > 0) Then
            ' One header row per transport family whose marker appears anywhere in an integrator
            ' name. For example, a list holding "CP_PTP_ATF_NAC_ABC_I" adds only the federal
            ' autotransport row. The Elemento text must match what VerifyViewsATF sets in
            ' ItemProcess, or its progress will find no row.
            Dim newRow As DataRow = _ProcessTable.NewRow
            newRow("Elemento") = "VISTAS AUTOTRASNPORTE FEDERAL"
            newRow("Estatus") = Me.GetImageFromCollection(CartaPorteCore.General.CLS_Enumeradores.eStatusStepType.none)
            _ProcessTable.Rows.Add(newRow)
        End If
        If (Integradores.FindAll(Function(x) x.Contains("_TM_"))?.Count > 0) Then
            Dim newRow As DataRow = _ProcessTable.NewRow
            newRow("Elemento") = "VISTAS TRANSPORTE MARÍTIMO"
            newRow("Estatus") = Me.GetImageFromCollection(CartaPorteCore.General.CLS_Enumeradores.eStatusStepType.none)
            _ProcessTable.Rows.Add(newRow)
        End If
        If (Integradores.FindAll(Function(x) x.Contains("_TA_"))?.Count > 0) Then
            Dim newRow As DataRow = _ProcessTable.NewRow
            newRow("Elemento") = "VISTAS TRANSPORTE AÉREO"
            newRow("Estatus") = Me.GetImageFromCollection(CartaPorteCore.General.CLS_Enumeradores.eStatusStepType.none)
            _ProcessTable.Rows.Add(newRow)
        End If
        If (Integradores.FindAll(Function(x) x.Contains("_TF_"))?.Count > 0) Then
            Dim newRow As DataRow = _ProcessTable.NewRow
            newRow("Elemento") = "VISTAS TRANSPORTE FERROVIARIO"
            newRow("Estatus") = Me.GetImageFromCollection(CartaPorteCore.General.CLS_Enumeradores.eStatusStepType.none)
            _ProcessTable.Rows.Add(newRow)
        End If

        '*************************************************************************
        '************              carga integradores      ***********************
        If (Series IsNot Nothing AndAlso Series.Rows.Count > 0) Then
            ' For each series row, the name is normalized the same way the worker does, so the
            ' "SERIE X" label matches the ItemProcess value set later. A series with no matching
            ' integrator gets no rows at all.
            For Each row As DataRow In Series.Rows
                Dim Serie As String = LORVAVEX.EVRERA.Funciones.RemoveSpecialCharacters(row("Series").ToString()).ToUpper()
                ' Matching here is by substring, while the worker selects by suffix through
                ' EndsWith(operationKey). A name that contains the series without ending in that
                ' key gets a row but receives no progress.
                Dim listIntegradores As List(Of String) = Integradores.FindAll(Function(x) x.Contains(Serie))
                If (listIntegradores?.Count > 0) Then

                    '*** Agregamos serie  ********************************************
                    Dim newRow As DataRow = _ProcessTable.NewRow
                    newRow("Elemento") = ("SERIE " + Serie)
                    newRow("Estatus") = Me.GetImageFromCollection(CartaPorteCore.General.CLS_Enumeradores.eStatusStepType.none)
                    _ProcessTable.Rows.Add(newRow)

                    '*** Agregamos integradores **************************************
                    For Each integrador In listIntegradores
                        newRow = _ProcessTable.NewRow
                        newRow("Elemento") = integrador
                        newRow("Estatus") = Me.GetImageFromCollection(CartaPorteCore.General.CLS_Enumeradores.eStatusStepType.none)
                        _ProcessTable.Rows.Add(newRow)
                    Next
                End If
            Next
        End If

        '*************************************************************************
        '************            Integradores PPL       ***********************
        Dim listIntegradores_PPL As List(Of String) = Integradores.FindAll(Function(x) x.Contains("PPL"))
        ' Any name containing "PPL" gets its own row, even if it was already added under a series.
        ' When names repeat in the table, the callback's Select updates only the first match.
        If (listIntegradores_PPL IsNot Nothing AndAlso listIntegradores_PPL.Count > 0) Then
            '*** Agregamos integradores *********
            For Each integrador In listIntegradores_PPL
                Dim newRow As DataRow = _ProcessTable.NewRow
                newRow("Elemento") = integrador
                newRow("Estatus") = Me.GetImageFromCollection(CartaPorteCore.General.CLS_Enumeradores.eStatusStepType.none)
                _ProcessTable.Rows.Add(newRow)
            Next
        End If

        '*************************************************************************
        '************              carga Ayudas      ***********************
        Dim newRowH As DataRow = _ProcessTable.NewRow()
        ' The help row is always added last, because CreateHelpBooks reports on "CREAR AYUDAS"
        ' whenever the worker has a non-empty integrator list.
        newRowH("Elemento") = "CREAR AYUDAS"
        newRowH("Estatus") = Me.GetImageFromCollection(CartaPorteCore.General.CLS_Enumeradores.eStatusStepType.none)
        _ProcessTable.Rows.Add(newRowH)

        ' The same object is stored in ProcessTable. A caller that binds the returned table sees
        ' the callback's edits.
        Return _ProcessTable
    End Function

    ''' <summary>
    ''' Dispatches on StepCustom. Any exception in this handler is shown in a message box and not
    ''' rethrown, including index errors wrapped by SetMessage or SetStatus.
    ''' </summary>
    Private Sub CallBack_GralCallBack(sender As Object, e As CLS_BackgroundResponse)
        Try
            Select Case e.Response.StepCustom
                Case "PROGRESS"
                    If Not e.Response.Obj Is Nothing Then
                        Dim Objeto As CrearIntegradorResult = e.Response.Obj

                        ' Rows are located by their Elemento text. When no row matches, for
                        ' example because ProcessTableStructure was not called with the same
                        ' lists, the update is silently skipped.
                        Dim rows() As DataRow = ProcessTable.Select($"Elemento = '{Objeto.Elemento}'")
                        If (rows.Count > 0) Then
                            Dim index As Integer = ProcessTable.Rows.IndexOf(rows(0))
                            SetMessage(index, Objeto.Mensaje)
                            SetStatus(index, Objeto.Estatus)
                        End If
                    End If
                    Exit Select

                Case "FINISHED"
                    If Not e.Response.Obj Is Nothing Then
                        ' Obj is a string in this branch. The worker sends "Proceso finalizado"
                        ' from its Finally block, so the message box appears once per run, whether
                        ' the run succeeded or not.
                        Dim resultado As String = e.Response.Obj
                        MessageBox.Show(resultado, "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)

                        RaiseEvent OnFinish(Me, True)
                    End If
                    Exit Select

                Case "ERROR"
                    ' No code in this class fires an ERROR step. Worker failures arrive as
                    ' PROGRESS with status ERROR and are shown only in the row's Mensaje.
                    If Not e.Response.Obj Is Nothing Then
                        Dim resultado As String = CStr(e.Response.Obj)
                        MessageBox.Show(resultado, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If

            End Select
        Catch ex As Exception
            MessageBox.Show($"CallBack_GralCallBack: {ex.Message}", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' BeginEdit and EndEdit bracket a single cell write. An out-of-range index is rethrown with a
    ''' "SetMessage:" prefix, losing the original exception type.
    ''' </summary>
    Public Sub SetMessage(index As Integer, Message As String)
        Try
            ProcessTable.Rows(index).BeginEdit()
            ProcessTable.Rows(index)("Mensaje") = Message
            ProcessTable.Rows(index).EndEdit()
        Catch ex As Exception
            Throw New Exception($"SetMessage: {ex.Message}")
        End Try
    End Sub
    Public Sub SetStatus(index As Integer, Status As CartaPorteCore.General.CLS_Enumeradores.eStatusStepType)
        Try
            ProcessTable.Rows(index).BeginEdit()
            ProcessTable.Rows(index)("Estatus") = Me.GetImageFromCollection(Status)
            ProcessTable.Rows(index).EndEdit()
        Catch ex As Exception
            Throw New Exception($"SetStatus: {ex.Message}")
        End Try
    End Sub
    ''' <summary>
    ''' Converts a status value into PNG bytes for the byte-array Estatus column. Any failure, such
    ''' as an index that is not in the collection, returns Nothing instead of throwing.
    ''' </summary>
    Public Function GetImageFromCollection(StatusType As CartaPorteCore.General.CLS_Enumeradores.eStatusStepType) As Byte()
        Try
            Dim stream_image As New MemoryStream()
            ' The enum's integer value is used directly as the image index, so the order of
            ' StatusImageCollection must follow the order of eStatusStepType's values.
            Me.StatusImageCollection.Images(CInt(StatusType)).Save(stream_image, System.Drawing.Imaging.ImageFormat.Png)
            Return stream_image.ToArray()
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Load must have run first, because that is where the handler is attached to CallBack. Call
    ''' ProcessTableStructure with the same lists beforehand so that the rows the worker reports on
    ''' already exist.
    ''' </summary>
    Public Sub CrearIntegradores(Series As DataTable, Integradores As List(Of String))
        Try
            ' The lambda captures the CallBack field as it is at this moment and passes it on. How
            ' the thread is started is left to RunMethod, and only a failure that RunMethod throws
            ' synchronously is caught here.
            CallBack.RunMethod(New System.Threading.Thread(Sub()
                                                               Me.CrearIntegradores(Series, Integradores, CallBack)
                                                           End Sub))
        Catch ex As Exception
            MessageBox.Show($"CrearIntegradores: {ex.Message}")
        End Try
    End Sub
    ''' <summary>
    ''' Creates ATF views, then per-series views, filter, subset and suffixed integrators, then PPL
    ''' integrators, then help catalogues. Every step reports through CallBack, and FINISHED is
    ''' always sent at the end.
    ''' </summary>
    Private Sub CrearIntegradores(Series As DataTable, Integradores As List(Of String), CallBack As CLS_BackgroundCallBack)
        Try
            Dim Data As DataTable = Series
            ' A null or empty list skips every step, and the run goes straight to FINISHED.
            If Not Integradores Is Nothing AndAlso Integradores.Count > 0 Then

                Dim serieBal As New LORVAVEX.MINETRA.Satelites.Dalvatix.BusinessLayer.CLS_SerieBAL()
                Dim cpATFBAL As New CartaPorteCore.BusinessLayer.CLS_CartaPorteAutoTransporteFederal_BAL()

                ' VerifyViewsATF catches its own errors, so a failed view step is reported on its
                ' row and series processing still goes on.
                VerifyViews(Integradores, CallBack)

                ' This list only gates the loop. The inner loop walks the full Integradores list
                ' and filters by operationKey instead.
                Dim List_Integradores As List(Of String) = Integradores.FindAll(Function(x) (Not x.Contains("CP_PPL_")))
                If Not Data Is Nothing AndAlso Data.Rows.Count > 0 AndAlso List_Integradores?.Count > 0 Then
                    For Each row As DataRow In Data.Rows
                        ' Each series row must carry BookId, OperationType and Series columns. A
                        ' missing column or a value that CInt cannot convert throws to the outer
                        ' catch.
                        Dim BookId As Integer = CInt(row("BookId"))
                        Dim Book As LORVAVEX.MINETRA.CoreFoundation.eBook.EntityObjects.CLS_BookInfo = New LORVAVEX.MINETRA.CoreFoundation.eBOOK.BusinessLayer.CLS_Book().GetBook(BookId)
                        ' Exit Sub inside Try still runs Finally, so FINISHED is sent. The
                        ' remaining series, the PPL integrators and the help catalogues are
                        ' skipped.
                        If Book Is Nothing Then Exit Sub

                        Dim OperationType As Integer = CInt(row("OperationType"))
                        Dim Serie As String = LORVAVEX.EVRERA.Funciones.RemoveSpecialCharacters(row("Series").ToString()).ToUpper()
                        ' Rebuilt with the same normalization and prefix as in
                        ' ProcessTableStructure, so the PROGRESS events find the "SERIE X" row.
                        ItemProcess = "SERIE " + Serie
                        CallBack.FireEvent(New CLS_BackgroundResponseInfo() With {
                                           .StepCustom = "PROGRESS",
                                           .Obj = New CrearIntegradorResult With {
                                           .Mensaje = "Creando vistas...",
                                           .Elemento = ItemProcess,
                                           .Estatus = CartaPorteCore.General.CLS_Enumeradores.eStatusStepType.X
                                           }})
                        'Creamos las vistas
                        Dim viewName As String = $"CP_{Serie}"
                        ' The view name is "CP_" plus the normalized series, for example CP_ABC
                        ' for the series "abc" once upper-cased.
                        serieBal.CreateViewSerie(viewName, Book, OperationType)

                        'Creamos el filtro
                        CallBack.FireEvent(New CLS_BackgroundResponseInfo() With {
                                       .StepCustom = "PROGRESS",
                                       .Obj = New CrearIntegradorResult With {
                                       .Mensaje = "Creando filtro...",
                                       .Elemento = ItemProcess,
                                       .Estatus = CartaPorteCore.General.CLS_Enumeradores.eStatusStepType.X
                                       }})
                        Dim nombre_filtro As String = $"FILTER_PREFACTURAS_{Serie}"
                        ' The filter for the series is obtained or created by description, and its
                        ' id feeds the subset creation below.
                        Dim FiltersId As Integer = getOrCreateFilter(nombre_filtro, Book.Name)

                        'Creamos el subconjunto
                        CallBack.FireEvent(New CLS_BackgroundResponseInfo() With {
                                       .StepCustom = "PROGRESS",
                                       .Obj = New CrearIntegradorResult With {
                                       .Mensaje = "Creando subconjunto...",
                                       .Elemento = ItemProcess,
                                       .Estatus = CartaPorteCore.General.CLS_Enumeradores.eStatusStepType.X
                                       }})
                        Dim Key As String = $"PREF_{Serie}"
                        Dim Name As String = $"PREFACTURAS {Serie}"
                        ' The subset key and name are derived from the series, e.g. PREF_ABC and
                        ' "PREFACTURAS ABC". It is bound to this book and filter and then handed
                        ' to every ATF integrator of the series.
                        Dim SubsetInfo As LORVAVEX.MINETRA.CoreFoundation.eBook.EntityObjects.InternalBooks.CLS_SubsetInfo = serieBal.GetOrCreateDefaultSubset(Book.Id, Key, Name, FiltersId)

                        ' Worked example: Serie "ABC" with OperationType 1 gives "_ABC_I", with 5
                        ' gives "_ABC_T", and with any other value stays "_ABC".
                        Dim operationKey As String = "_" + Serie
                        If OperationType = 1 Then
                            operationKey += "_I"
                        ElseIf OperationType = 5 Then
                            operationKey += "_T"
                        End If

                        CallBack.FireEvent(New CLS_BackgroundResponseInfo() With {
                                       .StepCustom = "PROGRESS",
                                       .Obj = New CrearIntegradorResult With {
                                       .Mensaje = "Recursos creados",
                                       .Elemento = ItemProcess,
                                       .Estatus = CartaPorteCore.General.CLS_Enumeradores.eStatusStepType.OK
                                       }})
                        ' Walks the full list, not List_Integradores. The suffix test below is
                        ' what decides which names belong to this series. The Try has no Catch, so
                        ' an exception ends the whole run through the outer catch.
                        For Each integrador As String In Integradores
                            Dim integratorConfigInfo As LORVAVEX.MINETRA.CoreFoundation.eBOOK.EntityObjects.InternalBooks.CLS_IntegratorConfig_Info = Nothing
                            Try
                                ItemProcess = integrador

                                ' Ordinal suffix match. Names for another series or another
                                ' operation type are skipped before anything is reported for them.
                                If (Not integrador.EndsWith(operationKey, StringComparison.Ordinal)) Then Continue For
                                ' An existing integrator is not recreated. Its stored
                                ' configuration is still loaded so that the Finally block records
                                ' the series relation.
                                If (Me.IntegradorExists(integrador)) Then
                                    integratorConfigInfo = New LORVAVEX.MINETRA.CoreFoundation.eBOOK.BusinessLayer.InternalBooks.CLS_IntegratorConfig_BAL().GetIntegratorConfig(integrador)
                                    CallBack.FireEvent(New CLS_BackgroundResponseInfo() With {
                                       .StepCustom = "PROGRESS",
                                       .Obj = New CrearIntegradorResult With {
                                       .Mensaje = "el integrador ya existe",
                                       .Elemento = ItemProcess,
                                       .Estatus = CartaPorteCore.General.CLS_Enumeradores.eStatusStepType.OK
                                       }})
                                Else

                                    CallBack.FireEvent(New CLS_BackgroundResponseInfo() With {
                                           .StepCustom = "PROGRESS",
                                           .Obj = New CrearIntegradorResult With {
                                           .Mensaje = $"Creando integrador...",
                                           .Elemento = ItemProcess,
                                           .Estatus = CartaPorteCore.General.CLS_Enumeradores.eStatusStepType.X
                                           }})

                                    ' Removing the suffix yields the base key. For example,
                                    ' "CP_PTP_ATF_NAC_ABC_I" minus "_ABC_I" (6 characters) gives
                                    ' "CP_PTP_ATF_NAC". A name equal to the suffix gives an empty
                                    ' key, which matches no Case.
                                    Select Case integrador.Substring(0, integrador.Length - operationKey.Length)
                                        Case "CP_PTP_ATF_NAC"
                                            integratorConfigInfo = cpATFBAL.getOrCreateIntegradorPropietarioTP_ATF_NAC(Book.Name, Serie, OperationType, SubsetInfo)
                                            Exit Select

                                        Case "CP_PTP_TM_NAC"

                                            Exit Select
                                        Case "CP_PTP_TA_NAC"

                                            Exit Select
                                        Case "CP_PTP_TF_NAC"

                                            Exit Select

                                        Case "CP_PTC_ATF_NAC"
                                            integratorConfigInfo = cpATFBAL.getOrCreateIntegradorPropietarioTC_ATF_NAC(Book.Name, Serie, OperationType, SubsetInfo)
                                            Exit Select
                                        Case "CP_PTC_TM_NAC"

                                            Exit Select
                                        Case "CP_PTC_TA_NAC"

                                            Exit Select
                                        Case "CP_PTC_TF_NAC"

                                            Exit Select

                                        Case "CP_TTP_ATF_NAC"
                                            integratorConfigInfo = cpATFBAL.getOrCreateIntegradorTransportistaTP_ATF_NAC(Book.Name, Serie, OperationType, SubsetInfo)
                                            Exit Select
                                        Case "CP_TTP_TM_NAC"

                                            Exit Select
                                        Case "CP_TTP_TA_NAC"

                                            Exit Select
                                        Case "CP_TTP_TF_NAC"

                                            Exit Select

                                        Case "CP_LTC_ATF_NAC"
                                            integratorConfigInfo = cpATFBAL.getOrCreateIntegradorLogisticaTC_ATF_NAC(Book.Name, Serie, OperationType, SubsetInfo)
                                            Exit Select
                                        Case "CP_LTC_TM_NAC"

                                            Exit Select
                                        Case "CP_LTC_TA_NAC"

                                            Exit Select
                                        Case "CP_LTC_TF_NAC"

                                            Exit Select


                                        Case "CP_IE_TP_ATF"

                                            Exit Select
                                        Case "CP_IE_TP_TM"

                                            Exit Select
                                        Case "CP_IE_TP_TA"

                                            Exit Select
                                        Case "CP_IE_TP_TF"

                                            Exit Select

                                        Case "CP_IE_TC_ATF"

                                            Exit Select
                                        Case "CP_IE_TC_TM"

                                            Exit Select
                                        Case "CP_IE_TC_TA"

                                            Exit Select
                                        Case "CP_IE_TC_TF"

                                            Exit Select

                                    End Select

                                    CallBack.FireEvent(New CLS_BackgroundResponseInfo() With {
                                       .StepCustom = "PROGRESS",
                                       .Obj = New CrearIntegradorResult With {
                                       .Mensaje = "integrador importado",
                                       .Elemento = ItemProcess,
                                       .Estatus = CartaPorteCore.General.CLS_Enumeradores.eStatusStepType.OK
                                       }})
                                End If

                            Finally
                                ' Runs even when creation threw, so a configuration obtained
                                ' before the failure is still linked. A null configuration,
                                ' including for skipped names, saves nothing.
                                If Not String.IsNullOrWhiteSpace(Serie) AndAlso integratorConfigInfo IsNot Nothing Then

                                    Dim relacion_serie_integrador_info As New CartaPorteCore.EntityObjects.CLS_RelacionSerieIntegrador_Info
                                    relacion_serie_integrador_info.Serie = Serie.Trim()
                                    relacion_serie_integrador_info.ClaveIntegrador = integratorConfigInfo.Key.Trim()

                                    Dim relacion_serie_integrador_bal As New CartaPorteCore.BusinessLayer.CLS_RelacionSerieIntegrador_BAL()
                                    relacion_serie_integrador_bal.Save(relacion_serie_integrador_info)
                                End If
                            End Try
                        Next

                    Next

                End If

                'Configuramos los integradores del nuevo diseño
                Dim list_integradores_ppl As List(Of String) = Integradores.FindAll(Function(x) x.Contains("CP_PPL_"))
                ' PPL integrators are created once per run, not per series, and no series relation
                ' is saved for them.
                If list_integradores_ppl IsNot Nothing AndAlso list_integradores_ppl.Count > 0 Then
                    For Each integrador In list_integradores_ppl
                        ItemProcess = integrador

                        If (Me.IntegradorExists(integrador)) Then
                            CallBack.FireEvent(New CLS_BackgroundResponseInfo() With {
                                       .StepCustom = "PROGRESS",
                                       .Obj = New CrearIntegradorResult With {
                                       .Mensaje = "el integrador ya existe",
                                       .Elemento = ItemProcess,
                                       .Estatus = CartaPorteCore.General.CLS_Enumeradores.eStatusStepType.OK
                                       }})
                        Else

                            CallBack.FireEvent(New CLS_BackgroundResponseInfo() With {
                                       .StepCustom = "PROGRESS",
                                       .Obj = New CrearIntegradorResult With {
                                       .Mensaje = $"Creando integrador...",
                                       .Elemento = ItemProcess,
                                       .Estatus = CartaPorteCore.General.CLS_Enumeradores.eStatusStepType.X
                                       }})

                            ' Matched on the whole name with no series suffix, so only the exact
                            ' key "CP_PPL_ATF_NAC" reaches a creation call.
                            Select Case integrador
                                Case "CP_PPL_ATF_NAC"
                                    'Creamos los integradores

                                    cpATFBAL.getOrCreateIntegradorPropietarioPL_ATF_NAC()

                                    Exit Select
                                Case "CP_PPL_TM_NAC"

                                    Exit Select
                                Case "CP_PPL_TA_NAC"

                                    Exit Select
                                Case "CP_PPL_TF_NAC"

                                    Exit Select
                            End Select

                            CallBack.FireEvent(New CLS_BackgroundResponseInfo() With {
                                       .StepCustom = "PROGRESS",
                                       .Obj = New CrearIntegradorResult With {
                                       .Mensaje = "integrador importado",
                                       .Elemento = ItemProcess,
                                       .Estatus = CartaPorteCore.General.CLS_Enumeradores.eStatusStepType.OK
                                       }})
                        End If
                    Next
                End If

                '******************************************************************
                '***********    crear ayudas **************************************
                CreateHelpBooks()

            End If

        Catch ex As Exception
            ' Marks the row named by ItemProcess at the moment of the failure with status ERROR.
            ' Processing stops there, and nothing after the failing step runs.
            CallBack.FireEvent(New CLS_BackgroundResponseInfo() With {
                               .StepCustom = "PROGRESS",
                               .Obj = New CrearIntegradorResult With {
                               .Mensaje = $"CrearIntegradores: {ex.Message}",
                               .Elemento = ItemProcess,
                               .Estatus = CartaPorteCore.General.CLS_Enumeradores.eStatusStepType.ERROR
                               }})
        Finally
            ' Sent on success, on error and on the early Exit Sub alike, so the UI always receives
            ' one FINISHED for each run.
            CallBack.FireEvent(New CLS_BackgroundResponseInfo() With {.StepCustom = "FINISHED", .Obj = "Proceso finalizado"})
        End Try
    End Sub

    Private Sub VerifyViews(Integradores As List(Of String), CallBack As CLS_BackgroundCallBack)
        Try
            ' The substring "ATF" anywhere in any name triggers the view step. This is broader
            ' than the "_ATF_" test that decides whether the header row exists.
            Dim list_ATF As List(Of String) = Integradores.FindAll(Function(x) x.Contains("ATF"))
            If (list_ATF IsNot Nothing AndAlso list_ATF.Count > 0) Then VerifyViewsATF(CallBack)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub VerifyViewsATF(CallBack As CLS_BackgroundCallBack)
        Try
            ' Must equal the header row text written by ProcessTableStructure, or the progress
            ' events for these views find no row.
            Me.ItemProcess = "VISTAS AUTOTRASNPORTE FEDERAL"
            CallBack.FireEvent(New CLS_BackgroundResponseInfo() With {
                .StepCustom = "PROGRESS",
                .Obj = New CrearIntegradorResult With {
                    .Mensaje = "Creando vistas Mercancias...",
                    .Elemento = Me.ItemProcess,
                    .Estatus = CartaPorteCore.General.CLS_Enumeradores.eStatusStepType.X
                    }})
            Dim mercancia_bal As New CartaPorteCore.BusinessLayer.CLS_CartaPorteMercancia_BAL()
            mercancia_bal.GetOrCreateViewCartaPorteATFMercanciaNacional()
            mercancia_bal.GetOrCreateViewCartaPorteATFMercanciaInternacionalEntrada()
            mercancia_bal.GetOrCreateViewCartaPorteATFMercanciaInternacionalSalida()

            CallBack.FireEvent(New CLS_BackgroundResponseInfo() With {
                .StepCustom = "PROGRESS",
                .Obj = New CrearIntegradorResult With {
                    .Mensaje = "Creando vistas Complemento carta porte...",
                    .Elemento = Me.ItemProcess,
                    .Estatus = CartaPorteCore.General.CLS_Enumeradores.eStatusStepType.X
                    }})
            Dim cp_bal As New CartaPorteCore.BusinessLayer.CLS_ComplementoCartaPorte_BAL()
            cp_bal.GetOrCreateViewCartaPorteATFComplementoNacional()
            cp_bal.GetOrCreateViewCartaPorteATFComplementoInternacionalEntrada()
            cp_bal.GetOrCreateViewCartaPorteATFComplementoInternacionalSalida()

            CallBack.FireEvent(New CLS_BackgroundResponseInfo() With {
                .StepCustom = "PROGRESS",
                .Obj = New CrearIntegradorResult With {
                    .Mensaje = "Creando vistas Ubicaciones...",
                    .Elemento = Me.ItemProcess,
                    .Estatus = CartaPorteCore.General.CLS_Enumeradores.eStatusStepType.X
                    }})
            Dim ubicacion_bal As New CartaPorteCore.BusinessLayer.CLS_CartaPorteUbicacion_BAL()
            ubicacion_bal.GetOrCreateViewCartaPorteATFUbicacion()
            CallBack.FireEvent(New CLS_BackgroundResponseInfo() With {
                .StepCustom = "PROGRESS",
                .Obj = New CrearIntegradorResult With {
                    .Mensaje = "Vistas Autotransporte federal creadas",
                    .Elemento = Me.ItemProcess,
                    .Estatus = CartaPorteCore.General.CLS_Enumeradores.eStatusStepType.OK
                    }})

        Catch ex As Exception
            ' The error is reported and swallowed. The calling worker continues with the series as
            ' if the views existed.
            CallBack.FireEvent(New CLS_BackgroundResponseInfo() With {
                .StepCustom = "PROGRESS",
                .Obj = New CrearIntegradorResult With {
                    .Mensaje = $"VerifyViewsATF: {ex.Message}",
                    .Elemento = Me.ItemProcess,
                    .Estatus = CartaPorteCore.General.CLS_Enumeradores.eStatusStepType.Error
                    }})

        End Try
    End Sub

#Region "Funciones"
    ''' <summary>
    ''' Builds two filter conditions, isGenerated = 0 and NUM_DOC &gt; 0, joined with "Y". The same
    ''' logic is passed as a SQL text so GetOrCreateFilterHelp can store or reuse the filter for the
    ''' book.
    ''' </summary>
    Private Function getOrCreateFilter(FilterDescription As String, BookName As String) As Integer
        Try
            Dim lista As New List(Of LORVAVEX.MINETRA.CoreFoundation.eBook.BusinessLayer.CLS_TemplateFilters_Detail)

            'Creamos los filtros
            Dim filter_detail As New LORVAVEX.MINETRA.CoreFoundation.eBook.BusinessLayer.CLS_TemplateFilters_Detail
            ' Variable names, field names and operators must agree with the expression string on
            ' the return line. Changing one without the other leaves the stored definition
            ' inconsistent.
            filter_detail.VariableName = "@ftro1"
            filter_detail.Concatena = "Y"
            filter_detail.FieldName = "isGenerated"
            filter_detail.FieldDescription = "isGenerated"
            filter_detail.FieldBookType = "NUMERO"
            filter_detail.SectionType = "E"
            filter_detail.Operator = "="
            filter_detail.DefValue = "0"
            lista.Add(filter_detail)

            filter_detail = New LORVAVEX.MINETRA.CoreFoundation.eBook.BusinessLayer.CLS_TemplateFilters_Detail
            filter_detail.VariableName = "@ftro2"
            filter_detail.Concatena = "Y"
            filter_detail.FieldName = "NUM_DOC"
            filter_detail.FieldDescription = "Folio"
            filter_detail.FieldBookType = "NUMERO"
            filter_detail.SectionType = "E"
            filter_detail.Operator = ">"
            filter_detail.DefValue = "0"
            lista.Add(filter_detail)

            ' The expression wraps isGenerated in isnull(...,0), so rows where the column is NULL
            ' also pass the first condition.
            Return (New CartaPorteCore.General.CLS_Funciones().GetOrCreateFilterHelp(FilterDescription, "isnull([isGenerated],0) = 0 AND [NUM_DOC] > 0", BookName, lista))

        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Private Function IntegradorExists(DefaultIntegrator As String) As Boolean
        Try
            ' An id greater than zero means the integrator is already registered. Zero or a
            ' negative id is treated as missing. Failures are rethrown with a prefix and end the
            ' run through the worker's catch.
            If New LORVAVEX.MINETRA.CoreFoundation.eBOOK.BusinessLayer.InternalBooks.CLS_IntegratorConfig_BAL().GetId(DefaultIntegrator) > 0 Then Return True
            Return False
        Catch ex As Exception
            Throw New Exception($"IntegradorExists: {ex.Message}")
        End Try
    End Function
    Private Sub CreateHelpBooks()
        Try
            ' Uses the CallBack field directly. It is the same instance the public
            ' CrearIntegradores passes to the worker.
            Me.ItemProcess = "CREAR AYUDAS"
            Me.CallBack.FireEvent(New CLS_BackgroundResponseInfo() With {
                .StepCustom = "PROGRESS",
                .Obj = New CrearIntegradorResult With {
                    .Mensaje = "Creando ayudas...",
                    .Elemento = Me.ItemProcess,
                    .Estatus = CartaPorteCore.General.CLS_Enumeradores.eStatusStepType.X
                    }})

            ' All twelve catalogues are requested on every run, whichever transport families were
            ' selected. One failure stops the ones after it.
            Call New CartaPorteCore.BusinessLayer.CLS_CartaPorteMercancia_BAL().GetOrCreateHelpsMercancia()
            Call New CartaPorteCore.BusinessLayer.CLS_CartaPorteUbicacion_BAL().GetOrCreateHelpsUbicacion()
            Call New CartaPorteCore.BusinessLayer.CLS_CartaPorteAutoTransporteFederal_BAL().GetOrCreateHelpsAutoTransporteFederal()
            Call New CartaPorteCore.BusinessLayer.CLS_CartaPorteOperador_BAL().GetOrCreateHelpsOperador()
            Call New CartaPorteCore.BusinessLayer.CLS_CartaPortePropietario_BAL().GetOrCreateHelpsPropietario()
            Call New CartaPorteCore.BusinessLayer.CLS_CartaPorteArrendatario_BAL().GetOrCreateHelpsArrendatario()
            Call New CartaPorteCore.BusinessLayer.CLS_CartaPorteNotificado_BAL().GetOrCreateHelpsNotificado()
            Call New CartaPorteCore.BusinessLayer.CLS_CartaPorteTransporteMaritimo_BAL().GetOrCreateHelpsTransporteMaritimo()
            Call New CartaPorteCore.BusinessLayer.CLS_CartaPorteTransporteAereo_BAL().GetOrCreateHelpsTransporteAereo()
            Call New CartaPorteCore.BusinessLayer.CLS_CartaPorteTransporteFerroviario_BAL().GetOrCreateHelpsTransporteFerroviario()
            Call New CartaPorteCore.BusinessLayer.CLS_CartaPorteTransporteFerroviarioCarro_BAL().GetOrCreateHelpsTransporteFerroviarioCarro()
            Call New CartaPorteCore.BusinessLayer.CLS_ComplementoCartaPorte_BAL().GetOrCreateHelpsComplementoCartaPorte()

            Me.CallBack.FireEvent(New CLS_BackgroundResponseInfo() With {
              .StepCustom = "PROGRESS",
              .Obj = New CrearIntegradorResult With {
                  .Mensaje = "Ayudas creadas",
                  .Elemento = Me.ItemProcess,
                  .Estatus = CartaPorteCore.General.CLS_Enumeradores.eStatusStepType.OK
                  }})

        Catch ex As Exception
            ' The error is reported on the "CREAR AYUDAS" row and swallowed, so the worker reaches
            ' its Finally normally.
            Me.CallBack.FireEvent(New CLS_BackgroundResponseInfo() With {
               .StepCustom = "PROGRESS",
               .Obj = New CrearIntegradorResult With {
                   .Mensaje = $"CreateHelpBooks: {ex.Message}",
                   .Elemento = Me.ItemProcess,
                   .Estatus = CartaPorteCore.General.CLS_Enumeradores.eStatusStepType.ERROR
                   }})
        End Try
    End Sub
#End Region

#Region "DATATABLE"
    ''' <summary>
    ''' Payload of each PROGRESS event. Elemento selects the row, Mensaje is written as text, and
    ''' Estatus is turned into an image by SetStatus.
    ''' </summary>
    Public Class CrearIntegradorResult
        Public Property Elemento As String
        Public Property Mensaje As String
        Public Property Estatus As CartaPorteCore.General.CLS_Enumeradores.eStatusStepType
    End Class
    ''' <summary>
    ''' Auto-property whose backing field _ProcessTable is the table built by ProcessTableStructure
    ''' and edited by SetMessage and SetStatus.
    ''' </summary>
    Public Property ProcessTable As DataTable
#End Region


End Class

End Namespace
