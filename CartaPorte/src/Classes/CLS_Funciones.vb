' Provides shared helpers for the Carta Porte forms: catalog lookup dialogs, grid hit testing,
' checks for an active certificate and configured series, field visibility and mandatory rules,
' and value validation. It also resends invoices by email and opens configuration windows. The
' field helpers share one object per control: ShowHideField stores a CLS_Field_Info in the
' control's Tag. ChangeFieldTypeMandatory, FieldIsValid, ExistsInCatalog and VerifyHelpsValues
' then read it back from that Tag, so ShowHideField must run before the others for a given
' control. Most helpers either throw an exception for the calling form to show, or show a
' MessageBox and return False.
Imports System.Text.RegularExpressions
Imports CartaPorteCore.BusinessLayer
Imports CartaPorteCore.EntityObjects
Imports CartaPorteCore.General
Imports CartaPorteCore.General.CLS_Enumeradores
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraLayout
Imports DevExpress.XtraLayout.Utils
Imports LORVAVEX
Imports LORVAVEX.MINETRA.CoreFoundation.eBook
Imports LORVAVEX.MINETRA.CoreFoundation.eBook.BusinessLayer.InternalBooks
Imports LORVAVEX.MINETRA.CoreFoundation.eBook.EntityObjects.InternalBooks
Imports LORVAVEX.MINETRA.CoreFoundation.eBook.EntityObjects.InternalBooks.Enumerations
Imports LORVAVEX.MINETRA.CoreFoundation.Estuder.BusinessLayer
Imports LORVAVEX.MINETRA.CoreFoundation.Estuder.EntityObjects
Imports LORVAVEX.MINETRA.Satelites.Dalvatix
Imports LORVAVEX.MINETRA.Satelites.Dalvatix.BusinessLayer
Imports LORVAVEX.MINETRA.Satelites.Dalvatix.eFacturasWinForms
Imports LORVAVEX.MINETRA.WinForms
Imports LORVAVEX.MINETRA.WinForms.Common
Imports LORVAVEX.MINETRA.WinForms.eBook
Imports LORVAVEX.MINETRA.WinForms.eBook.Forms
Imports LORVAVEX.EVRERA
Imports LORVAVEX.EVRERA.BusinessLayer

