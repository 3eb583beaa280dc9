Namespace General

    Public Class CLS_Funciones

        ''' <summary>Id of the host filter with that description over the book; created with its details when missing.</summary>
        Public Function GetOrCreateFilterHelp(description As String, sqlWhere As String, bookName As String,
                                              details As List(Of LORVAVEX.MINETRA.CoreFoundation.eBook.BusinessLayer.CLS_TemplateFilters_Detail)) As Integer
            Return New LORVAVEX.MINETRA.CoreFoundation.eBook.BusinessLayer.CLS_TemplateFilters().GetOrCreate(description, sqlWhere, bookName, details)
        End Function

    End Class

End Namespace
