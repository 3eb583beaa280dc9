' Stands in for DevExpress: DevExpress.XtraSplashScreen.SplashScreenManager and the
' DevExpress.XtraWaitForm.WaitForm it shows, on plain System.Windows.Forms. The wait form is a
' small modeless window over the parent form that does not take the focus; the texts repaint at once.
Imports System.ComponentModel

Namespace DevExpress.XtraWaitForm

    Public Class WaitForm
        Inherits Form

        Private ReadOnly _caption As New Label With {.Dock = DockStyle.Top, .Height = 26, .Text = "Espere por favor",
            .TextAlign = ContentAlignment.BottomLeft, .Padding = New Padding(12, 0, 0, 0)}
        Private ReadOnly _description As New Label With {.Dock = DockStyle.Fill, .Text = "Cargando...",
            .TextAlign = ContentAlignment.TopLeft, .Padding = New Padding(12, 4, 0, 0)}

        Public Sub New()
            FormBorderStyle = FormBorderStyle.None
            ShowInTaskbar = False
            Padding = New Padding(1)
            StartPosition = FormStartPosition.Manual
            ClientSize = New Size(260, 70)
            _caption.Font = New Font(Font.FontFamily, 10, FontStyle.Bold)
            Controls.Add(_description)
            Controls.Add(_caption)
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            ControlPaint.DrawBorder(e.Graphics, ClientRectangle, SystemColors.ControlDark, ButtonBorderStyle.Solid)
        End Sub

        Protected Overrides ReadOnly Property ShowWithoutActivation As Boolean
            Get
                Return True
            End Get
        End Property

        Public Overridable Sub SetCaption(caption As String)
            _caption.Text = caption
            _caption.Refresh()
        End Sub

        Public Overridable Sub SetDescription(description As String)
            _description.Text = description
            _description.Refresh()
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraSplashScreen

    ' Shows a wait form of the given type over the parent form. A second show, or a close or
    ' text change with no form shown, does nothing.
    Public Class SplashScreenManager
        Inherits Component

        Private ReadOnly _parent As Form
        Private ReadOnly _waitFormType As Type
        Private _form As XtraWaitForm.WaitForm

        ''' <summary>
        ''' useFadeIn and useFadeOut are ignored, so the form appears and goes at once, unlike
        ''' DevExpress, which fades it in and out when they are True.
        ''' </summary>
        Public Sub New(parentForm As Form, waitFormType As Type, useFadeIn As Boolean, useFadeOut As Boolean)
            _parent = parentForm
            _waitFormType = waitFormType
        End Sub

        ''' <summary>
        ''' Only stored and never read, so closing is never delayed, unlike DevExpress, which waits
        ''' this many milliseconds before closing the wait form.
        ''' </summary>
        Public Property ClosingDelay As Integer

        Public ReadOnly Property IsSplashFormVisible As Boolean
            Get
                Return _form IsNot Nothing AndAlso Not _form.IsDisposed
            End Get
        End Property

        Public Sub ShowWaitForm()
            If IsSplashFormVisible Then Return
            _form = CType(Activator.CreateInstance(_waitFormType), XtraWaitForm.WaitForm)
            Dim area = If(_parent IsNot Nothing AndAlso _parent.Visible, _parent.RectangleToScreen(_parent.ClientRectangle), Screen.PrimaryScreen.WorkingArea)
            _form.Location = New Point(area.Left + (area.Width - _form.Width) \ 2, area.Top + (area.Height - _form.Height) \ 2)
            If _parent IsNot Nothing AndAlso _parent.Visible Then
                _form.Show(If(_parent.MdiParent, _parent))
            Else
                _form.Show()
            End If
            _form.Refresh()
        End Sub

        Public Sub CloseWaitForm()
            If Not IsSplashFormVisible Then Return
            Dim f = _form
            _form = Nothing
            OnFormThread(f, AddressOf f.Close)
        End Sub

        Public Sub SetWaitFormCaption(caption As String)
            Dim f = _form
            If IsSplashFormVisible Then OnFormThread(f, Sub() f.SetCaption(caption))
        End Sub

        Public Sub SetWaitFormDescription(description As String)
            Dim f = _form
            If IsSplashFormVisible Then OnFormThread(f, Sub() f.SetDescription(description))
        End Sub

        Private Shared Sub OnFormThread(f As Form, action As Action)
            If f.InvokeRequired Then f.Invoke(action) Else action()
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then CloseWaitForm()
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace
