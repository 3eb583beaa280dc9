' Stand-in for the host ERP: LORVAVEX.MINETRA.WinForms (the ribbon base windows, the progress
' control and the wait form).
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository

Namespace LORVAVEX.MINETRA.WinForms

    ''' <summary>
    ''' Ribbon window of the host: the ribbon on top, ClientPanel (where the deriving form puts its
    ''' content) below it, and a status bar with the form name, the program message, the version,
    ''' the user and an exit button.
    ''' </summary>
    Public Class eBookGeneralRibbonForm
        Inherits RibbonForm

        Public RibbonControl As RibbonControl
        Public ClientPanel As PanelControl
        Public GeneralSmallImageCollection As ImageCollection
        Public RepositoryItemProgressBar1 As RepositoryItemProgressBar
        Public FormNameBarStaticItem As BarStaticItem
        Public ProgramMessageBarStaticItem As BarStaticItem
        Public VersionBarStaticItem As BarStaticItem
        Public UserNameBarStaticItem As BarStaticItem
        Public ExitBarButtonItem As BarButtonItem
        Public bEnableEvents As Boolean = True
        Public bStart As Boolean = True

        Public Property DescripcionFormulario As String = ""
        Public Property FechaCreacionFormulario As Date
        Public Property ProgramadorAutor As String = ""

        Public Sub New()
            RibbonControl = New RibbonControl()
            ClientPanel = New PanelControl With {.Dock = DockStyle.Fill}
            GeneralSmallImageCollection = New ImageCollection()
            RepositoryItemProgressBar1 = New RepositoryItemProgressBar()
            FormNameBarStaticItem = New BarStaticItem()
            ProgramMessageBarStaticItem = New BarStaticItem()
            VersionBarStaticItem = New BarStaticItem With {.Caption = StatusTexts.Version()}
            UserNameBarStaticItem = New BarStaticItem With {.Caption = StatusTexts.User()}
            ExitBarButtonItem = New BarButtonItem With {.Caption = "Salir"}
            AddHandler ExitBarButtonItem.ItemClick, Sub() Close()
            StatusBar = New RibbonStatusBar With {.Ribbon = RibbonControl}
            StatusBar.ItemLinks.AddRange(New BarItem() {FormNameBarStaticItem, UserNameBarStaticItem, VersionBarStaticItem,
                                                        ExitBarButtonItem, ProgramMessageBarStaticItem})
            Ribbon = RibbonControl
            Controls.Add(ClientPanel)
            Controls.Add(RibbonControl)
            Controls.Add(StatusBar)
        End Sub

        ''' <summary>Shows a message in the status bar; "" clears it.</summary>
        Public Sub SetProgramMessage(message As String)
            ProgramMessageBarStaticItem.Caption = If(message, "")
            StatusBar.Update()
        End Sub
    End Class

    ''' <summary>The host's main window: an MDI container with the ribbon on top and a status bar.</summary>
    Public Class MinetraMainMenuRibbonMDIForm
        Inherits RibbonForm

        Public RibbonControl As RibbonControl
        Public LargeImage As ImageCollection
        Public SmallImageStatus As ImageCollection
        Public MainApplicationMenu As ApplicationMenu
        Public MainDefaultLookAndFeel As DevExpress.LookAndFeel.DefaultLookAndFeel
        Public XtraMinetraToolBar1 As Control
        Public bEnableEvents As Boolean = True

        Public Sub New()
            IsMdiContainer = True
            LargeImage = New ImageCollection() With {.ImageSize = New Size(32, 32)}
            SmallImageStatus = New ImageCollection()
            MainApplicationMenu = New ApplicationMenu()
            MainDefaultLookAndFeel = New DevExpress.LookAndFeel.DefaultLookAndFeel()
            RibbonControl = New RibbonControl() With {.LargeImages = LargeImage}
            XtraMinetraToolBar1 = New Panel With {.Dock = DockStyle.Right, .Width = 47}
            StatusBar = New RibbonStatusBar With {.Ribbon = RibbonControl}
            StatusBar.ItemLinks.AddRange(New BarItem() {New BarStaticItem With {.Caption = StatusTexts.User()},
                                                        New BarStaticItem With {.Caption = StatusTexts.Version()}})
            Ribbon = RibbonControl
            Controls.Add(XtraMinetraToolBar1)
            Controls.Add(RibbonControl)
            Controls.Add(StatusBar)
        End Sub
    End Class

    Friend Module StatusTexts
        Friend Function Version() As String
            Dim a = If(Reflection.Assembly.GetEntryAssembly(), Reflection.Assembly.GetExecutingAssembly())
            Return "Versión " & a.GetName().Version.ToString()
        End Function

        Friend Function User() As String
            Return PROCNASA.GLOBAL.gUsuario.Login
        End Function
    End Module

    ''' <summary>Progress of a loop over selected rows: a bar and its count or percentage.</summary>
    Public Class XtraProgressControl
        Inherits UserControl

        Private ReadOnly _bar As New ProgressBar With {.Dock = DockStyle.Bottom, .Height = 22}
        Private ReadOnly _label As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter}
        Private _min As Integer
        Private _max As Integer = 100
        Private _value As Integer

        Public Sub New()
            BorderStyle = BorderStyle.FixedSingle
            Controls.Add(_label)
            Controls.Add(_bar)
            ShowValue()
        End Sub

        Public Property ShowPorcentage As Boolean
        Public Property [Step] As Integer = 1

        Public Property MinValue As Integer
            Get
                Return _min
            End Get
            Set(value As Integer)
                _min = value
                ShowValue()
            End Set
        End Property

        Public Property MaxValue As Integer
            Get
                Return _max
            End Get
            Set(value As Integer)
                _max = value
                ShowValue()
            End Set
        End Property

        Public Property Value As Integer
            Get
                Return _value
            End Get
            Set(value As Integer)
                _value = value
                ShowValue()
            End Set
        End Property

        Public Sub Reset()
            Value = _min
        End Sub

        ''' <summary>Advances by Step, and by one when Step is 0.</summary>
        Public Sub PerformStep()
            Value = Math.Min(_max, _value + Math.Max(1, [Step]))
        End Sub

        Private Sub ShowValue()
            Dim range = Math.Max(1, _max - _min)
            Dim pct = CInt(Math.Max(0, Math.Min(100, 100.0 * (_value - _min) / range)))
            _bar.Value = pct
            _label.Text = If(ShowPorcentage, pct & " %", String.Format("{0} de {1}", _value - _min, _max - _min))
            If IsHandleCreated Then Refresh()
        End Sub
    End Class

    ''' <summary>The host's wait form (caption and description shown by SplashScreenManager).</summary>
    Public Class WaitForm1
        Inherits DevExpress.XtraWaitForm.WaitForm
    End Class

End Namespace
