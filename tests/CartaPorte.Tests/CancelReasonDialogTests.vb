Imports DevExpress.XtraEditors
Imports LORVAVEX.MINETRA.Satelites.Dalvatix.eFacturasWinForms.Forms
Imports Xunit

''' <summary>The cancellation-reason dialog (LORVAVEXMINETRASatelitesDalvatix).</summary>
Public Class CancelReasonDialogTests

    ''' <summary>
    ''' Both rejected cases below are built from this value: one is a prefix of it and the other
    ''' adds a character. The folio therefore has to match this exact shape, not just begin with a
    ''' valid part.
    ''' </summary>
    Private Const Folio As String = "5FB2822E-396D-4725-8521-CDC4BDD20CCF"

    ''' <summary>
    ''' Show runs the form's Load handling, and DoEvents then handles pending messages. This lets
    ''' each test read and click the controls of a fully shown dialog.
    ''' </summary>
    Private Shared Function Open() As xFEC830010
        Dim dialog As New xFEC830010()
        dialog.Show()
        Application.DoEvents()
        Return dialog
    End Function

    <Fact>
    Public Sub ReasonOneNeedsAWellFormedReplacingFolio()
        Using dialog = Open()
            Dim folioEdit = Find(Of TextEdit)(dialog, "UUIDTextEdit")
            ' The list starts at index 0, which the later asserts tie to reason code "01". That is
            ' the reason that needs a replacing folio.
            Assert.Equal(0, Find(Of ComboBoxEdit)(dialog, "MotivoCancelacionComboBoxEdit").SelectedIndex)

            ' With the folio empty, Aceptar must show exactly one message. DialogResult must stay
            ' None, so the dialog ends with no result.
            Dim texts = Answering(Sub() Click(dialog, "Aceptar"))
            Assert.Contains("Debe ingresar el folio fiscal del comprobante.", texts.Single())
            Assert.Equal(DialogResult.None, dialog.DialogResult)

            ' A too-short prefix and the full folio with one extra character both get the
            ' structure message. So length alone does not pass the check.
            For Each malformed In {"5FB2822E-396D-4725", Folio & "0"}
                folioEdit.Text = malformed
                texts = Answering(Sub() Click(dialog, "Aceptar"))
                Assert.Contains("La estructura del folio fiscal no es válido.", texts.Single())
                Assert.Equal(DialogResult.None, dialog.DialogResult)
            Next

            folioEdit.Text = Folio
            Assert.Empty(Answering(Sub() Click(dialog, "Aceptar")))
            Assert.Equal(DialogResult.OK, dialog.DialogResult)
            Assert.Equal("01", dialog.MotivoCancelacion)
            Assert.Equal(Folio, dialog.UUID)
        End Using
    End Sub

    <Fact>
    Public Sub OtherReasonsGiveTheirCodeAndNoFolio()
        Using dialog = Open()
            Dim reason = Find(Of ComboBoxEdit)(dialog, "MotivoCancelacionComboBoxEdit")
            Dim folioEdit = Find(Of TextEdit)(dialog, "UUIDTextEdit")
            ' For the two indices checked, the code is the one-based position padded to two
            ' digits: index 0 gives "01" and index 2 gives "03".
            Assert.Equal(4, reason.Properties.Items.Count)
            ' The folio is typed before the reason changes. The Null assert below then shows that
            ' a reason other than "01" drops the folio, rather than it being empty.
            folioEdit.Text = Folio

            reason.SelectedIndex = 2
            Assert.False(folioEdit.Enabled)
            Assert.Empty(Answering(Sub() Click(dialog, "Aceptar")))
            Assert.Equal(DialogResult.OK, dialog.DialogResult)
            Assert.Equal("03", dialog.MotivoCancelacion)
            Assert.Null(dialog.UUID)

            ' Going back to reason 0 must enable the folio field again, so the field follows the
            ' selection in both directions.
            reason.SelectedIndex = 0
            Assert.True(folioEdit.Enabled)
        End Using
    End Sub

End Class
