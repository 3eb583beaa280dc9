Namespace My

    ''' <summary>
    ''' The start: with no argument the main window opens; with "login password KEY [p1 …]" (the form
    ''' the module uses when it relaunches itself) that menu option runs with p1… as its
    ''' ParameterList, and the program ends.
    ''' </summary>
    Partial Friend Class MyApplication

        Public Sub New()
            MyBase.New(ApplicationServices.AuthenticationMode.Windows)
            ShutdownStyle = ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub

        Protected Overrides Sub OnCreateMainForm()
            MainForm = New Forms.xTPM100010()
        End Sub

        Private Sub MyApplication_Startup(sender As Object, e As ApplicationServices.StartupEventArgs) Handles Me.Startup
            If e.CommandLine.Count < 3 Then Exit Sub
            e.Cancel = True
            Try
                Dim menu As New Classes.CLS_MenuOption(e.CommandLine(2))
                menu.ParameterList = e.CommandLine.Skip(3).ToList()
                menu.PerformOption()
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Try
        End Sub

    End Class

End Namespace
