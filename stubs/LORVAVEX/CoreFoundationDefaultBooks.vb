' Stand-in for the host ERP: the default books (company, clients, products, chart of accounts) and the
' accounts-receivable ledger of the accounting system, read from the book tables of
' CoreFoundationBooks.vb and from host_CxC(Id, Cuenta, Folio, Cargo, Abono, Concepto, Fecha).
Imports LORVAVEX.StandIn
Imports LORVAVEX.MINETRA.CoreFoundation.eBook.EntityObjects.DefaultBooks

Namespace LORVAVEX.MINETRA.CoreFoundation.eBook.EntityObjects.DefaultBooks

    Public Class CLS_CompaniaInfo
        Public Property Id As Integer
        Public Property RFC As String
        Public Property RazonSocial As String
        Public Property NombreComercial As String
        Public Property RegimenFiscal As String
        Public Property Email As String
        Public Property CodigoPostal As String
    End Class

    Public Class CLS_ClientInfo
        Public Property Id As Integer
        Public Property RFC As String
        Public Property RazonSocial As String
        Public Property NombreComercial As String
        Public Property Email As String
        Public Property CveCtaContable As String
    End Class

End Namespace

Namespace LORVAVEX.MINETRA.CoreFoundation.eBook.BusinessLayer.DefaultBooks

    Friend Module BookRow
        Friend Function BookText(r As DataRow, column As String) As String
            If Not r.Table.Columns.Contains(column) OrElse IsDBNull(r(column)) Then Return ""
            Return CStr(r(column))
        End Function
    End Module

    Public Class CLS_CompaniaBAL

        ''' <summary>The saved company (first document of eFact_CompanyInfo), or Nothing.</summary>
        Public Function GetCompaniaInfo() As CLS_CompaniaInfo
            BookStore.EnsureSchema()
            Dim t = HostDb.Query("SELECT * FROM [eFact_CompanyInfo] ORDER BY NUM_DOC LIMIT 1")
            If t.Rows.Count = 0 Then Return Nothing
            Dim r = t.Rows(0)
            Return New CLS_CompaniaInfo With {.Id = CInt(r("NUM_DOC")), .RFC = BookText(r, "RFC"), .RazonSocial = BookText(r, "RazonSocial"),
                .NombreComercial = BookText(r, "NombreComercial"), .RegimenFiscal = BookText(r, "RegimenFiscal"), .Email = BookText(r, "Email"), .CodigoPostal = BookText(r, "CodigoPostal")}
        End Function

        ''' <summary>Stores the company: a new document of eFact_CompanyInfo when info.Id is 0, else that one.</summary>
        Public Sub SaveCompaniaInfo(info As CLS_CompaniaInfo)
            BookStore.EnsureSchema()
            Dim values As Object() = {info.RFC, info.RazonSocial, info.NombreComercial, info.RegimenFiscal, info.Email, info.CodigoPostal, info.Id}
            If info.Id <= 0 Then
                HostDb.Execute("INSERT INTO [eFact_CompanyInfo] (RFC, RazonSocial, NombreComercial, RegimenFiscal, Email, CodigoPostal) VALUES (@p0, @p1, @p2, @p3, @p4, @p5)", values.Take(6).ToArray())
            Else
                HostDb.Execute("UPDATE [eFact_CompanyInfo] SET RFC = @p0, RazonSocial = @p1, NombreComercial = @p2, RegimenFiscal = @p3, Email = @p4, CodigoPostal = @p5 WHERE NUM_DOC = @p6", values)
            End If
        End Sub

    End Class

    ''' <summary>The client book (eClient).</summary>
    Public Class Client

        Public Function GetClient(rfc As String) As CLS_ClientInfo
            BookStore.EnsureSchema()
            Return Read(HostDb.Query("SELECT * FROM [eClient] WHERE RFC = @p0 ORDER BY NUM_DOC LIMIT 1", rfc))
        End Function

        Public Function GetClient(rfc As String, idCliente As Integer) As CLS_ClientInfo
            BookStore.EnsureSchema()
            Return Read(HostDb.Query("SELECT * FROM [eClient] WHERE RFC = @p0 AND NUM_DOC = @p1", rfc, idCliente))
        End Function

        Private Shared Function Read(t As DataTable) As CLS_ClientInfo
            If t.Rows.Count = 0 Then Return Nothing
            Dim r = t.Rows(0)
            Return New CLS_ClientInfo With {.Id = CInt(r("NUM_DOC")), .RFC = BookText(r, "RFC"), .RazonSocial = BookText(r, "RazonSocial"),
                .NombreComercial = BookText(r, "NombreComercial"), .Email = BookText(r, "Email"), .CveCtaContable = BookText(r, "CveCtaContable")}
        End Function

    End Class

    ''' <summary>Accounts receivable: charges and credits per account and invoice folio.</summary>
    Public Class CLS_PolizaBAL

        ''' <summary>Accounting database of the original; the stand-in keeps its ledger in HostDb.</summary>
        Public Property ConnectionString As String

        ''' <summary>Open balance of the invoice: its charges minus its credits.</summary>
        Public Function GetSaldoFactura(cuenta As String, folio As String) As Decimal
            EnsureLedger()
            Dim saldo = HostDb.Scalar("SELECT SUM(ifnull(Cargo,0) - ifnull(Abono,0)) FROM host_CxC WHERE Cuenta = @p0 AND Folio = @p1", cuenta, CStr(folio))
            Return If(saldo Is Nothing, 0D, CDec(saldo))
        End Function

        ''' <summary>Records a charge (invoice posted) or credit (payment, cancellation) on the ledger.</summary>
        Friend Shared Sub Registrar(cuenta As String, folio As String, cargo As Decimal, abono As Decimal, concepto As String)
            EnsureLedger()
            HostDb.Execute("INSERT INTO host_CxC(Cuenta, Folio, Cargo, Abono, Concepto, Fecha) VALUES(@p0, @p1, @p2, @p3, @p4, @p5)",
                           cuenta, folio, cargo, abono, concepto, Now.ToString("s"))
        End Sub

        Private Shared Sub EnsureLedger()
            HostDb.Execute("CREATE TABLE IF NOT EXISTS host_CxC(Id INTEGER PRIMARY KEY AUTOINCREMENT, Cuenta TEXT, Folio TEXT, Cargo REAL, Abono REAL, Concepto TEXT, Fecha TEXT)")
        End Sub

    End Class

    Public Class CLS_CuentaContableInfo
        Public Property Cuenta As String
        Public Property Descripcion As String
    End Class

    ''' <summary>The chart of accounts (book eCuentasContables).</summary>
    Public Class CLS_CuentaContableBAL

        ''' <summary>The account, or Nothing when it is not in the chart.</summary>
        Public Function GetCuentaInfo(cuenta As String) As CLS_CuentaContableInfo
            BookStore.EnsureSchema()
            Dim t = HostDb.Query("SELECT * FROM [eCuentasContables] WHERE Cuenta = @p0 LIMIT 1", cuenta)
            If t.Rows.Count = 0 Then Return Nothing
            Return New CLS_CuentaContableInfo With {.Cuenta = cuenta, .Descripcion = BookText(t.Rows(0), "Descripcion")}
        End Function

    End Class

    Public Class CLS_ProductoBAL

        ''' <summary>Products of eProduct with no receivable account (column Clave).</summary>
        Public Shared Function cxc_ObtenProductosSinCuenta() As DataTable
            BookStore.EnsureSchema()
            Return HostDb.Query("SELECT Clave, Descripcion FROM [eProduct] WHERE ifnull(CveCtaContable, '') = ''")
        End Function

    End Class

