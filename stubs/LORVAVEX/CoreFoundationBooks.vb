' Stand-in for the host ERP: eBook books, documents, filters, subsets, integrators and project
' variables (LORVAVEX.MINETRA.CoreFoundation.eBook…), kept in the SQLite file of HostDb.
'
' Table layout (created on first use):
'   host_Books(Id, Name UNIQUE, Description)            registry of books; a book's records live in
'                                                       a table named exactly as the book:
'   <book>(NUM_DOC INTEGER PRIMARY KEY, <fields>…)      e.g. eClient, eProduct, eFact_Sucursales,
'                                                       eUbicaciones… (fields TEXT unless declared)
'   host_Filters(Id, Description UNIQUE, BookName, SqlWhere)
'   host_FilterDetails(Id, FilterId, VariableName, Concatena, FieldName, FieldDescription,
'                      FieldBookType, SectionType, Operator, DefValue)
'   host_Subsets(Id, SubsetKey UNIQUE, Name, BookId, FiltersId)   a subset = a book's rows that
'                                                       match its filter's SqlWhere
'   host_Integrators(Id, IntegratorKey UNIQUE, Name, BookId, SubsetId)
'   host_ProjectVariables(Project, Grupo, Name, NumeroValue, TextValue)
' Default books the host itself owns: eFact_CompanyInfo, eClient, eProduct, eFact_Sucursales,
' eConfigGral (document 1 holds the accounting filter flags), eCuentasContables.
' Books of the module (eUbicaciones, eOperadores…) are registered by its table check through
' CLS_Book.Register and CLS_SubSet.GetOrCreate.
Imports LORVAVEX.StandIn

