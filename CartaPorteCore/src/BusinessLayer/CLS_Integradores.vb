Imports CartaPorteCore.EntityObjects
Imports CartaPorteCore.General
Imports LORVAVEX.MINETRA.CoreFoundation.eBook.BusinessLayer
Imports LORVAVEX.MINETRA.CoreFoundation.eBook.BusinessLayer.InternalBooks
Imports LORVAVEX.MINETRA.CoreFoundation.eBook.EntityObjects.InternalBooks

Namespace BusinessLayer

    ''' <summary>Help books (host books named e…, with a subset each) and the SQL views of the complement.</summary>
    Friend Module CLS_HelpBooks

        ''' <summary>
        ''' These ten names are used in three places: Figura appends them to every transport
        ''' figure's help fields, GetOrCreateHelpsUbicacion appends them to the locations help, and
        ''' VW_CP_ATF_UBICACION selects them as d.&lt;name&gt; columns. They must therefore match
        ''' the CLS_Domicilio_Info property names exactly. A rename here changes the help books and
        ''' the view together.
        ''' </summary>
        Public ReadOnly DomicilioFields As String() = {"Calle", "NumeroExterior", "NumeroInterior", "Colonia", "Localidad", "Referencia", "Municipio", "Estado", "Pais", "CodigoPostal"}

        ''' <summary>Registers the book (creating its table with the fields) and its subset in the host.</summary>
        Public Sub Ensure(book As String, subsetKey As String, subsetName As String, ParamArray fields As String())
            ' The book has to be registered first, because the subset is created under the id that
            ' Register returns.
            Dim bookId = New CLS_Book().Register(book, fields)
            Call New CLS_SubSet().GetOrCreate(bookId, subsetKey, subsetName, 0)
        End Sub

        ''' <summary>A transport figure's help: identity, the extra fields and the address.</summary>
        Public Sub Figura(book As String, subsetKey As String, subsetName As String, ParamArray extra As String())
            ' The field order is the four identity fields, then the extras, then the address. For
            ' example, Figura("eOperadores", …, "NumLicencia") registers RFC, Nombre,
            ' NumRegIdTrib, ResidenciaFiscal, NumLicencia and the ten address fields, which makes
            ' 15.
            Ensure(book, subsetKey, subsetName, {"RFC", "Nombre", "NumRegIdTrib", "ResidenciaFiscal"}.Concat(extra).Concat(DomicilioFields).ToArray())
        End Sub

        ''' <summary>Creates the view when missing.</summary>
        Public Sub View(name As String, sql As String)
            ' The schema is ensured first, so the complement table and its child tables that the
            ' view's SQL reads already exist.
            CLS_Schema.EnsureSchema()
            ' With IF NOT EXISTS, a view that already exists under this name is left as it is.
            ' Editing the SQL passed here has no effect on databases where the view was already
            ' created. Only the name goes through Q; the SQL text is concatenated unchanged.
            CLS_Db.Execute("CREATE VIEW IF NOT EXISTS " & CLS_Db.Q(name) & " AS " & sql)
        End Sub

        ''' <summary>
        ''' This is evaluated once, when the module is initialised. It serves both as the table
        ''' aliased c in every view and as the ParentTable value that ChildJoin compares against.
        ''' </summary>
        Public ReadOnly Complemento As String = EntityStore.TableName(GetType(CLS_ComplementoCartaPorte_Info))

        ''' <summary>Condition of the federal road transport complements: national, entering or leaving.</summary>
        Public Function AtfWhere(internacional As Boolean, entradaSalida As Integer) As String
            ' The condition assumes the complement is aliased c. AtfWhere(True, 2) gives
            ' "c.TipoTransporte = 1 AND c.TransporteInternacional = 1 AND c.EntradaSalidaMercancia
            ' = 2". When internacional is False, entradaSalida is ignored and the result ends in
            ' "= 0".
            Return "c.TipoTransporte = 1 AND c.TransporteInternacional = " & If(internacional, "1 AND c.EntradaSalidaMercancia = " & entradaSalida, "0")
        End Function

        Public Function ChildJoin(table As String, alias_ As String, parentAlias As String, parentTable As String) As String
            ' Child rows are linked by the parent's table name plus ParentId, not by a dedicated
            ' key column. ChildJoin("T", "m", "c", "C") gives " JOIN T m ON m.ParentTable = 'C'
            ' AND m.ParentId = c.Id". The leading space lets callers prefix "LEFT" to get an outer
            ' join.
            Return String.Format(" JOIN {0} {1} ON {1}.ParentTable = '{3}' AND {1}.ParentId = {2}.Id", table, alias_, parentAlias, parentTable)
        End Function

    End Module

    Public Class CLS_CartaPorteMercancia_BAL

        ''' <summary>
        ''' The complement's BookId and OperationId are put in front of every goods column, so rows
        ''' of these views can be filtered by operation. Only goods whose complement meets the
        ''' condition appear.
        ''' </summary>
        Private Shared Sub MercanciaView(name As String, where As String)
            Dim merc = EntityStore.TableName(GetType(CLS_CartaPorteMercancia_Info))
            View(name, "SELECT c.BookId, c.OperationId, m.* FROM " & Complemento & " c" & ChildJoin(merc, "m", "c", Complemento) & " WHERE " & where)
        End Sub

        Public Sub GetOrCreateViewCartaPorteATFMercanciaNacional()
            MercanciaView("VW_CP_ATF_MERCANCIA_NAC", AtfWhere(False, 0))
        End Sub

        ''' <summary>
        ''' Entering uses EntradaSalidaMercancia = 1 and leaving (below) uses 2. The national view
        ''' ignores that column.
        ''' </summary>
        Public Sub GetOrCreateViewCartaPorteATFMercanciaInternacionalEntrada()
            MercanciaView("VW_CP_ATF_MERCANCIA_INT_ENT", AtfWhere(True, 1))
        End Sub

        Public Sub GetOrCreateViewCartaPorteATFMercanciaInternacionalSalida()
            MercanciaView("VW_CP_ATF_MERCANCIA_INT_SAL", AtfWhere(True, 2))
        End Sub

        Public Sub GetOrCreateHelpsMercancia()
            ' Two entries carry " REAL" after the name and reach Register as that whole text.
            ' Several help names also differ from the CLS_CartaPorteMercancia_Info properties,
            ' such as BienesTransp against BienesTransportados and DescripEmbalaje against
            ' DescripcionEmbalaje.
            Ensure("eMercancias", "Subset_Mercancias", "Mercancías Carta Porte", "BienesTransp", "Descripcion", "ClaveSTCC", "ClaveUnidad", "Unidad", "Dimensiones",
                   "MaterialPeligroso", "CveMaterialPeligroso", "Embalaje", "DescripEmbalaje", "PesoEnKg REAL", "ValorMercancia REAL", "Moneda", "FraccionArancelaria")
        End Sub

    End Class

    Public Class CLS_ComplementoCartaPorte_BAL

        Public Sub GetOrCreateViewCartaPorteATFComplementoNacional()
            ' These use the same three conditions as the goods views, so each complement view
            ' lines up with its goods view.
            View("VW_CP_ATF_COMPLEMENTO_NAC", "SELECT c.* FROM " & Complemento & " c WHERE " & AtfWhere(False, 0))
        End Sub

        Public Sub GetOrCreateViewCartaPorteATFComplementoInternacionalEntrada()
            View("VW_CP_ATF_COMPLEMENTO_INT_ENT", "SELECT c.* FROM " & Complemento & " c WHERE " & AtfWhere(True, 1))
        End Sub

        Public Sub GetOrCreateViewCartaPorteATFComplementoInternacionalSalida()
            View("VW_CP_ATF_COMPLEMENTO_INT_SAL", "SELECT c.* FROM " & Complemento & " c WHERE " & AtfWhere(True, 2))
        End Sub

        ''' <summary>Subsets of the host's own books the capture looks up: clients, branches and products.</summary>
        Public Sub GetOrCreateHelpsComplementoCartaPorte()
            ' No fields are passed, so Register gets an empty array for these books. The three
            ' calls differ only in book name, subset key and subset name.
            Ensure("eClient", "eSubconjuntoClientes", "Clientes")
            Ensure("eFact_Sucursales", "Subset_Sucursales", "Sucursales")
            Ensure("eProduct", "Subset_Productos", "Productos/Servicios")
        End Sub

    End Class

    Public Class CLS_CartaPorteUbicacion_BAL

        Public Sub GetOrCreateViewCartaPorteATFUbicacion()
            Dim ubic = EntityStore.TableName(GetType(CLS_CartaPorteUbicacion_Info))
            Dim dom = EntityStore.TableName(GetType(CLS_Domicilio_Info))
            ' Locations are inner-joined to the complement, but the address is LEFT-joined. A
            ' location with no address row still appears, with null address columns. The filter
            ' keeps only TipoTransporte = 1, so national and international locations share this
            ' one view.
            View("VW_CP_ATF_UBICACION", "SELECT c.BookId, c.OperationId, u.*, " & String.Join(", ", DomicilioFields.Select(Function(f) "d." & f)) &
                 " FROM " & Complemento & " c" & ChildJoin(ubic, "u", "c", Complemento) &
                 " LEFT" & ChildJoin(dom, "d", "u", ubic) & " WHERE c.TipoTransporte = 1")
        End Sub

        Public Sub GetOrCreateHelpsUbicacion()
            ' This does not go through Figura because IDUbicacion precedes the identity fields and
            ' the station fields follow them. It registers eight fields plus the ten address
            ' fields, 18 in all.
            Ensure("eUbicaciones", "Subset_Ubicaciones", "Ubicaciones", {"IDUbicacion", "RFC", "Nombre", "NumRegIdTrib", "ResidenciaFiscal", "NumEstacion", "NombreEstacion", "TipoEstacion"}.Concat(DomicilioFields).ToArray())
        End Sub

    End Class

    Public Class CLS_CartaPorteOperador_BAL
        Public Sub GetOrCreateHelpsOperador()
            ' NumLicencia is the only extra field, so operators get 15 help fields.
            Figura("eOperadores", "Subset_Operadores", "Operadores", "NumLicencia")
        End Sub
    End Class

    Public Class CLS_CartaPortePropietario_BAL
        Public Sub GetOrCreateHelpsPropietario()
            ' There are no extra fields, so this help has the 14 identity and address fields.
            ' Arrendatarios and Notificados below are the same.
            Figura("ePropietarios", "Subset_Propietarios", "Propietarios")
        End Sub
    End Class

    Public Class CLS_CartaPorteArrendatario_BAL
        Public Sub GetOrCreateHelpsArrendatario()
            Figura("eArrendatarios", "Subset_Arrendatarios", "Arrendatarios")
        End Sub
    End Class

    Public Class CLS_CartaPorteNotificado_BAL
        Public Sub GetOrCreateHelpsNotificado()
            Figura("eNotificados", "Subset_Notificados", "Notificados")
        End Sub
    End Class

    Public Class CLS_CartaPorteTransporteMaritimo_BAL
        Public Sub GetOrCreateHelpsTransporteMaritimo()
            ' The help uses the short names NombreEmbarc and NacionalidadEmbarc, while
            ' CLS_CartaPorteTransporteMaritimo_Info uses NombreEmbarcacion and
            ' NacionalidadEmbarcacion.
            Ensure("eTransporteMaritimo", "Subset_TransportesMaritimos", "Embarcaciones", "Clave", "TipoEmbarcacion", "Matricula", "NumeroOMI", "NombreEmbarc", "NacionalidadEmbarc", "LineaNaviera")
        End Sub
    End Class

    Public Class CLS_CartaPorteTransporteAereo_BAL
        Public Sub GetOrCreateHelpsTransporteAereo()
            Ensure("eTransporteAereo", "Subset_TransportesAereos", "Aeronaves", "Clave", "MatriculaAeronave", "CodigoTransportista", "NombreTransportista")
        End Sub
    End Class

    Public Class CLS_CartaPorteTransporteFerroviario_BAL
        Public Sub GetOrCreateHelpsTransporteFerroviario()
            Ensure("eTransporteFerroviario", "Subset_TransportesFerroviarios", "Transportes ferroviarios", "Clave", "TipoDeServicio", "Concesionario")
        End Sub
    End Class

    Public Class CLS_CartaPorteTransporteFerroviarioCarro_BAL
        Public Sub GetOrCreateHelpsTransporteFerroviarioCarro()
            Ensure("eCarros", "Subset_Carros", "Carros", "Clave", "TipoCarro", "MatriculaCarro", "GuiaCarro")
        End Sub
    End Class

    ''' <summary>Federal road transport: its vehicles help and the capture integrators of each series.</summary>
    Public Class CLS_CartaPorteAutoTransporteFederal_BAL

        Public Sub GetOrCreateHelpsAutoTransporteFederal()
            ' Clave is the first field. The complement refers to a vehicle from this help through
            ' CLS_CartaPorteAutoTransporteFederal_Info.AutoTransporteFederal.
            Ensure("eAutoTransporteFederal", "Subset_AutotransportesFederal", "Autotransportes federal", "Clave", "PlacaVM", "PermisoSCT", "NumPermisoSCT",
                   "NumPolizaSeguro", "NombreAseguradora", "ConfigVehicular", "AnioModeloVM")
        End Sub

        ''' <summary>The integrator CP_&lt;kind&gt;_ATF_NAC_&lt;serie&gt;_I (ingreso) or _T (traslado) on the series' book and subset.</summary>
        Private Shared Function Integrador(kind As String, title As String, bookName As String, serie As String, operationType As Integer, subset As CLS_SubsetInfo) As CLS_IntegratorConfig_Info
            ' For example, kind "PTP", serie "A" and operationType 5 give "CP_PTP_ATF_NAC_A_T".
            ' Any other operationType ends in "_I". The series goes in as given, without trimming,
            ' so "A " and "A" produce different keys.
            Dim key = String.Format("CP_{0}_ATF_NAC_{1}_{2}", kind, serie, If(operationType = 5, "T", "I"))
            Dim bookId = New CLS_Book().GetId(bookName)
            ' A missing book stops the call before any integrator is looked up or created.
            If bookId <= 0 Then Throw New Exception(String.Format("No existe el book {0}.", bookName))
            ' The title becomes "<title> serie <serie>". A Nothing subset is passed as 0.
            Return New CLS_IntegratorConfig_BAL().GetOrCreate(key, String.Format("{0} serie {1}", title, serie), bookId, If(subset Is Nothing, 0, subset.Id))
        End Function

        ''' <summary>
        ''' These four functions differ only in the kind code (PTP, PTC, TTP, LTC) and the title.
        ''' Each pair of series and operation type therefore gets its own integrator per kind.
        ''' </summary>
        Public Function getOrCreateIntegradorPropietarioTP_ATF_NAC(bookName As String, serie As String, operationType As Integer, subset As CLS_SubsetInfo) As CLS_IntegratorConfig_Info
            Return Integrador("PTP", "Prefactura autotransporte federal (propietario, transporte propio)", bookName, serie, operationType, subset)
        End Function

        Public Function getOrCreateIntegradorPropietarioTC_ATF_NAC(bookName As String, serie As String, operationType As Integer, subset As CLS_SubsetInfo) As CLS_IntegratorConfig_Info
            Return Integrador("PTC", "Prefactura autotransporte federal (propietario, transporte contratado)", bookName, serie, operationType, subset)
        End Function

        Public Function getOrCreateIntegradorTransportistaTP_ATF_NAC(bookName As String, serie As String, operationType As Integer, subset As CLS_SubsetInfo) As CLS_IntegratorConfig_Info
            Return Integrador("TTP", "Prefactura autotransporte federal (transportista)", bookName, serie, operationType, subset)
        End Function

        Public Function getOrCreateIntegradorLogisticaTC_ATF_NAC(bookName As String, serie As String, operationType As Integer, subset As CLS_SubsetInfo) As CLS_IntegratorConfig_Info
            Return Integrador("LTC", "Prefactura autotransporte federal (logística, transporte contratado)", bookName, serie, operationType, subset)
        End Function

        ''' <summary>The series-independent integrator CP_PPL_ATF_NAC, on the vehicles help book.</summary>
        Public Function getOrCreateIntegradorPropietarioPL_ATF_NAC() As CLS_IntegratorConfig_Info
            ' The help and subset are ensured first so that GetSubSetConfiguration finds
            ' Subset_AutotransportesFederal. The integrator then takes that subset's BookId and
            ' Id. Its key is fixed, so there is one such integrator regardless of series.
            GetOrCreateHelpsAutoTransporteFederal()
            Dim subset = New CLS_SubSet().GetSubSetConfiguration("Subset_AutotransportesFederal")
            Return New CLS_IntegratorConfig_BAL().GetOrCreate("CP_PPL_ATF_NAC", "Autotransporte federal (propietario)", subset.BookId, subset.Id)
        End Function

    End Class

End Namespace
