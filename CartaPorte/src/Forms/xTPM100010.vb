' Turns clicks on the form's bar buttons into application actions. Nearly every handler passes a
' short option code to CLS_MenuOption and calls PerformOption. PrefacturaATF instead calls
' CLS_PerformOption.PerformFormNuevaPrefacturaIntegrador directly. All handlers share the
' bEnableEvents flag: each one clears it on entry, does its work, and sets it again in Finally, so
' only one click is handled at a time. Exceptions never leave a handler; they become a warning
' message box prefixed with the handler's name. The constructor must call InitializeComponent
' before it touches any bar item.
Imports LORVAVEX.MINETRA.Classes
Imports LORVAVEX.MINETRA.General
Imports LORVAVEX.MINETRA.WinForms
Imports System.Object
Imports DevExpress.XtraNavBar
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars

Namespace Forms
''' <summary>
''' Each bar item is bound to its handler by a Handles clause. If an item is renamed in the
''' designer, the matching Handles clause must change too, or the code will not compile.
''' </summary>
Public Class xTPM100010

    Public Sub New()
        ' InitializeComponent creates the bar items. The Visibility assignments below need those
        ' items to exist, so they must stay after this call.
        Call InitializeComponent()

        ' BarItemVisibility.Never hides these three items, so users cannot reach their click
        ' handlers. PrefacturaATFBarButtonItem is not hidden here and keeps its designer
        ' visibility.
        Me.PrefacturaTMBarButtonItem.Visibility = BarItemVisibility.Never
        Me.PrefacturaTABarButtonItem.Visibility = BarItemVisibility.Never
        Me.PrefacturaTFBarButtonItem.Visibility = BarItemVisibility.Never

    End Sub

