Imports System.IO
Imports CartaPorteCore.BusinessLayer
Imports CartaPorteCore.EntityObjects
Imports CartaPorteCore.General.CLS_Enumeradores
Imports LORVAVEX.MINETRA.Satelites.Dalvatix
Imports LORVAVEX.PROCNASA.BackgroundTask
Imports LORVAVEX.StandIn
Imports Newtonsoft.Json
Imports ATF = CartaPorteCore.EntityObjects.CLS_CartaPorteAutoTransporteFederal_Info
Imports Carro = CartaPorteCore.EntityObjects.CLS_CartaPorteTransporteFerroviarioCarro_Info
Imports Merc = CartaPorteCore.EntityObjects.CLS_CartaPorteMercancia_Info
Imports Ped = CartaPorteCore.EntityObjects.CLS_CartaPortePedimento_Info.CLS_Pedimento_Info
Imports TF = CartaPorteCore.EntityObjects.CLS_CartaPorteTransporteFerroviario_Info
Imports TM = CartaPorteCore.EntityObjects.CLS_CartaPorteTransporteMaritimo_Info
Imports Xunit

''' <summary>Rules of CartaPorteCore that the forms and menu options rely on.</summary>
Public Class CoreRulesTests

    ''' <summary>Every (section, field) the forms look up; a missing one leaves the control without its rules.</summary>
    Private Shared ReadOnly FormFields As New Dictionary(Of eCartaPorteSeccion, String) From {
        {eCartaPorteSeccion.eCartaPorte, "TranspInternac EntradaSalidaMerc ViaEntradaSalida TotalDistRec"},
        {eCartaPorteSeccion.eMercancias, "PesoBrutoTotal UnidadPeso PesoNetoTotal NumTotalMercancias CargoPorTasacion"},
        {eCartaPorteSeccion.eAutotransporteFederal, "PermSCT NumPermisoSCT NombreAseg NumPolizaSeguro"},
        {eCartaPorteSeccion.eIdentificacionVehicular, "ConfigVehicular PlacaVM AnioModeloVM"},
        {eCartaPorteSeccion.eTransporteMaritimo, "PermSCT NumPermisoSCT NombreAseg NumPolizaSeguro TipoEmbarcacion Matricula NumeroOMI AnioEmbarcacion NombreEmbarc NacionalidadEmbarc " &
                                                 "UnidadesDeArqBruto TipoCarga NumCertITC Eslora Manga Calado LineaNaviera NombreAgenteNaviero NumAutorizacionNaviero NumViaje NumConocEmbarc"},
        {eCartaPorteSeccion.eTransporteAereo, "PermSCT NumPermisoSCT MatriculaAeronave NombreAseg NumPolizaSeguro NumeroGuia LugarContrato RFCTransportista CodigoTransportista " &
                                              "NumRegIdTribTranspor ResidenciaFiscalTranspor NombreTransportista RFCEmbarcador NumRegIdTribEmbarc ResidenciaFiscalEmbarc NombreEmbarcador"},
        {eCartaPorteSeccion.eTransporteFerroviario, "TipoDeServicio NombreAseg NumPolizaSeguro Concesionario"},
        {eCartaPorteSeccion.eTransporte, "CveTransporte"},
        {eCartaPorteSeccion.Ubicacion, "TipoEstacion DistanciaRecorrida"},
        {eCartaPorteSeccion.Origen, "IDOrigen RFCRemitente NombreRemitente NumRegIdTrib ResidenciaFiscal NumEstacion NombreEstacion NavegacionTrafico FechaHoraSalida"},
        {eCartaPorteSeccion.Destino, "IDDestino RFCDestinatario NombreDestinatario NumRegIdTrib ResidenciaFiscal NumEstacion NombreEstacion NavegacionTrafico FechaHoraProgLlegada"},
        {eCartaPorteSeccion.Detalles, "BienesTransp ClaveSTCC Descripcion Cantidad ClaveUnidad Unidad Dimensiones MaterialPeligroso CveMaterialPeligroso Embalaje DescripEmbalaje " &
                                      "PesoEnKg ValorMercancia Moneda FraccionArancelaria UUIDComercioExt"},
        {eCartaPorteSeccion.CantidadTransporta, "UnidadPeso PesoBruto PesoNeto PesoTara NumPiezas IDOrigen IDDestino Cantidad CvesTransporte"},
        {eCartaPorteSeccion.Contenedores, "TipoContenedor MatriculaContenedor NumPrecinto"},
        {eCartaPorteSeccion.TranporteFerroviario, "TipoDerechoDePaso KilometrajePagado"},
        {eCartaPorteSeccion.TRANSPORTE_FERROVIARIO_CARRO, "TipoCarro MatriculaCarro GuiaCarro ToneladasNetasCarro"},
        {eCartaPorteSeccion.factransporte_ferroviario_carro_contenedor, "TipoContenedor PesoContenedorVacio PesoNetoMercancia"},
        {eCartaPorteSeccion.Figura, "SubTipoRem Placa"},
        {eCartaPorteSeccion.FiguraTransporte_Operador, "RFCOperador NumLicencia NombreOperador NumRegIdTribOperador ResidenciaFiscalOperador"},
        {eCartaPorteSeccion.FiguraTransporte_Propietario, "RFCPropietario NombrePropietario NumRegIdTribPropietario ResidenciaFiscalPropietario"},
        {eCartaPorteSeccion.FiguraTransporte_Arrendatario, "RFCArrendatario NombreArrendatario NumRegIdTribArrendatario ResidenciaFiscalArrendatario"},
        {eCartaPorteSeccion.FiguraTransporte_Notificado, "RFCNotificado NombreNotificado NumRegIdTribNotificado ResidenciaFiscalNotificado"}}

    <Fact>
    Public Sub FieldRegistryAnswersEveryLookupOfTheForms()
        Using New FreshDatabase()
            ' The registry is fetched once and then searched for every lookup below.
            Dim bal As New CLS_OperacionCartaPorte_BAL()
            Dim campos = bal.GetCamposCartaPorte()
            ' The five address sections share this one field list.
            Const domicilio = "Calle NumeroExterior NumeroInterior Colonia Localidad Referencia Municipio Estado Pais CodigoPostal"
            ' The five address sections are appended to FormFields, each paired with the shared
            ' address list, so one loop checks them all.
            Dim lookups = FormFields.Concat({eCartaPorteSeccion.Domicilio, eCartaPorteSeccion.FiguraTransporte_Operador_Domicilio, eCartaPorteSeccion.FiguraTransporte_Propietario_Domicilio,
                                             eCartaPorteSeccion.FiguraTransporte_Arrendatario_Domicilio, eCartaPorteSeccion.FiguraTransporte_Notificado_Domicilio}.
                                             Select(Function(s) New KeyValuePair(Of eCartaPorteSeccion, String)(s, domicilio)))
            For Each kv In lookups
                For Each name In kv.Value.Split(" "c)
                    Dim hits = campos.FindAll(Function(x) x.Section = kv.Key AndAlso x.FieldName = name)
                    ' Exactly one entry per section and name: zero leaves the control without
                    ' rules, and two make the lookup ambiguous. The message reads like
                    ' "eMercancias/PesoNetoTotal: 0 entradas".
                    Assert.True(hits.Count = 1, String.Format("{0}/{1}: {2} entradas", kv.Key, name, hits.Count))
                    ' hits(0) is reached only after the count check passes, so it cannot be out of
                    ' range.
                    Assert.False(String.IsNullOrEmpty(hits(0).Description), name)
                Next
            Next
            ' List.Find returns Nothing when no entry matches; the checks below rely on the
            ' earlier loop having proved these entries exist.
            Dim f = Function(s As eCartaPorteSeccion, n As String) campos.Find(Function(x) x.Section = s AndAlso x.FieldName = n)

            ' Conditioned fields name the transport types under which they turn mandatory.
            With f(eCartaPorteSeccion.eMercancias, "PesoNetoTotal")
                Assert.Equal(eTipoObligacion.Condicionado, .TipoObligacion)
                ' CInt on the first item makes the literal an Integer array, so both sides are
                ' compared as integers, in this order.
                Assert.Equal({CInt(eTipoTransporte.AEREO), eTipoTransporte.ferroviaria}, .TipoTransporte.Select(Function(t) CInt(t)))
            End With
            ' Single also proves that exactly one transport type conditions the distance.
            Assert.Equal(eTipoTransporte.Autotransporte, f(eCartaPorteSeccion.Ubicacion, "DistanciaRecorrida").TipoTransporte.Single())
            ' The list is empty but not Nothing; Assert.Empty would throw on Nothing.
            Assert.Empty(f(eCartaPorteSeccion.Origen, "IDOrigen").TipoTransporte)

            ' ShowHideField changes TipoObligacion on the entries it is given: each call hands out new ones.
            campos.ForEach(Sub(x) x.TipoObligacion = eTipoObligacion.Obligatorio)
            ' The list from the first call had every entry set to Obligatorio, yet a fresh call
            ' still reports Condicionado.
            Assert.Equal(eTipoObligacion.Condicionado, bal.GetCamposCartaPorte().Find(Function(x) x.FieldName = "PesoNetoTotal").TipoObligacion)
        End Using
    End Sub

    ''' <summary>
    ''' This builds a List from inline items; called with no items, as in L(Of Ped)(), it gives an
    ''' empty list.
    ''' </summary>
    Private Shared Function L(Of T)(ParamArray items As T()) As List(Of T)
        Return items.ToList()
    End Function

    ''' <summary>
    ''' Only the street varies, so the save test can change one Calle and check that the change
    ''' reloads.
    ''' </summary>
    Private Shared Function Dom(calle As String) As CLS_Domicilio_Info
        Return New CLS_Domicilio_Info With {.Calle = calle, .NumeroInterior = "", .Estado = "CMX", .Pais = "MEX", .CodigoPostal = "06000"}
    End Function

    ''' <summary>A complement with every kind of child the capture form fills, and every kind of value.</summary>
    Private Shared Function FullComplement() As CLS_ComplementoCartaPorte_Info
        ' Values include fractional decimals (100.375, 50.25), a time with seconds, flags, enums,
        ' a pedimento with inner spaces and one with an empty value. It also has a goods line with
        ' empty child lists, and one carried quantity with only an origin and another with only a
        ' destination. All of it must survive a save and reload unchanged.
        Return New CLS_ComplementoCartaPorte_Info With {
            .Version = "2.0", .TipoTransporte = eTipoTransporte.Autotransporte, .TransporteInternacional = True, .EntradaSalidaMercancia = eEntradaSalidaMercancia.Salida,
            .TotalDistanciaRecorrida = 1234.5D, .NumTotalMercancias = 2, .PesoBrutoTotal = 1500.25D,
            .Ubicaciones = L(New CLS_CartaPorteUbicacion_Info With {.IDUbicacion = "000001", .TipoUbicacion = eTipoUbicacion.Origen, .FechaHora = New DateTime(2024, 3, 15, 8, 30, 45),
                                 .NavegacionTrafico = eNavegacionTrafico.Cabotaje, .Domicilio = Dom("Reforma")},
                             New CLS_CartaPorteUbicacion_Info With {.IDUbicacion = "000002", .TipoUbicacion = eTipoUbicacion.DestinoFinal, .Extranjero = True, .DistanciaRecorrida = 1234.5D, .Domicilio = Dom("Main St")}),
            .Mercancias = L(New Merc With {.BienesTransportados = "15101505", .Cantidad = 3.5D, .Dimensiones = "30/40/30cm", .MaterialPeligroso = True,
                                .DetalleMercancia = New Merc.CLS_DetalleMercancia_Info With {.PesoTara = 100.375D, .NumPiezas = 4},
                                .CantidadesTransportadas = L(New Merc.CLS_CantidadTransporta_Info With {.CantidadTransporta = 2, .IDOrigen = "000001"},
                                                             New Merc.CLS_CantidadTransporta_Info With {.CantidadTransporta = 1.5D, .IDDestino = "000002"}),
                                .Pedimentos = L(New Ped With {.Pedimento = "21  47  3807  8003832"}, New Ped With {.Pedimento = ""})},
                            New Merc With {.Descripcion = "Refrescos", .CantidadesTransportadas = L(Of Merc.CLS_CantidadTransporta_Info)(), .Pedimentos = L(Of Ped)()}),
            .Transporte = New CLS_ComplementoCartaPorte_Info.CLS_TipoTransporte_Info With {
                .AutotransporteFederal = New ATF With {.PlacaVM = "ABC1234", .AnioModeloVM = 2020, .Remolques = L(New ATF.CLS_Remolque_Info With {.SubTipoRemolque = "CTR004"})},
                .TransporteMaritimo = New TM With {.NumeroOMI = "IMO1234567", .Eslora = 120.5D, .Contenedores = L(New TM.CLS_Contenedor_Info With {.MatriculaContenedor = "ABCU1234567"})},
                .TransporteAereo = New CLS_CartaPorteTransporteAereo_Info With {.NumeroGuia = "123456789012"},
                .TransporteFerroviario = New TF With {.TipoDeServicio = "TS01", .DerechosDePaso = L(New TF.CLS_DerechoDePaso_Info With {.KilometrajePagado = 10.5D}),
                    .Carros = L(New Carro With {.ToneladasNetasCarro = 50.25D, .Contenedores = L(New Carro.CLS_Contenedor_Info With {.PesoContenedorVacio = 2.5D})})}},
            .FiguraTransporte = New CLS_ComplementoCartaPorte_Info.CLS_FiguraTransporte_Info With {
                .Operadores = L(New CLS_CartaPorteOperador_Info With {.RFC = "EKU9003173C9", .NumLicencia = "LIC1", .Domicilio = Dom("Calle 1")}),
                .Propietarios = L(New CLS_CartaPortePropietario_Info With {.Extranjero = True, .ResidenciaFiscal = "USA"}),
                .Arrendatarios = L(New CLS_CartaPorteArrendatario_Info With {.Nombre = "Arrendador", .Domicilio = Dom("Calle 2")}),
                .Notificados = L(New CLS_CartaPorteNotificado_Info With {.Nombre = "Notificado"})}}
    End Function

    Private Shared Function StoredRows() As Long
        ' ESCAPE '\' makes the underscore literal, since in LIKE "_" otherwise matches any single
        ' character; only tables named CP_ followed by anything are counted. The counts of all of
        ' them are summed into one number.
        Return HostDb.Query("SELECT name FROM sqlite_master WHERE type = 'table' AND name LIKE 'CP\_%' ESCAPE '\'").Rows.Cast(Of DataRow)().
            Sum(Function(r) CLng(HostDb.Scalar("SELECT COUNT(*) FROM [" & CStr(r(0)) & "]")))
    End Function

    <Fact>
    Public Sub ComplementSavedIsLoadedWithEveryChild()
        Using New FreshDatabase()
            ' The book is part of the key, and the last check loads from book 4 and expects
            ' nothing.
            Const bookId = 3
            Dim bal As New CLS_OperacionCartaPorte_BAL()
            ' Loading goes in two steps: a DataSet for the book and operation, then the complement
            ' built from it.
            Dim load = Function(book As Integer, id As Integer) bal.GetOperacionCartaPorte(bal.GetOperacionCartaPorteDataSet(book, id))
            Dim op As New CLS_OperacionInfo With {.IsDraft = True}
            Dim cp = FullComplement()
            ' Save gives op its Id, which is checked to be positive below.
            bal.Save(bookId, op, cp)
            Assert.True(op.Id > 0)
            Dim loaded = load(bookId, op.Id)
            ' Both objects are compared through their JSON, so every serialized property, list
            ' order and Nothing must match. This holds only if Save also wrote the generated Ids
            ' back into cp, because the loaded modes carry Ids.
            Assert.Equal(JsonConvert.SerializeObject(cp), JsonConvert.SerializeObject(loaded))
            Assert.True(loaded.Transporte.TransporteAereo.Id > 0, "un modo guardado tiene Id")
            Assert.True(bal.GetOperacion(Nothing, op.Id).IsDraft)

            ' Saving the same operation again replaces its complement, nothing is added or left behind.
            Dim rows = StoredRows()
            bal.Save(bookId, op, cp)
            Assert.Equal(rows, StoredRows())
            ' Removing the second goods line, dropping the maritime mode and editing a street must
            ' all show on reload: the deleted children must not come back.
            cp.Mercancias.RemoveAt(1)
            cp.Transporte.TransporteMaritimo = Nothing
            cp.Ubicaciones(0).Domicilio.Calle = "Insurgentes"
            op.IsDraft = False
            bal.Save(bookId, op, cp)
            Assert.Equal(JsonConvert.SerializeObject(cp), JsonConvert.SerializeObject(load(bookId, op.Id)))
            Assert.False(bal.GetOperacion(Nothing, op.Id).IsDraft)

            ' Keyed by book and operation: a new operation or another book has none.
            Assert.Null(load(bookId, 0))
            Assert.Null(load(bookId + 1, op.Id))
        End Using
    End Sub

    <Fact>
    Public Sub CatalogDownloadLoadsEveryCatalogFromTheConfiguredSource()
        Using New FreshDatabase()
            Dim steps As New List(Of CLS_BackgroundResponseInfo)
            Dim cb As New CLS_BackgroundCallBack()
            ' Every response the download reports is recorded in order.
            AddHandler cb.GralCallBack, Sub(s, e) steps.Add(e.Response)
            Dim catalogos As New CLS_Catalogos_BAL()
            catalogos.DescargarCatalogos(cb)

            ' 66 steps are expected: SHOWLOADING, 63 PROGRESS, FINISHED at index 64 and
            ' HIDELOADING last. On failure, the message shows the last non-empty StrValue.
            Assert.True(steps.Count = 66 AndAlso steps(64).StepCustom = "FINISHED", steps.Last(Function(s) s.StrValue <> "").StrValue)
            Assert.Equal({"SHOWLOADING"}.Concat(Enumerable.Repeat("PROGRESS", 63)).Concat({"FINISHED", "HIDELOADING"}), steps.Select(Function(s) s.StepCustom))
            ' The expected catalogs are the .csv files in the sat-catalogos folder beside the test
            ' binaries, one name per file.
            Dim names = Directory.GetFiles(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "sat-catalogos"), "*.csv").Select(AddressOf Path.GetFileNameWithoutExtension)
            ' Only the 63 PROGRESS steps carry a DescargaCatalogoResult in Obj.
            Dim results = steps.Skip(1).Take(63).Select(Function(s) DirectCast(s.Obj, CLS_Catalogos_BAL.DescargaCatalogoResult)).ToList()
            Assert.All(results, Sub(r) Assert.True(r.Estatus = eStatusStepType.OK AndAlso r.Mensaje <> "", r.Catalogo & ": " & r.Mensaje))
            ' Sorting both sides makes this check one result per file, in any download order.
            Assert.Equal(names.OrderBy(Function(n) n), results.Select(Function(r) r.Catalogo).OrderBy(Function(n) n))

            ' Filters in the forms' syntax; keys stay text (leading zeros, quoted lists).
            Dim permisos = CLS_Catalogos_BAL.GetSimpleHelpTable("c_TipoPermiso", "[CLAVE_TRANSPORTE] like '%02%'")
            Assert.Equal("c_TipoPermiso", permisos.TableName)
            Assert.Equal({"TPTM01", "TPXX00"}, permisos.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("CLAVE"))).OrderBy(Function(k) k))
            ' Quoting '06000' keeps the postal code as text, with its leading zero.
            Assert.Equal("CMX", CLS_Catalogos_BAL.GetSimpleHelpTable("CFDICodigoPostal", "CodigoPostal = '06000'").Rows(0)("Estado"))
            Assert.True(catalogos.ValueExists("c_ClaveProdServCP", "[CLAVE] = '15101505' and [MATERIAL_PELIGROSO] = '1'"))
            Assert.False(catalogos.ValueExists("c_ClaveProdServCP", "[CLAVE] = '99999999'"))

            ' A second download replaces the rows; the host's e* books are served the same way.
            Dim paises = CLS_Catalogos_BAL.GetSimpleHelpTable("CFDIPais", "").Rows.Count
            ' A second download through a fresh callback, whose events nobody handles, must leave
            ' the country count unchanged, so the rows are replaced rather than appended.
            catalogos.DescargarCatalogos(New CLS_BackgroundCallBack())
            Assert.Equal(paises, CLS_Catalogos_BAL.GetSimpleHelpTable("CFDIPais", "").Rows.Count)
            Call New CLS_CHK_BAL().ExecuteAssemblyBookStructure()
            ' Once the book structure exists, a row written straight into eUbicaciones is found
            ' through the same ValueExists as the catalogs.
            HostDb.Insert("INSERT INTO eUbicaciones(IDUbicacion, Nombre) VALUES(@p0, @p1)", "000001", "Bodega")
            Assert.True(catalogos.ValueExists("eUbicaciones", "[IDUbicacion] = '000001'"))

            ' Every help the registry names exists with its key column.
            For Each field In New CLS_OperacionCartaPorte_BAL().GetCamposCartaPorte().Where(Function(x) Not String.IsNullOrEmpty(x.HelpBookName))
                ' Every registry entry that names a help must name a table GetSimpleHelpTable can
                ' load, and that table must have the entry's key column; the message names
                ' section/field: book.key.
                Dim columns = CLS_Catalogos_BAL.GetSimpleHelpTable(field.HelpBookName, "").Columns
                Assert.True(columns.Contains(field.HelpKeyFieldName), String.Format("{0}/{1}: {2}.{3}", field.Section, field.FieldName, field.HelpBookName, field.HelpKeyFieldName))
            Next
        End Using
    End Sub

End Class
