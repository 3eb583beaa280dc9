Imports Mono.Data.Sqlite
Imports CartaPorteCore.General
Imports LORVAVEX.StandIn

Namespace BusinessLayer

    ''' <summary>Sends issued documents to the Dalvatix project that the general configuration names.</summary>
    Public Class CLS_InterfaseDalvatix_BAL

        ''' <summary>
        ''' Copies the document into the project's DalvatixComprobante table (created like the host's
        ''' when missing). Returns its Id there (the existing one when the UUID is already there),
        ''' 0 when sending is not configured and -1 when the document does not exist.
        ''' </summary>
        Public Function ImportInvoiceToDalvatix(comprobanteBookId As Integer, comprobanteId As Integer) As Integer
            Dim config = New CLS_GeneralConfig_BAL().GetGeneralConfig()
            If config Is Nothing OrElse Not config.EnviarADalvatix OrElse config.DalvatixProjectId <= 0 Then Return 0
            Dim project = New LORVAVEX.MINETRA.CoreFoundation.Chk_Net.BusinessLayer.CLS_Project().GetProjectFromSys(config.DalvatixProjectId)
            If project Is Nothing OrElse String.IsNullOrWhiteSpace(project.EbookDatabase) Then Return 0
            Dim source = DalvatixDb.Query("SELECT * FROM DalvatixComprobante WHERE Id = @p0 AND ComprobanteBookId = @p1", comprobanteId, comprobanteBookId)
            If source.Rows.Count = 0 Then Return -1
            Dim ddl = CStr(DalvatixDb.Scalar("SELECT sql FROM sqlite_master WHERE type = 'table' AND name = 'DalvatixComprobante'"))
            Using cnn As New SqliteConnection("Data Source=" & project.EbookDatabase)
                cnn.Open()
                If Not CLS_Db.TableExists(cnn, "DalvatixComprobante") Then CLS_Db.Execute(cnn, ddl)
                Dim row = source.Rows(0)
                Dim existing = CLS_Db.Query(cnn, "SELECT Id FROM DalvatixComprobante WHERE UUID = @p0", row("UUID"))
                If existing.Rows.Count > 0 Then Return CInt(existing.Rows(0)(0))
                Dim target = CLS_Db.Columns(cnn, "DalvatixComprobante")
                Dim names = source.Columns.Cast(Of DataColumn)().Select(Function(c) c.ColumnName).Where(Function(n) n <> "Id" AndAlso target.Contains(n)).ToList()
                Return CInt(CLS_Db.Insert(cnn, "INSERT INTO DalvatixComprobante (" & String.Join(", ", names.Select(AddressOf CLS_Db.Q)) & ") VALUES (" &
                                          String.Join(", ", names.Select(Function(n, i) "@p" & i)) & ")", names.Select(Function(n) row(n)).ToArray()))
            End Using
        End Function

    End Class

End Namespace
