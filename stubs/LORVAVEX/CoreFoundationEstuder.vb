' Stand-in for the host ERP: the mail configuration of the Estuder layer
' (LORVAVEX.MINETRA.CoreFoundation.Estuder). Mail goes through System.Net.Mail into the pickup folder
' named by appSetting "MailPickupFolder"; the sender is appSetting "MailFrom", else the company e-mail.
Imports System.Net.Mail
Imports LORVAVEX.StandIn
Imports LORVAVEX.MINETRA.CoreFoundation.Estuder.EntityObjects

Namespace LORVAVEX.MINETRA.CoreFoundation.Estuder.EntityObjects

    Public Class CLS_ClientConfigurationInfo
        Public Property MailFrom As String
        Public Property PickupDirectory As String

        ''' <summary>Delivers the message (its From is set when empty) into the pickup folder.</summary>
        Public Sub Send(message As MailMessage)
            If message.From Is Nothing Then message.From = New MailAddress(MailFrom)
            Using smtp As New SmtpClient("localhost") With {.DeliveryMethod = SmtpDeliveryMethod.SpecifiedPickupDirectory, .PickupDirectoryLocation = PickupDirectory}
                smtp.Send(message)
            End Using
        End Sub
    End Class

End Namespace

Namespace LORVAVEX.MINETRA.CoreFoundation.Estuder.BusinessLayer

    Public Class CLS_ClientConfiguration

        Public Function GetConfig() As CLS_ClientConfigurationInfo
            Dim from = System.Configuration.ConfigurationManager.AppSettings("MailFrom")
            If String.IsNullOrWhiteSpace(from) Then
                Dim company = New LORVAVEX.MINETRA.CoreFoundation.eBook.BusinessLayer.DefaultBooks.CLS_CompaniaBAL().GetCompaniaInfo()
                from = If(company IsNot Nothing AndAlso company.Email <> "", company.Email, "cfdi@localhost")
            End If
            Return New CLS_ClientConfigurationInfo With {.MailFrom = from, .PickupDirectory = DalvatixDb.SettingFolder("MailPickupFolder", "Mail")}
        End Function

    End Class

End Namespace
