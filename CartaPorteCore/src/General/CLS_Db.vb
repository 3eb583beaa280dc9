Imports System.Configuration
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace General

    ''' <summary>
    ''' Data access of the core: the SQLite file named by the connection string "CartaPorte" of the
    ''' program's .config. Values always go in as parameters @p0, @p1…
    ''' </summary>
    Friend NotInheritable Class CLS_Db

        ''' <summary>
        ''' Cached after the first read so the .config is looked up once; setting ConnectionString
        ''' replaces it, and CLS_Schema.EnsureSchema compares against this value to decide whether a
        ''' database's tables are ready.
        ''' </summary>
        Private Shared _connectionString As String

        Public Shared Property ConnectionString As String
            Get
                If _connectionString Is Nothing Then
                    Dim setting = ConfigurationManager.ConnectionStrings("CartaPorte")
                    ' Without a "CartaPorte" entry the core falls back to a file named
                    ' CartaPorte.db, resolved against the process's working directory.
                    _connectionString = If(setting IsNot Nothing, setting.ConnectionString, "Data Source=CartaPorte.db")
                End If
                Return _connectionString
            End Get
            Set(value As String)
                _connectionString = value
            End Set
        End Property

        Public Shared Function Open() As SqliteConnection
            ' The caller owns the opened connection and must dispose it; the Query and Execute
            ' overloads without a connection open and close one per call.
            Dim cnn As New SqliteConnection(ConnectionString)
            cnn.Open()
            Return cnn
        End Function

        Public Shared Function Command(cnn As SqliteConnection, sql As String, args As Object()) As SqliteCommand
            Dim cmd As New SqliteCommand(sql, cnn)
            ' Parameters are named by position: args(0) becomes @p0, args(1) becomes @p1, and so
            ' on, so the SQL text must use the same numbering. A Nothing array gives the upper
            ' bound -1, and no parameters are added.
            For i = 0 To If(args Is Nothing, -1, args.Length - 1)
                cmd.Parameters.AddWithValue("@p" & i, ToDb(args(i)))
            Next
            Return cmd
        End Function

        ''' <summary>The value as SQLite stores it: enums and booleans as integers, decimals as reals.</summary>
        Public Shared Function ToDb(value As Object) As Object
            ' Nothing becomes DBNull, so the column is stored as NULL.
            If value Is Nothing Then Return DBNull.Value
            ' Enums go through Int64 whatever their underlying type, so FromDb can rebuild them
            ' with Enum.ToObject.
            If TypeOf value Is [Enum] Then Return Convert.ToInt64(value)
            If TypeOf value Is Boolean Then Return If(CBool(value), 1L, 0L)
            ' Decimal is stored as a double, so a value such as 0.1D comes back as the nearest
            ' double, and FromDb turns it back into Decimal.
            If TypeOf value Is Decimal Then Return Convert.ToDouble(value)
            Return value
        End Function

        Public Shared Function Query(cnn As SqliteConnection, sql As String, ParamArray args As Object()) As DataTable
            ' DataTable.Load reads the reader to the end before the Using block disposes the
            ' command and the reader, so the returned table stays usable after the connection
            ' closes.
            Using cmd = Command(cnn, sql, args), reader = cmd.ExecuteReader()
                Dim table As New DataTable()
                table.Load(reader)
                Return table
            End Using
        End Function

        Public Shared Function Query(sql As String, ParamArray args As Object()) As DataTable
            Using cnn = Open()
                Return Query(cnn, sql, args)
            End Using
        End Function

        Public Shared Function Execute(cnn As SqliteConnection, sql As String, ParamArray args As Object()) As Integer
            Using cmd = Command(cnn, sql, args)
                Return cmd.ExecuteNonQuery()
            End Using
        End Function

        Public Shared Function Execute(sql As String, ParamArray args As Object()) As Integer
            Using cnn = Open()
                Return Execute(cnn, sql, args)
            End Using
        End Function

        ''' <summary>Runs an INSERT and returns the new rowid.</summary>
        Public Shared Function Insert(cnn As SqliteConnection, sql As String, ParamArray args As Object()) As Long
            Using cmd = Command(cnn, sql, args)
                cmd.ExecuteNonQuery()
            End Using
            ' The rowid is read on the same connection right after the insert because
            ' last_insert_rowid is kept per connection; a freshly opened connection would report
            ' 0.
            Using cmd As New SqliteCommand("SELECT last_insert_rowid()", cnn)
                Return CLng(cmd.ExecuteScalar())
            End Using
        End Function

        Public Shared Function ToLong(value As Object) As Long
            ' NULL and Nothing both give 0.
            Return If(value Is Nothing OrElse value Is DBNull.Value, 0L, Convert.ToInt64(value))
        End Function

        Public Shared Function TableExists(cnn As SqliteConnection, name As String) As Boolean
            ' The name is bound as a parameter and compared without case, so "cp_qrcode" finds
            ' CP_QRCode; views count as tables here.
            Return Query(cnn, "SELECT name FROM sqlite_master WHERE type IN ('table','view') AND name = @p0 COLLATE NOCASE", name).Rows.Count > 0
        End Function

        ''' <summary>Column names of a table (empty when it does not exist).</summary>
        Public Shared Function Columns(cnn As SqliteConnection, table As String) As List(Of String)
            Return Query(cnn, "PRAGMA table_info(" & Q(table) & ")").Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("name"))).ToList()
        End Function

        ''' <summary>An identifier in brackets; only letters, digits and "_" are accepted.</summary>
        Public Shared Function Q(name As String) As String
            ' Identifiers cannot be parameters, so names put into SQL text are limited to letters,
            ' digits and underscores; "CP Campos" or "a;b" throw.
            If String.IsNullOrEmpty(name) OrElse Not Regex.IsMatch(name, "^[A-Za-z0-9_]+$") Then
                Throw New ArgumentException(String.Format("Nombre de tabla o columna no válido: ""{0}"".", name))
            End If
            Return "[" & name & "]"
        End Function

        ''' <summary>Creates the table when missing and adds the columns it lacks; all columns TEXT unless typed.</summary>
        Public Shared Sub EnsureTable(cnn As SqliteConnection, table As String, key As String, names As IEnumerable(Of String), Optional types As IDictionary(Of String, String) = Nothing)
            Dim cols = names.ToList()
            ' Columns without an entry in types default to TEXT; with {QRImage: BLOB}, for
            ' example, the QR table gets CVE_BLOQ TEXT, NUM_DOC TEXT, QRText TEXT and QRImage
            ' BLOB.
            Dim typeOf_ = Function(c As String) If(types IsNot Nothing AndAlso types.ContainsKey(c), types(c), "TEXT")
            Dim existing = Columns(cnn, table)
            If existing.Count = 0 Then
                Dim defs = cols.Select(Function(c) Q(c) & " " & typeOf_(c))
                ' The key is a whole column definition such as "Id INTEGER PRIMARY KEY
                ' AUTOINCREMENT". It is placed first and is not passed through Q.
                If key IsNot Nothing Then defs = {key}.Concat(defs)
                Execute(cnn, "CREATE TABLE IF NOT EXISTS " & Q(table) & " (" & String.Join(", ", defs) & ")")
            Else
                ' Names are compared without case, as SQLite does, so a column present with
                ' different casing is not added twice. Existing columns are never altered or
                ' dropped, so a changed type in types does not reach a column that already exists.
                For Each c In cols.Where(Function(x) Not existing.Contains(x, StringComparer.OrdinalIgnoreCase))
                    Execute(cnn, "ALTER TABLE " & Q(table) & " ADD COLUMN " & Q(c) & " " & typeOf_(c))
                Next
            End If
        End Sub

    End Class

End Namespace
