Imports System.IO
Imports System.Text
Imports CartaPorteCore.EntityObjects
Imports Mono.Data.Sqlite

Namespace General

    ''' <summary>
    ''' The core's own tables. Each step creates what is missing and adds missing columns, so it is
    ''' safe to run again; the business classes run them once per database before first use.
    ''' </summary>
    Friend NotInheritable Class CLS_Schema

        Public Const CamposTable As String = "CP_CamposCartaPorte"
        Public Const QRTable As String = "CP_QRCode"

        ''' <summary>
        ''' Connection string for which every step last completed. It is set only after all steps
        ''' succeed, so a failing step makes the next call run them all again.
        ''' </summary>
        Private Shared _readyFor As String
        Private Shared ReadOnly _lock As New Object()

        ''' <summary>
        ''' Steps run in this order, each a label with its action; the complement tables also get
        ''' INTEGER columns BookId and OperationId beside the entity's own.
        ''' </summary>
        Public Shared ReadOnly Steps As KeyValuePair(Of String, Action(Of SqliteConnection))() = {
            New KeyValuePair(Of String, Action(Of SqliteConnection))("Tablas del complemento Carta Porte",
                Sub(c) EntityStore.EnsureTables(c, GetType(CLS_ComplementoCartaPorte_Info), "BookId", "OperationId")),
            New KeyValuePair(Of String, Action(Of SqliteConnection))("Tabla de documentos EDI",
                Sub(c) EntityStore.EnsureTables(c, GetType(CLS_EDICartaPorte_Info))),
            New KeyValuePair(Of String, Action(Of SqliteConnection))("Tabla de configuración general",
                Sub(c) EntityStore.EnsureTables(c, GetType(CLS_GeneralConfig_Info))),
            New KeyValuePair(Of String, Action(Of SqliteConnection))("Tabla de relación serie-integrador",
                Sub(c) EntityStore.EnsureTables(c, GetType(CLS_RelacionSerieIntegrador_Info))),
            New KeyValuePair(Of String, Action(Of SqliteConnection))("Registro de campos Carta Porte", AddressOf EnsureCampos),
            New KeyValuePair(Of String, Action(Of SqliteConnection))("Tabla de códigos QR",
                Sub(c) CLS_Db.EnsureTable(c, QRTable, Nothing, {"CVE_BLOQ", "NUM_DOC", "QRText", "QRImage"}, New Dictionary(Of String, String) From {{"QRImage", "BLOB"}}))}

        ''' <summary>Runs every step once per database.</summary>
        Public Shared Sub EnsureSchema()
            ' The check without the lock handles the common case, and the check inside the lock
            ' makes two threads arriving together run the steps once. Pointing
            ' CLS_Db.ConnectionString at another database makes the steps run again for it.
            If _readyFor = CLS_Db.ConnectionString Then Return
            SyncLock _lock
                If _readyFor = CLS_Db.ConnectionString Then Return
                Using cnn = CLS_Db.Open()
                    For Each s In Steps
                        s.Value.Invoke(cnn)
                    Next
                End Using
                _readyFor = CLS_Db.ConnectionString
            End SyncLock
        End Sub

        Private Shared ReadOnly CamposColumns As String() = {"Section", "FieldName", "Description", "TipoObligacion", "TipoTransporte", "Pattern", "HelpBookName", "HelpKeyFieldName"}

        ''' <summary>Creates the field registry and adds the shipped entries it lacks (by section and field).</summary>
        Private Shared Sub EnsureCampos(cnn As SqliteConnection)
            CLS_Db.EnsureTable(cnn, CamposTable, "Id INTEGER PRIMARY KEY AUTOINCREMENT", CamposColumns)
            ' The result reads INSERT INTO CP_CamposCartaPorte (Section, …, HelpKeyFieldName)
            ' SELECT @p0, …, @p7 WHERE NOT EXISTS (… Section = @p0 AND FieldName = @p1). An entry
            ' already present, even one edited later, is left as it is, and a rerun adds only
            ' entries that are new.
            Dim sql = "INSERT INTO " & CamposTable & " (" & String.Join(", ", CamposColumns) & ") SELECT " &
                      String.Join(", ", CamposColumns.Select(Function(c, i) "@p" & i)) &
                      " WHERE NOT EXISTS (SELECT 1 FROM " & CamposTable & " WHERE Section = @p0 AND FieldName = @p1)"
            ' One transaction around all the inserts, committed only after the whole file has been
            ' read.
            Using tx = cnn.BeginTransaction()
                ' The resource is read as UTF-8 from this assembly under the exact name
                ' "CamposCartaPorte.csv".
                Using reader As New StreamReader(GetType(CLS_Schema).Assembly.GetManifestResourceStream("CamposCartaPorte.csv"), Encoding.UTF8)
                    ' Skips the header line.
                    reader.ReadLine()
                    Dim line = reader.ReadLine()
                    While line IsNot Nothing
                        If line.Trim() <> "" Then
                            ' Fields are split on ";" and an empty field becomes Nothing, which
                            ' ToDb stores as NULL; for example "a;b;;c" gives four values, the
                            ' third of them NULL.
                            Dim values = line.Split(";"c).Select(Function(v) CObj(If(v = "", Nothing, v))).ToArray()
                            CLS_Db.Execute(cnn, sql, values)
                        End If
                        line = reader.ReadLine()
                    End While
                End Using
                tx.Commit()
            End Using
        End Sub

    End Class

End Namespace