Namespace Classes
    ''' <summary>
    ''' Holds only Shared members and no fields, so it keeps no state between calls; all state lives
    ''' in the controls, grid selections and field objects passed in.
    ''' </summary>
    Public Class CLS_Funciones

        ''' <summary>
        ''' Opens a lookup dialog for the catalog named by catalogo over the rows in dt and returns
        ''' the row the user picks. Every branch calls ayudaF4x_ with the same layout: the data
        ''' table, the filter, a window title, then up to four column name and caption pairs. Unused
        ''' pairs are filled with empty strings, so a two-column catalog passes four trailing "". A
        ''' catalogo value matching no Case leaves result as Nothing, and Nothing is returned
        ''' without any dialog being shown.
        ''' </summary>
        Public Shared Function ShowHelp(catalogo As String, dt As DataTable, filter As String) As DataRow
            Try
                Dim result As DataRow = Nothing
                ' Case labels are compared as exact, case-sensitive strings, so "c_colonia" would
                ' not match "c_Colonia" and would fall through to the Nothing result.
                Select Case catalogo
                    Case "c_CveTransporte"
                        result = EVRERA.Funciones.ayudaF4x_(dt, filter,
                                                          "Claves de Transporte",
                                                          "CLAVE", "Clave",
                                                          "DESCRIPCION", "Descripción",
                                                          "", "", "", "")
                    Case "c_TipoEstacion"
                        result = EVRERA.Funciones.ayudaF4x_(dt, filter,
                                                          "Tipos de estaciones",
                                                          "CLAVE", "Clave",
                                                          "DESCRIPCION", "Descripción",
                                                          "", "", "", "")
                    Case "c_Estaciones"
                        result = EVRERA.Funciones.ayudaF4x_(dt, filter,
                                                          "Estaciones",
                                                          "CLAVE", "Clave",
                                                          "DESCRIPCION", "Descripción",
                                                          "", "", "", "")
                    Case "c_ClaveUnidadPeso"
                        result = EVRERA.Funciones.ayudaF4x_(dt, filter,
                                                          "Clave Unidad Peso",
                                                          "CLAVE", "Clave",
                                                          "NOMBRE", "Nombre",
                                                          "", "", "", "")

                    ' Adds a third column with the MATERIAL_PELIGROSO flag, so the user can see
                    ' whether a product is hazardous before choosing it.
                    Case "c_ClaveProdServCP"
                        result = EVRERA.Funciones.ayudaF4x_(dt, filter,
                                                          "Clave Producto/Servicio",
                                                          "CLAVE", "Clave",
                                                          "DESCRIPCION", "Descripción",
                                                          "MATERIAL_PELIGROSO", "Peligroso",
                                                          "", "")

                    Case "c_MaterialPeligroso"
                        result = EVRERA.Funciones.ayudaF4x_(dt, filter,
                                                          "Materiales Peligrosos",
                                                          "CLAVE", "Clave",
                                                          "DESCRIPCION", "Descripción",
                                                          "", "", "", "")
                    Case "c_TipoEmbalaje"
                        result = EVRERA.Funciones.ayudaF4x_(dt, filter,
                                                          "Tipos de embalaje",
                                                          "CLAVE", "Clave",
                                                          "DESCRIPCION", "Descripción",
                                                          "", "", "", "")
                    Case "c_TipoPermiso"
                        result = EVRERA.Funciones.ayudaF4x_(dt, filter,
                                                          "Tipos de Permiso",
                                                          "CLAVE", "Clave",
                                                          "DESCRIPCION", "Descripción",
                                                          "", "", "", "")
                    ' Uses COLONIA and NOMBRE_ASENTAMIENTO as the column names instead of CLAVE
                    ' and DESCRIPCION, so dt must contain those exact columns for this key.
                    Case "c_Colonia"
                        result = EVRERA.Funciones.ayudaF4x_(dt, filter,
                                                          "Colonias",
                                                          "COLONIA", "Colonia",
                                                          "NOMBRE_ASENTAMIENTO", "Asentamiento",
                                                          "", "", "", "")

                    Case "c_Localidad"
                        result = EVRERA.Funciones.ayudaF4x_(dt, filter,
                                                          "Localidades",
                                                          "LOCALIDAD", "Localidad",
                                                          "DESCRIPCION", "Descripción",
                                                          "", "", "", "")

                    Case "c_Municipio"
                        result = EVRERA.Funciones.ayudaF4x_(dt, filter,
                                                          "Municipios",
                                                          "MUNICIPIO", "Clave",
                                                          "DESCRIPCION", "Descripcion",
                                                          "", "", "", "")

                    ' Fills all four column pairs, so the axle and tyre counts appear next to the
                    ' configuration key.
                    Case "c_ConfigAutoTransporte"
                        result = EVRERA.Funciones.ayudaF4x_(dt, filter,
                                                          "Configuración de Autotransporte",
                                                          "CLAVE", "Clave",
                                                          "DESCRIPCION", "Descripción",
                                                          "NUMERO_EJES", "No. Ejes",
                                                          "NUMERO_LLANTAS", "No. Llantas")
                    Case "c_SubTipoRem"
                        result = EVRERA.Funciones.ayudaF4x_(dt, filter,
                                                          "Subtipo de remolque",
                                                          "CLAVE", "Clave",
                                                          "DESCRIPCION", "Descripción",
                                                          "", "", "", "")

                    Case "c_ConfigMaritima"
                        result = EVRERA.Funciones.ayudaF4x_(dt, filter,
                                                          "Configuración Marítima",
                                                          "CLAVE", "Clave",
                                                          "DESCRIPCION", "Descripción",
                                                          "", "", "", "")

                    Case "c_ClaveTipoCarga"
                        result = EVRERA.Funciones.ayudaF4x_(dt, filter,
                                                          "Tipo de Carga",
                                                          "CLAVE", "Clave",
                                                          "DESCRIPCION", "Descripción",
                                                          "", "", "", "")

                    Case "c_ContenedorMaritimo"
                        result = EVRERA.Funciones.ayudaF4x_(dt, filter,
                                                          "Contenedores Marítimos",
                                                          "CLAVE", "Clave",
                                                          "DESCRIPCION", "Descripción",
                                                          "", "", "", "")

                    ' Shows a single column; the three remaining pairs are all empty strings.
                    Case "c_NumAutorizacionNaviero"
                        result = EVRERA.Funciones.ayudaF4x_(dt, filter,
                                                          "Número de Autorización",
                                                          "NUMERO_AUTORIZACION", "No. Autorización",
                                                          "", "", "", "", "", "")

                    ' Passes an empty string instead of filter, so any filter the caller supplies
                    ' for this catalog is not used.
                    Case "c_CodigoTransporteAereo"
                        result = EVRERA.Funciones.ayudaF4x_(dt, "",
                                                          "Transporte Aéreo",
                                                          "CLAVE", "Clave",
                                                          "NOMBRE_AEROLINEA", "Aerolínea",
                                                          "NACIONALIDAD", "Nacionalidad",
                                                          "DESIGNADOR_OACI", "Designador OACI")

                    Case "c_ClaveProdSTCC"
                        result = EVRERA.Funciones.ayudaF4x_(dt, filter,
                                                          "Producto STCC",
                                                          "CLAVE", "Clave",
                                                          "DESCRIPCION", "Descripción",
                                                          "", "", "", "")

                    Case "c_TipoDeServicio"
                        result = EVRERA.Funciones.ayudaF4x_(dt, filter,
                                                          "Tipo de Servicio",
                                                          "CLAVE", "Clave",
                                                          "DESCRIPCION", "Descripción",
                                                          "", "", "", "")
                    Case "c_DerechosDePaso"
                        result = EVRERA.Funciones.ayudaF4x_(dt, filter,
                                                          "Derecho de Paso",
                                                          "CLAVE", "Clave",
                                                          "DERECHO_PASO", "DerechoPaso",
                                                          "CONCESIONARIO", "Concesionario",
                                                          "", "")

                    Case "c_TipoCarro"
                        result = EVRERA.Funciones.ayudaF4x_(dt, filter,
                                                          "Tipo de Carro",
                                                          "CLAVE", "Clave",
                                                          "TIPO", "Tipo",
                                                          "DESCRIPCION", "Descripción",
                                                          "", "")

                    Case "c_Contenedor"
                        result = EVRERA.Funciones.ayudaF4x_(dt, filter,
                                                          "Contenedor",
                                                          "CLAVE", "Clave",
                                                          "DESCRIPCION", "Descripción",
                                                          "", "", "", "")
                    Case "CFDIAduana"
                        result = EVRERA.Funciones.ayudaF4x_(dt, filter,
                                                          "Aduana",
                                                          "Clave", "Clave",
                                                          "Descripcion", "Descripción",
                                                          "", "", "", "")
                    Case "CFDIClaveProdServ"
                        result = EVRERA.Funciones.ayudaF4x_(dt, filter,
                                                          "Clave Producto/Servicio",
                                                          "Clave", "Clave",
                                                          "Descripcion", "Descripción",
                                                          "", "", "", "")

                    Case "CFDIClaveUnidad"
                        result = EVRERA.Funciones.ayudaF4x_(dt, filter,
                                                          "Clave Unidad",
                                                          "Clave", "Clave",
                                                          "Nombre", "Nombre",
                                                          "", "", "", "")
                    ' Shares its columns with CFDICodigoPostal2 below; the two keys differ only in
                    ' the window title passed.
                    Case "CFDICodigoPostal"
                        result = EVRERA.Funciones.ayudaF4x_(dt, filter,
                                                          "Código Postal",
                                                          "CodigoPostal", "Código Postal",
                                                          "Estado", "Estado",
                                                          "Municipio", "Municipio",
                                                          "Localidad", "Localidad")
                    Case "CFDICodigoPostal2"
                        result = EVRERA.Funciones.ayudaF4x_(dt, filter,
                                                          "CódigoPostal",
                                                          "CodigoPostal", "Código Postal",
                                                          "Estado", "Estado",
                                                          "Municipio", "Municipio",
                                                          "Localidad", "Localidad")

                    Case "CFDIFormaPago"
                        result = EVRERA.Funciones.ayudaF4x_(dt, filter,
                                                          "Forma de Pago",
                                                          "Clave", "Clave",
                                                          "Descripcion", "Descripción",
                                                          "", "", "", "")

                    ' Passes an empty title, so the dialog for this catalog gets no caption text
                    ' from here.
                    Case "CFDIImpuesto"
                        result = EVRERA.Funciones.ayudaF4x_(dt, filter,
                                                          "",
                                                          "Clave", "Clave",
                                                          "Descripcion", "Descripción",
                                                          "", "", "", "")
                    Case "CFDIMetodoPago"
                        result = EVRERA.Funciones.ayudaF4x_(dt, filter,
                                                          "Metodo de Pago",
                                                          "Clave", "Clave",
                                                          "Descripcion", "Descripción",
                                                          "", "", "", "")
                    Case "CFDIMoneda"
                        result = EVRERA.Funciones.ayudaF4x_(dt, filter,
                                                          "Moneda",
                                                          "Clave", "Clave",
                                                          "Descripcion", "Descripción",
                                                          "", "", "", "")
                    Case "CFDINumPedimentoAduana"
                        result = EVRERA.Funciones.ayudaF4x_(dt, filter,
                                                          "Número de Pedimento",
                                                          "Clave", "Clave",
                                                          "Patente", "Patente",
                                                          "Ejercicio", "Ejercicio",
                                                          "Cantidad", "Cantidad")

                    Case "CFDIPais"
                        result = EVRERA.Funciones.ayudaF4x_(dt, filter,
                                                          "País",
                                                          "Clave", "Clave",
                                                          "Descripcion", "Descripción",
                                                          "", "", "", "")

                    ' Shows only the Clave column, so dt needs no description column for this key.
                    Case "CFDIPatenteAduanal"
                        result = EVRERA.Funciones.ayudaF4x_(dt, filter,
                                                          "Patente Aduanal",
                                                          "Clave", "Clave",
                                                          "", "", "", "", "", "")

                    Case "CFDIRegimenFiscal"
                        result = EVRERA.Funciones.ayudaF4x_(dt, filter,
                                                          "Régimen Fiscal",
                                                          "Clave", "Clave",
                                                          "Descripcion", "Descripción",
                                                          "", "", "", "")

                    ' Passes an empty caption for the Clave column while still including the
                    ' column itself.
                    Case "CFDITipoComprobante"
                        result = EVRERA.Funciones.ayudaF4x_(dt, filter,
                                                          "Tipo de Comprobante",
                                                          "Clave", "",
                                                          "Descripcion", "Descripción",
                                                          "", "", "", "")

                    Case "CFDITipoFactor"
                        result = EVRERA.Funciones.ayudaF4x_(dt, filter,
                                                          "Tipo Factor",
                                                          "Clave", "Clave",
                                                          "", "", "", "", "", "")

                    Case "CFDITipoRelacion"
                        result = EVRERA.Funciones.ayudaF4x_(dt, filter,
                                                          "Tipo de Relación",
                                                          "Clave", "Clave",
                                                          "Descripcion", "Descripción",
                                                          "", "", "", "")

                    Case "CFDIUsoCfdi"
                        result = EVRERA.Funciones.ayudaF4x_(dt, filter,
                                                          "Uso Cfdi",
                                                          "Clave", "Clave",
                                                          "Descripcion", "Descripción",
                                                          "", "", "", "")

                    Case "CCEColonia"
                        result = EVRERA.Funciones.ayudaF4x_(dt, filter,
                                                          "Colonia",
                                                          "Colonia", "Colonia",
                                                          "CodigoPostal", "Código Postal",
                                                          "NombreAsentamiento", "Asentamiento",
                                                          "", "")

                    Case "CCEEstado"
                        result = EVRERA.Funciones.ayudaF4x_(dt, filter,
                                                          "Estado",
                                                          "Clave", "Clave",
                                                          "Pais", "País",
                                                          "NombreEstado", "Estado",
                                                          "", "")

                    Case "CCEIncoterm"
                        result = EVRERA.Funciones.ayudaF4x_(dt, filter,
                                                          "Incoterm",
                                                          "Incoterm", "Incoterm",
                                                          "Descripcion", "Descripción",
                                                          "", "", "", "")

                    Case "CCELocalidad"
                        result = EVRERA.Funciones.ayudaF4x_(dt, filter,
                                                          "Localidad",
                                                          "Localidad", "Localidad",
                                                          "Estado", "Estado",
                                                          "Descripcion", "Descripción",
                                                          "", "")

                    Case "CCEMotivoTraslado"
                        result = EVRERA.Funciones.ayudaF4x_(dt, filter,
                                                          "Motivo Traslado",
                                                          "MotivoTraslado", "Motivo Traslado",
                                                          "Descripcion", "Descripción",
                                                          "", "", "", "")
                    Case "CCEMunicipio"
                        result = EVRERA.Funciones.ayudaF4x_(dt, filter,
                                                          "Municipio",
                                                          "Municipio", "Municipio",
                                                          "Estado", "Estado",
                                                          "Descripcion", "Descripción",
                                                          "", "")
                    Case "CCEUnidadAduana"
                        result = EVRERA.Funciones.ayudaF4x_(dt, filter,
                                                          "Unidad Aduana",
                                                          "UnidadAduana", "Unidad Aduana",
                                                          "Descripcion", "Descripción",
                                                          "", "", "", "")

                    Case "CCEFraccionArancelaria"
                        result = EVRERA.Funciones.ayudaF4x_(dt, filter,
                                                          "Fracción Arancelaria",
                                                          "FraccionArancelaria", "Fraccion Arancelaria",
                                                          "Descripcion", "Descripción",
                                                          "", "", "", "")

                    ' Shows the location ID first, so that is the column the user sees and picks
                    ' by first for this catalog.
                    Case "eUbicaciones"
                        result = EVRERA.Funciones.ayudaF4x_(dt, filter,
                                                          "Ubicación",
                                                          "IDUbicacion", "ID",
                                                          "RFC", "RFC",
                                                          "Nombre", "Nombre",
                                                          "", "")

                    Case "eOperadores"
                        result = EVRERA.Funciones.ayudaF4x_(dt, filter,
                                                          "Operador",
                                                          "RFC", "RFC",
                                                          "Nombre", "Nombre",
                                                          "", "", "", "")

                    Case "ePropietarios"
                        result = EVRERA.Funciones.ayudaF4x_(dt, filter,
                                                          "Propietario",
                                                          "RFC", "RFC",
                                                          "Nombre", "Nombre",
                                                          "", "", "", "")

                    Case "eArrendatarios"
                        result = EVRERA.Funciones.ayudaF4x_(dt, filter,
                                                          "Arrendatario",
                                                          "RFC", "RFC",
                                                          "Nombre", "Nombre",
                                                          "", "", "", "")

                    Case "eNotificados"
                        result = EVRERA.Funciones.ayudaF4x_(dt, filter,
                                                          "Notificado",
                                                          "RFC", "RFC",
                                                          "Nombre", "Nombre",
                                                          "", "", "", "")
                    ' Shows the vehicle plate next to the key instead of a description.
                    Case "eAutoTransporteFederal"
                        result = EVRERA.Funciones.ayudaF4x_(dt, filter,
                                                          "AutoTransporte Federal",
                                                          "Clave", "Clave",
                                                          "PlacaVM", "Placa",
                                                          "", "", "", "")

                    Case "eClient"
                        result = EVRERA.Funciones.ayudaF4x_(dt, filter,
                                                          "Clientes",
                                                          "RFC", "RFC",
                                                          "RazonSocial", "Razón Social",
                                                          "", "", "", "")
                    ' Maps the Descripcion column under the caption "Nombre".
                    Case "eProduct"
                        result = EVRERA.Funciones.ayudaF4x_(dt, filter,
                                                          "Productos",
                                                          "Clave", "Clave",
                                                          "Descripcion", "Nombre",
                                                          "", "", "", "")

                    Case "eFact_Sucursales"
                        result = EVRERA.Funciones.ayudaF4x_(dt, filter,
                                                          "Sucursales",
                                                          "RFC", "RFC",
                                                          "Nombre", "Nombre",
                                                          "", "", "", "")

                End Select
                ' Returns whatever ayudaF4x_ produced, or Nothing when catalogo matched no case.
                Return result
            Catch ex As Exception
                ' Wraps any failure with a "ShowHelp:" prefix and keeps the original as the inner
                ' exception, so the caller still sees the first cause.
                Throw New Exception(String.Format("ShowHelp: {0}", ex.Message), ex)
            End Try
        End Function

        ''' <summary>
        ''' Tells whether the mouse is currently over a data row of the grid view. It uses the live
        ''' cursor position, not an event argument, so it gives the right answer only while the
        ''' pointer is still where the click happened.
        ''' </summary>
        Public Shared Function IsRow(gv As GridView) As Boolean
            ' Cursor.Position is in screen coordinates, and CalcHitInfo needs coordinates relative
            ' to the grid control, so the point is converted first.
            Dim pt As Point = gv.GridControl.PointToClient(Cursor.Position)
            Dim info As GridHitInfo = gv.CalcHitInfo(pt)
            ' Group rows report InRow as well, so they are excluded explicitly; a click on a
            ' header, footer or empty area also gives False.
            Return (Not info Is Nothing AndAlso info.InRow AndAlso Not info.InGroupRow)
        End Function

        ''' <summary>
        ''' Checks that an active certificate exists for InvoiceDate and has not expired, and warns
        ''' the user when expiry is near. It returns True when the certificate can be used, with or
        ''' without a warning. It returns False when no certificate is found, the certificate has
        ''' expired, or the lookup throws; in each False case it first shows a message.
        ''' </summary>
        Public Shared Function ValidaCertificado(InvoiceDate As Date) As Boolean
            Try
                ' The certificate is looked up by the invoice date, but its expiry is then
                ' compared with today's date, not with InvoiceDate.
                Dim Certificate = New CLS_CertificadoBAL().GetCertificadoActivo(InvoiceDate)
                If Not Certificate Is Nothing Then
                    ' Only the date parts are compared, so a certificate whose ValidTo falls on
                    ' today still passes.
                    If Date.Compare(Certificate.ValidTo.Date, Now.Date) >= 0 Then
                        ' DateDiff with DateInterval.Month counts calendar month boundaries and
                        ' ignores the day. With today on 31 January and expiry on 1 March it
                        ' returns 2 and the warning is shown; with today on 1 January and expiry
                        ' on 31 March it also returns 2. Either way the method returns True, so
                        ' the warning never blocks the caller.
                        If DateDiff(DateInterval.Month, Now.Date, Certificate.ValidTo) <= 2 Then
                            MessageBox.Show("Le quedan menos de 2 meses de vigencia a su certificado. " +
                                            "Considere solicitar y configurar un nuevo certificado.", "Importante",
                                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            Return True
                        Else
                            Return True
                        End If
                    Else
                        MessageBox.Show("Su certificado ha expirado. Favor de configurar nuevo certficado.", "Importnate",
                                        MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Return False
                    End If
                Else
                    ' Reached when GetCertificadoActivo returns Nothing for the given date.
                    MessageBox.Show("No cuenta con ningun certificado activo. Favor de configurar certficado.",
                                    "Importante", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return False
                End If
            Catch ex As Exception
                ' Any exception from the lookup is shown to the user and treated as "no usable
                ' certificate", so callers only ever get True or False.
                MessageBox.Show(ex.Message, "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Returns True when at least one series is configured. When the list is Nothing or empty
        ''' it warns the user and returns False; it does the same when loading throws, after showing
        ''' the error text.
        ''' </summary>
        Public Shared Function ValidaSeries() As Boolean
            Try
                Dim series = New CLS_SerieBAL().GetSeries()
                If Not series Is Nothing AndAlso series.Count > 0 Then
                    Return True
                Else
                    MessageBox.Show("No cuenta con SERIE/FOLIOS configurados. Configure nueva serie y folios.",
                                    "Importante", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return False
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Looks up the field metadata for fieldname in the given section, stores it in the
        ''' control's Tag, and sets the item's visibility and caption colour for the transport type.
        ''' When no entry matches, the item is left exactly as it was and no Tag is stored. Later
        ''' calls to FieldIsValid on that item will then throw.
        ''' </summary>
        Public Shared Sub ShowHideField(tipo_transporte As eTipoTransporte, campos As List(Of CLS_Field_Info),
                                        item As LayoutControlItem, fieldname As String, section As eCartaPorteSeccion)
            ' Matches on both section and field name, so the same field name can carry different
            ' rules in different sections; Find returns the first match.
            Dim field = campos.Find(Function(x) x.Section = section AndAlso x.FieldName = fieldname)
            If Not field Is Nothing Then
                ' This Tag is what ChangeFieldTypeMandatory, FieldIsValid, ExistsInCatalog and
                ' VerifyHelpsValues later cast back to CLS_Field_Info.
                item.Control.Tag = field
                ' A field with a Nothing or empty TipoTransporte list applies to every transport
                ' type and is always shown.
                If Not field.TipoTransporte Is Nothing AndAlso field.TipoTransporte.Count > 0 Then
                    ' eTipoTransporte.None in the list acts as a wildcard: a field listing only
                    ' None is shown for any transport type. However, it is not promoted from
                    ' Condicionado to Obligatorio by the check below, because that check looks for
                    ' the actual type.
                    If field.TipoTransporte.Contains(tipo_transporte) OrElse
                                                         field.TipoTransporte.Contains(eTipoTransporte.None) Then
                        item.Visibility = LayoutVisibility.Always
                    Else
                        item.Visibility = LayoutVisibility.Never
                    End If
                    'Cuando es un tipo obligación condicionado, y el campo aplica para el tipo de transporte entonces se puede volver a marcar como obligatorio
                    If field.TipoObligacion = eTipoObligacion.Condicionado AndAlso
                        field.TipoTransporte.Contains(tipo_transporte) Then
                        ' This changes the shared field object itself, not a copy. The Obligatorio
                        ' value therefore stays in campos and is not reset to Condicionado if this
                        ' method runs again later with a transport type that does not apply.
                        field.TipoObligacion = eTipoObligacion.Obligatorio
                    End If
                Else
                    ' A field with no transport list keeps whatever TipoObligacion it already had,
                    ' so a Condicionado field here gets the black caption.
                    item.Visibility = LayoutVisibility.Always
                End If

                'Establece el tipo de obligatoriedad del campo
                If field.TipoObligacion = eTipoObligacion.Obligatorio Then
                    ' Dark red marks a mandatory caption. Opcional and every other value,
                    ' including Condicionado, share the black colour below.
                    item.AppearanceItemCaption.ForeColor = Color.FromArgb(192, 0, 0)
                ElseIf field.TipoObligacion = eTipoObligacion.Opcional Then
                    item.AppearanceItemCaption.ForeColor = Color.Black
                Else
                    item.AppearanceItemCaption.ForeColor = Color.Black
                End If
            End If
        End Sub

        ''' <summary>
        ''' Changes a field's mandatory type at run time, for example when another input makes the
        ''' field required, and updates the caption colour to match. It writes to the CLS_Field_Info
        ''' that ShowHideField stored in the control's Tag, so FieldIsValid sees the new type at
        ''' once.
        ''' </summary>
        Public Shared Sub ChangeFieldTypeMandatory(item As LayoutControlItem, type_mandatory As eTipoObligacion)
            ' TryCast yields Nothing when the Tag holds no CLS_Field_Info, and the next line then
            ' fails with a NullReferenceException. ShowHideField must therefore have found the
            ' field for this item first.
            Dim field As CLS_Field_Info = TryCast(item.Control.Tag, CLS_Field_Info)
            field.TipoObligacion = type_mandatory
            'Establece el tipo de obligatoriedad del campo
            If field.TipoObligacion = eTipoObligacion.Obligatorio Then
                item.AppearanceItemCaption.ForeColor = Color.FromArgb(192, 0, 0)
            ElseIf field.TipoObligacion = eTipoObligacion.Opcional Then
                item.AppearanceItemCaption.ForeColor = Color.Black
            Else
                item.AppearanceItemCaption.ForeColor = Color.Black
            End If
        End Sub

        ''' <summary>
        ''' Checks only that a mandatory field has a value, with no pattern check.
        ''' </summary>
        Public Shared Sub FieldIsValid(item As LayoutControlItem)
            CLS_Funciones.FieldIsValid(item, False, Nothing)
        End Sub

        ''' <summary>
        ''' Lets the caller turn on the pattern check while keeping the default format error
        ''' message.
        ''' </summary>
        Public Shared Sub FieldIsValid(item As LayoutControlItem, check_pattern As Boolean)
            CLS_Funciones.FieldIsValid(item, check_pattern, Nothing)
        End Sub

        ''' <summary>
        ''' Throws an exception with a user-facing message when the field is invalid, and returns
        ''' normally otherwise. Only fields whose TipoObligacion is Obligatorio are checked;
        ''' Opcional and Condicionado fields pass without any check, including the pattern check. A
        ''' field that is not mandatory therefore never fails for a bad format here.
        ''' </summary>
        Public Shared Sub FieldIsValid(item As LayoutControlItem, check_pattern As Boolean, format_error_msg As String)
            Dim field As CLS_Field_Info = TryCast(item.Control.Tag, CLS_Field_Info)
            ' A control whose Tag was never set by ShowHideField is reported by its layout
            ' caption, because there is no field description to use.
            If field Is Nothing Then
                Throw New Exception(String.Format("No se recibió el objeto necesario en el campo [{0}].",
                                 item.Text))
            End If
            If Not field Is Nothing AndAlso field.TipoObligacion = eTipoObligacion.Obligatorio Then
                'Si es obligaorio, entonces se valida que se haya ingresado un valor
                Dim ctrl As Control = item.Control
                Dim msg_obligatorio = String.Format("El campo [{0}] es obligatorio.", field.Description)
                ' Select Case on GetType compares exact types, so a control whose type derives
                ' from one of these editors does not match its base case and falls to Case Else,
                ' which checks only its Text.
                Select Case ctrl.GetType
                    Case GetType(TextEdit)
                        If String.IsNullOrWhiteSpace(CType(ctrl, TextEdit).Text) Then
                            Throw New Exception(msg_obligatorio)
                        End If

                    Case GetType(SpinEdit)
                        ' A zero value counts as empty, so a mandatory numeric field must be
                        ' strictly positive; negative values are rejected too.
                        If CType(ctrl, SpinEdit).Value <= 0 Then
                            Throw New Exception(msg_obligatorio + " Debe ser un valor mayor a 0.")
                        End If

                    Case GetType(ComboBoxEdit)
                        If CType(ctrl, ComboBoxEdit).SelectedIndex < 0 Then
                            Throw New Exception(msg_obligatorio)
                        End If

                    Case GetType(DateEdit)
                        ' An unset DateEdit usually holds a minimal date. Any date on or before 1
                        ' January 1900 is treated as not entered, so that date itself is also
                        ' rejected.
                        If CType(ctrl, DateEdit).DateTime <= New Date(1900, 1, 1) Then
                            Throw New Exception(msg_obligatorio)
                        End If

                    ' Any other control type, such as a ButtonEdit or a memo, is judged only by
                    ' whether its Text is blank or whitespace.
                    Case Else
                        If String.IsNullOrWhiteSpace(ctrl.Text) Then
                            Throw New Exception(msg_obligatorio)
                        End If
                End Select

                ' Runs only when check_pattern is True and the field defines a Pattern.
                ' Regex.IsMatch succeeds if the pattern matches anywhere in the text, so an
                ' unanchored pattern such as [0-9]{5} accepts "ab12345cd"; the Pattern itself
                ' needs ^ and $ to check the whole value.
                If check_pattern AndAlso Not field.Pattern Is Nothing AndAlso
                        Not Regex.IsMatch(ctrl.Text, field.Pattern) Then
                    ' With no custom message, the error shows the field description and the raw
                    ' pattern text.
                    If String.IsNullOrWhiteSpace(format_error_msg) Then
                        Throw New Exception(String.Format("El valor del campo [{0}] no tiene el formato correcto ({1}).",
                                                field.Description, field.Pattern))
                    ElseIf format_error_msg.Contains("{0}") Then
                        ' A custom message containing {0} gets the field description put in; for
                        ' example, "Revise {0}" for a field described as RFC becomes "Revise RFC".
                        Throw New Exception(String.Format(format_error_msg, field.Description))
                    Else
                        ' A custom message without {0} is shown as it is.
                        Throw New Exception(format_error_msg)
                    End If
                End If
            End If
        End Sub

        ''' <summary>
        ''' Checks the ButtonEdit's current text against its catalog with no extra filter.
        ''' </summary>
        Public Shared Function ExistsInCatalog(sender As Object) As Boolean
            Return CLS_Funciones.ExistsInCatalog(sender, Nothing)
        End Function

        ''' <summary>
        ''' Checks whether the text typed in a ButtonEdit exists as a key in the catalog named by
        ''' the field stored in its Tag. It sets the control's ErrorText as a side effect: it clears
        ''' it when the key is found and fills it when it is not. VerifyHelpsValues reads that
        ''' ErrorText later.
        ''' </summary>
        Public Shared Function ExistsInCatalog(sender As Object, filter As Text.StringBuilder) As Boolean
            Dim btn_edit As ButtonEdit = TryCast(sender, ButtonEdit)
            If btn_edit Is Nothing Then
                Throw New Exception("No se recibió el control necesario para validar el campo.")
            End If
            ' The Tag must hold the CLS_Field_Info set by ShowHideField; HelpKeyFieldName and
            ' HelpBookName both come from it.
            Dim field As CLS_Field_Info = TryCast(btn_edit.Tag, CLS_Field_Info)
            Dim bal = New CLS_Catalogos_BAL()
            ' Builds a filter expression of the form [column] = 'value' from the trimmed text.
            ' Single quotes are doubled so that text such as O'Neil becomes 'O''Neil' and stays
            ' one literal.
            Dim filter_exists As String = String.Format("[{0}] = '{1}'", field.HelpKeyFieldName, btn_edit.Text.Trim().Replace("'", "''"))
            ' Extra conditions from the caller are joined with " and ", so the key must exist in a
            ' row that also meets them; an empty StringBuilder is ignored just like Nothing.
            If Not filter Is Nothing AndAlso filter.Length > 0 Then
                filter_exists = filter_exists + " and " + filter.ToString()
            End If
            ' The key check and the caller's conditions go to ValueExists as one expression
            ' against the catalog named by HelpBookName.
            If bal.ValueExists(field.HelpBookName, filter_exists) Then
                btn_edit.ErrorText = ""
                Return True
            Else
                ' The message quotes the trimmed text the user typed, so an empty box produces an
                ' error for an empty key.
                btn_edit.ErrorText = String.Format("La clave ""{0}"" no existe en el catálogo.", btn_edit.Text.Trim())
                Return False
            End If
        End Function

        ''' <summary>
        ''' Runs validation on each ButtonEdit in the list, in list order, and throws on the first
        ''' one left with error text, after moving focus to it so the user lands on the bad field.
        ''' Controls that are not ButtonEdit are skipped. If every ButtonEdit validates without
        ''' error text, the method returns normally.
        ''' </summary>
        Public Shared Sub VerifyHelpsValues(ByVal FieldsControls As List(Of Control))
            For Each ctrl In FieldsControls
                Dim btn As ButtonEdit = TryCast(ctrl, ButtonEdit)
                If Not btn Is Nothing Then
                    ' DoValidate runs the editor's own validation, and ErrorText is read right
                    ' after it. Whatever that validation sets, for instance through
                    ' ExistsInCatalog, decides whether this control fails.
                    btn.DoValidate()
                    If Not String.IsNullOrWhiteSpace(btn.ErrorText) Then
                        btn.Focus()
                        ' A control with error text but no CLS_Field_Info in its Tag still gets
                        ' focus. However, no exception is raised for it, and the loop moves on to
                        ' the next control.
                        Dim field As CLS_Field_Info = TryCast(btn.Tag, CLS_Field_Info)
                        If Not field Is Nothing Then
                            Throw New Exception(String.Format("El valor del campo [{0}] no es válido: {1}",
                                                              field.Description, btn.ErrorText))
                        End If
                    End If
                End If
            Next
        End Sub

        ''' <summary>
        ''' Runs the eBook subset whose configuration key is Clave. It throws when no subset has
        ''' that key, so nothing is run for an unknown key.
        ''' </summary>
        Public Shared Sub OpenSubset(Clave As String)
            ' The configuration lookup and the run below use two different classes that share the
            ' name CLS_Subset, so both are written with full namespaces.
            Dim subset As CLS_SubsetInfo = New LORVAVEX.MINETRA.CoreFoundation.eBook.BusinessLayer.InternalBooks.CLS_SubSet().GetSubSetConfiguration(Clave)
            If subset Is Nothing Then
                Throw New Exception(String.Format("No existe un Subconjunto con la clave ""{0}"".", Clave))
            End If
            ' Runs the subset by its Id with an empty parameter table; the True argument is passed
            ' as given.
            Call New LORVAVEX.MINETRA.WinForms.eBook.CLS_Subset().PerformSubSet(subset.Id, New Hashtable(), True)
        End Sub

        ''' <summary>
        ''' Opens the capture form for the integrator whose configuration key is clave_integrador,
        ''' maximized and modal. When register_id is above 0 the form opens on that record. Any
        ''' failure, including a missing configuration, is shown as a message and is not passed on
        ''' to the caller.
        ''' </summary>
        Public Shared Sub ShowIntegratorCapture(clave_integrador As String, register_id As Integer)
            Try
                Dim integrador As CLS_IntegratorConfig_Info =
                        New CLS_IntegratorConfig_BAL().GetIntegratorConfig(clave_integrador)

                ' This exception is caught by the Catch below, so the caller only sees the
                ' "ShowIntegratorCapture:" message box.
                If integrador Is Nothing Then
                    Throw New Exception("No se ha configurado un integrador para la captura.")
                End If

                Dim frmCaptura As New xEBC850020
                frmCaptura.WindowState = FormWindowState.Maximized
                frmCaptura.IntegratorId = integrador.Id
                ' A register_id of 0 or below leaves SelectedId unset, so the form opens without a
                ' preselected record.
                If register_id > 0 Then
                    frmCaptura.SelectedId = register_id
                End If

                ' ShowDialog blocks until the user closes the form; the form is disposed right
                ' after, because modal forms are not disposed when they close.
                frmCaptura.ShowDialog()
                frmCaptura.Dispose()
                frmCaptura = Nothing
            Catch ex As Exception
                MessageBox.Show(String.Format("ShowIntegratorCapture: {0}", ex.Message), "Información",
                                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        End Sub

        ''' <summary>
        ''' Resends by email each invoice checked in the grid selection, after asking the user to
        ''' confirm. It shows progress unless IsRefact is True, and reports overall success or
        ''' failure at the end. When IsRefact is True the progress control is never touched, so it
        ''' may be Nothing. The Finally block clears the selection in every path: on success, on
        ''' error, when the user answers No, and when nothing was selected.
        ''' </summary>
        Public Shared Sub ReSendByEmail(ByVal TempGridCheckMarksSelection As GridCheckMarksSelection,
                                         XtraProgressControl1 As XtraProgressControl,
                                         Optional IsRefact As Boolean = False)
            Try
                Dim com_bal = New CLS_ComprobanteBAL()
                Dim Result As Integer
                Dim HasErrors As Boolean = False
                ' The Return here still runs the Finally block below, which hides the progress
                ' control and clears the (already empty) selection.
                If TempGridCheckMarksSelection.SelectedCount = 0 Then
                    MessageBox.Show("No se ha seleccionado ninguna Factura para Reenviar.")
                    Return
                End If
                ' Answering No skips all sending, but the Finally block still clears the user's
                ' selection.
                If MessageBox.Show(String.Format("¿Desea enviar la(s) [{0}] factura(s) seleccionada(s)?",
                                                 TempGridCheckMarksSelection.SelectedCount), "Seleccione una opción",
                                   MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    ' The progress bar's MaxValue equals the number of selected invoices, so each
                    ' PerformStep moves it by one invoice; with 3 selected, three steps fill it.
                    If Not IsRefact Then
                        XtraProgressControl1.Visible = True
                        XtraProgressControl1.BringToFront()
                        XtraProgressControl1.Reset()
                        XtraProgressControl1.MaxValue = TempGridCheckMarksSelection.SelectedCount
                        ' DoEvents lets the form repaint the progress control during the long
                        ' loop, since sending runs on the UI thread.
                        Application.DoEvents()
                    End If
                    ' Each selected row must be a DataRowView with num_doc, BookId, FolioSeries
                    ' and Email columns; a missing column or a non-numeric num_doc or BookId
                    ' throws. Any exception stops the whole loop.
                    For i As Integer = 0 To TempGridCheckMarksSelection.SelectedCount - 1
                        Dim invoice_id As Integer = CInt(TryCast(TempGridCheckMarksSelection.GetSelectedRow(i),
                                        DataRowView)("num_doc"))
                        Dim invoice_bookid As Integer = CInt(TryCast(TempGridCheckMarksSelection.GetSelectedRow(i),
                                        DataRowView)("BookId"))
                        Dim invoice_serie As String = TryCast(TempGridCheckMarksSelection.GetSelectedRow(i),
                                        DataRowView)("FolioSeries").ToString()
                        Dim invoice_email As String = TryCast(TempGridCheckMarksSelection.GetSelectedRow(i),
                                        DataRowView)("Email").ToString()

                        Dim Comprobante As CLS_ComprobanteInfo = New CLS_ComprobanteInfo()
                        Comprobante.Id = invoice_id
                        Comprobante.ComprobanteBookId = invoice_bookid
                        Comprobante.FolioSeries = invoice_serie
                        ' The full invoice is loaded by Id, book and series, which replaces the
                        ' object built just above. Email is set only after this load, so the
                        ' grid's address is the one used, not the stored one.
                        Comprobante = com_bal.GetComprobante(Comprobante)
                        Comprobante.Email = invoice_email

                        ' The service object and the client configuration are both created again
                        ' for each invoice, so the configuration is read once per email sent.
                        Dim cp_com_bal = New CLS_ComprobanteCartaPorte_BAL()
                        Dim estuder_config = New CLS_ClientConfiguration().GetConfig()
                        ' Result is overwritten on each pass, and HasErrors records whether any
                        ' invoice failed. An exception in any invoice stops the loop, and
                        ' the remaining invoices are not sent.
                        Result = cp_com_bal.SendByMail(Comprobante, estuder_config, Nothing, Nothing)
                        ' A SendByMail result of 0 or less is counted as a failure for this
                        ' invoice, but the loop carries on with the rest.
                        If Result <= 0 Then
                            HasErrors = True
                        End If

                        If Not IsRefact Then
                            XtraProgressControl1.PerformStep()
                            Application.DoEvents()
                        End If
                    Next
                    If Not IsRefact Then
                        XtraProgressControl1.Visible = False
                    End If
                    ' Success needs the last send's Result to be positive and no failure on any
                    ' earlier pass. For example, with three invoices where the second returns 0,
                    ' HasErrors is True, so the error message is shown even though the last send
                    ' worked.
                    If Result > 0 AndAlso Not HasErrors Then
                        MessageBox.Show("Proceso de envío terminado correctamente.",
                                        "Presione el boton para continuar",
                                        MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        MessageBox.Show("Proceso de envío con errores.",
                                        "ERROR",
                                        MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                End If
            Catch ex As Exception
                ' Exceptions are shown to the user rather than rethrown, so callers cannot tell
                ' from the call alone whether sending succeeded.
                MessageBox.Show(String.Format("{0}", ex.Message), "ERROR",
                                               MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                ' Hides the progress bar again in case an exception left it visible.
                If Not IsRefact Then
                    XtraProgressControl1.Visible = False
                End If
                ' Runs on every path, so the checkmarks are always cleared once this method
                ' returns.
                TempGridCheckMarksSelection.ClearSelection()
            End Try
        End Sub

        ''' <summary>
        ''' Opens the email template window. With a Parent it opens as a modeless MDI child that
        ''' this method does not dispose; without one it opens as a modal dialog and is disposed
        ''' once closed. Errors are shown in a message box and not rethrown.
        ''' </summary>
        Public Shared Sub PerformMenuCorreoTemplateClick(ByVal Parent As Form, ByVal e As ApplicationServices.StartupEventArgs)
            Try
                Dim xFec = New xFEC220012()
                If Not e Is Nothing Then
                    ' When startup arguments are given, the value of the URLDOC argument, if
                    ' present and not empty, becomes the window's documentation URL; otherwise the
                    ' form keeps its own default.
                    Dim UrlDocumentation As String = CLS_ExecutableArguments.ArgumentRequest(e.CommandLine, "URLDOC")
                    If Not String.IsNullOrEmpty(UrlDocumentation) Then
                        xFec.UrlDocumentation = UrlDocumentation
                    End If
                End If
                ' The Parent check decides both how the window is shown and who owns its disposal:
                ' an MDI child is disposed by the framework when closed, while the modal branch
                ' disposes it here.
                If Not Parent Is Nothing Then
                    xFec.MdiParent = Parent
                    xFec.Show()
                Else
                    xFec.ShowDialog()
                    xFec.Dispose()
                End If
            Catch ex As Exception
                MessageBox.Show("PerformMenuCorreoTemplateClick: " + ex.Message, "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        End Sub

        ''' <summary>
        ''' Opens the email template rules window. It follows the same pattern: a modeless MDI child
        ''' when Parent is set, otherwise a modal dialog disposed after closing. Errors are shown
        ''' rather than thrown.
        ''' </summary>
        Public Shared Sub PerformReglasPlantillasCorreo(Parent As Form)
            Try
                Dim x_mailrules As New xFEC840010
                If Not Parent Is Nothing Then
                    x_mailrules.MdiParent = Parent
                    x_mailrules.Show()
                Else
                    x_mailrules.ShowDialog()
                    x_mailrules.Dispose()
                End If
            Catch ex As Exception
                MessageBox.Show("PerformReglasPlantillasCorreo: " + ex.Message, "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        End Sub

        ''' <summary>
        ''' Opens the print format window, as a modeless MDI child under Parent or, when Parent is
        ''' Nothing, as a modal dialog disposed after closing. Errors are shown rather than thrown.
        ''' </summary>
        Public Shared Sub PerformMenuFormatoImpresionClick(Parent As Form)
            Try
                Dim x_print_template = New xFEC530011
                If Not Parent Is Nothing Then
                    x_print_template.MdiParent = Parent
                    x_print_template.Show()
                Else
                    x_print_template.ShowDialog()
                    x_print_template.Dispose()
                End If
            Catch ex As Exception
                MessageBox.Show("PerformMenuFormatoImpresionClick: " + ex.Message, "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        End Sub

        ''' <summary>
        ''' Opens the print rules window with the same Parent-dependent choice between an MDI child
        ''' and a modal dialog that is disposed after it closes. Errors are shown rather than
        ''' thrown.
        ''' </summary>
        Public Shared Sub PerformReglasDeImpresionClick(Parent As Form)
            Try
                Dim x_print_rule = New xFEC710010
                If Not Parent Is Nothing Then
                    x_print_rule.MdiParent = Parent
                    x_print_rule.Show()
                Else
                    x_print_rule.ShowDialog()
                    x_print_rule.Dispose()
                End If
            Catch ex As Exception
                MessageBox.Show("PerformReglasDeImpresionClick: " + ex.Message, "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        End Sub
    End Class
End Namespace