Namespace LORVAVEX.StandIn

    Friend NotInheritable Class BookStore

        Private Shared _readyFor As String
        Private Shared ReadOnly _lock As New Object()

        Friend Shared ReadOnly DefaultBooks As String()() = {
            New String() {"eFact_CompanyInfo", "RFC", "RazonSocial", "NombreComercial", "RegimenFiscal", "Email", "Telefono", "Pais", "CodigoPostal", "Estado", "Municipio", "Localidad", "Colonia", "Calle", "NoExterior", "NoInterior"},
            New String() {"eClient", "RFC", "RazonSocial", "NombreComercial", "Email", "RegimenFiscal", "UsoCFDI", "NumRegIdTrib", "ResidenciaFiscal", "Pais", "CodigoPostal", "Estado", "Municipio", "Localidad", "Colonia", "Calle", "NoExterior", "NoInterior", "CveCtaContable"},
            New String() {"eProduct", "Clave", "Descripcion", "ClaveProdServ", "ClaveUnidad", "Medida", "Descuento REAL", "ValorUnitario REAL", "CveCtaContable"},
            New String() {"eFact_Sucursales", "RFC", "Nombre", "Pais", "CodigoPostal", "Estado", "Municipio", "Localidad", "Colonia", "Calle", "NoExterior", "NoInterior", "Referencia", "LugarExpedicion"},
            New String() {"eConfigGral", "FiltraFacturasAPolizas", "CveFiltroFacturasAPolizas"},
            New String() {"eCuentasContables", "Cuenta", "Descripcion"}}

        ''' <summary>Creates the host tables and default books once per database.</summary>
        Friend Shared Sub EnsureSchema()
            If _readyFor = HostDb.ConnectionString Then Return
            SyncLock _lock
                If _readyFor <> HostDb.ConnectionString Then CreateSchema()
            End SyncLock
        End Sub

        Private Shared Sub CreateSchema()
            HostDb.Execute("CREATE TABLE IF NOT EXISTS host_Books(Id INTEGER PRIMARY KEY AUTOINCREMENT, Name TEXT NOT NULL UNIQUE COLLATE NOCASE, Description TEXT)")
            HostDb.Execute("CREATE TABLE IF NOT EXISTS host_Filters(Id INTEGER PRIMARY KEY AUTOINCREMENT, Description TEXT NOT NULL UNIQUE COLLATE NOCASE, BookName TEXT, SqlWhere TEXT)")
            HostDb.Execute("CREATE TABLE IF NOT EXISTS host_FilterDetails(Id INTEGER PRIMARY KEY AUTOINCREMENT, FilterId INTEGER, VariableName TEXT, Concatena TEXT, FieldName TEXT, FieldDescription TEXT, FieldBookType TEXT, SectionType TEXT, Operator TEXT, DefValue TEXT)")
            HostDb.Execute("CREATE TABLE IF NOT EXISTS host_Subsets(Id INTEGER PRIMARY KEY AUTOINCREMENT, SubsetKey TEXT NOT NULL UNIQUE COLLATE NOCASE, Name TEXT, BookId INTEGER, FiltersId INTEGER)")
            HostDb.Execute("CREATE TABLE IF NOT EXISTS host_Integrators(Id INTEGER PRIMARY KEY AUTOINCREMENT, IntegratorKey TEXT NOT NULL UNIQUE COLLATE NOCASE, Name TEXT, BookId INTEGER, SubsetId INTEGER)")
            HostDb.Execute("CREATE TABLE IF NOT EXISTS host_ProjectVariables(Project TEXT, Grupo TEXT, Name TEXT, NumeroValue REAL, TextValue TEXT, PRIMARY KEY(Project, Grupo, Name))")
            _readyFor = HostDb.ConnectionString
            For Each book In DefaultBooks
                Register(book(0), book.Skip(1).ToArray())
            Next
            If HostDb.Scalar("SELECT COUNT(*) FROM [eConfigGral]") = 0 Then
                HostDb.Execute("INSERT INTO [eConfigGral](NUM_DOC, FiltraFacturasAPolizas, CveFiltroFacturasAPolizas) VALUES(1, 'N', '')")
            End If
        End Sub

        ''' <summary>[name], refusing names that could break out of the brackets.</summary>
        Friend Shared Function Q(name As String) As String
            If String.IsNullOrWhiteSpace(name) OrElse name.IndexOfAny("[]"";".ToCharArray()) >= 0 Then
                Throw New ArgumentException(String.Format("Nombre no válido: {0}", name))
            End If
            Return "[" & name.Trim() & "]"
        End Function

        ''' <summary>Creates the book's table (or adds missing fields) and registers the book.</summary>
        Friend Shared Function Register(bookName As String, fields As String()) As Integer
            EnsureSchema()
            Dim kind = HostDb.Scalar("SELECT type FROM sqlite_master WHERE name = @p0 COLLATE NOCASE", bookName)
            If kind Is Nothing Then
                HostDb.Execute(String.Format("CREATE TABLE IF NOT EXISTS {0}(NUM_DOC INTEGER PRIMARY KEY AUTOINCREMENT)", Q(bookName)))
                kind = "table"
            End If
            If CStr(kind) = "table" AndAlso fields IsNot Nothing Then
                Dim existing = HostDb.Query(String.Format("PRAGMA table_info({0})", Q(bookName))).Rows.Cast(Of DataRow).Select(Function(r) CStr(r("name")).ToUpperInvariant()).ToList()
                For Each field In fields
                    Dim parts = field.Trim().Split(New Char() {" "c}, 2)
                    If Not existing.Contains(parts(0).ToUpperInvariant()) Then
                        HostDb.Execute(String.Format("ALTER TABLE {0} ADD COLUMN {1} {2}", Q(bookName), Q(parts(0)), If(parts.Length > 1, parts(1), "TEXT")))
                        existing.Add(parts(0).ToUpperInvariant())
                    End If
                Next
            End If
            Dim id = HostDb.Scalar("SELECT Id FROM host_Books WHERE Name = @p0", bookName)
            If id IsNot Nothing Then Return CInt(id)
            Return CInt(HostDb.Insert("INSERT INTO host_Books(Name, Description) VALUES(@p0, @p0)", bookName))
        End Function

        Friend Shared Function BookName(bookId As Integer) As String
            EnsureSchema()
            Return CStr(HostDb.Scalar("SELECT Name FROM host_Books WHERE Id = @p0", bookId))
        End Function

        ''' <summary>The stored filter text made valid for SQLite (isnull(a,b) is ifnull there).</summary>
        Friend Shared Function SqlWhere(filtersId As Integer) As String
            EnsureSchema()
            Dim text = CStr(HostDb.Scalar("SELECT SqlWhere FROM host_Filters WHERE Id = @p0", filtersId))
            If String.IsNullOrWhiteSpace(text) Then Return ""
            Return System.Text.RegularExpressions.Regex.Replace(text, "\bisnull\s*\(", "ifnull(", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
        End Function

    End Class

End Namespace

Namespace LORVAVEX.MINETRA.CoreFoundation.eBook.EntityObjects

    Public Class CLS_BookInfo
        Public Property Id As Integer
        Public Property Name As String
    End Class

End Namespace

Namespace LORVAVEX.MINETRA.CoreFoundation.eBook.EntityObjects.InternalBooks

    Public Class CLS_BookInfo
        Inherits LORVAVEX.MINETRA.CoreFoundation.eBook.EntityObjects.CLS_BookInfo
    End Class

    Public Class CLS_SubsetInfo
        Public Property Id As Integer
        Public Property Key As String
        Public Property Name As String
        Public Property BookId As Integer
        ''' <summary>Table of the subset's book.</summary>
        Public Property BookName As String
        Public Property FiltersId As Integer
        ''' <summary>SQLite WHERE text of the subset's filter; "" = every row of the book.</summary>
        Public Property SqlWhere As String
    End Class

    Public Class CLS_IntegratorConfig_Info
        Public Property Id As Integer
        Public Property Key As String
        Public Property Name As String
        Public Property BookId As Integer
        Public Property SubsetId As Integer
    End Class

    Public Class CLS_ProjectVariableInfo
        Public Property Project As String
        Public Property Group As String
        Public Property Name As String
        Public Property NumeroValue As Decimal
        Public Property TextValue As String
    End Class

End Namespace

Namespace LORVAVEX.MINETRA.CoreFoundation.eBook.BusinessLayer

    Public Class CLS_Book

        ''' <summary>Id of the book; 0 when no book has that name.</summary>
        Public Function GetId(bookName As String) As Integer
            BookStore.EnsureSchema()
            Dim id = HostDb.Scalar("SELECT Id FROM host_Books WHERE Name = @p0", bookName)
            Return If(id Is Nothing, 0, CInt(id))
        End Function

        Public Function GetBook(bookId As Integer) As LORVAVEX.MINETRA.CoreFoundation.eBook.EntityObjects.CLS_BookInfo
            Dim name = BookStore.BookName(bookId)
            If name Is Nothing Then Return Nothing
            Return New LORVAVEX.MINETRA.CoreFoundation.eBook.EntityObjects.CLS_BookInfo With {.Id = bookId, .Name = name}
        End Function

        Public Function GetBook(bookName As String) As LORVAVEX.MINETRA.CoreFoundation.eBook.EntityObjects.InternalBooks.CLS_BookInfo
            Dim id = GetId(bookName)
            If id <= 0 Then Return Nothing
            Return New LORVAVEX.MINETRA.CoreFoundation.eBook.EntityObjects.InternalBooks.CLS_BookInfo With {.Id = id, .Name = BookStore.BookName(id)}
        End Function

        ''' <summary>
        ''' Creates the book's table (NUM_DOC plus the fields, each "Name" or "Name TYPE"), adds
        ''' fields it lacks, registers it and returns its Id. A view of that name is only registered.
        ''' </summary>
        Public Function Register(bookName As String, ParamArray fields As String()) As Integer
            Return BookStore.Register(bookName, fields)
        End Function

    End Class

    ''' <summary>One record (document) of a book: dtEnc holds its row.</summary>
    Public Class CLS_Book_Document

        Private ReadOnly _book As LORVAVEX.MINETRA.CoreFoundation.eBook.EntityObjects.CLS_BookInfo

        Public Property dtEnc As DataTable

        Public Sub New(book As LORVAVEX.MINETRA.CoreFoundation.eBook.EntityObjects.CLS_BookInfo)
            If book Is Nothing Then Throw New ArgumentNullException("book", "No existe el book del documento.")
            _book = book
        End Sub

        Public Sub SetNumDocto(documentNumber As Integer)
            dtEnc = HostDb.Query(String.Format("SELECT * FROM {0} WHERE NUM_DOC = @p0", BookStore.Q(_book.Name)), documentNumber)
            dtEnc.TableName = _book.Name
            If dtEnc.Rows.Count = 0 Then
                Throw New Exception(String.Format("No existe el documento {0} en el book {1}.", documentNumber, _book.Name))
            End If
        End Sub

    End Class

    Public Class CLS_TemplateFilters_Detail
        Public Property VariableName As String
        Public Property Concatena As String
        Public Property FieldName As String
        Public Property FieldDescription As String
        Public Property FieldBookType As String
        Public Property SectionType As String
        Public Property [Operator] As String
        Public Property DefValue As String
    End Class

    ''' <summary>Filter templates: a named WHERE over a book, with its detail conditions.</summary>
    Public Class CLS_TemplateFilters

        ''' <summary>Id of the filter with that description; creates it when missing.</summary>
        Public Function GetOrCreate(description As String, sqlWhere As String, bookName As String, details As List(Of CLS_TemplateFilters_Detail)) As Integer
            BookStore.EnsureSchema()
            Dim id = HostDb.Scalar("SELECT Id FROM host_Filters WHERE Description = @p0", description)
            If id IsNot Nothing Then Return CInt(id)
            Dim newId = CInt(HostDb.Insert("INSERT INTO host_Filters(Description, BookName, SqlWhere) VALUES(@p0, @p1, @p2)", description, bookName, sqlWhere))
            If details IsNot Nothing Then
                For Each d In details
                    HostDb.Execute("INSERT INTO host_FilterDetails(FilterId, VariableName, Concatena, FieldName, FieldDescription, FieldBookType, SectionType, Operator, DefValue) VALUES(@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8)",
                                   newId, d.VariableName, d.Concatena, d.FieldName, d.FieldDescription, d.FieldBookType, d.SectionType, d.Operator, d.DefValue)
                Next
            End If
            Return newId
        End Function

    End Class

End Namespace

Namespace LORVAVEX.MINETRA.CoreFoundation.eBook.BusinessLayer.InternalBooks

    Public Class CLS_SubSet

        ''' <summary>The subset registered under that key, or Nothing.</summary>
        Public Function GetSubSetConfiguration(key As String) As LORVAVEX.MINETRA.CoreFoundation.eBook.EntityObjects.InternalBooks.CLS_SubsetInfo
            BookStore.EnsureSchema()
            Return Read(HostDb.Query("SELECT * FROM host_Subsets WHERE SubsetKey = @p0", key))
        End Function

        ''' <summary>The subset with that Id, or Nothing.</summary>
        Public Function GetSubSet(subsetId As Integer) As LORVAVEX.MINETRA.CoreFoundation.eBook.EntityObjects.InternalBooks.CLS_SubsetInfo
            BookStore.EnsureSchema()
            Return Read(HostDb.Query("SELECT * FROM host_Subsets WHERE Id = @p0", subsetId))
        End Function

        ''' <summary>The subset under that key; created on the book (with the filter, 0 = none) when missing.</summary>
        Public Function GetOrCreate(bookId As Integer, key As String, name As String, filtersId As Integer) As LORVAVEX.MINETRA.CoreFoundation.eBook.EntityObjects.InternalBooks.CLS_SubsetInfo
            Dim info = GetSubSetConfiguration(key)
            If info IsNot Nothing Then Return info
            If BookStore.BookName(bookId) Is Nothing Then Throw New Exception(String.Format("No existe el book {0} para el subconjunto {1}.", bookId, key))
            HostDb.Execute("INSERT INTO host_Subsets(SubsetKey, Name, BookId, FiltersId) VALUES(@p0, @p1, @p2, @p3)", key, name, bookId, filtersId)
            Return GetSubSetConfiguration(key)
        End Function

        Private Shared Function Read(t As DataTable) As LORVAVEX.MINETRA.CoreFoundation.eBook.EntityObjects.InternalBooks.CLS_SubsetInfo
            If t.Rows.Count = 0 Then Return Nothing
            Dim r = t.Rows(0)
            Dim info As New LORVAVEX.MINETRA.CoreFoundation.eBook.EntityObjects.InternalBooks.CLS_SubsetInfo With {
                .Id = CInt(r("Id")), .Key = CStr(r("SubsetKey")), .Name = If(TypeOf r("Name") Is String, CStr(r("Name")), ""),
                .BookId = If(IsDBNull(r("BookId")), 0, CInt(r("BookId"))), .FiltersId = If(IsDBNull(r("FiltersId")), 0, CInt(r("FiltersId")))}
            info.BookName = BookStore.BookName(info.BookId)
            info.SqlWhere = BookStore.SqlWhere(info.FiltersId)
            Return info
        End Function

    End Class

    Public Class CLS_IntegratorConfig_BAL

        Public Function GetIntegratorConfig(key As String) As LORVAVEX.MINETRA.CoreFoundation.eBook.EntityObjects.InternalBooks.CLS_IntegratorConfig_Info
            BookStore.EnsureSchema()
            Return Read(HostDb.Query("SELECT * FROM host_Integrators WHERE IntegratorKey = @p0", key))
        End Function

        ''' <summary>Id of the integrator; 0 when missing.</summary>
        Public Function GetId(key As String) As Integer
            Dim info = GetIntegratorConfig(key)
            Return If(info Is Nothing, 0, info.Id)
        End Function

        ''' <summary>The integrator under that key; created for the book and subset when missing.</summary>
        Public Function GetOrCreate(key As String, name As String, bookId As Integer, subsetId As Integer) As LORVAVEX.MINETRA.CoreFoundation.eBook.EntityObjects.InternalBooks.CLS_IntegratorConfig_Info
            Dim info = GetIntegratorConfig(key)
            If info IsNot Nothing Then Return info
            HostDb.Execute("INSERT INTO host_Integrators(IntegratorKey, Name, BookId, SubsetId) VALUES(@p0, @p1, @p2, @p3)", key, name, bookId, subsetId)
            Return GetIntegratorConfig(key)
        End Function

        Friend Function GetIntegratorConfig(id As Integer) As LORVAVEX.MINETRA.CoreFoundation.eBook.EntityObjects.InternalBooks.CLS_IntegratorConfig_Info
            BookStore.EnsureSchema()
            Return Read(HostDb.Query("SELECT * FROM host_Integrators WHERE Id = @p0", id))
        End Function

        Private Shared Function Read(t As DataTable) As LORVAVEX.MINETRA.CoreFoundation.eBook.EntityObjects.InternalBooks.CLS_IntegratorConfig_Info
            If t.Rows.Count = 0 Then Return Nothing
            Dim r = t.Rows(0)
            Return New LORVAVEX.MINETRA.CoreFoundation.eBook.EntityObjects.InternalBooks.CLS_IntegratorConfig_Info With {
                .Id = CInt(r("Id")), .Key = CStr(r("IntegratorKey")), .Name = If(TypeOf r("Name") Is String, CStr(r("Name")), ""),
                .BookId = If(IsDBNull(r("BookId")), 0, CInt(r("BookId"))), .SubsetId = If(IsDBNull(r("SubsetId")), 0, CInt(r("SubsetId")))}
        End Function

    End Class

    Public Class CLS_ProjectVariableBAL

        ''' <summary>The stored project variable, or Nothing.</summary>
        Public Function GetProjectVariable(project As String, group As String, name As String) As LORVAVEX.MINETRA.CoreFoundation.eBook.EntityObjects.InternalBooks.CLS_ProjectVariableInfo
            BookStore.EnsureSchema()
            Dim t = HostDb.Query("SELECT * FROM host_ProjectVariables WHERE Project = @p0 AND Grupo = @p1 AND Name = @p2", project, group, name)
            If t.Rows.Count = 0 Then Return Nothing
            Dim r = t.Rows(0)
            Return New LORVAVEX.MINETRA.CoreFoundation.eBook.EntityObjects.InternalBooks.CLS_ProjectVariableInfo With {
                .Project = project, .Group = group, .Name = name,
                .NumeroValue = If(IsDBNull(r("NumeroValue")), 0D, CDec(r("NumeroValue"))), .TextValue = If(IsDBNull(r("TextValue")), "", CStr(r("TextValue")))}
        End Function

    End Class

End Namespace
