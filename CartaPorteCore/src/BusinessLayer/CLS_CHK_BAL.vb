Imports CartaPorteCore.General

Namespace BusinessLayer

    ''' <summary>
    ''' Table check (menu CHK): creates every table and view of the module and registers its help
    ''' books and subsets in the host. Safe to run again. Each step is a row of ProgressTable.
    ''' </summary>
    Public Class CLS_CHK_BAL

        ''' <summary>
        ''' Raised with 0 before the first step, then after each successful step with the integer
        ''' share done. For example, with 14 steps the third step reports 3*100\14 = 21. After a
        ''' failure it is not raised again, so 100 is never reported.
        ''' </summary>
        Public Event ProgressPercent(porcentaje As Integer)
        ''' <summary>
        ''' Raised after every row change so a view bound to ProgressTable can refresh. The sender
        ''' is this instance and the event args are empty.
        ''' </summary>
        Public Event OnStatusMessageChange As EventHandler

        ''' <summary>Steps of the check: Paso, Estatus (Pendiente, Procesando, OK, Error) and Mensaje.</summary>
        Public ReadOnly Property ProgressTable As DataTable

        ''' <summary>
        ''' Step names paired with their work, in run order. Index i of this list is row i of
        ''' ProgressTable, which the constructor builds from it and ExecuteAssemblyBookStructure
        ''' relies on.
        ''' </summary>
        Private ReadOnly _steps As New List(Of KeyValuePair(Of String, Action))

        Public Sub New()
            ' Each schema step takes a connection. It is wrapped into a parameterless Action that
            ' opens its own connection and disposes it after the step, even when the step throws.
            For Each s In CLS_Schema.Steps
                ' Copied to a local so the lambda holds this step's delegate.
                Dim run = s.Value
                _steps.Add(New KeyValuePair(Of String, Action)(s.Key, Sub()
                                                                          Using cnn = CLS_Db.Open()
                                                                              run.Invoke(cnn)
                                                                          End Using
                                                                      End Sub))
            Next
            ' The view and help steps are appended after all schema steps, so they always run
            ' last.
            _steps.Add(New KeyValuePair(Of String, Action)("Vistas de Autotransporte Federal", AddressOf CreateViews))
            _steps.Add(New KeyValuePair(Of String, Action)("Libros de ayuda y subconjuntos", AddressOf CreateHelps))
            ' Every row starts as Pendiente with an empty Mensaje. A later run resets a row only
            ' when it reaches that step, so rows after a failure keep their earlier status.
            ProgressTable = New DataTable("CHK")
            ProgressTable.Columns.Add("Paso", GetType(String))
            ProgressTable.Columns.Add("Estatus", GetType(String))
            ProgressTable.Columns.Add("Mensaje", GetType(String))
            For Each s In _steps
                ProgressTable.Rows.Add(s.Key, "Pendiente", "")
            Next
        End Sub

        ''' <summary>Runs every step in order; the first failure is marked in its row and thrown.</summary>
        Public Sub ExecuteAssemblyBookStructure()
            RaiseEvent ProgressPercent(0)
            For i = 0 To _steps.Count - 1
                Dim row = ProgressTable.Rows(i)
                ' Marked before running, so a listener sees which step is in progress.
                SetStatus(row, "Procesando", "")
                Try
                    ' Steps after a failing one are not run.
                    _steps(i).Value.Invoke()
                Catch ex As Exception
                    SetStatus(row, "Error", ex.Message)
                    ' Rethrown with the step name in front and the original kept as
                    ' InnerException. The row already shows Error with the bare message.
                    Throw New Exception(String.Format("{0}: {1}", _steps(i).Key, ex.Message), ex)
                End Try
                SetStatus(row, "OK", "")
                ' Integer division: with 3 steps this reports 33, 66 and then exactly 100.
                RaiseEvent ProgressPercent((i + 1) * 100 \ _steps.Count)
            Next
        End Sub

        ''' <summary>
        ''' Builds the three merchandise views and the three complement views (nacional, entrada,
        ''' salida), then the location view. The first exception stops the rest and becomes this
        ''' step's Error.
        ''' </summary>
        Private Shared Sub CreateViews()
            Dim m As New CLS_CartaPorteMercancia_BAL, c As New CLS_ComplementoCartaPorte_BAL
            m.GetOrCreateViewCartaPorteATFMercanciaNacional()
            m.GetOrCreateViewCartaPorteATFMercanciaInternacionalEntrada()
            m.GetOrCreateViewCartaPorteATFMercanciaInternacionalSalida()
            c.GetOrCreateViewCartaPorteATFComplementoNacional()
            c.GetOrCreateViewCartaPorteATFComplementoInternacionalEntrada()
            c.GetOrCreateViewCartaPorteATFComplementoInternacionalSalida()
            Call New CLS_CartaPorteUbicacion_BAL().GetOrCreateViewCartaPorteATFUbicacion()
        End Sub

        ''' <summary>
        ''' Registers help books for each part of the complement, one new business object per part.
        ''' Any exception skips the remaining calls and marks this single step as failed.
        ''' </summary>
        Private Shared Sub CreateHelps()
            Call New CLS_CartaPorteOperador_BAL().GetOrCreateHelpsOperador()
            Call New CLS_CartaPortePropietario_BAL().GetOrCreateHelpsPropietario()
            Call New CLS_CartaPorteArrendatario_BAL().GetOrCreateHelpsArrendatario()
            Call New CLS_CartaPorteNotificado_BAL().GetOrCreateHelpsNotificado()
            Call New CLS_CartaPorteUbicacion_BAL().GetOrCreateHelpsUbicacion()
            Call New CLS_ComplementoCartaPorte_BAL().GetOrCreateHelpsComplementoCartaPorte()
            Call New CLS_CartaPorteAutoTransporteFederal_BAL().GetOrCreateHelpsAutoTransporteFederal()
            Call New CLS_CartaPorteMercancia_BAL().GetOrCreateHelpsMercancia()
            Call New CLS_CartaPorteTransporteMaritimo_BAL().GetOrCreateHelpsTransporteMaritimo()
            Call New CLS_CartaPorteTransporteAereo_BAL().GetOrCreateHelpsTransporteAereo()
            Call New CLS_CartaPorteTransporteFerroviario_BAL().GetOrCreateHelpsTransporteFerroviario()
            Call New CLS_CartaPorteTransporteFerroviarioCarro_BAL().GetOrCreateHelpsTransporteFerroviarioCarro()
        End Sub

        ''' <summary>
        ''' Both columns are written before the event fires once, so a listener reads status and
        ''' message together.
        ''' </summary>
        Private Sub SetStatus(row As DataRow, estatus As String, mensaje As String)
            row("Estatus") = estatus
            row("Mensaje") = mensaje
            RaiseEvent OnStatusMessageChange(Me, EventArgs.Empty)
        End Sub

    End Class

End Namespace
