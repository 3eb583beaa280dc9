Imports System.Text.RegularExpressions
Imports LORVAVEX.MINETRA.CoreFoundation.eBook.BusinessLayer.DefaultBooks
Imports LORVAVEX.MINETRA.CoreFoundation.eBook.EntityObjects.DefaultBooks

Namespace Controles
''' <summary>
''' The issuing company (wizard page Datos empresa): loadData shows the company record of the
''' host book eFact_CompanyInfo, FormIsValid checks it and Save stores it in that book.
''' </summary>
Public Class CTRL_DatosEmpresa

    Public Property GetCompaniaInfo As CLS_CompaniaInfo

    Public Sub loadData()
        Try
            GetCompaniaInfo = New CLS_CompaniaBAL().GetCompaniaInfo()
            Dim info = If(GetCompaniaInfo, New CLS_CompaniaInfo)
            RFCTextEdit.Text = info.RFC
            RazonSocialTextEdit.Text = info.RazonSocial
            NombreComercialTextEdit.Text = info.NombreComercial
            RegimenFiscalTextEdit.Text = info.RegimenFiscal
            EmailTextEdit.Text = info.Email
            CodigoPostalTextEdit.Text = info.CodigoPostal
        Catch ex As Exception
            MessageBox.Show(String.Format("loadData: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>True when the data can be saved; otherwise throws with the reason.</summary>
    Public Function FormIsValid() As Boolean
        If Not Regex.IsMatch(RFCTextEdit.Text.Trim().ToUpper(), "^[A-ZÑ&]{3,4}[0-9]{6}[A-Z0-9]{3}$") Then
            RFCTextEdit.Focus()
            Throw New Exception("Capture un RFC válido de la empresa.")
        End If
        If String.IsNullOrWhiteSpace(RazonSocialTextEdit.Text) Then
            RazonSocialTextEdit.Focus()
            Throw New Exception("Capture la razón social de la empresa.")
        End If
        If Not Regex.IsMatch(CodigoPostalTextEdit.Text.Trim(), "^[0-9]{5}$") Then
            CodigoPostalTextEdit.Focus()
            Throw New Exception("Capture el código postal (5 dígitos) del domicilio fiscal.")
        End If
        Return True
    End Function

    Public Sub Save()
        If Not FormIsValid() Then Return
        Dim values As Object() = {RFCTextEdit.Text.Trim().ToUpper(), RazonSocialTextEdit.Text.Trim(), NombreComercialTextEdit.Text.Trim(),
                                  RegimenFiscalTextEdit.Text.Trim(), EmailTextEdit.Text.Trim(), CodigoPostalTextEdit.Text.Trim(), 0}
        Dim actual = New CLS_CompaniaBAL().GetCompaniaInfo()
        If actual Is Nothing Then
            LORVAVEX.StandIn.HostDb.Execute("INSERT INTO [eFact_CompanyInfo] (RFC, RazonSocial, NombreComercial, RegimenFiscal, Email, CodigoPostal) VALUES (@p0, @p1, @p2, @p3, @p4, @p5)", values.Take(6).ToArray())
        Else
            values(6) = actual.Id
            LORVAVEX.StandIn.HostDb.Execute("UPDATE [eFact_CompanyInfo] SET RFC = @p0, RazonSocial = @p1, NombreComercial = @p2, RegimenFiscal = @p3, Email = @p4, CodigoPostal = @p5 WHERE NUM_DOC = @p6", values)
        End If
        GetCompaniaInfo = New CLS_CompaniaBAL().GetCompaniaInfo()
    End Sub

End Class
End Namespace