End Namespace

Namespace LORVAVEX.MINETRA.Satelites.Dalvatix

    ''' <summary>Relations between issued documents (advance payments and their credit notes).</summary>
    Public Class CLS_DocumentoRelacionBAL

        ''' <summary>Records whether the comprobante's related documents have been applied.</summary>
        Public Sub SetEstatusRelacion(comprobante As CLS_ComprobanteInfo, relacionado As Boolean)
            HostDb.Execute("CREATE TABLE IF NOT EXISTS host_DocumentoRelacion(ComprobanteId INTEGER, ComprobanteBookId INTEGER, UUID TEXT, Relacionado INTEGER, Fecha TEXT, PRIMARY KEY(ComprobanteId, ComprobanteBookId))")
            HostDb.Execute("INSERT OR REPLACE INTO host_DocumentoRelacion(ComprobanteId, ComprobanteBookId, UUID, Relacionado, Fecha) VALUES(@p0, @p1, @p2, @p3, @p4)",
                           comprobante.Id, comprobante.ComprobanteBookId, comprobante.UUID, If(relacionado, 1, 0), Now.ToString("s"))
        End Sub

        ''' <summary>
        ''' The credit note that applies an advance payment to the comprobante. The stand-in keeps no
        ''' advance payments, so there is never an advance to apply: Nothing.
        ''' </summary>
        Public Function CreateNotaByComprobante(comprobante As CLS_ComprobanteInfo) As CLS_OperacionInfo
            Return Nothing
        End Function

    End Class

End Namespace
