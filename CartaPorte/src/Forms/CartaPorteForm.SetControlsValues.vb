' Fills the form's editors and grids from two loaded objects: operation_info holds the invoice
' side (issuing place, receptor and fiscal address, payment summary, totals and concept lines),
' and cartaporte_info holds the transport side. Values are copied field by field into text, spin,
' check and combo editors, and the lists are bound as grid data sources. Totals are recalculated
' next. If a carta porte object exists, the method then fills the goods, transport key, origin and
' destination, each transport mode with a saved record, and the remaining grids, then reruns the
' distance handler. Any failure is rethrown wrapped in a new exception that names the method.
Imports CartaPorteCore
Imports CartaPorteCore.BusinessLayer.Catalogos
Imports CartaPorteCore.EntityObjects
Imports CartaPorteCore.General
Imports CartaPorteCore.General.CLS_Enumeradores
Imports LORVAVEX.MINETRA
Imports LORVAVEX.MINETRA.Satelites
Imports LORVAVEX.MINETRA.Satelites.Dalvatix

Namespace Forms
Partial Public Class CartaPorteForm

    Inherits LORVAVEX.MINETRA.WinForms.eBookGeneralRibbonForm

#Region "Methods"

    ''' <summary>
    ''' Loads the form from the already populated operation_info and cartaporte_info fields; it
    ''' reads them and, for Ubicaciones and FiguraCveTransporte, also changes them.
    ''' </summary>
    Private Sub SetControlsValues()
        Try
            ' operation_info, its Receptor and the receptor's DomicilioFical must all be non-null
            ' here, or a NullReferenceException is raised and rewrapped by the Catch below.
            With operation_info
                ExpedidoEnButtonEdit.Text = .ExpedidoEn.Nombre

                'Receptor
                RFCReceptorButtonEdit.Text = .Receptor.Rfc
                NombreComercialTextEdit.Text = .Receptor.NombreComercial
                RazonSocialTextEdit.Text = .Receptor.RazonSocial
                CorreoTextEdit.Text = .Receptor.Email
                PaisButtonEdit.Text = .Receptor.DomicilioFical.Pais
                CodigoPostalButtonEdit.Text = .Receptor.DomicilioFical.CodigoPostal
                EstadoButtonEdit.Text = .Receptor.DomicilioFical.Estado
                MunicipioButtonEdit.Text = .Receptor.DomicilioFical.Municipio
                LocalidadButtonEdit.Text = .Receptor.DomicilioFical.Localidad
                ColoniaButtonEdit.Text = .Receptor.DomicilioFical.Colonia
                CalleTextEdit.Text = .Receptor.DomicilioFical.Calle
                NumExteriorTextEdit.Text = .Receptor.DomicilioFical.noExterior
                NumInteriorTextEdit.Text = .Receptor.DomicilioFical.noInterior
                ReferenciaTextEdit.Text = .Receptor.DomicilioFical.Referencia
                UsoCFDIButtonEdit.Text = .UsoCFDI
                ResidenciaFiscalButtonEdit.Text = .Receptor.ResidenciaFiscal
                NumRegIdTribTextEdit.Text = .Receptor.NumRegIdTrib

                'Resumen
                CondPagoTextEdit.Text = .CondicionesPago
                MetodoPagoButtonEdit.Text = .MetodoPago
                FormaPagoButtonEdit.Text = .FormaPago
                MonedaButtonEdit.Text = .Moneda
                NumOrdenTextEdit.Text = .NumeroOrden

                'Conceptos
                SubtotalTextEdit.Text = .Subtotal
                DescuentoTextEdit.Text = .DescuentoImporte
                IVACalculadoTextEdit.Text = .TotalIva
                TotalAPagarTextEdit.Text = .TotalImporte

                'Grid Data Source
                ConceptosGridControl.DataSource = .Detalle
            End With

            ' Called after the concept grid is bound and the totals are written, and before the
            ' carta porte check, so it runs even for an operation with no carta porte.
            CalcularTotales()
            ' Exit Sub also skips the DistanciaRecorrida_ValueChanged call at the end, so without
            ' a carta porte only the invoice section is filled.
            If cartaporte_info Is Nothing Then Exit Sub
            With cartaporte_info
                TranspInternacionalCheckEdit.Checked = .TransporteInternacional

                ' Maps the enum to a combo position: Entrada selects index 0 and Salida selects
                ' index 1. Any other value leaves whatever index the combo already had.
                Select Case .EntradaSalidaMercancia
                    Case eEntradaSalidaMercancia.Entrada
                        EntradaSalidaComboBoxEdit.SelectedIndex = 0
                    Case eEntradaSalidaMercancia.Salida
                        EntradaSalidaComboBoxEdit.SelectedIndex = 1
                End Select

                ViaEntradaSalidaButtonEdit.Text = .ViaEntradaSalida
                TotalDIstanciaRecorridaSpinEdit.Value = .TotalDistanciaRecorrida

                'Mercancia
                MercUnidadPesoButtonEdit.Text = .UnidadPeso
                MercNumTotalMercanciaSpinEdit.Value = .NumTotalMercancias
                MercPesoBrutoTotalSpinEdit.Value = .PesoBrutoTotal
                MercPesoNetoTotalSpinEdit.Value = .PesoNetoTotal
                MercCargoPorTasacionSpinEdit.Value = .CargoPorTasacion

                '*** Clave Transporte
                If Not TipoTransporte = eTipoTransporte.None Then
                    ' When the form knows its transport type, the key is looked up again from the
                    ' catalog and written back into cartaporte_info, replacing the stored value.
                    ' With None, the stored FiguraCveTransporte is shown unchanged.
                    .FiguraCveTransporte = CLS_CveTransporte_BAL.GetClaveTransporte(TipoTransporte)
                End If
                CveTransporteButtonEdit.Text = .FiguraCveTransporte

                'Origen y destino
                Dim originInfo As CLS_CartaPorteUbicacion_Info
                Dim destinInfo As CLS_CartaPorteUbicacion_Info
                If Not .Ubicaciones Is Nothing Then
                    ' Find returns the first origin that is not intermediate. Removing it changes
                    ' cartaporte_info.Ubicaciones itself, so the grid bound below shows only the
                    ' other stops. For example, a list of [Origen, intermediate Origen, Destino]
                    ' leaves [intermediate Origen] in the grid. A second call to this method would
                    ' no longer find that origin.
                    originInfo = .Ubicaciones.Find(Function(x) x.TipoUbicacion = eTipoUbicacion.Origen AndAlso x.Intermedio = False)
                    If Not originInfo Is Nothing Then
                        CtrL_UbicacionOrigen.SetControlsValues(originInfo)
                        .Ubicaciones.Remove(originInfo)
                    End If

                    ' Destination follows the same rule as the origin: the first non-intermediate
                    ' Destino goes to its own control and is taken out of the shared list.
                    destinInfo = .Ubicaciones.Find(Function(x) x.TipoUbicacion = eTipoUbicacion.Destino AndAlso x.Intermedio = False)
                    If Not destinInfo Is Nothing Then
                        CtrL_UbicacionDestino.SetControlsValues(destinInfo)
                        .Ubicaciones.Remove(destinInfo)
                    End If
                End If

                '*** Autoteansporte federal
                If Not .Transporte.AutotransporteFederal Is Nothing Then
                    ' A record whose Id is 0 or less counts as not saved. Its editors are left
                    ' untouched and the check box is not set. The check box is only ever set to
                    ' True here and is never cleared.
                    If .Transporte.AutotransporteFederal.Id > 0 Then
                        Dim info = .Transporte.AutotransporteFederal
                        ATFButtonEdit.Text = info.AutoTransporteFederal
                        ATFPermSCTButtonEdit.Text = info.PermisoSCT
                        ATFNumPermSCTTextEdit.Text = info.NumPermisoSCT
                        ATFNumPolizaSeguroTextEdit.Text = info.NumPolizaSeguro
                        ATFNombreAsegTextEdit.Text = info.NombreAseguradora
                        ATFConfigVehicularButtonEdit.Text = info.ConfigVehicular
                        ATFPlacaVMTextEdit.Text = info.PlacaVM
                        ATFAnioModeloSpinEdit.Value = info.AnioModeloVM

                        AutotransporteFederalCheckEdit.Checked = True
                    End If
                End If

                '*** Maritimo
                If Not .Transporte.TransporteMaritimo Is Nothing Then
                    ' Same Id > 0 rule as autotransporte. Only a saved maritime record fills these
                    ' editors and ticks TransporteMaritimoCheckEdit.
                    If .Transporte.TransporteMaritimo.Id > 0 Then
                        Dim info = .Transporte.TransporteMaritimo
                        TMPermisoSCTButtonEdit.Text = info.PermisoSCT
                        TMNumPermisoSCTTextEdit.Text = info.NumPermisoSCT
                        TMNumPolizaSeguroTextEdit.Text = info.NumPolizaSeguro
                        TMNombreAseguradoraTextEdit.Text = info.NombreAseguradora
                        TMLineaNavieraTextEdit.Text = info.LineaNaviera
                        TMNombreAgenteNavieroTextEdit.Text = info.NombreAgenteNaviero
                        TMNumAutorizacionNavieroButtonEdit.Text = info.NumAutorizacionNaviero
                        TMNumViajeTextEdit.Text = info.NumViaje
                        TMNumConocimientoEmbarcacionTextEdit.Text = info.NumConocimientoEmbarque
                        TMNumeroOMITextEdit.Text = info.NumeroOMI
                        TMMatriculaTextEdit.Text = info.Matricula
                        TMAnioEmbarcacionSpinEdit.Value = info.AnioEmbarcacion
                        TMTipoEmbarcacionButtonEdit.Text = info.TipoEmbarcacion
                        TMNacionalidadEmbarcacionButtonEdit.Text = info.NacionalidadEmbarcacion
                        TMNombreEmbarcacionTextEdit.Text = info.NombreEmbarcacion
                        TMNumCertificadoITCTextEdit.Text = info.NumeroCertificadoITC
                        TMUnidadesDeArqueoBrutoSpinEdit.Value = info.UnidadesArqueoBruto
                        TMTipoCargaButtonEdit.Text = info.TipoCarga
                        TMEsloraSpinEdit.Value = info.Eslora
                        TMMangaSpinEdit.Value = info.Manga
                        TMCaladoSpinEdit.Value = info.Calado

                        TransporteMaritimoCheckEdit.Checked = True
                    End If
                End If

                '*** Aereo
                If Not .Transporte.TransporteAereo Is Nothing Then
                    ' Air transport follows the same Id > 0 rule. It has no child grid bound
                    ' later, so nothing further is read from TransporteAereo.
                    If .Transporte.TransporteAereo.Id > 0 Then
                        Dim info = .Transporte.TransporteAereo
                        TAPermisoSCTButtonEdit.Text = info.PermisoSCT
                        TANumPermisoSCTTextEdit.Text = info.NumPermisoSCT
                        TAMatriculaAeronaveTextEdit.Text = info.MatriculaAeronave
                        TANumPolizaSeguroTextEdit.Text = info.NumPolizaSeguro
                        TANombreAseguradoraTextEdit.Text = info.NombreAseguradora
                        TANumeroGuiaTextEdit.Text = info.NumeroGuia
                        TALugarContratoTextEdit.Text = info.LugarContrato
                        TARFCTransportistaButtonEdit.Text = info.RFCTransportista
                        TANombreTransportistaTextEdit.Text = info.NombreTransportista
                        TANumRegTribTransportistaTextEdit.Text = info.NumRegIdTribTransportista
                        TAResidenciaFiscalTransportistaButtonEdit.Text = info.ResidenciaFiscalTransportista
                        TACodigoTransportistaButtonEdit.Text = info.CodigoTransportista
                        TARFCEmbarcadorButtonEdit.Text = info.RFCEmbarcador
                        TANombreEmbarcadorTextEdit.Text = info.NombreEmbarcador
                        TANumRegTribEmbarcadorTextEdit.Text = info.NumRegIdTribEmbarcador
                        TAResidenciaFiscalEmbarcadorButtonEdit.Text = info.ResidenciaFiscalEmbarcador

                        TransporteAereoCheckEdit.Checked = True

                    End If
                End If

                '*** Ferroviario
                If Not .Transporte.TransporteFerroviario Is Nothing Then
                    ' Rail data uses the same Id > 0 rule. Its two lists, DerechosDePaso and
                    ' Carros, are bound below whatever the Id is.
                    If .Transporte.TransporteFerroviario.Id > 0 Then
                        Dim info = .Transporte.TransporteFerroviario
                        TFTipoDeServicioButtonEdit.Text = info.TipoDeServicio
                        TFNumPolizaSeguroTextEdit.Text = info.NumPolizaSeguro
                        TFNombreAseguradoraTextEdit.Text = info.NombreAseguradora
                        TFConcecionarioButtonEdit.Text = info.Concesionario

                        TransporteFerroviarioCheckEdit.Checked = True
                    End If
                End If

                'Data Sources
                UbicacionesGridControl.DataSource = .Ubicaciones
                MercanciasGridControl.DataSource = .Mercancias

                Dim transporte = .Transporte
                ' Unlike the blocks above, these lines have no Nothing checks.
                ' AutotransporteFederal, TransporteMaritimo and TransporteFerroviario must exist
                ' even when their Id is 0. The grids bind their child lists whether or not the
                ' mode was checked.
                ATFRemolquesGridControl.DataSource = transporte.AutotransporteFederal.Remolques
                TMContenedoresGridControl.DataSource = transporte.TransporteMaritimo.Contenedores
                TFDerechosDePasoGridControl.DataSource = transporte.TransporteFerroviario.DerechosDePaso
                TFCarrosGridControl.DataSource = transporte.TransporteFerroviario.Carros

                Dim figuraTransporte = .FiguraTransporte
                ' FiguraTransporte must be non-null. Its four lists are bound directly to the four
                ' figure grids.
                OperadoresGridControl.DataSource = figuraTransporte.Operadores
                PropietariosGridControl.DataSource = figuraTransporte.Propietarios
                ArrendatariosGridControl.DataSource = figuraTransporte.Arrendatarios
                NotificadosGridControl.DataSource = figuraTransporte.Notificados

            End With
            ' Calls the value-changed handler directly, passing Nothing for sender and event args.
            ' Whatever it derives from the distance is refreshed after every field above has been
            ' set.
            DistanciaRecorrida_ValueChanged(Nothing, Nothing)
        Catch ex As Exception
            ' The original exception is kept as InnerException and its message gets a method
            ' prefix. For example, "Object reference not set to an instance of an object." becomes
            ' "SetControlsValues: Object reference not set to an instance of an object."
            Throw New Exception($"SetControlsValues: {ex.Message}", ex)
        End Try
    End Sub
#End Region

End Class
End Namespace