#Region "Items"
    ''' <summary>
    ''' Every handler below follows this guard: it runs only while bEnableEvents is True, clears the
    ''' flag for the duration of the action, and restores it in Finally. If the action opens a modal
    ''' window or pumps messages, clicks on any button meanwhile find the flag False and are dropped
    ''' rather than queued.
    ''' </summary>
    Private Sub CHKBarButtonItem_ItemClick(sender As Object, e As ItemClickEventArgs) Handles CHKBarButtonItem.ItemClick
        If bEnableEvents Then
            ' The flag is cleared before the Try block starts. Any exception raised after this
            ' line still reaches the Finally block that turns events back on.
            bEnableEvents = False
            Try
                ' The code string is the only input that decides which action CLS_MenuOption
                ' performs. Two buttons given the same code would trigger the same action.
                Dim Menu As New Classes.CLS_MenuOption("CHK")
                Menu.PerformOption()
            Catch ex As Exception
                ' If PerformOption throws with message "X", the user sees
                ' "CHKBarButtonItem_ItemClick: X" under the caption "Información" with a warning
                ' icon. The exception is consumed here, so it never reaches the bar manager or the
                ' application's unhandled-exception path.
                MessageBox.Show(String.Format("CHKBarButtonItem_ItemClick: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Finally
                ' Without this Finally, one failed action would leave bEnableEvents False, and
                ' every button on the form would stay silently inert until the flag was reset.
                bEnableEvents = True
            End Try
        End If

    End Sub

    ''' <summary>
    ''' A new CLS_MenuOption is built on every click and goes out of scope when the handler ends. No
    ''' option object is kept between clicks on this form.
    ''' </summary>
    Private Sub DatosEmpresaBarButtonItem_ItemClick(sender As Object, e As ItemClickEventArgs) Handles DatosEmpresaBarButtonItem.ItemClick
        If bEnableEvents Then
            bEnableEvents = False
            Try
                ' Each "CP" code in this file is passed to one handler only; this one receives
                ' "CPAA".
                Dim Menu As New Classes.CLS_MenuOption("CPAA")
                Menu.PerformOption()
            Catch ex As Exception
                MessageBox.Show(String.Format("DatosEmpresaBarButtonItem_ItemClick: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Finally
                bEnableEvents = True
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Only the catch-block prefix and the option code ("CPAB") tell this handler apart from its
    ''' neighbours. Copying a handler means changing both.
    ''' </summary>
    Private Sub CertificadosBarButtonItem_ItemClick(sender As Object, e As ItemClickEventArgs) Handles CertificadosBarButtonItem.ItemClick
        If bEnableEvents Then
            bEnableEvents = False
            Try
                ' PerformOption runs synchronously inside the guard. The flag stays False until it
                ' returns or throws.
                Dim Menu As New Classes.CLS_MenuOption("CPAB")
                Menu.PerformOption()
            Catch ex As Exception
                MessageBox.Show(String.Format("CertificadosBarButtonItem_ItemClick: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Finally
                bEnableEvents = True
            End Try
        End If
    End Sub

    ''' <summary>
    ''' The message box prefix is a literal string, not derived from the method. After a rename it
    ''' must be edited by hand to keep error reports pointing at the right button.
    ''' </summary>
    Private Sub GeneralConfigBarButtonItem_ItemClick(sender As Object, e As ItemClickEventArgs) Handles GeneralConfigBarButtonItem.ItemClick
        If bEnableEvents Then
            bEnableEvents = False
            Try
                Dim Menu As New Classes.CLS_MenuOption("CPAC")
                Menu.PerformOption()
            Catch ex As Exception
                MessageBox.Show(String.Format("GeneralConfigBarButtonItem_ItemClick: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Finally
                bEnableEvents = True
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Both construction and PerformOption sit inside the Try, so an exception from either,
    ''' including an unrecognised code, is shown as a warning.
    ''' </summary>
    Private Sub SeriesFoliosBarButtonItem_ItemClick(sender As Object, e As ItemClickEventArgs) Handles SeriesFoliosBarButtonItem.ItemClick
        If bEnableEvents Then
            bEnableEvents = False
            Try
                Dim Menu As New Classes.CLS_MenuOption("CPAD")
                Menu.PerformOption()
            Catch ex As Exception
                MessageBox.Show(String.Format("SeriesFoliosBarButtonItem_ItemClick: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Finally
                bEnableEvents = True
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Clicks made while another handler's action is still running are ignored entirely. The user
    ''' must click again once that action has finished.
    ''' </summary>
    Private Sub ControlFoliosBarButtonItem_ItemClick(sender As Object, e As ItemClickEventArgs) Handles ControlFoliosBarButtonItem.ItemClick
        If bEnableEvents Then
            bEnableEvents = False
            Try
                Dim Menu As New Classes.CLS_MenuOption("CPAE")
                Menu.PerformOption()
            Catch ex As Exception
                MessageBox.Show(String.Format("ControlFoliosBarButtonItem_ItemClick: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Finally
                bEnableEvents = True
            End Try
        End If
    End Sub

    ''' <summary>
    ''' The blank lines after PerformOption hold no statements; control goes straight to Finally.
    ''' </summary>
    Private Sub CapturaPrefacturaBarButtonItem_ItemClick(sender As Object, e As ItemClickEventArgs) Handles CapturaPrefacturaBarButtonItem.ItemClick
        If bEnableEvents Then
            bEnableEvents = False
            Try
                Dim Menu As New Classes.CLS_MenuOption("CPAF")
                Menu.PerformOption()


            Catch ex As Exception
                MessageBox.Show(String.Format("CapturaPrefacturaBarButtonItem_ItemClick: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Finally
                bEnableEvents = True
            End Try
        End If
    End Sub

    ''' <summary>
    ''' The catch block reports only ex.Message. The stack trace and any inner exception are not
    ''' shown to the user.
    ''' </summary>
    Private Sub PendientesPorEmitirBarButtonItem_ItemClick(sender As Object, e As ItemClickEventArgs) Handles PendientesPorEmitirBarButtonItem.ItemClick
        If bEnableEvents Then
            bEnableEvents = False
            Try
                Dim Menu As New Classes.CLS_MenuOption("CPAG")
                Menu.PerformOption()
            Catch ex As Exception
                MessageBox.Show(String.Format("PendientesPorEmitirBarButtonItem_ItemClick: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Finally
                bEnableEvents = True
            End Try
        End If
    End Sub

    ''' <summary>
    ''' This handler follows the same pattern, with "CPAH" as the option code.
    ''' </summary>
    Private Sub EmitidosBarButtonItem_ItemClick(sender As Object, e As ItemClickEventArgs) Handles EmitidosBarButtonItem.ItemClick
        If bEnableEvents Then
            bEnableEvents = False
            Try
                Dim Menu As New Classes.CLS_MenuOption("CPAH")
                Menu.PerformOption()
            Catch ex As Exception
                MessageBox.Show(String.Format("EmitidosBarButtonItem_ItemClick: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Finally
                bEnableEvents = True
            End Try
        End If
    End Sub

    ''' <summary>
    ''' This is the only visible Prefactura handler that does real work. It skips the CLS_MenuOption
    ''' lookup and goes straight to a shared method on CLS_PerformOption.
    ''' </summary>
    Private Sub PrefacturaATFBarButtonItem_ItemClick(sender As Object, e As ItemClickEventArgs) Handles PrefacturaATFBarButtonItem.ItemClick
        If bEnableEvents Then
            bEnableEvents = False
            Try
                ' The arguments are passed as literals: "5,1", an empty string, and the
                ' Autotransporte value of eTipoTransporte. Changing any of them changes what the
                ' called method receives for every click on this button.
                Classes.CLS_PerformOption.PerformFormNuevaPrefacturaIntegrador("5,1", "", CartaPorteCore.General.CLS_Enumeradores.eTipoTransporte.Autotransporte)

            Catch ex As Exception
                ' Errors from the direct call are reported the same way as menu-option errors,
                ' prefixed with this handler's name.
                MessageBox.Show(String.Format("PrefacturaATFBarButtonItem_ItemClick: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Finally
                bEnableEvents = True
            End Try
        End If
    End Sub

    Private Sub PrefacturaTMBarButtonItem_ItemClick(sender As Object, e As ItemClickEventArgs) Handles PrefacturaTMBarButtonItem.ItemClick
        If bEnableEvents Then
            bEnableEvents = False
            Try
                Throw New Exception("En desarrollo...")

            Catch ex As Exception
                MessageBox.Show(String.Format("PrefacturaTMBarButtonItem_ItemClick: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Finally
                bEnableEvents = True
            End Try
        End If
    End Sub

    Private Sub PrefacturaTABarButtonItem_ItemClick(sender As Object, e As ItemClickEventArgs) Handles PrefacturaTABarButtonItem.ItemClick
        If bEnableEvents Then
            bEnableEvents = False
            Try
                Throw New Exception("En desarrollo...")

            Catch ex As Exception
                MessageBox.Show(String.Format("PrefacturaTABarButtonItem_ItemClick: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Finally
                bEnableEvents = True
            End Try
        End If
    End Sub

    Private Sub PrefacturaTFBarButtonItem_ItemClick(sender As Object, e As ItemClickEventArgs) Handles PrefacturaTFBarButtonItem.ItemClick
        If bEnableEvents Then
            bEnableEvents = False
            Try
                Throw New Exception("En desarrollo...")

            Catch ex As Exception
                MessageBox.Show(String.Format("PrefacturaTFBarButtonItem_ItemClick: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Finally
                bEnableEvents = True
            End Try
        End If
    End Sub

    ''' <summary>
    ''' "CPAI" is dispatched exactly as the other menu codes are. The form adds no per-option logic
    ''' of its own.
    ''' </summary>
    Private Sub ControlCatalogosBarButtonItem_ItemClick(sender As Object, e As ItemClickEventArgs) Handles ControlCatalogosBarButtonItem.ItemClick
        If bEnableEvents Then
            bEnableEvents = False
            Try
                Dim Menu As New Classes.CLS_MenuOption("CPAI")
                Menu.PerformOption()
            Catch ex As Exception
                MessageBox.Show(String.Format("ControlCatalogosBarButtonItem_ItemClick: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Finally
                bEnableEvents = True
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Because the guard is only checked at entry, re-entrancy protection depends on every handler
    ''' here clearing the same flag. A new handler that skipped the guard could run while another
    ''' action is in progress.
    ''' </summary>
    Private Sub AsistenteBarButtonItem_ItemClick(sender As Object, e As ItemClickEventArgs) Handles AsistenteBarButtonItem.ItemClick
        If bEnableEvents Then
            bEnableEvents = False
            Try
                Dim Menu As New Classes.CLS_MenuOption("CPAJ")
                Menu.PerformOption()
            Catch ex As Exception
                MessageBox.Show(String.Format("AsistenteBarButtonItem_ItemClick: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Finally
                bEnableEvents = True
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Everything between the guard and Finally matches the neighbouring handlers; only the "CPAK"
    ''' code differs.
    ''' </summary>
    Private Sub OperadorBarButtonItem_ItemClick(sender As Object, e As ItemClickEventArgs) Handles OperadorBarButtonItem.ItemClick
        If bEnableEvents Then
            bEnableEvents = False
            Try
                Dim Menu As New Classes.CLS_MenuOption("CPAK")
                Menu.PerformOption()
            Catch ex As Exception
                MessageBox.Show(String.Format("OperadorBarButtonItem_ItemClick: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Finally
                bEnableEvents = True
            End Try
        End If
    End Sub

    ''' <summary>
    ''' The message box is modal and is shown before Finally runs, so the flag stays False until the
    ''' user dismisses the warning.
    ''' </summary>
    Private Sub PropietarioBarButtonItem_ItemClick(sender As Object, e As ItemClickEventArgs) Handles PropietarioBarButtonItem.ItemClick
        If bEnableEvents Then
            bEnableEvents = False
            Try
                Dim Menu As New Classes.CLS_MenuOption("CPAL")
                Menu.PerformOption()
            Catch ex As Exception
                MessageBox.Show(String.Format("PropietarioBarButtonItem_ItemClick: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Finally
                bEnableEvents = True
            End Try
        End If
    End Sub

    ''' <summary>
    ''' The sender and event arguments are not used. The handler's identity is fixed entirely by its
    ''' Handles clause and its literal code.
    ''' </summary>
    Private Sub ArrendatarioBarButtonItem_ItemClick(sender As Object, e As ItemClickEventArgs) Handles ArrendatarioBarButtonItem.ItemClick
        If bEnableEvents Then
            bEnableEvents = False
            Try
                Dim Menu As New Classes.CLS_MenuOption("CPAM")
                Menu.PerformOption()
            Catch ex As Exception
                MessageBox.Show(String.Format("ArrendatarioBarButtonItem_ItemClick: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Finally
                bEnableEvents = True
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Passes "CPAN". Any navigation or window handling happens inside PerformOption, not in this
    ''' form.
    ''' </summary>
    Private Sub NotificadoBarButtonItem_ItemClick(sender As Object, e As ItemClickEventArgs) Handles NotificadoBarButtonItem.ItemClick
        If bEnableEvents Then
            bEnableEvents = False
            Try
                Dim Menu As New Classes.CLS_MenuOption("CPAN")
                Menu.PerformOption()
            Catch ex As Exception
                MessageBox.Show(String.Format("NotificadoBarButtonItem_ItemClick: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Finally
                bEnableEvents = True
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Passes "CPAO" and reports failures under UbicacionesBarButtonItem_ItemClick.
    ''' </summary>
    Private Sub UbicacionesBarButtonItem_ItemClick(sender As Object, e As ItemClickEventArgs) Handles UbicacionesBarButtonItem.ItemClick
        If bEnableEvents Then
            bEnableEvents = False
            Try
                Dim Menu As New Classes.CLS_MenuOption("CPAO")
                Menu.PerformOption()
            Catch ex As Exception
                MessageBox.Show(String.Format("UbicacionesBarButtonItem_ItemClick: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Finally
                bEnableEvents = True
            End Try
        End If
    End Sub

    ''' <summary>
    ''' The caption "Información" is shared with every other error box here, even though the icon is
    ''' a warning.
    ''' </summary>
    Private Sub ClienteBarButtonItem_ItemClick(sender As Object, e As ItemClickEventArgs) Handles ClienteBarButtonItem.ItemClick
        If bEnableEvents Then
            bEnableEvents = False
            Try
                Dim Menu As New Classes.CLS_MenuOption("CPAP")
                Menu.PerformOption()
            Catch ex As Exception
                MessageBox.Show(String.Format("ClienteBarButtonItem_ItemClick: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Finally
                bEnableEvents = True
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Passes "CPAQ" through the shared guard and error-reporting pattern.
    ''' </summary>
    Private Sub SucursalBarButtonItem_ItemClick(sender As Object, e As ItemClickEventArgs) Handles SucursalBarButtonItem.ItemClick
        If bEnableEvents Then
            bEnableEvents = False
            Try
                Dim Menu As New Classes.CLS_MenuOption("CPAQ")
                Menu.PerformOption()
            Catch ex As Exception
                MessageBox.Show(String.Format("SucursalBarButtonItem_ItemClick: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Finally
                bEnableEvents = True
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Passes "CPAR". Catching Exception means every failure type, not only application errors,
    ''' ends in this message box.
    ''' </summary>
    Private Sub ProductoBarButtonItem_ItemClick(sender As Object, e As ItemClickEventArgs) Handles ProductoBarButtonItem.ItemClick
        If bEnableEvents Then
            bEnableEvents = False
            Try
                Dim Menu As New Classes.CLS_MenuOption("CPAR")
                Menu.PerformOption()
            Catch ex As Exception
                MessageBox.Show(String.Format("ProductoBarButtonItem_ItemClick: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Finally
                bEnableEvents = True
            End Try
        End If
    End Sub

    ''' <summary>
    ''' This ATF item opens the "CPAS" option. It is a different item from
    ''' PrefacturaATFBarButtonItem, which calls the integrator method directly.
    ''' </summary>
    Private Sub ATFBarButtonItem_ItemClick(sender As Object, e As ItemClickEventArgs) Handles ATFBarButtonItem.ItemClick
        If bEnableEvents Then
            bEnableEvents = False
            Try
                Dim Menu As New Classes.CLS_MenuOption("CPAS")
                Menu.PerformOption()
            Catch ex As Exception
                MessageBox.Show(String.Format("ATFBarButtonItem_ItemClick: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Finally
                bEnableEvents = True
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Passes "CPAU"; the flag handling matches the other handlers.
    ''' </summary>
    Private Sub ControlCapturasBarButtonItem_ItemClick(sender As Object, e As ItemClickEventArgs) Handles ControlCapturasBarButtonItem.ItemClick
        If bEnableEvents Then
            bEnableEvents = False
            Try
                Dim Menu As New Classes.CLS_MenuOption("CPAU")
                Menu.PerformOption()
            Catch ex As Exception
                MessageBox.Show(String.Format("ControlCapturasBarButtonItem_ItemClick: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Finally
                bEnableEvents = True
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Passes "CPAV". Once the flag has been cleared, a nested click on this same button is
    ''' ignored, which guards against double-click duplicates.
    ''' </summary>
    Private Sub InterfaseBarButtonItem_ItemClick(sender As Object, e As ItemClickEventArgs) Handles InterfaseBarButtonItem.ItemClick
        If bEnableEvents Then
            bEnableEvents = False
            Try
                Dim Menu As New Classes.CLS_MenuOption("CPAV")
                Menu.PerformOption()
            Catch ex As Exception
                MessageBox.Show(String.Format("InterfaseBarButtonItem_ItemClick: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Finally
                bEnableEvents = True
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Passes "CPAW" and reports errors under MercanciasBarButtonItem_ItemClick.
    ''' </summary>
    Private Sub MercanciasBarButtonItem_ItemClick(sender As Object, e As ItemClickEventArgs) Handles MercanciasBarButtonItem.ItemClick
        If bEnableEvents Then
            bEnableEvents = False
            Try
                Dim Menu As New Classes.CLS_MenuOption("CPAW")
                Menu.PerformOption()
            Catch ex As Exception
                MessageBox.Show(String.Format("MercanciasBarButtonItem_ItemClick: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Finally
                bEnableEvents = True
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Passes "CPAZ". The prefix text and the Handles clause must stay in step whenever this item
    ''' is renamed.
    ''' </summary>
    Private Sub PlantillasCorreoBarButtonItem_ItemClick(sender As Object, e As ItemClickEventArgs) Handles PlantillasCorreoBarButtonItem.ItemClick
        If bEnableEvents Then
            bEnableEvents = False
            Try
                Dim Menu As New Classes.CLS_MenuOption("CPAZ")
                Menu.PerformOption()
            Catch ex As Exception
                MessageBox.Show(String.Format("PlantillasCorreoBarButtonItem_ItemClick: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Finally
                bEnableEvents = True
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Passes "CPBA". Like the handlers above, it returns without a value, so a failure is visible
    ''' only through the message box.
    ''' </summary>
    Private Sub ReglasPlantillasCorreoBarButtonItem_ItemClick(sender As Object, e As ItemClickEventArgs) Handles ReglasPlantillasCorreoBarButtonItem.ItemClick
        If bEnableEvents Then
            bEnableEvents = False
            Try
                Dim Menu As New Classes.CLS_MenuOption("CPBA")
                Menu.PerformOption()
            Catch ex As Exception
                MessageBox.Show(String.Format("ReglasPlantillasCorreoBarButtonItem_ItemClick: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Finally
                bEnableEvents = True
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Passes "CPBB", building a new CLS_MenuOption for each click.
    ''' </summary>
    Private Sub FormatosImpresionBarButtonItem_ItemClick(sender As Object, e As ItemClickEventArgs) Handles FormatosImpresionBarButtonItem.ItemClick
        If bEnableEvents Then
            bEnableEvents = False
            Try
                Dim Menu As New Classes.CLS_MenuOption("CPBB")
                Menu.PerformOption()
            Catch ex As Exception
                MessageBox.Show(String.Format("FormatosImpresionBarButtonItem_ItemClick: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Finally
                bEnableEvents = True
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Passes "CPBC" and ends the handler list. Any new bar item should copy this shape so it
    ''' shares the re-entrancy guard and the error box.
    ''' </summary>
    Private Sub ReglasImpresionBarButtonItem_ItemClick(sender As Object, e As ItemClickEventArgs) Handles ReglasImpresionBarButtonItem.ItemClick
        If bEnableEvents Then
            bEnableEvents = False
            Try
                Dim Menu As New Classes.CLS_MenuOption("CPBC")
                Menu.PerformOption()
            Catch ex As Exception
                MessageBox.Show(String.Format("ReglasImpresionBarButtonItem_ItemClick: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Finally
                bEnableEvents = True
            End Try
        End If
    End Sub

#End Region

End Class
End Namespace
