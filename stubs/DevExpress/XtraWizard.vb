' Stands in for DevExpress: DevExpress.XtraWizard (WizardControl, its pages, buttons and page
' events), on plain System.Windows.Forms.
Imports System.ComponentModel

Namespace DevExpress.XtraWizard

    Public Enum Direction
        Forward
        Backward
    End Enum

    Public Class WizardPageValidatingEventArgs
        Inherits EventArgs

        Public Sub New(direction As Direction)
            Me.Direction = direction
        End Sub

        Public ReadOnly Property Direction As Direction
        ' False keeps the page; ErrorText, if any, is then shown with ErrorIconType.
        Public Property Valid As Boolean = True
        Public Property ErrorText As String = ""
        Public Property ErrorIconType As MessageBoxIcon = MessageBoxIcon.Error
    End Class

    Public Class WizardPageChangedEventArgs
        Inherits EventArgs

        Public Sub New(page As BaseWizardPage)
            Me.Page = page
        End Sub

        Public ReadOnly Property Page As BaseWizardPage
    End Class

    Public Class CustomizeCommandButtonsEventArgs
        Inherits EventArgs

        Public Sub New(page As BaseWizardPage, prevButton As WizardButton)
            Me.Page = page
            Me.PrevButton = prevButton
        End Sub

        Public ReadOnly Property Page As BaseWizardPage
        Public ReadOnly Property PrevButton As WizardButton
    End Class

    ' A command button in the wizard's button row.
    Public Class WizardButton
        Inherits Button

        Public Sub New(owner As WizardControl)
            Size = New Size(90, 25)
            owner.Controls.Add(Me)
            BringToFront()
        End Sub

        Public Sub SetText(text As String)
            Me.Text = text
        End Sub
    End Class

    Public Class BaseWizardPage
        Inherits Panel

        Friend Wizard As WizardControl
        Private _allowNext As Boolean = True
        Private _allowBack As Boolean = True
        Private _allowCancel As Boolean = True

        ' Raised on Next and Back before the page is left.
        Public Event PageValidating As EventHandler(Of WizardPageValidatingEventArgs)
        ' Raised after the page passed validation on Next.
        Public Event PageCommit As EventHandler

        Public Property AllowNext As Boolean
            Get
                Return _allowNext
            End Get
            Set(value As Boolean)
                _allowNext = value
                Wizard?.UpdateButtons()
            End Set
        End Property

        Public Property AllowBack As Boolean
            Get
                Return _allowBack
            End Get
            Set(value As Boolean)
                _allowBack = value
                Wizard?.UpdateButtons()
            End Set
        End Property

        Public Property AllowCancel As Boolean
            Get
                Return _allowCancel
            End Get
            Set(value As Boolean)
                _allowCancel = value
                Wizard?.UpdateButtons()
            End Set
        End Property

        Friend Sub RaisePageValidating(e As WizardPageValidatingEventArgs)
            RaiseEvent PageValidating(Me, e)
        End Sub

        Friend Sub RaisePageCommit()
            RaiseEvent PageCommit(Me, EventArgs.Empty)
        End Sub

        Friend Shared Function AddLabel(page As Control, dock As DockStyle, height As Integer, font As Font) As Label
            Dim l As New Label With {.Dock = dock, .Height = height, .Font = font}
            page.Controls.Add(l)
            l.BringToFront()
            Return l
        End Function
    End Class

    ' An inner page; the wizard shows its Text and DescriptionText above it.
    Public Class WizardPage
        Inherits BaseWizardPage

        Private _descriptionText As String = ""

        Public Property DescriptionText As String
            Get
                Return _descriptionText
            End Get
            Set(value As String)
                _descriptionText = If(value, "")
                Wizard?.UpdateHeader()
            End Set
        End Property

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            Wizard?.UpdateHeader()
        End Sub
    End Class

    Public Class WelcomeWizardPage
        Inherits BaseWizardPage

        Private ReadOnly _title As Label
        Private ReadOnly _intro As Label
        Private ReadOnly _proceed As Label

        Public Sub New()
            Padding = New Padding(24)
            _title = AddLabel(Me, DockStyle.Top, 48, New Font(SystemFonts.DefaultFont.FontFamily, 14, FontStyle.Bold))
            _proceed = AddLabel(Me, DockStyle.Bottom, 28, SystemFonts.DefaultFont)
            _intro = AddLabel(Me, DockStyle.Fill, 0, SystemFonts.DefaultFont)
        End Sub

        Public Property IntroductionText As String
            Get
                Return _intro.Text
            End Get
            Set(value As String)
                _intro.Text = value
            End Set
        End Property

        Public Property ProceedText As String
            Get
                Return _proceed.Text
            End Get
            Set(value As String)
                _proceed.Text = value
            End Set
        End Property

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            _title.Text = Text
        End Sub
    End Class

    Public Class CompletionWizardPage
        Inherits BaseWizardPage

        Private ReadOnly _title As Label
        Private ReadOnly _finish As Label

        Public Sub New()
            Padding = New Padding(24)
            _title = AddLabel(Me, DockStyle.Top, 48, New Font(SystemFonts.DefaultFont.FontFamily, 14, FontStyle.Bold))
            _finish = AddLabel(Me, DockStyle.Fill, 0, SystemFonts.DefaultFont)
        End Sub

        Public Property FinishText As String
            Get
                Return _finish.Text
            End Get
            Set(value As String)
                _finish.Text = value
            End Set
        End Property

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            _title.Text = Text
        End Sub
    End Class

    Public Class WizardPageCollection
        Inherits System.Collections.ObjectModel.Collection(Of BaseWizardPage)
        Private ReadOnly _owner As WizardControl

        Friend Sub New(owner As WizardControl)
            _owner = owner
        End Sub

        Public Sub AddRange(pages As BaseWizardPage())
            For Each p In pages
                Add(p)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As BaseWizardPage)
            MyBase.InsertItem(index, item)
            item.Wizard = _owner
            If Not _owner.Controls.Contains(item) Then _owner.Controls.Add(item)
            _owner.PagesChanged()
        End Sub
    End Class

    ' Shows one page at a time with Back, Next (Finish on the last page) and Cancel. In a modal
    ' form Finish closes it with OK and Cancel with Cancel.
    Public Class WizardControl
        Inherits Control
        Implements ISupportInitialize

        Private Const HeaderHeight As Integer = 72
        Private Const ButtonRow As Integer = 46
        Private _selected As BaseWizardPage
        Private ReadOnly _title As New Label With {.AutoSize = False, .Font = New Font(SystemFonts.DefaultFont, FontStyle.Bold)}
        Private ReadOnly _description As New Label With {.AutoSize = False}
        Private ReadOnly _prev As WizardButton
        Private ReadOnly _next As WizardButton
        Private ReadOnly _cancel As WizardButton

        Public Event SelectedPageChanged As EventHandler(Of WizardPageChangedEventArgs)
        ' Raised each time a page is shown, to add or move buttons.
        Public Event CustomizeCommandButtons As EventHandler(Of CustomizeCommandButtonsEventArgs)

        Public Sub New()
            Pages = New WizardPageCollection(Me)
            SetStyle(ControlStyles.ResizeRedraw, True)
            Controls.Add(_title)
            Controls.Add(_description)
            _prev = New WizardButton(Me)
            _next = New WizardButton(Me)
            ' The Cancel text is fixed in this stub, unlike DevExpress, which takes it from the
            ' wizard's CancelText property.
            _cancel = New WizardButton(Me) With {.Text = "Cancelar"}
            AddHandler _prev.Click, Sub(s, e) Navigate(False)
            AddHandler _next.Click, Sub(s, e) Navigate(True)
            AddHandler _cancel.Click, Sub(s, e) CloseForm(DialogResult.Cancel)
        End Sub

        Public ReadOnly Property Pages As WizardPageCollection
        Public Property FinishText As String = "&Finalizar"
        ''' <summary>
        ''' Only stored: no Help button is ever shown in this stub, unlike DevExpress, which shows
        ''' one with this text.
        ''' </summary>
        Public Property HelpText As String = "&Ayuda"
        ''' <summary>
        ''' Never read: Cancel stays shown whatever its value, unlike DevExpress, which hides the
        ''' Cancel button when it is False.
        ''' </summary>
        Public Property UseCancelButton As Boolean = True
        ''' <summary>
        ''' Only stored; no image is drawn in this stub, unlike DevExpress, which lays out the
        ''' wizard's image by it.
        ''' </summary>
        Public Property ImageLayout As ImageLayout

        Private _previousText As String = "< &Atrás"
        Public Property PreviousText As String
            Get
                Return _previousText
            End Get
            Set(value As String)
                _previousText = value
                UpdateButtons()
            End Set
        End Property

        Public ReadOnly Property SelectedPage As BaseWizardPage
            Get
                Return _selected
            End Get
        End Property

        Friend Sub PagesChanged()
            If _selected Is Nothing AndAlso Pages.Count > 0 Then _selected = Pages(0)
            ShowSelected()
        End Sub

        ' Next/Finish (forward True) or Back: validates the page, commits it and moves on.
        Private Sub Navigate(forward As Boolean)
            If _selected Is Nothing Then Return
            Dim e As New WizardPageValidatingEventArgs(If(forward, Direction.Forward, Direction.Backward))
            _selected.RaisePageValidating(e)
            If Not e.Valid Then
                If Not String.IsNullOrEmpty(e.ErrorText) Then MessageBox.Show(FindForm(), e.ErrorText, FindForm()?.Text, MessageBoxButtons.OK, e.ErrorIconType)
                Return
            End If
            If forward Then _selected.RaisePageCommit()
            Dim index = Pages.IndexOf(_selected) + If(forward, 1, -1)
            If index >= Pages.Count Then
                CloseForm(DialogResult.OK)
                Return
            End If
            If index < 0 Then Return
            _selected = Pages(index)
            ShowSelected()
            RaiseEvent SelectedPageChanged(Me, New WizardPageChangedEventArgs(_selected))
        End Sub

        Private Sub CloseForm(result As DialogResult)
            Dim f = FindForm()
            If f IsNot Nothing AndAlso f.Modal Then f.DialogResult = result
        End Sub

        Private Sub ShowSelected()
            For Each p In Pages
                p.Visible = p Is _selected
            Next
            UpdateHeader()
            UpdateButtons()
            If _selected IsNot Nothing AndAlso IsHandleCreated Then RaiseEvent CustomizeCommandButtons(Me, New CustomizeCommandButtonsEventArgs(_selected, _prev))
        End Sub

        Friend Sub UpdateHeader()
            Dim inner = TypeOf _selected Is WizardPage
            _title.Visible = inner
            _description.Visible = inner
            If inner Then
                _title.Text = _selected.Text
                _description.Text = DirectCast(_selected, WizardPage).DescriptionText
            End If
            PerformLayout()
            Invalidate()
        End Sub

        Friend Sub UpdateButtons()
            Dim index = Pages.IndexOf(_selected)
            _prev.Text = PreviousText
            _prev.Visible = index > 0
            _prev.Enabled = _selected IsNot Nothing AndAlso _selected.AllowBack
            ' The Next text is fixed in this stub, unlike DevExpress, which takes it from the
            ' wizard's NextText property.
            _next.Text = If(index = Pages.Count - 1, FinishText, "&Siguiente >")
            _next.Enabled = _selected IsNot Nothing AndAlso _selected.AllowNext
            _cancel.Enabled = _selected IsNot Nothing AndAlso _selected.AllowCancel
        End Sub

        Protected Overrides Sub OnControlAdded(e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            If TypeOf e.Control Is BaseWizardPage Then e.Control.Visible = e.Control Is _selected
        End Sub

        Protected Overrides Sub OnLayout(levent As LayoutEventArgs)
            MyBase.OnLayout(levent)
            If _cancel Is Nothing Then Return
            Dim y = Height - ButtonRow + (ButtonRow - _cancel.Height) \ 2
            _cancel.Location = New Point(Width - 12 - _cancel.Width, y)
            _next.Location = New Point(_cancel.Left - 10 - _next.Width, y)
            _prev.Location = New Point(_next.Left - 6 - _prev.Width, y)
            _title.SetBounds(16, 10, Width - 32, 20)
            _description.SetBounds(32, 32, Width - 48, HeaderHeight - 36)
            If _selected Is Nothing Then Return
            If TypeOf _selected Is WizardPage Then
                _selected.SetBounds(8, HeaderHeight + 4, Width - 16, Height - HeaderHeight - ButtonRow - 8)
            Else
                _selected.SetBounds(0, 0, Width, Height - ButtonRow - 1)
            End If
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If TypeOf _selected Is WizardPage Then e.Graphics.DrawLine(SystemPens.ControlDark, 0, HeaderHeight, Width, HeaderHeight)
            e.Graphics.DrawLine(SystemPens.ControlDark, 0, Height - ButtonRow, Width, Height - ButtonRow)
        End Sub

        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            MyBase.OnHandleCreated(e)
            ShowSelected()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            PagesChanged()
        End Sub
    End Class

End Namespace
