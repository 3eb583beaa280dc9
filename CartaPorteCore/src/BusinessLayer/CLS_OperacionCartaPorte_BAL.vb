Imports System.IO
Imports CartaPorteCore.EntityObjects
Imports CartaPorteCore.General
Imports CartaPorteCore.General.CLS_Enumeradores
Imports LORVAVEX.MINETRA.Satelites.Dalvatix

Namespace BusinessLayer

    ''' <summary>
    ''' The pre-invoice operation (kept by the host) and its Carta Porte complement (kept here,
    ''' keyed by the series' BookId and the operation's Id).
    ''' </summary>
    Public Class CLS_OperacionCartaPorte_BAL

        Private Shared ReadOnly ComplementoTable As String = EntityStore.TableName(GetType(CLS_ComplementoCartaPorte_Info))

        Public ReadOnly Property ConnectionString As String
            Get
                Return CLS_Db.ConnectionString
            End Get
        End Property

        ''' <summary>Working folder for temporary files (certificates).</summary>
        Public ReadOnly Property TempPath As String
            Get
                Return Path.Combine(Path.GetTempPath(), "CartaPorte")
            End Get
        End Property

        ''' <summary>The stored operation, or Nothing.</summary>
        Public Function GetOperacion(serie As CLS_SerieInfo, operationId As Integer) As CLS_OperacionInfo
            Dim op = New CLS_OperacionBAL().GetOperacion(serie, operationId)
            If op IsNot Nothing AndAlso op.Serie Is Nothing Then op.Serie = serie
            Return op
        End Function

        ''' <summary>The complement of the operation with every row below it, one table per entity table (none for a new operation).</summary>
        Public Function GetOperacionCartaPorteDataSet(bookId As Integer, operationId As Integer) As DataSet
            CLS_Schema.EnsureSchema()
            Dim ds As New DataSet("CartaPorte")
            If operationId <= 0 Then Return ds
            Using cnn = CLS_Db.Open()
                EntityStore.Fill(cnn, ds, GetType(CLS_ComplementoCartaPorte_Info), "BookId = @p0 AND OperationId = @p1", bookId, operationId)
            End Using
            Return ds
        End Function

        ''' <summary>The complement held in the DataSet, or Nothing when it has none.</summary>
        Public Function GetOperacionCartaPorte(ds As DataSet) As CLS_ComplementoCartaPorte_Info
            If ds Is Nothing OrElse Not ds.Tables.Contains(ComplementoTable) OrElse ds.Tables(ComplementoTable).Rows.Count = 0 Then Return Nothing
            Return CType(EntityStore.Build(GetType(CLS_ComplementoCartaPorte_Info), ds, ds.Tables(ComplementoTable).Rows(0)), CLS_ComplementoCartaPorte_Info)
        End Function

        ''' <summary>
        ''' Stores the operation (draft or final, as op.IsDraft says) in the host, which sets op.Id,
        ''' then stores the complement under (bookId, op.Id), replacing the previous one.
        ''' </summary>
        Public Sub Save(bookId As Integer, op As CLS_OperacionInfo, cp As CLS_ComplementoCartaPorte_Info)
            op.BookId = bookId
            Call New CLS_OperacionBAL().SaveOperacion(op)
            If cp Is Nothing Then Return
            CLS_Schema.EnsureSchema()
            Using cnn = CLS_Db.Open(), tx = cnn.BeginTransaction()
                Dim existing = CLS_Db.ToLong(CLS_Db.Query(cnn, "SELECT MIN(Id) FROM " & ComplementoTable & " WHERE BookId = @p0 AND OperationId = @p1", bookId, op.Id).Rows(0)(0))
                EntityStore.Save(cnn, cp, existing, New Dictionary(Of String, Object) From {{"BookId", bookId}, {"OperationId", op.Id}})
                tx.Commit()
            End Using
        End Sub

        ''' <summary>The field registry: every capture field with its SAT rules.</summary>
        Public Function GetCamposCartaPorte() As List(Of CLS_Field_Info)
            CLS_Schema.EnsureSchema()
            Dim result As New List(Of CLS_Field_Info)
            For Each r As DataRow In CLS_Db.Query("SELECT * FROM " & CLS_Schema.CamposTable & " ORDER BY Id").Rows
                Dim text = Function(c As String) If(IsDBNull(r(c)), Nothing, CStr(r(c)))
                Dim field As New CLS_Field_Info(CType([Enum].Parse(GetType(eCartaPorteSeccion), text("Section"), True), eCartaPorteSeccion), text("FieldName"),
                                                CType([Enum].Parse(GetType(eTipoObligacion), text("TipoObligacion"), True), eTipoObligacion)) With {
                    .Description = text("Description"), .Pattern = text("Pattern"), .HelpBookName = text("HelpBookName"), .HelpKeyFieldName = text("HelpKeyFieldName"),
                    .TipoTransporte = If(text("TipoTransporte"), "").Split({","c}, StringSplitOptions.RemoveEmptyEntries).
                        Select(Function(t) CType([Enum].Parse(GetType(eTipoTransporte), t.Trim(), True), eTipoTransporte)).ToList()}
                result.Add(field)
            Next
            Return result
        End Function

        ''' <summary>Stores a complement as a new one (with its EDI record, if any) and returns its Id.</summary>
        Friend Shared Function Insert(cp As CLS_ComplementoCartaPorte_Info, bookId As Integer, operationId As Integer, edi As CLS_EDICartaPorte_Info) As Integer
            CLS_Schema.EnsureSchema()
            Using cnn = CLS_Db.Open(), tx = cnn.BeginTransaction()
                Dim id = EntityStore.Save(cnn, cp, 0, New Dictionary(Of String, Object) From {{"BookId", bookId}, {"OperationId", operationId}})
                If edi IsNot Nothing Then EntityStore.Save(cnn, edi, 0, Nothing, ComplementoTable, id, "EDI")
                tx.Commit()
                Return CInt(id)
            End Using
        End Function

        ''' <summary>The complement with that Id, or Nothing.</summary>
        Friend Shared Function Load(id As Integer) As CLS_ComplementoCartaPorte_Info
            CLS_Schema.EnsureSchema()
            Return EntityStore.Load(Of CLS_ComplementoCartaPorte_Info)("Id = @p0", id).FirstOrDefault()
        End Function

        ''' <summary>The complement of an operation, or Nothing.</summary>
        Friend Function Load(bookId As Integer, operationId As Integer) As CLS_ComplementoCartaPorte_Info
            Return GetOperacionCartaPorte(GetOperacionCartaPorteDataSet(bookId, operationId))
        End Function

    End Class

End Namespace
