' Stand-in for the host ERP's database access: the stand-in keeps the host's data in tables of its
' own, in the SQLite file that the setting "CartaPorte" of the program's .config names (the same
' file CartaPorteCore uses). Tables are created by the classes that first need them.
Imports System.Configuration
Imports Mono.Data.Sqlite

Namespace LORVAVEX.StandIn

    Public NotInheritable Class HostDb

        Private Shared _connectionString As String

        ''' <summary>Connection string of the shared SQLite file ("CartaPorte" in the .config).</summary>
        Public Shared Property ConnectionString As String
            Get
                If _connectionString Is Nothing Then
                    Dim setting = ConfigurationManager.ConnectionStrings("CartaPorte")
                    _connectionString = If(setting IsNot Nothing, setting.ConnectionString, "Data Source=CartaPorte.db")
                End If
                Return _connectionString
            End Get
            Set(value As String)
                _connectionString = value
            End Set
        End Property

        Public Shared Function Open() As SqliteConnection
            Dim cnn As New SqliteConnection(ConnectionString)
            cnn.Open()
            Return cnn
        End Function

        Private Shared Function Command(cnn As SqliteConnection, sql As String, args As Object()) As SqliteCommand
            Dim cmd As New SqliteCommand(sql, cnn)
            For i = 0 To If(args Is Nothing, -1, args.Length - 1)
                cmd.Parameters.AddWithValue("@p" & i, If(args(i), DBNull.Value))
            Next
            Return cmd
        End Function

        ''' <summary>Runs a query; values go in as @p0, @p1…</summary>
        Public Shared Function Query(sql As String, ParamArray args As Object()) As DataTable
            Using cnn = Open(), cmd = Command(cnn, sql, args), reader = cmd.ExecuteReader()
                ' Loaded without the source columns' constraints: joined or computed columns may be NULL.
                Dim data As New DataSet() With {.EnforceConstraints = False}
                Dim table = data.Tables.Add()
                table.Load(reader)
                ' Handed out on its own: callers put it into DataSets of theirs.
                data.Tables.Remove(table)
                Return table
            End Using
        End Function

        Public Shared Function Execute(sql As String, ParamArray args As Object()) As Integer
            Using cnn = Open(), cmd = Command(cnn, sql, args)
                Return cmd.ExecuteNonQuery()
            End Using
        End Function

        Public Shared Function Scalar(sql As String, ParamArray args As Object()) As Object
            Using cnn = Open(), cmd = Command(cnn, sql, args)
                Dim value = cmd.ExecuteScalar()
                Return If(value Is DBNull.Value, Nothing, value)
            End Using
        End Function

        ''' <summary>Inserts a row and returns its new rowid.</summary>
        Public Shared Function Insert(sql As String, ParamArray args As Object()) As Long
            Using cnn = Open(), cmd = Command(cnn, sql, args)
                cmd.ExecuteNonQuery()
                cmd.CommandText = "SELECT last_insert_rowid()"
                cmd.Parameters.Clear()
                Return CLng(cmd.ExecuteScalar())
            End Using
        End Function

    End Class

End Namespace
