' Stands in for DevExpress: DevExpress.XtraBars and DevExpress.XtraBars.Ribbon (bar items, ribbon, ribbon form,
' status bar) on plain System.Windows.Forms. The ribbon is painted: a strip of page tabs over the selected page's
' groups of buttons; a click on an enabled, visible button raises its ItemClick.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports DevExpress.Utils

Namespace DevExpress.XtraBars

    Public Enum BarItemVisibility
        Always = 0
        Never = 1
        OnlyInCustomizing = 3
    End Enum

    Public Enum BarItemLinkAlignment
        Left = 1
        Right = 2
        Far = 3
    End Enum

    Public Delegate Sub ItemClickEventHandler(sender As Object, e As ItemClickEventArgs)

    ''' <summary>
    ''' These arguments carry no Item or Link here, unlike DevExpress, where e.Item names the
    ''' clicked item.
    ''' </summary>
    Public Class ItemClickEventArgs
        Inherits EventArgs
    End Class

    ' A list that tells the control showing it to repaint when something is added.
    Public Class BarCollection(Of T)
        Inherits Collection(Of T)
        Friend ReadOnly Views As New List(Of Control)

        Public Sub AddRange(items As T())
            For Each it In items
                Add(it)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As T)
            MyBase.InsertItem(index, item)
            Redraw(Views)
        End Sub
    End Class

    Public Class BarItemImageOptions
        Public Property Image As Image
        Public Property LargeImage As Image
        Public Property LargeImageIndex As Integer = -1
        Public Property AllowGlyphSkinning As DefaultBoolean = DefaultBoolean.Default
    End Class

    Public Class BarItem
        Inherits Component

        Private _caption As String = ""
        Private _enabled As Boolean = True
        Private _visibility As BarItemVisibility = BarItemVisibility.Always
        Friend ReadOnly Views As New List(Of Control)

        Public Event ItemClick As ItemClickEventHandler

        Public Property Name As String = ""
        Public Property Id As Integer
        Public Property Description As String = ""
        Public Property SuperTip As SuperToolTip
        Public ReadOnly Property ImageOptions As New BarItemImageOptions

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = If(value, "")
                Redraw(Views)
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return _enabled
            End Get
            Set(value As Boolean)
                _enabled = value
                Redraw(Views)
            End Set
        End Property

        Public Property Visibility As BarItemVisibility
            Get
                Return _visibility
            End Get
            Set(value As BarItemVisibility)
                _visibility = value
                Redraw(Views)
            End Set
        End Property

        Friend ReadOnly Property Shown As Boolean
            Get
                Return _visibility = BarItemVisibility.Always
            End Get
        End Property

        Public Sub PerformClick()
            If _enabled AndAlso Shown Then RaiseEvent ItemClick(Me, New ItemClickEventArgs())
        End Sub
    End Class

    Public Class BarButtonItem
        Inherits BarItem
    End Class

    ' Text shown in a status bar.
    Public Class BarStaticItem
        Inherits BarItem
    End Class

    Public Class BarEditItem
        Inherits BarItem
        Public Property EditWidth As Integer
    End Class

    Friend Module BarPaint
        Friend Sub Redraw(views As List(Of Control))
            For Each v In views
                If Not v.IsDisposed Then v.Invalidate()
            Next
        End Sub

        Friend Sub Track(views As List(Of Control), view As Control)
            If Not views.Contains(view) Then views.Add(view)
        End Sub
    End Module

End Namespace

