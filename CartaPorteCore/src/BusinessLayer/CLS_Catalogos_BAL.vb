Imports System.Configuration
Imports System.IO
Imports System.Net
Imports System.Text
Imports CartaPorteCore.General
Imports CartaPorteCore.General.CLS_Enumeradores
Imports LORVAVEX.PROCNASA.BackgroundTask

Namespace BusinessLayer

    ''' <summary>
    ''' SAT/CFDI catalogs and help books. A catalog is downloaded as "&lt;name&gt;.csv" (header row,
    ''' comma separated) from the address of appSetting "CatalogosUrl" and kept in a table of that
    ''' name; the host's e* books are tables named as the book. Filters use DataTable syntax.
    ''' </summary>
    Public Class CLS_Catalogos_BAL

        ''' <summary>
        ''' One PROGRESS payload per catalog: its name, OK or Error, and either the imported row
        ''' count or the exception message.
        ''' </summary>
        Public Class DescargaCatalogoResult
            Public Property Catalogo As String
            Public Property Mensaje As String
            Public Property Estatus As eStatusStepType
        End Class

        ''' <summary>
        ''' The download order. Each name is both the CSV file fetched (name &amp; ".csv" under the
        ''' catalog address) and the table it replaces.
        ''' </summary>
        Private Shared ReadOnly Catalogos As String() = {
            "CFDIAduana", "CFDIClaveProdServ", "CFDIClaveUnidad", "CFDICodigoPostal", "CFDICodigoPostal2", "CFDIFormaPago", "CFDIImpuesto",
            "CFDIMetodoPago", "CFDIMoneda", "CFDINumPedimentoAduana", "CFDIPais", "CFDIPatenteAduanal", "CFDIRegimenFiscal", "CFDITipoComprobante",
            "CFDITipoFactor", "CFDITipoRelacion", "CFDIUsoCfdi", "CCEColonia", "CCEEstado", "CCEIncoterm", "CCELocalidad", "CCEMotivoTraslado",
            "CCEMunicipio", "CCEUnidadAduana", "CCEFraccionArancelaria", "CFDIExportacion", "CFDIPeriodicidad", "CFDIMeses", "ObjetoImpuesto",
            "c_CartaPorteCatalogosVersiones", "c_CveTransporte", "c_TipoEstacion", "c_Estaciones", "c_ClaveUnidadPeso", "c_ClaveProdServCP",
            "c_MaterialPeligroso", "c_TipoEmbalaje", "c_TipoPermiso", "c_Colonia", "c_Localidad", "c_Municipio", "c_ConfigAutoTransporte",
            "c_SubTipoRem", "c_ConfigMaritima", "c_ClaveTipoCarga", "c_ContenedorMaritimo", "c_NumAutorizacionNaviero", "c_CodigoTransporteAereo",
            "c_ClaveProdSTCC", "c_TipoDeServicio", "c_DerechosDePaso", "c_TipoCarro", "c_Contenedor", "c_TipoDeTrafico", "c_ParteTransporte",
            "c_FiguraTransporte", "c_RegimenAduanero", "c_DocumentoAduanero", "c_TipoMateria", "c_SectorCOFEPRIS", "c_FormaFarmaceutica",
            "c_CondicionesEspeciales", "c_RegistroISTMO"}

        ''' <summary>Rows of the catalog or book that match filter ("" = all); TableName is catalogo.</summary>
        Public Shared Function GetSimpleHelpTable(catalogo As String, filter As String) As DataTable
            ' Returned empty and without columns when no name is given or the table does not
            ' exist, so callers get zero rows instead of an error.
            Dim result As New DataTable(If(catalogo, ""))
            If String.IsNullOrWhiteSpace(catalogo) Then Return result
            Using cnn = CLS_Db.Open()
                If Not CLS_Db.TableExists(cnn, catalogo) Then Return result
                ' The whole table is read, then filtered in memory with DataTable.Select syntax,
                ' for example "Clave = '01'". An invalid filter expression throws from Select.
                Dim all = CLS_Db.Query(cnn, "SELECT * FROM " & CLS_Db.Q(catalogo))
                all.TableName = catalogo
                ' With a blank filter the loaded table itself is returned.
                If String.IsNullOrWhiteSpace(filter) Then Return all
                ' Clone copies only the columns; ImportRow then adds each matching row with its
                ' values.
                result = all.Clone()
                For Each r In all.Select(filter)
                    result.ImportRow(r)
                Next
                Return result
            End Using
        End Function

        ''' <summary>True when a row matches filter; a field without a help book accepts any value.</summary>
        Public Function ValueExists(bookName As String, filter As String) As Boolean
            ' No book name means the field has no catalog, so any value passes. A named book whose
            ' table is missing yields zero rows, and therefore False.
            If String.IsNullOrWhiteSpace(bookName) Then Return True
            Return GetSimpleHelpTable(bookName, filter).Rows.Count > 0
        End Function

        ''' <summary>
        ''' Downloads and loads every catalog on the caller's worker thread. Reports SHOWLOADING, one
        ''' PROGRESS per catalog, then FINISHED or ERROR, and HIDELOADING last.
        ''' </summary>
        Public Sub DescargarCatalogos(cb As CLS_BackgroundCallBack)
            cb.FireEvent(New CLS_BackgroundResponseInfo With {.StepCustom = "SHOWLOADING"})
            Try
                ' Resolved once before the loop. A failure here lands in the outer catch and sends
                ' a single ERROR, with no PROGRESS at all.
                Dim source = CatalogosUri()
                Dim failed As New List(Of String)
                For Each name In Catalogos
                    Dim result As New DescargaCatalogoResult With {.Catalogo = name}
                    ' One catalog's failure is recorded and the loop continues, so a broken file
                    ' does not stop the others.
                    Try
                        Dim rows = LoadCatalog(name, Download(New Uri(source, name & ".csv")))
                        result.Estatus = eStatusStepType.OK
                        result.Mensaje = String.Format("{0} registros importados.", rows)
                    Catch ex As Exception
                        failed.Add(name)
                        result.Estatus = eStatusStepType.Error
                        result.Mensaje = ex.Message
                    End Try
                    ' Sent after each catalog, whether it loaded or not.
                    cb.FireEvent(New CLS_BackgroundResponseInfo With {.StepCustom = "PROGRESS", .Obj = result})
                Next
                ' FINISHED only when every catalog loaded. Otherwise one ERROR counts and lists
                ' the failed names, for example "No se pudieron descargar 2 de N catálogos:
                ' CFDIPais, c_Colonia".
                If failed.Count = 0 Then
                    cb.FireEvent(New CLS_BackgroundResponseInfo With {.StepCustom = "FINISHED", .StrValue = String.Format("Se descargaron los {0} catálogos correctamente.", Catalogos.Length)})
                Else
                    cb.FireEvent(New CLS_BackgroundResponseInfo With {.StepCustom = "ERROR", .StrValue = String.Format("No se pudieron descargar {0} de {1} catálogos: {2}", failed.Count, Catalogos.Length, String.Join(", ", failed))})
                End If
            Catch ex As Exception
                cb.FireEvent(New CLS_BackgroundResponseInfo With {.StepCustom = "ERROR", .StrValue = String.Format("DescargarCatalogos: {0}", ex.Message)})
            Finally
                ' In Finally, so HIDELOADING is always the last event, even after an error.
                cb.FireEvent(New CLS_BackgroundResponseInfo With {.StepCustom = "HIDELOADING"})
            End Try
        End Sub

        ''' <summary>appSetting "CatalogosUrl" as a folder address; a relative value is a folder beside the program.</summary>
        Private Shared Function CatalogosUri() As Uri
            Dim value = ConfigurationManager.AppSettings("CatalogosUrl")
            ' A missing setting defaults to a "catalogos" folder beside the program.
            If String.IsNullOrWhiteSpace(value) Then value = "catalogos/"
            Dim address As Uri = Nothing
            If Not Uri.TryCreate(value, UriKind.Absolute, address) Then
                address = New Uri(Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, value)))
            End If
            ' The trailing slash matters. New Uri(base, "X.csv") replaces the last segment of a
            ' base without one, so ".../catalogos" would resolve to ".../X.csv" instead of
            ' ".../catalogos/X.csv".
            If Not address.AbsoluteUri.EndsWith("/") Then address = New Uri(address.AbsoluteUri & "/")
            Return address
        End Function

        Private Shared Function Download(address As Uri) As String
            Using client As New WebClient()
                ' The bytes are decoded as UTF-8 and a leading byte-order mark is removed, so the
                ' first header name matches its column. WebClient also reads file URIs, so the
                ' address may be a local folder.
                Return Encoding.UTF8.GetString(client.DownloadData(address)).TrimStart(ChrW(&HFEFF))
            End Using
        End Function

        ''' <summary>Replaces the catalog's table with the rows of the CSV text; returns the row count.</summary>
        Private Shared Function LoadCatalog(name As String, csv As String) As Integer
            Dim records = ParseCsv(csv)
            ' An empty download throws before anything is dropped, so the existing table stays.
            ' DescargarCatalogos records the exception as this catalog's error.
            If records.Count = 0 Then Throw New Exception("El catálogo descargado está vacío.")
            ' Trimmed header names serve both as column names and as the order of parameters
            ' @p0..@pN. Field i of each record therefore binds to @pi.
            Dim header = records(0).Select(Function(h) h.Trim()).ToArray()
            Dim insert = "INSERT INTO " & CLS_Db.Q(name) & " (" & String.Join(", ", header.Select(AddressOf CLS_Db.Q)) & ") VALUES (" &
                         String.Join(", ", header.Select(Function(h, i) "@p" & i)) & ")"
            ' The drop, the create and all inserts run inside one transaction, which is committed
            ' only after the last insert.
            Using cnn = CLS_Db.Open(), tx = cnn.BeginTransaction()
                CLS_Db.Execute(cnn, "DROP TABLE IF EXISTS " & CLS_Db.Q(name))
                CLS_Db.EnsureTable(cnn, name, Nothing, header)
                ' Skips the header and blank lines, which ParseCsv returns as a record with one
                ' empty field.
                For Each record In records.Skip(1).Where(Function(r) r.Length > 1 OrElse r(0) <> "")
                    ' Short records get Nothing for their missing columns. Fields beyond the
                    ' header count are dropped.
                    CLS_Db.Execute(cnn, insert, header.Select(Function(h, i) CObj(If(i < record.Length, record(i), Nothing))).ToArray())
                Next
                tx.Commit()
            End Using
            Return records.Count - 1
        End Function

        ''' <summary>RFC 4180 records: fields separated by commas, quoted when they hold commas, quotes or line breaks.</summary>
        Private Shared Function ParseCsv(text As String) As List(Of String())
            Dim records As New List(Of String())
            Dim fields As New List(Of String)
            Dim field As New StringBuilder()
            Dim quoted = False
            Dim i = 0
            ' A character-by-character state machine. While quoted is True, commas and line breaks
            ' are kept as data.
            While i < text.Length
                Dim c = text(i)
                If quoted Then
                    ' Inside quotes a doubled quote is one literal quote, and both characters are
                    ' consumed. For example, the field "a""b" yields a"b.
                    If c = """"c AndAlso i + 1 < text.Length AndAlso text(i + 1) = """"c Then
                        field.Append(c) : i += 1
                    ElseIf c = """"c Then
                        quoted = False
                    Else
                        field.Append(c)
                    End If
                ElseIf c = """"c Then
                    ' A quote outside quotes opens a quoted section, even in the middle of a
                    ' field; the quote itself is not kept.
                    quoted = True
                ElseIf c = ","c Then
                    fields.Add(field.ToString()) : field.Clear()
                ElseIf c = vbLf OrElse c = vbCr Then
                    If c = vbCr AndAlso i + 1 < text.Length AndAlso text(i + 1) = vbLf Then i += 1
                    fields.Add(field.ToString()) : field.Clear()
                    records.Add(fields.ToArray()) : fields.Clear()
                Else
                    field.Append(c)
                End If
                i += 1
            End While
            ' Flushes the last record when the text has no final line break. A text ending in a
            ' break adds nothing here, and empty text gives an empty list.
            If field.Length > 0 OrElse fields.Count > 0 Then
                fields.Add(field.ToString())
                records.Add(fields.ToArray())
            End If
            Return records
        End Function

    End Class

End Namespace

Namespace BusinessLayer.Catalogos

    Public Class CLS_CveTransporte_BAL

        ''' <summary>The c_CveTransporte key of the transport type ("01".."05"); "" when none.</summary>
        Public Shared Function GetClaveTransporte(tipo As eTipoTransporte) As String
            ' The key for these five types is the enum's numeric value padded to two digits, so a
            ' member with value 3 gives "03". Their values must stay aligned with c_CveTransporte.
            ' Carro is mapped to "04" explicitly.
            Select Case tipo
                Case eTipoTransporte.AutoTransporteFederal, eTipoTransporte.TransporteMaritimo, eTipoTransporte.TransporteAereo,
                     eTipoTransporte.TransporteFerroviario, eTipoTransporte.Ducto
                    Return CInt(tipo).ToString("00")
                Case eTipoTransporte.Carro
                    Return "04"
                Case Else
                    Return ""
            End Select
        End Function

    End Class

End Namespace
