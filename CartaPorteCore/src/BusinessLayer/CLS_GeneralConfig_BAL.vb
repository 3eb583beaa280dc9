Imports CartaPorteCore.EntityObjects
Imports CartaPorteCore.General

Namespace BusinessLayer

    ''' <summary>The module's general configuration: a single stored record.</summary>
    Public Class CLS_GeneralConfig_BAL

        ''' <summary>The stored configuration, or Nothing while none has been saved.</summary>
        Public Function GetGeneralConfig() As CLS_GeneralConfig_Info
            CLS_Schema.EnsureSchema()
            Return EntityStore.Load(Of CLS_GeneralConfig_Info)("1 = 1").FirstOrDefault()
        End Function

        Public Sub Save(info As CLS_GeneralConfig_Info)
            CLS_Schema.EnsureSchema()
            Using cnn = CLS_Db.Open()
                Dim id = CLS_Db.ToLong(CLS_Db.Query(cnn, "SELECT MIN(Id) FROM " & EntityStore.TableName(GetType(CLS_GeneralConfig_Info))).Rows(0)(0))
                EntityStore.Save(cnn, info, id, Nothing)
            End Using
        End Sub

    End Class

    ''' <summary>Which capture integrator each invoice series uses, keyed by the trimmed series.</summary>
    Public Class CLS_RelacionSerieIntegrador_BAL

        ''' <summary>The relation of the series, or Nothing.</summary>
        Public Function GetEntityObject(serie As String) As CLS_RelacionSerieIntegrador_Info
            CLS_Schema.EnsureSchema()
            Return EntityStore.Load(Of CLS_RelacionSerieIntegrador_Info)("Serie = @p0", If(serie, "").Trim()).FirstOrDefault()
        End Function

        ''' <summary>Stores the relation, replacing the one of the same series.</summary>
        Public Sub Save(info As CLS_RelacionSerieIntegrador_Info)
            CLS_Schema.EnsureSchema()
            info.Serie = If(info.Serie, "").Trim()
            Using cnn = CLS_Db.Open()
                Dim id = CLS_Db.ToLong(CLS_Db.Query(cnn, "SELECT MIN(Id) FROM " & EntityStore.TableName(GetType(CLS_RelacionSerieIntegrador_Info)) & " WHERE Serie = @p0", info.Serie).Rows(0)(0))
                EntityStore.Save(cnn, info, id, Nothing)
            End Using
        End Sub

    End Class

End Namespace