Namespace DevExpress.XtraBars.Ribbon

    Public Class RibbonSearchEditItem
        Inherits BarEditItem
        Public Property Alignment As BarItemLinkAlignment
    End Class

    Public Class RibbonExpandCollapseItem
        Inherits BarItem
    End Class

    Public Class RibbonQuickAccessToolbar
        Public Property ShowCustomizeItem As Boolean = True
    End Class

    Public Class ApplicationMenu
        Inherits Component
        Implements ISupportInitialize

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            container?.Add(Me)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class RibbonPageGroup
        Inherits Component

        Private _text As String = ""
        Private _visible As Boolean = True
        Friend ReadOnly Views As New List(Of Control)

        Public Property Name As String = ""
        ''' <summary>
        ''' ItemLinks holds the BarItem objects themselves here, and Add returns nothing. DevExpress
        ''' wraps each added item in a BarItemLink and returns that link from ItemLinks.Add.
        ''' </summary>
        Public ReadOnly Property ItemLinks As New BarCollection(Of BarItem)

        Public Property Text As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = If(value, "")
                Redraw(Views)
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                Redraw(Views)
            End Set
        End Property
    End Class

    Public Class RibbonPage
        Inherits Component

        Private _text As String = ""
        Friend ReadOnly Views As New List(Of Control)

        Public Property Name As String = ""
        Public ReadOnly Property Groups As New BarCollection(Of RibbonPageGroup)

        Public Property Text As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = If(value, "")
                Redraw(Views)
            End Set
        End Property
    End Class

    ' The ribbon: page tabs on top, the selected page's groups of large buttons below, group captions at the bottom.
    Public Class RibbonControl
        Inherits Control
        Implements ISupportInitialize

        Private Const TabHeight As Integer = 24
        Private Const CaptionHeight As Integer = 18
        Private _selected As RibbonPage
        Private _hot As Object
        Private _regions As New List(Of KeyValuePair(Of Rectangle, Object))
        Private ReadOnly _tip As New ToolTip()

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or
                     ControlStyles.ResizeRedraw, True)
            Dock = DockStyle.Top
            Items.Views.Add(Me)
            Pages.Views.Add(Me)
        End Sub

        Protected Overrides ReadOnly Property DefaultSize As Size
            Get
                Return New Size(400, 141)
            End Get
        End Property

        Public ReadOnly Property Items As New BarCollection(Of BarItem)
        Public ReadOnly Property Pages As New BarCollection(Of RibbonPage)
        Public Property MaxItemId As Integer
        Public Property LargeImages As Object
        Public ReadOnly Property ExpandCollapseItem As New RibbonExpandCollapseItem
        Public ReadOnly Property SearchEditItem As New RibbonSearchEditItem
        Public ReadOnly Property ApplicationButtonImageOptions As New BarItemImageOptions
        Public ReadOnly Property Toolbar As New RibbonQuickAccessToolbar

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Invalidate()
        End Sub

        Private Function LargeImageOf(item As BarItem) As Image
            Dim o = item.ImageOptions
            If o.LargeImage IsNot Nothing Then Return o.LargeImage
            Dim col = TryCast(LargeImages, ImageCollection)
            If col IsNot Nothing AndAlso o.LargeImageIndex >= 0 Then
                Try
                    Return col.Images(o.LargeImageIndex)
                Catch ex As ArgumentOutOfRangeException
                End Try
            End If
            Return o.Image
        End Function

        ' Places tabs, groups and buttons; the list holds (bounds, page | group | item).
        Private Sub Arrange()
            _regions = New List(Of KeyValuePair(Of Rectangle, Object))
            If Not Pages.Contains(_selected) Then _selected = If(Pages.Count > 0, Pages(0), Nothing)
            Dim x = 4
            For Each p In Pages
                Track(p.Views, Me)
                Dim w = TextRenderer.MeasureText(p.Text, Font).Width + 16
                _regions.Add(New KeyValuePair(Of Rectangle, Object)(New Rectangle(x, 2, w, TabHeight - 2), p))
                x += w + 2
            Next
            If _selected Is Nothing Then Return
            x = 4
            Dim top = TabHeight + 2, h = Height - top - 3
            For Each g In _selected.Groups
                Track(g.Views, Me)
                Track(g.ItemLinks.Views, Me)
                Dim shown = g.ItemLinks.Where(Function(i) i.Shown).ToList()
                If Not g.Visible OrElse shown.Count = 0 Then Continue For
                Dim gx = x
                x += 3
                For Each it In shown
                    Track(it.Views, Me)
                    Dim tw = TextRenderer.MeasureText(it.Caption, Font).Width
                    Dim bw = If(tw > 90, tw \ 2 + 24, Math.Max(tw + 12, 48))
                    _regions.Add(New KeyValuePair(Of Rectangle, Object)(New Rectangle(x, top + 2, bw, h - CaptionHeight - 4), it))
                    x += bw + 2
                Next
                Dim gw = Math.Max(x - gx + 1, TextRenderer.MeasureText(g.Text, Font).Width + 12)
                _regions.Insert(0, New KeyValuePair(Of Rectangle, Object)(New Rectangle(gx, top, gw, h), g))
                x = gx + gw + 4
            Next
        End Sub

        Private Function HitTest(pt As Point) As Object
            Arrange()
            For Each r In _regions
                If r.Key.Contains(pt) AndAlso Not TypeOf r.Value Is RibbonPageGroup Then Return r.Value
            Next
            Return Nothing
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Arrange()
            Dim gr = e.Graphics
            gr.Clear(SystemColors.Control)
            gr.FillRectangle(SystemBrushes.ControlLightLight, 0, TabHeight, Width, Height - TabHeight)
            gr.DrawLine(SystemPens.ControlDark, 0, TabHeight, Width, TabHeight)
            gr.DrawLine(SystemPens.ControlDark, 0, Height - 1, Width, Height - 1)
            For Each r In _regions
                Dim b = r.Key
                If TypeOf r.Value Is RibbonPage Then
                    Dim p = DirectCast(r.Value, RibbonPage)
                    If p Is _selected Then
                        gr.FillRectangle(SystemBrushes.ControlLightLight, b.X, b.Y, b.Width, b.Height + 1)
                        gr.DrawLines(SystemPens.ControlDark, {New Point(b.X, b.Bottom), New Point(b.X, b.Y), New Point(b.Right, b.Y), New Point(b.Right, b.Bottom)})
                    ElseIf p Is _hot Then
                        gr.FillRectangle(SystemBrushes.ControlLight, b)
                    End If
                    TextRenderer.DrawText(gr, p.Text, Font, b, ForeColor, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
                ElseIf TypeOf r.Value Is RibbonPageGroup Then
                    gr.DrawLine(SystemPens.ControlDark, b.Right - 1, b.Y + 3, b.Right - 1, b.Bottom - 3)
                    TextRenderer.DrawText(gr, DirectCast(r.Value, RibbonPageGroup).Text, Font, New Rectangle(b.X, b.Bottom - CaptionHeight, b.Width, CaptionHeight),
                                          SystemColors.GrayText, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
                Else
                    Dim it = DirectCast(r.Value, BarItem)
                    If it Is _hot AndAlso it.Enabled Then
                        gr.FillRectangle(SystemBrushes.GradientInactiveCaption, b)
                        gr.DrawRectangle(SystemPens.Highlight, b.X, b.Y, b.Width - 1, b.Height - 1)
                    End If
                    Dim img = LargeImageOf(it), tb = b
                    If img IsNot Nothing Then
                        gr.DrawImage(img, New Rectangle(b.X + (b.Width - 32) \ 2, b.Y + 3, 32, 32))
                        tb = New Rectangle(b.X, b.Y + 37, b.Width, b.Height - 37)
                    End If
                    TextRenderer.DrawText(gr, it.Caption, Font, tb, If(it.Enabled, ForeColor, SystemColors.GrayText),
                                          TextFormatFlags.HorizontalCenter Or TextFormatFlags.WordBreak Or If(img Is Nothing, TextFormatFlags.VerticalCenter, TextFormatFlags.Top))
                End If
            Next
        End Sub

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            Dim hit = HitTest(e.Location)
            If hit IsNot _hot Then
                _hot = hit
                Dim it = TryCast(hit, BarItem)
                _tip.SetToolTip(Me, If(it?.SuperTip?.ToString(), If(it?.Description, "")))
                Invalidate()
            End If
        End Sub

        Protected Overrides Sub OnMouseLeave(e As EventArgs)
            MyBase.OnMouseLeave(e)
            _hot = Nothing
            Invalidate()
        End Sub

        Protected Overrides Sub OnMouseClick(e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            If e.Button <> MouseButtons.Left Then Return
            Dim hit = HitTest(e.Location)
            If TypeOf hit Is RibbonPage Then
                _selected = DirectCast(hit, RibbonPage)
                Invalidate()
            ElseIf TypeOf hit Is BarItem Then
                DirectCast(hit, BarItem).PerformClick()
            End If
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then _tip.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    ' Status bar: the captions of its items side by side; button items are clickable.
    Public Class RibbonStatusBar
        Inherits Control

        Private _regions As New List(Of KeyValuePair(Of Rectangle, BarItem))

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            Dock = DockStyle.Bottom
            ItemLinks.Views.Add(Me)
        End Sub

        Protected Overrides ReadOnly Property DefaultSize As Size
            Get
                Return New Size(400, 24)
            End Get
        End Property

        Public Property Ribbon As RibbonControl
        Public ReadOnly Property ItemLinks As New BarCollection(Of BarItem)

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim gr = e.Graphics
            gr.Clear(SystemColors.Control)
            gr.DrawLine(SystemPens.ControlDark, 0, 0, Width, 0)
            _regions = New List(Of KeyValuePair(Of Rectangle, BarItem))
            Dim x = 4
            For Each it In ItemLinks
                Track(it.Views, Me)
                If Not it.Shown OrElse it.Caption = "" Then Continue For
                Dim b = New Rectangle(x, 1, TextRenderer.MeasureText(it.Caption, Font).Width + 10, Height - 1)
                _regions.Add(New KeyValuePair(Of Rectangle, BarItem)(b, it))
                TextRenderer.DrawText(gr, it.Caption, Font, b, If(it.Enabled, ForeColor, SystemColors.GrayText), TextFormatFlags.VerticalCenter Or TextFormatFlags.HorizontalCenter)
                gr.DrawLine(SystemPens.ControlDark, b.Right + 1, 4, b.Right + 1, Height - 4)
                x = b.Right + 4
            Next
        End Sub

        Protected Overrides Sub OnMouseClick(e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            For Each r In _regions
                If r.Key.Contains(e.Location) AndAlso TypeOf r.Value Is BarButtonItem Then r.Value.PerformClick()
            Next
        End Sub
    End Class

    ' A form with a ribbon on top and a status bar at the bottom (both added by the deriving form).
    Public Class RibbonForm
        Inherits XtraEditors.XtraForm
        ''' <summary>
        ''' Ribbon and StatusBar are plain properties here, so assigning them does not attach the
        ''' controls to the form the way RibbonForm in DevExpress does.
        ''' </summary>
        Public Property Ribbon As RibbonControl
        Public Property StatusBar As RibbonStatusBar
    End Class

End Namespace
