Imports CartaPorteCore.General

Namespace BusinessLayer

    ''' <summary>Sends issued documents to the Dalvatix project that the general configuration names.</summary>
    Public Class CLS_InterfaseDalvatix_BAL

        ''' <summary>
        ''' Copies the document into the project's DalvatixComprobante table (created like the host's
        ''' when missing). Returns its Id there (the existing one when the UUID is already there),
        ''' 0 when sending is not configured and -1 when the document does not exist.
        ''' </summary>
        Public Function ImportInvoiceToDalvatix(comprobanteBookId As Integer, comprobanteId As Integer) As Integer
            Dim config = New CLS_GeneralConfig_BAL().GetGeneralConfig()
            If config Is Nothing OrElse Not config.EnviarADalvatix OrElse config.DalvatixProjectId <= 0 Then Return 0
            Dim project = New LORVAVEX.MINETRA.CoreFoundation.Chk_Net.BusinessLayer.CLS_Project().GetProjectFromSys(config.DalvatixProjectId)
            If project Is Nothing OrElse String.IsNullOrWhiteSpace(project.EbookDatabase) Then Return 0
            Return New LORVAVEX.MINETRA.Satelites.Dalvatix.BusinessLayer.CLS_ComprobanteBAL().ImportComprobante(comprobanteId, comprobanteBookId, "Data Source=" & project.EbookDatabase)
        End Function

    End Class

End Namespace
