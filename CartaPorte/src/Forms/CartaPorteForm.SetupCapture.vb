' Configures the pre-invoice capture form for the transport mode held in TipoTransporte, which
' must already be set when SetupCapture runs. It sets the window title, registers the header
' fields with their obligation and lookup source, and binds the Enabled state of dependent editors
' and groups to their check boxes. It passes the mode and the international flag to the origin and
' destination location controls before calling their own SetupCapture. Inside one
' BeginUpdate/EndUpdate pair it reduces the mode selector to the single chosen group and applies
' ShowHideField to every section field. Last, it attaches shared ButtonClick and Validating
' handlers to the lookup editors.
Imports CartaPorteCore.EntityObjects
Imports CartaPorteCore.General.CLS_Enumeradores
Imports LORVAVEX.MINETRA.WinForms

Namespace Forms
    Partial Public Class CartaPorteForm
        Inherits eBookGeneralRibbonForm

        ''' <summary>
        ''' Run once per form instance, after TipoTransporte is set. Every AddHandler below adds a
        ''' new subscription, so a second call would make each shared handler run twice per event.
        ''' </summary>
        Private Sub SetupCapture()

            ' The base title gets a mode suffix. For example, AutoTransporteFederal gives "CAPTURA
            ' DE PRE-FACTURA (AUTO-TRANSPORTE FEDERAL)". None and Ducto match no case, so the
            ' title keeps no suffix.
            Me.Text = "CAPTURA DE PRE-FACTURA"

            Select Case TipoTransporte
                Case eTipoTransporte.AutoTransporteFederal
                    Me.Text &= " (AUTO-TRANSPORTE FEDERAL)"
                Case eTipoTransporte.TransporteMaritimo
                    Me.Text &= " (TRANSPORTE MARITIMO)"
                Case eTipoTransporte.TransporteAereo
                    Me.Text &= " (TRANSPORTE AEREO)"
                Case eTipoTransporte.TransporteFerroviario
                    Me.Text &= " (TRANSPORTE FERROVIARIO)"
            End Select


            ' The six-argument calls also pass a source name and a key column, for example
            ' "eFact_Sucursales" and "Nombre". This is the same kind of pair that is set as
            ' HelpBookName and HelpKeyFieldName on the field built by hand near the end.
            ' Four-argument calls such as RazonSocial and Email pass no such pair.
            Me.AddFieldControl(Me.ExpedidoEnLayoutControlItem, "ExpedidoEn", "Expedido En", "eFact_Sucursales", "Nombre", eTipoObligacion.Mandatory)
            Me.AddFieldControl(Me.RFCReceptorLayoutControlItem, "RFC", "RFC", "eClient", "RFC", eTipoObligacion.Mandatory)
            Me.AddFieldControl(Me.RazonSocialLayoutControlItem, "RazonSocial", "Razón Social", eTipoObligacion.Mandatory)
            Me.AddFieldControl(Me.CorreoLayoutControlItem, "Email", "Correo", eTipoObligacion.Mandatory)
            Me.AddFieldControl(Me.UsoCFDILayoutControlItem, "UsoCfdi", "Uso CFDI", "CFDIUsoCfdi", "Clave", eTipoObligacion.Mandatory)

            ' ResidenciaFiscal is Optional while Pais is Mandatory, although both use the same
            ' "CFDIPais"/"Clave" pair. Only the obligation level tells them apart.
            Me.AddFieldControl(Me.ResidenciaFiscalLayoutControlItem, "ResidenciaFiscal", "Residencia Fiscal", "CFDIPais", "Clave", eTipoObligacion.Optional)
            Me.AddFieldControl(Me.PaisLayoutControlItem, "Pais", "País", "CFDIPais", "Clave", eTipoObligacion.Mandatory)
            Me.AddFieldControl(Me.CodigoPostalLayoutControlItem, "CodigoPostal", "Código Postal", "CFDICodigoPostal", "CodigoPostal", eTipoObligacion.Mandatory)
            Me.AddFieldControl(Me.EstadoLayoutControlItem, "Estado", "Estado", "CCEEstado", "Clave", eTipoObligacion.Mandatory)
            Me.AddFieldControl(Me.MunicipioLayoutControlItem, "Municipio", "Municipio", "CCEMunicipio", "Municipio", eTipoObligacion.Mandatory)
            Me.AddFieldControl(Me.CalleLayoutControlItem, "Calle", "Calle", eTipoObligacion.Mandatory)
            Me.AddFieldControl(Me.NumeroExteriorLayoutControlItem, "NumExterior", "NumExterior", eTipoObligacion.Mandatory)
            ' Of the address fields, only Localidad and Colonia are Optional. Calle, NumExterior,
            ' Estado, Municipio and CodigoPostal are Mandatory.
            Me.AddFieldControl(Me.LocalidadLayoutControlItem, "Localidad", "Localidad", "CCELocalidad", "Localidad", eTipoObligacion.Optional)
            Me.AddFieldControl(Me.ColoniaLayoutControlItem, "Colonia", "Colonia", "CCEColonia", "Colonia", eTipoObligacion.Optional)

            Me.AddFieldControl(Me.MetodoPagoLayoutControlItem, "MetodoPago", "Método de Pago", "CFDIMetodoPago", "Clave", eTipoObligacion.Mandatory)
            Me.AddFieldControl(Me.FormaPagoLayoutControlItem, "FormaPago", "Forma de Pago", "CFDIFormaPago", "Clave", eTipoObligacion.Mandatory)
            Me.AddFieldControl(Me.MonedaLayoutControlItem, "Moneda", "Moneda", "CFDIMoneda", "Clave", eTipoObligacion.Mandatory)

            ' A WinForms binding keeps Enabled equal to the check box's Checked value, both now
            ' and whenever it changes. The two entry/exit editors are therefore usable only while
            ' international transport is checked.
            Me.EntradaSalidaComboBoxEdit.DataBindings.Add("Enabled", Me.TranspInternacionalCheckEdit, "Checked")
            Me.ViaEntradaSalidaButtonEdit.DataBindings.Add("Enabled", Me.TranspInternacionalCheckEdit, "Checked")

            ' Each mode group is enabled only while its own check box is checked. The operators
            ' group is bound to the AutotransporteFederal check box too, so it follows the federal
            ' trucking mode and no other.
            AutotransporteFederalLayoutControlGroup.DataBindings.Add("Enabled", AutotransporteFederalCheckEdit, "Checked")
            TransporteMaritimoLayoutControlGroup.DataBindings.Add("Enabled", TransporteMaritimoCheckEdit, "Checked")
            TransporteAereoLayoutControlGroup.DataBindings.Add("Enabled", TransporteAereoCheckEdit, "Checked")
            TransporteFerroviarioLayoutControlGroup.DataBindings.Add("Enabled", TransporteFerroviarioCheckEdit, "Checked")
            OperadoresLayoutControlGroup.DataBindings.Add("Enabled", AutotransporteFederalCheckEdit, "Checked")

            ' Both location controls get the mode before their SetupCapture is called further
            ' down. Only the destination control's distance change is routed to
            ' DistanciaRecorrida_ValueChanged.
            CtrL_UbicacionOrigen.TipoTransporte = TipoTransporte
            CtrL_UbicacionDestino.TipoTransporte = TipoTransporte
            AddHandler CtrL_UbicacionDestino.OnDistanciaChanged, AddressOf DistanciaRecorrida_ValueChanged


            ' BeginUpdate holds back layout recalculation until the matching EndUpdate after the
            ' ShowHideField calls. All the visibility, caption and ungroup changes in between are
            ' applied together.
            LayoutControl1.BeginUpdate()
            ' With a fixed mode, the four mode check boxes and the group captions are hidden, so
            ' the user cannot switch modes. Ungroup dissolves the tabbed container and leaves its
            ' groups in the parent layout, where the Select below keeps only one visible. With
            ' None, the selector stays as designed.
            If TipoTransporte <> eTipoTransporte.None Then
                AutoTransporteFederalCheckLayoutControlItem.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                TransporteMaritimoCheckLayoutControlItem.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                TransporteAereoCheckLayoutControlItem.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                TransporteFerroviarioCheckLayoutControlItem.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                AutotransporteFederalLayoutControlGroup.TextVisible = False
                TransporteMaritimoLayoutControlGroup.TextVisible = False
                TransporteAereoLayoutControlGroup.TextVisible = False
                TransporteFerroviarioLayoutControlGroup.TextVisible = False
                TiposTransporteTabbedControlGroup.ShowTabHeader = DevExpress.Utils.DefaultBoolean.True
                TiposTransporteTabbedControlGroup.Ungroup()
            End If

            ' The international flag is read from the check box once, at this point. This method
            ' does not pass later toggles on to the location controls.
            CtrL_UbicacionOrigen.TransporteInternacional = TranspInternacionalCheckEdit.Checked
            CtrL_UbicacionOrigen.SetupCapture()
            CtrL_UbicacionDestino.TransporteInternacional = TranspInternacionalCheckEdit.Checked
            CtrL_UbicacionDestino.SetupCapture()

            ' The transport key editor starts disabled, yet it still receives the ButtonClick and
            ' Validating handlers below.
            CveTransporteButtonEdit.Enabled = False

            ' Each mode shows its own group, hides the other three, checks its box and sets the
            ' outer group's title. None has no case here, so all four groups keep their designer
            ' visibility and their check boxes remain for the user.
            Select Case TipoTransporte
                Case eTipoTransporte.AutoTransporteFederal
                    AutotransporteFederalLayoutControlGroup.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
                    TransporteMaritimoLayoutControlGroup.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                    TransporteAereoLayoutControlGroup.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                    TransporteFerroviarioLayoutControlGroup.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                    ' Checking the box here, after the Enabled binding was added above, enables
                    ' the federal group through that binding. The same holds for each case below.
                    AutotransporteFederalCheckEdit.Checked = True

                    TransporteLayoutControlGroup.Text = "AutoTransporte Federal"
                    ' The operators group is made visible only in this case. The other modes leave
                    ' it with its designer visibility, and it stays disabled because its check box
                    ' is not checked.
                    OperadoresLayoutControlGroup.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
                Case eTipoTransporte.TransporteMaritimo
                    AutotransporteFederalLayoutControlGroup.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                    TransporteMaritimoLayoutControlGroup.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
                    TransporteAereoLayoutControlGroup.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                    TransporteFerroviarioLayoutControlGroup.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                    TransporteMaritimoCheckEdit.Checked = True
                    TransporteLayoutControlGroup.Text = "Transporte Marítimo"
                Case eTipoTransporte.TransporteAereo
                    AutotransporteFederalLayoutControlGroup.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                    TransporteMaritimoLayoutControlGroup.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                    TransporteAereoLayoutControlGroup.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
                    TransporteFerroviarioLayoutControlGroup.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                    TransporteAereoCheckEdit.Checked = True
                    TransporteLayoutControlGroup.Text = "Transporte Aéreo"
                Case eTipoTransporte.TransporteFerroviario
                    AutotransporteFederalLayoutControlGroup.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                    TransporteMaritimoLayoutControlGroup.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                    TransporteAereoLayoutControlGroup.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                    TransporteFerroviarioLayoutControlGroup.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
                    TransporteFerroviarioCheckEdit.Checked = True
                    TransporteLayoutControlGroup.Text = "Transporte Ferroviario"
                ' Ducto mode is refused. A warning is shown and the form is closed.
                Case eTipoTransporte.Ducto
                    MessageBox.Show("El tipo de transporte ""Ducto"" no es soportado.", "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Close()
            End Select

            ' ShowHideField takes a layout item, a field name and a section. The same name, such
            ' as PermSCT, NombreAseg or NumPolizaSeguro, appears under several sections, so the
            ' section decides which entry applies to each item.
            Me.ShowHideField(TransporteInternacionalLayoutControlItem, "TranspInternac", eCartaPorteSeccion.eCartaPorte)
            Me.ShowHideField(EntradaSalidaLayoutControlItem, "EntradaSalidaMerc", eCartaPorteSeccion.eCartaPorte)
            Me.ShowHideField(ViaEntradaSalidaLayoutControlItem, "ViaEntradaSalida", eCartaPorteSeccion.eCartaPorte)
            Me.ShowHideField(TotalDistanciaRecorridaLayoutControlItem, "TotalDistRec", eCartaPorteSeccion.eCartaPorte)

            ' These goods totals belong to the eMercancias section, whichever transport mode is
            ' active.
            Me.ShowHideField(MercPesoBrutoTotalLayoutControlItem, "PesoBrutoTotal", eCartaPorteSeccion.eMercancias)
            Me.ShowHideField(MercUnidadPesoLayoutControlItem, "UnidadPeso", eCartaPorteSeccion.eMercancias)
            Me.ShowHideField(MercPesoNetoTotalLayoutControlItem, "PesoNetoTotal", eCartaPorteSeccion.eMercancias)
            Me.ShowHideField(MercNumTotalMercanciasLayoutControlItem, "NumTotalMercancias", eCartaPorteSeccion.eMercancias)
            Me.ShowHideField(MercCargoPorTasacionLayoutControlItem, "CargoPorTasacion", eCartaPorteSeccion.eMercancias)

            ' The federal trucking permit and insurance fields use eAutotransporteFederal. The
            ' three vehicle fields that follow use eIdentificacionVehicular, although their items
            ' sit in the same federal group.
            Me.ShowHideField(ATFPermisoSCTLayoutControlItem, "PermSCT", eCartaPorteSeccion.eAutotransporteFederal)
            Me.ShowHideField(ATFNumPermisoSCTLayoutControlItem, "NumPermisoSCT", eCartaPorteSeccion.eAutotransporteFederal)
            Me.ShowHideField(ATFNombreAseguradoraLayoutControlItem, "NombreAseg", eCartaPorteSeccion.eAutotransporteFederal)
            Me.ShowHideField(ATFNumPolizaSeguroLayoutControlItem, "NumPolizaSeguro", eCartaPorteSeccion.eAutotransporteFederal)
            Me.ShowHideField(ATFConfigVehicularLayoutControlItem, "ConfigVehicular", eCartaPorteSeccion.eIdentificacionVehicular)
            Me.ShowHideField(ATFPlacaVMLayoutControlItem, "PlacaVM", eCartaPorteSeccion.eIdentificacionVehicular)
            Me.ShowHideField(ATFAnioModeloVMLayoutControlItem, "AnioModeloVM", eCartaPorteSeccion.eIdentificacionVehicular)

            ' The maritime fields all fall under eTransporteMaritimo, including the repeated
            ' PermSCT, NumPermisoSCT, NombreAseg and NumPolizaSeguro names.
            Me.ShowHideField(TMPermisoSCTLayoutControlItem, "PermSCT", eCartaPorteSeccion.eTransporteMaritimo)
            Me.ShowHideField(TMNumPermisoSCTLayoutControlItem, "NumPermisoSCT", eCartaPorteSeccion.eTransporteMaritimo)
            Me.ShowHideField(TMNombreAseguradoraLayoutControlItem, "NombreAseg", eCartaPorteSeccion.eTransporteMaritimo)
            Me.ShowHideField(TMNumPolizaSeguroLayoutControlItem, "NumPolizaSeguro", eCartaPorteSeccion.eTransporteMaritimo)
            Me.ShowHideField(TMTipoEmbarcacionLayoutControlItem, "TipoEmbarcacion", eCartaPorteSeccion.eTransporteMaritimo)
            Me.ShowHideField(TMMatriculaLayoutControlItem, "Matricula", eCartaPorteSeccion.eTransporteMaritimo)
            Me.ShowHideField(TMNumeroOMILayoutControlItem, "NumeroOMI", eCartaPorteSeccion.eTransporteMaritimo)
            Me.ShowHideField(TMAnioEmbarcacionLayoutControlItem, "AnioEmbarcacion", eCartaPorteSeccion.eTransporteMaritimo)
            Me.ShowHideField(TMNombreEmbarcacionLayoutControlItem, "NombreEmbarc", eCartaPorteSeccion.eTransporteMaritimo)
            Me.ShowHideField(TMNacionalidadEmbarcacionLayoutControlItem, "NacionalidadEmbarc", eCartaPorteSeccion.eTransporteMaritimo)
            Me.ShowHideField(TMUnidadesDeAqueoBrutoLayoutControlItem, "UnidadesDeArqBruto", eCartaPorteSeccion.eTransporteMaritimo)
            Me.ShowHideField(TMTipoCargaLayoutControlItem, "TipoCarga", eCartaPorteSeccion.eTransporteMaritimo)
            Me.ShowHideField(TMNumeroCertificadoITCLayoutControlItem, "NumCertITC", eCartaPorteSeccion.eTransporteMaritimo)
            Me.ShowHideField(TMEsloraLayoutControlItem, "Eslora", eCartaPorteSeccion.eTransporteMaritimo)
            Me.ShowHideField(TMMangaLayoutControlItem, "Manga", eCartaPorteSeccion.eTransporteMaritimo)
            Me.ShowHideField(TMCaladoLayoutControlItem, "Calado", eCartaPorteSeccion.eTransporteMaritimo)
            Me.ShowHideField(TMLineaNavieraLayoutControlItem, "LineaNaviera", eCartaPorteSeccion.eTransporteMaritimo)
            Me.ShowHideField(TMNombreAgenteNavieroLayoutControlItem, "NombreAgenteNaviero", eCartaPorteSeccion.eTransporteMaritimo)
            Me.ShowHideField(TMNumAutorizacionNavieroLayoutControlItem, "NumAutorizacionNaviero", eCartaPorteSeccion.eTransporteMaritimo)
            Me.ShowHideField(TMNumViajeLayoutControlItem, "NumViaje", eCartaPorteSeccion.eTransporteMaritimo)
            Me.ShowHideField(TMNumConocEmbarcacionLayoutControlItem, "NumConocEmbarc", eCartaPorteSeccion.eTransporteMaritimo)

            ' The air fields include separate carrier (Transportista) and shipper (Embarcador)
            ' blocks, each with its own RFC, tax ID number, fiscal residence and name, all under
            ' eTransporteAereo.
            Me.ShowHideField(TAPermisoSCTLayoutControlItem, "PermSCT", eCartaPorteSeccion.eTransporteAereo)
            Me.ShowHideField(TANumPermisoSCTLayoutControlItem, "NumPermisoSCT", eCartaPorteSeccion.eTransporteAereo)
            Me.ShowHideField(TAMatriculaAeronaveLayoutControlItem, "MatriculaAeronave", eCartaPorteSeccion.eTransporteAereo)
            Me.ShowHideField(TANombreAseguradoraLayoutControlItem, "NombreAseg", eCartaPorteSeccion.eTransporteAereo)
            Me.ShowHideField(TANumPolizaSeguroLayoutControlItem, "NumPolizaSeguro", eCartaPorteSeccion.eTransporteAereo)
            Me.ShowHideField(TANumeroGuiaLayoutControlItem, "NumeroGuia", eCartaPorteSeccion.eTransporteAereo)
            Me.ShowHideField(TALugarContratoLayoutControlItem, "LugarContrato", eCartaPorteSeccion.eTransporteAereo)
            Me.ShowHideField(TARFCTranLayoutControlItem, "RFCTransportista", eCartaPorteSeccion.eTransporteAereo)
            Me.ShowHideField(TACodigoTransportistaLayoutControlItem, "CodigoTransportista", eCartaPorteSeccion.eTransporteAereo)
            Me.ShowHideField(TANumRegIdTribTranLayoutControlItem, "NumRegIdTribTranspor", eCartaPorteSeccion.eTransporteAereo)
            Me.ShowHideField(TAResidenciaFiscalTranLayoutControlItem, "ResidenciaFiscalTranspor", eCartaPorteSeccion.eTransporteAereo)
            Me.ShowHideField(TANombreTranLayoutControlItem, "NombreTransportista", eCartaPorteSeccion.eTransporteAereo)
            Me.ShowHideField(TARFCEmbLayoutControlItem, "RFCEmbarcador", eCartaPorteSeccion.eTransporteAereo)
            Me.ShowHideField(TANumRegIdTribEmbLayoutControlItem, "NumRegIdTribEmbarc", eCartaPorteSeccion.eTransporteAereo)
            Me.ShowHideField(TAResidenciaFiscalEmbLayoutControlItem, "ResidenciaFiscalEmbarc", eCartaPorteSeccion.eTransporteAereo)
            Me.ShowHideField(TANombreEmbLayoutControlItem, "NombreEmbarcador", eCartaPorteSeccion.eTransporteAereo)

            ' The rail section has four fields. It reuses NombreAseg and NumPolizaSeguro under
            ' eTransporteFerroviario.
            Me.ShowHideField(TFTipoServicioLayoutControlItem, "TipoDeServicio", eCartaPorteSeccion.eTransporteFerroviario)
            Me.ShowHideField(TFNombreAseguradoraLayoutControlItem, "NombreAseg", eCartaPorteSeccion.eTransporteFerroviario)
            Me.ShowHideField(TFNumPolizaSeguroLayoutControlItem, "NumPolizaSeguro", eCartaPorteSeccion.eTransporteFerroviario)
            Me.ShowHideField(TFConcecionarioLayoutControlItem, "Concesionario", eCartaPorteSeccion.eTransporteFerroviario)

            ' The transport key field is shown or hidden under eTransporte, even though its editor
            ' was disabled above.
            Me.ShowHideField(ClaveTransporteLayoutControlItem, "CveTransporte", eCartaPorteSeccion.eTransporte)

            ' These two items are set to Mandatory after the ShowHideField calls. Because of the
            ' bindings above, their editors can only be filled in while international transport is
            ' checked.
            CartaPorte.Classes.CLS_Funciones.ChangeFieldTypeMandatory(Me.EntradaSalidaLayoutControlItem, eTipoObligacion.Mandatory)
            CartaPorte.Classes.CLS_Funciones.ChangeFieldTypeMandatory(Me.ViaEntradaSalidaLayoutControlItem, eTipoObligacion.Mandatory)

            ' The federal trucking key field is not set up with AddFieldControl. Instead, its
            ' CLS_Field_Info is built here with Optional obligation, and FieldName is set again to
            ' the same value the constructor received. HelpBookName and HelpKeyFieldName give it a
            ' lookup pair like the six-argument registrations above.
            Dim fld As New CLS_Field_Info(eCartaPorteSeccion.eAutotransporteFederal, "AutoTransporteFederal", eTipoObligacion.Optional)
            fld.FieldName = "AutoTransporteFederal"
            fld.Description = "AutoTransporte Federal"
            fld.HelpBookName = "eAutoTransporteFederal"
            fld.HelpKeyFieldName = "Clave"
            ' The entry is added to CamposCartaPorte before the ShowHideField call that names the
            ' same field and section.
            Me.CamposCartaPorte.Add(fld)

            Me.ShowHideField(ATFLayoutControlItem, "AutoTransporteFederal", eCartaPorteSeccion.eAutotransporteFederal)

            ' This EndUpdate closes the BeginUpdate above, and the queued layout changes are
            ' applied here.
            Me.LayoutControl1.EndUpdate()
            ' One ButtonClick handler is shared by every lookup editor, so it has to tell them
            ' apart by sender. ExpedidoEn, RFCReceptor and ATF get no ButtonClick handler here,
            ' only validation.
            AddHandler ResidenciaFiscalButtonEdit.ButtonClick, AddressOf ButtonEdit_ButtonClick
            AddHandler UsoCFDIButtonEdit.ButtonClick, AddressOf ButtonEdit_ButtonClick
            AddHandler PaisButtonEdit.ButtonClick, AddressOf ButtonEdit_ButtonClick
            AddHandler MetodoPagoButtonEdit.ButtonClick, AddressOf ButtonEdit_ButtonClick
            AddHandler FormaPagoButtonEdit.ButtonClick, AddressOf ButtonEdit_ButtonClick
            AddHandler MonedaButtonEdit.ButtonClick, AddressOf ButtonEdit_ButtonClick
            AddHandler ViaEntradaSalidaButtonEdit.ButtonClick, AddressOf ButtonEdit_ButtonClick
            AddHandler CveTransporteButtonEdit.ButtonClick, AddressOf ButtonEdit_ButtonClick
            AddHandler MercUnidadPesoButtonEdit.ButtonClick, AddressOf ButtonEdit_ButtonClick
            AddHandler ATFConfigVehicularButtonEdit.ButtonClick, AddressOf ButtonEdit_ButtonClick
            AddHandler TMNumAutorizacionNavieroButtonEdit.ButtonClick, AddressOf ButtonEdit_ButtonClick
            AddHandler TMTipoEmbarcacionButtonEdit.ButtonClick, AddressOf ButtonEdit_ButtonClick
            AddHandler TMNacionalidadEmbarcacionButtonEdit.ButtonClick, AddressOf ButtonEdit_ButtonClick
            AddHandler TMTipoCargaButtonEdit.ButtonClick, AddressOf ButtonEdit_ButtonClick
            AddHandler TARFCTransportistaButtonEdit.ButtonClick, AddressOf ButtonEdit_ButtonClick
            AddHandler TAResidenciaFiscalTransportistaButtonEdit.ButtonClick, AddressOf ButtonEdit_ButtonClick
            AddHandler TACodigoTransportistaButtonEdit.ButtonClick, AddressOf ButtonEdit_ButtonClick
            AddHandler TARFCEmbarcadorButtonEdit.ButtonClick, AddressOf ButtonEdit_ButtonClick
            AddHandler TAResidenciaFiscalEmbarcadorButtonEdit.ButtonClick, AddressOf ButtonEdit_ButtonClick
            AddHandler TFTipoDeServicioButtonEdit.ButtonClick, AddressOf ButtonEdit_ButtonClick
            AddHandler TFConcecionarioButtonEdit.ButtonClick, AddressOf ButtonEdit_ButtonClick

            ' One Validating handler is shared as well. Its list is close to the ButtonClick list
            ' but not the same: it adds ExpedidoEn, RFCReceptor and ATF and leaves out the two
            ' shipper RFC and residence editors' counterparts only where they are absent below.
            AddHandler ExpedidoEnButtonEdit.Validating, AddressOf ButtonEdit_Validating
            AddHandler RFCReceptorButtonEdit.Validating, AddressOf ButtonEdit_Validating
            AddHandler ResidenciaFiscalButtonEdit.Validating, AddressOf ButtonEdit_Validating
            AddHandler UsoCFDIButtonEdit.Validating, AddressOf ButtonEdit_Validating
            AddHandler MetodoPagoButtonEdit.Validating, AddressOf ButtonEdit_Validating
            AddHandler FormaPagoButtonEdit.Validating, AddressOf ButtonEdit_Validating
            AddHandler MonedaButtonEdit.Validating, AddressOf ButtonEdit_Validating
            AddHandler ViaEntradaSalidaButtonEdit.Validating, AddressOf ButtonEdit_Validating

            AddHandler CveTransporteButtonEdit.Validating, AddressOf ButtonEdit_Validating
            AddHandler MercUnidadPesoButtonEdit.Validating, AddressOf ButtonEdit_Validating

            AddHandler ATFConfigVehicularButtonEdit.Validating, AddressOf ButtonEdit_Validating
            ' The ATF key editor is validated but gets no ButtonClick handler in this method.
            AddHandler ATFButtonEdit.Validating, AddressOf ButtonEdit_Validating


            ' The maritime lookup editors get validation in the same order as their ButtonClick
            ' handlers above.
            AddHandler TMNumAutorizacionNavieroButtonEdit.Validating, AddressOf ButtonEdit_Validating
            AddHandler TMTipoEmbarcacionButtonEdit.Validating, AddressOf ButtonEdit_Validating
            AddHandler TMNacionalidadEmbarcacionButtonEdit.Validating, AddressOf ButtonEdit_Validating
            AddHandler TMTipoCargaButtonEdit.Validating, AddressOf ButtonEdit_Validating

            ' The five air lookup editors, covering carrier and shipper, are validated like the
            ' others.
            AddHandler TARFCTransportistaButtonEdit.Validating, AddressOf ButtonEdit_Validating
            AddHandler TAResidenciaFiscalTransportistaButtonEdit.Validating, AddressOf ButtonEdit_Validating
            AddHandler TACodigoTransportistaButtonEdit.Validating, AddressOf ButtonEdit_Validating
            AddHandler TARFCEmbarcadorButtonEdit.Validating, AddressOf ButtonEdit_Validating
            AddHandler TAResidenciaFiscalEmbarcadorButtonEdit.Validating, AddressOf ButtonEdit_Validating

            ' The two rail lookup editors are the last to be wired. No handler in this method is
            ' ever removed.
            AddHandler TFTipoDeServicioButtonEdit.Validating, AddressOf ButtonEdit_Validating
            AddHandler TFConcecionarioButtonEdit.Validating, AddressOf ButtonEdit_Validating

        End Sub
    End Class
End Namespace
