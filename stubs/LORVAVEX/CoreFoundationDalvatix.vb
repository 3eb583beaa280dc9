' Stand-in for the host ERP: the Dalvatix general configuration of the eBook layer
' (LORVAVEX.MINETRA.CoreFoundation.eBOOK.EntityObjects.Dalvatix / eBook.BusinessLayer.Dalvatix).
' It is what the user saved in the module's own configuration screen (CartaPorteCore's
' CLS_GeneralConfig_BAL, reached by type name because the core references this assembly), plus the
' host-only switches of the optional row of host_DalvatixConfig (all off when there is none), which the
' interface configuration window (xFEC640110) edits.
Imports LORVAVEX.StandIn

Namespace LORVAVEX.MINETRA.CoreFoundation.eBook.EntityObjects.Dalvatix

    Public Class CLS_GeneralConfigInfo

        ''' <summary>GetNames order is the combo order of the module: index 4 is CFDI 4.0.
        ''' CFDIv4 is the same version as Version40.</summary>
        Public Enum eCFDVersion
            CFD = 0
            CFDi = 1
            Version32 = 2
            CFDiVer33 = 3
            Version40 = 4
            CFDIv4 = 4
            XML = 5
            XMLi = 6
            CFDIv3 = 7
        End Enum

        ''' <summary>Stamping providers; Interno (index 7) is the stand-in's own stamping.</summary>
        Public Enum ePSECFDI
            Ninguno
            Finkok
            Ecodex
            Edicom
            Diverza
            SolucionFactible
            Facturama
            Interno
        End Enum

        Public Enum eTipoClientePago
            Generico
            OASIS
            HotelGenerico
        End Enum

        Public Property Id As Integer
        Public Property CFDVersion As eCFDVersion
        Public Property IdGuardataProject As Integer
        Public Property IdSINFProject As Integer
        Public Property idCxCProcesoDeContabilizacion As Integer
        Public Property IsAutomaticSending2Guardata As Boolean
        Public Property CxCContabilizaAutomatica As Boolean
        Public Property IsAutoSendAcuse As Boolean
        Public Property SavePDFInDB As Boolean
        Public Property IsDigitalizadorDalvatix As Boolean
        Public Property SeEnviaAlGenerar As Boolean
        Public Property SeImprimeAlGenerar As Boolean
        Public Property CFDIEnProduccion As Boolean
        Public Property FieldsOperation As String = ""
        Public Property TipoPagoClientes As eTipoClientePago

    End Class

End Namespace

Namespace LORVAVEX.MINETRA.CoreFoundation.eBook.BusinessLayer.Dalvatix

    Public Class CLS_GeneralConfigBAL

        ''' <summary>The configuration, or Nothing while the module's configuration has not been saved.</summary>
        Public Function LoadGeneralConfiguracion() As LORVAVEX.MINETRA.CoreFoundation.eBook.EntityObjects.Dalvatix.CLS_GeneralConfigInfo
            Dim balType = Type.GetType("CartaPorteCore.BusinessLayer.CLS_GeneralConfig_BAL, CartaPorteCore", False)
            If balType Is Nothing Then Return Nothing
            Dim moduleBal As Object = Activator.CreateInstance(balType)
            Dim moduleConfig As Object = moduleBal.GetGeneralConfig()
            If moduleConfig Is Nothing Then Return Nothing

            Dim names = [Enum].GetNames(GetType(LORVAVEX.MINETRA.CoreFoundation.eBook.EntityObjects.Dalvatix.CLS_GeneralConfigInfo.eCFDVersion))
            Dim index = CInt(moduleConfig.CFDVersion)
            Dim info As New LORVAVEX.MINETRA.CoreFoundation.eBook.EntityObjects.Dalvatix.CLS_GeneralConfigInfo With {
                .Id = 1,
                .CFDVersion = If(index >= 0 AndAlso index < names.Length, [Enum].Parse(GetType(LORVAVEX.MINETRA.CoreFoundation.eBook.EntityObjects.Dalvatix.CLS_GeneralConfigInfo.eCFDVersion), names(index)), LORVAVEX.MINETRA.CoreFoundation.eBook.EntityObjects.Dalvatix.CLS_GeneralConfigInfo.eCFDVersion.Version40),
                .CFDIEnProduccion = CBool(moduleConfig.EnProduccion),
                .SeEnviaAlGenerar = CBool(moduleConfig.SeEnviaAlGenerar),
                .SeImprimeAlGenerar = CBool(moduleConfig.SeImprimeAlGenerar)}

            EnsureHostConfig()
            Dim t = HostDb.Query("SELECT * FROM host_DalvatixConfig LIMIT 1")
            If t.Rows.Count > 0 Then
                Dim r = t.Rows(0)
                info.IdGuardataProject = CInt(r("IdGuardataProject"))
                info.IdSINFProject = CInt(r("IdSINFProject"))
                info.idCxCProcesoDeContabilizacion = CInt(r("idCxCProcesoDeContabilizacion"))
                info.IsAutomaticSending2Guardata = CBool(r("IsAutomaticSending2Guardata"))
                info.CxCContabilizaAutomatica = CBool(r("CxCContabilizaAutomatica"))
                info.IsAutoSendAcuse = CBool(r("IsAutoSendAcuse"))
                info.SavePDFInDB = CBool(r("SavePDFInDB"))
                info.IsDigitalizadorDalvatix = CBool(r("IsDigitalizadorDalvatix"))
                info.FieldsOperation = CStr(r("FieldsOperation"))
                info.TipoPagoClientes = CInt(r("TipoPagoClientes"))
            End If
            Return info
        End Function

        ''' <summary>The table of the host-only switches (edited in the interface configuration, xFEC640110).</summary>
        Friend Shared Sub EnsureHostConfig()
            HostDb.Execute("CREATE TABLE IF NOT EXISTS host_DalvatixConfig(IdGuardataProject INTEGER DEFAULT 0, IdSINFProject INTEGER DEFAULT 0, idCxCProcesoDeContabilizacion INTEGER DEFAULT 0, " &
                           "IsAutomaticSending2Guardata INTEGER DEFAULT 0, CxCContabilizaAutomatica INTEGER DEFAULT 0, IsAutoSendAcuse INTEGER DEFAULT 0, SavePDFInDB INTEGER DEFAULT 0, " &
                           "IsDigitalizadorDalvatix INTEGER DEFAULT 0, FieldsOperation TEXT DEFAULT '', TipoPagoClientes INTEGER DEFAULT 0)")
        End Sub

    End Class

End Namespace
