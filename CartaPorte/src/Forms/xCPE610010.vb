' Shows a message in a dialog. The caller assigns MsjGeneral before the form loads. Load copies
' that text into the memo editor and hides the bar items, Shown moves the caret to the end of the
' text, and the accept button closes the form.
Imports System.Text

Namespace Forms
Public Class xCPE610010

#Region "Atributos"

    Private M_MsjGeneral As StringBuilder

#End Region

#Region "Propiedades"
    ''' <summary>
    ''' Must be set before Load runs, because Load calls ToString on it with no Nothing check.
    ''' </summary>
    Public Property MsjGeneral As StringBuilder
        Get
            Return M_MsjGeneral
        End Get
        Set(value As StringBuilder)
            M_MsjGeneral = value
        End Set
    End Property
#End Region

#Region "Eventos"

    Private Sub xCPE610010_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Load's body runs only while bStart and bEnableEvents are both True. bStart is cleared
        ' first, so any later Load call does nothing.
        If bStart = True Then
            bStart = False
            If bEnableEvents = True Then
                bEnableEvents = False
                Me.Cursor = Cursors.WaitCursor
                FormNameBarStaticItem.Caption = Me.Name
                FormNameBarStaticItem.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
                VersionBarStaticItem.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
                UserNameBarStaticItem.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
                ExitBarButtonItem.Visibility = DevExpress.XtraBars.BarItemVisibility.Never

                MemoEditImport.Text = MsjGeneral.ToString()

                Try
                Finally
                    SetProgramMessage("")
                    bEnableEvents = True
                    Me.Cursor = Cursors.Default
                End Try
            End If
        End If
    End Sub

    Private Sub xCPE610010_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' This runs in Shown, after Load has filled the memo. A zero-length selection at the end
        ' selects no text and places the caret after the last character.
        Me.MemoEditImport.SelectionStart = Me.MemoEditImport.Text.Length
        Me.MemoEditImport.SelectionLength = 0
    End Sub

    Private Sub SimpleButtonAceptar_Click(sender As Object, e As EventArgs) Handles SimpleButtonAceptar.Click
        Me.Close()
    End Sub

#End Region

End Class
End Namespace
