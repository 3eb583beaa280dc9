Imports System.Text.RegularExpressions
Imports LORVAVEX.MINETRA.CoreFoundation.eBook.BusinessLayer.DefaultBooks
Imports LORVAVEX.MINETRA.CoreFoundation.eBook.EntityObjects.DefaultBooks

Namespace Controles
''' <summary>
''' The issuing company (wizard page Datos empresa): loadData shows the company record of the
''' host book eFact_CompanyInfo, FormIsValid checks it and Save stores it in that book.
''' </summary>
Public Class CTRL_DatosEmpresa

    ''' <summary>
    ''' Holds the record as last read from the book: loadData sets it, and Save replaces it with a
    ''' fresh read. It stays Nothing when the book has no company record.
    ''' </summary>
    Public Property GetCompaniaInfo As CLS_CompaniaInfo

    Public Sub loadData()
        Try
            GetCompaniaInfo = New CLS_CompaniaBAL().GetCompaniaInfo()
            ' When the book has no record, the property stays Nothing and an empty
            ' CLS_CompaniaInfo fills the editors with its default values.
            Dim info = If(GetCompaniaInfo, New CLS_CompaniaInfo)
            RFCTextEdit.Text = info.RFC
            RazonSocialTextEdit.Text = info.RazonSocial
            NombreComercialTextEdit.Text = info.NombreComercial
            RegimenFiscalTextEdit.Text = info.RegimenFiscal
            EmailTextEdit.Text = info.Email
            CodigoPostalTextEdit.Text = info.CodigoPostal
        Catch ex As Exception
            ' Errors are shown here rather than rethrown, so the editors may be left partly
            ' filled.
            MessageBox.Show(String.Format("loadData: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>True when the data can be saved; otherwise throws with the reason.</summary>
    Public Function FormIsValid() As Boolean
        ' The RFC is trimmed and uppercased first. It must be 3 or 4 letters (Ñ and & allowed),
        ' six digits, then three letters or digits. For example, " abc010203xy9" is tested as
        ' ABC010203XY9 and passes. Focus moves to the failing editor before the throw.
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
        ' FormIsValid reports a problem by throwing, so an invalid form ends Save with that
        ' exception and nothing is stored.
        If Not FormIsValid() Then Return
        Dim bal As New CLS_CompaniaBAL()
        ' The stored record is read again and updated in place, so properties this page does not
        ' set keep their stored values.
        Dim info = If(bal.GetCompaniaInfo(), New CLS_CompaniaInfo)
        With info
            ' Values are stored in the same trimmed form (RFC uppercased) that FormIsValid
            ' checked.
            .RFC = RFCTextEdit.Text.Trim().ToUpper() : .RazonSocial = RazonSocialTextEdit.Text.Trim() : .NombreComercial = NombreComercialTextEdit.Text.Trim()
            .RegimenFiscal = RegimenFiscalTextEdit.Text.Trim() : .Email = EmailTextEdit.Text.Trim() : .CodigoPostal = CodigoPostalTextEdit.Text.Trim()
        End With
        bal.SaveCompaniaInfo(info)
        ' The saved record is read back, so the property matches what the book now holds.
        GetCompaniaInfo = bal.GetCompaniaInfo()
    End Sub

End Class
End Namespace
