' Stand-in for the host ERP: CHK projects (LORVAVEX.MINETRA.CoreFoundation.Chk_Net) and the licence
' service proxy. Projects are rows of host_Projects(Id, ConfigurationName, EbookServer, EbookUser,
' EbookPassword, EbookDatabase); on creation the table gets the project this program runs on (the
' SQLite file of HostDb). The licence service always refuses.
Imports LORVAVEX.StandIn
Imports LORVAVEX.MINETRA.CoreFoundation.CHK_NET.EntityObjects

Namespace LORVAVEX.MINETRA.CoreFoundation.CHK_NET.EntityObjects

    Public Class CLS_ProjectInfo
        Public Property Id As Integer
        Public Property ConfigurationName As String
        Public Property EbookServer As String
        Public Property EbookUser As String
        Public Property EbookPassword As String
        Public Property EbookDatabase As String
    End Class

End Namespace

Namespace LORVAVEX.MINETRA.CoreFoundation.CHK_NET.BusinessLayer

    Public Class CLS_Project

        ''' <summary>The projects registered on this machine.</summary>
        Public Function DeserializeProjects() As List(Of CLS_ProjectInfo)
            EnsureProjects()
            Return HostDb.Query("SELECT * FROM host_Projects ORDER BY Id").Rows.Cast(Of DataRow).Select(AddressOf Read).ToList()
        End Function

        ''' <summary>The registered project with that Id, or Nothing.</summary>
        Public Function GetProjectFromSys(id As Integer) As CLS_ProjectInfo
            EnsureProjects()
            Dim t = HostDb.Query("SELECT * FROM host_Projects WHERE Id = @p0", id)
            Return If(t.Rows.Count = 0, Nothing, Read(t.Rows(0)))
        End Function

        Private Shared Function Read(r As DataRow) As CLS_ProjectInfo
            Return New CLS_ProjectInfo With {.Id = CInt(r("Id")), .ConfigurationName = CStr(r("ConfigurationName")), .EbookServer = CStr(r("EbookServer")),
                .EbookUser = CStr(r("EbookUser")), .EbookPassword = CStr(r("EbookPassword")), .EbookDatabase = CStr(r("EbookDatabase"))}
        End Function

        Private Shared Sub EnsureProjects()
            HostDb.Execute("CREATE TABLE IF NOT EXISTS host_Projects(Id INTEGER PRIMARY KEY, ConfigurationName TEXT NOT NULL, EbookServer TEXT NOT NULL DEFAULT '', EbookUser TEXT NOT NULL DEFAULT '', EbookPassword TEXT NOT NULL DEFAULT '', EbookDatabase TEXT NOT NULL DEFAULT '')")
            If CLng(HostDb.Scalar("SELECT COUNT(*) FROM host_Projects")) = 0 Then
                Dim builder As New System.Data.Common.DbConnectionStringBuilder() With {.ConnectionString = HostDb.ConnectionString}
                Dim file = If(builder.ContainsKey("Data Source"), CStr(builder("Data Source")), HostDb.ConnectionString)
                HostDb.Execute("INSERT INTO host_Projects(Id, ConfigurationName, EbookServer, EbookDatabase) VALUES(1, @p0, @p1, @p2)",
                               System.IO.Path.GetFileNameWithoutExtension(file), Environment.MachineName, file)
            End If
        End Sub

    End Class

    ''' <summary>Proxy of the licence server. The stand-in has no licence server: it always refuses.</summary>
    Public Class CLS_LicenseServiceProxy

        Public Function LicenseServiceActive() As Boolean
            Return False
        End Function

        Public Function GetProject(id As Integer) As CLS_ProjectInfo
            Throw New InvalidOperationException(String.Format("El servicio de licencias rechazó la consulta del proyecto {0}.", id))
        End Function

    End Class

End Namespace
