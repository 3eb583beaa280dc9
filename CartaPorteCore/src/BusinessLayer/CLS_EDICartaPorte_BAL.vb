Imports System.IO
Imports System.Reflection
Imports CartaPorteCore.EntityObjects
Imports CartaPorteCore.General

Namespace BusinessLayer

    ''' <summary>
    ''' EDI export and import of complements. The converter (EDICartaPorteCore.Funciones.FuncionesEDICP,
    ''' in the library that references this one) is created by its type name and called late-bound.
    ''' </summary>
    Public Class CLS_EDICartaPorte_BAL

        Private Const ConverterType As String = "EDICartaPorteCore.Funciones.FuncionesEDICP"
        Private Const ConverterAssembly As String = "EDICartaPorteCoreFunciones"

        Private _lastError As String

        ''' <summary>The complement with that Id, completed as the EDI export needs it.</summary>
        Public Function CreateDataSetCartaPorte(cartaPorteId As Integer) As CLS_ComplementoCartaPorte_Info
            Dim cp = CLS_OperacionCartaPorte_BAL.Load(cartaPorteId)
            If cp Is Nothing Then Throw New Exception(String.Format("No existe el complemento Carta Porte con Id {0}.", cartaPorteId))
            If cp.Transporte Is Nothing Then cp.Transporte = New CLS_ComplementoCartaPorte_Info.CLS_TipoTransporte_Info
            If cp.FiguraTransporte Is Nothing Then cp.FiguraTransporte = New CLS_ComplementoCartaPorte_Info.CLS_FiguraTransporte_Info With {.Operadores = New List(Of CLS_CartaPorteOperador_Info),
                .Propietarios = New List(Of CLS_CartaPortePropietario_Info), .Arrendatarios = New List(Of CLS_CartaPorteArrendatario_Info), .Notificados = New List(Of CLS_CartaPorteNotificado_Info)}
            For Each u In cp.Ubicaciones
                If u.Domicilio Is Nothing Then u.Domicilio = New CLS_Domicilio_Info
            Next
            For Each m In cp.Mercancias
                If m.DetalleMercancia Is Nothing Then m.DetalleMercancia = New CLS_CartaPorteMercancia_Info.CLS_DetalleMercancia_Info
                ' The export writes the first pedimento; a merchandise without one gets a blank.
                If m.Pedimentos.Count = 0 Then m.Pedimentos.Add(New CLS_CartaPortePedimento_Info.CLS_Pedimento_Info With {.Pedimento = ""})
            Next
            With cp.FiguraTransporte
                For Each f In .Operadores
                    If f.Domicilio Is Nothing Then f.Domicilio = New CLS_Domicilio_Info
                Next
                For Each f In .Propietarios
                    If f.Domicilio Is Nothing Then f.Domicilio = New CLS_Domicilio_Info
                Next
                For Each f In .Arrendatarios
                    If f.Domicilio Is Nothing Then f.Domicilio = New CLS_Domicilio_Info
                Next
                For Each f In .Notificados
                    If f.Domicilio Is Nothing Then f.Domicilio = New CLS_Domicilio_Info
                Next
            End With
            Return cp
        End Function

        ''' <summary>Stores an imported complement with its EDI record; returns the new complement Id.</summary>
        Public Function SaveComplementoCartaPorte(cp As CLS_ComplementoCartaPorte_Info, edi As CLS_EDICartaPorte_Info) As Integer
            Return CLS_OperacionCartaPorte_BAL.Insert(cp, 0, 0, edi)
        End Function

        ''' <summary>Moves the file into the folder (created if missing); an existing file of that name is replaced.</summary>
        Public Sub MoveXML(sourcePath As String, destFolder As String)
            If Not File.Exists(sourcePath) Then Return
            Directory.CreateDirectory(destFolder)
            Dim target = Path.Combine(destFolder, Path.GetFileName(sourcePath))
            If String.Equals(Path.GetFullPath(target), Path.GetFullPath(sourcePath), StringComparison.OrdinalIgnoreCase) Then Return
            If File.Exists(target) Then File.Delete(target)
            File.Move(sourcePath, target)
        End Sub

        ''' <summary>Writes CartaPorte_&lt;id&gt;.xml in the current directory.</summary>
        Public Sub CreateEDIXMLFile(id As Integer)
            Converter().Serialize(id)
        End Sub

        ''' <summary>A preview row (FileName, FilePath) for the file.</summary>
        Public Function ImportDocumentGrid(filePath As String, table As DataTable) As DataRow
            If table Is Nothing Then Return Nothing
            Dim row = table.NewRow()
            row("FileName") = Path.GetFileName(filePath)
            row("FilePath") = filePath
            Return row
        End Function

        ''' <summary>Imports one EDI file; the stored EDI record, or Nothing when it was not imported.</summary>
        Public Function InsertCCartaPorteByEDI(filePath As String, edi As CLS_EDICartaPorte_Info) As CLS_EDICartaPorte_Info
            _lastError = Nothing
            Try
                Dim cp = Converter().Deserialize(filePath)
                If cp Is Nothing Then
                    _lastError = "El archivo no es un documento EDI Carta Porte válido."
                    Return Nothing
                End If
                Dim id As Integer = cp.Id
                Return EntityStore.Load(Of CLS_EDICartaPorte_Info)("ParentTable = @p0 AND ParentId = @p1",
                                                                  EntityStore.TableName(GetType(CLS_ComplementoCartaPorte_Info)), id).FirstOrDefault()
            Catch ex As Exception
                _lastError = ex.Message
                Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' The import result of one file as a table shaped like template, its row 0 filled from the
        ''' EDI record; the file is moved to EDICartaPorteXML\Procesados or \Errores.
        ''' </summary>
        Public Function ImportDocument(filePath As String, info As CLS_EDICartaPorte_Info, template As DataTable) As DataTable
            Dim result = If(template IsNot Nothing, template.Clone(), New DataTable())
            For Each name In {"FileName", "FilePath", "ResultMessage", "IsImport"}
                If Not result.Columns.Contains(name) Then result.Columns.Add(name)
            Next
            Dim row = result.NewRow()
            row("FileName") = Path.GetFileName(filePath)
            row("FilePath") = filePath
            If info IsNot Nothing Then
                For Each p In EntityCopy.Props(GetType(CLS_EDICartaPorte_Info))
                    If result.Columns.Contains(p.Name) AndAlso p.Name <> "EDICPXML" Then row(p.Name) = If(p.GetValue(info, Nothing), DBNull.Value)
                Next
                row("ResultMessage") = "Documento importado correctamente."
                row("IsImport") = "1"
            Else
                row("ResultMessage") = If(_lastError, "El documento no fue importado.")
                row("IsImport") = "0"
            End If
            result.Rows.Add(row)
            Dim folder = Path.Combine(Environment.CurrentDirectory, "EDICartaPorteXML", If(info IsNot Nothing, "Procesados", "Errores"))
            MoveXML(filePath, folder)
            Return result
        End Function

        Private Shared Function Converter() As Object
            Dim t = AppDomain.CurrentDomain.GetAssemblies().Select(Function(a) a.GetType(ConverterType, False)).FirstOrDefault(Function(x) x IsNot Nothing)
            If t Is Nothing Then t = Assembly.Load(ConverterAssembly).GetType(ConverterType, True)
            Return Activator.CreateInstance(t)
        End Function

    End Class

End Namespace
