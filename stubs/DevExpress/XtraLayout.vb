' Stands in for DevExpress: DevExpress.XtraLayout (layout control, items, groups, tabbed groups) on plain
' System.Windows.Forms. Items keep the designer's Location/Size inside their group; at layout time each group becomes
' a panel (frame and caption painted), each item places its caption label and control, hidden items give up their
' rows, the width follows the control and tall items take spare height.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraLayout.Utils
Imports WinPadding = System.Windows.Forms.Padding

Namespace DevExpress.XtraLayout.Utils

    Public Enum LayoutVisibility
        Always = 0
        Never = 1
    End Enum

    ' Group indents; DevExpress order: left, right, top, bottom.
    Public Structure Padding
        Friend ReadOnly Left, Right, Top, Bottom As Integer

        Public Sub New(left As Integer, right As Integer, top As Integer, bottom As Integer)
            Me.Left = left
            Me.Right = right
            Me.Top = top
            Me.Bottom = bottom
        End Sub
    End Structure

End Namespace

Namespace DevExpress.XtraLayout

    Public Enum SizeConstraintsType
        [Default] = 0
        Custom = 2
    End Enum

    Public Enum TextAlignModeItem
        UseParentOptions = 0
        CustomSize = 3
    End Enum

    Public Class OptionsCustomizationForm
        Public Property DesignTimeCustomizationFormPositionAndSize As Rectangle
    End Class

    Public Class LayoutGroupItemCollection
        Inherits Collection(Of BaseLayoutItem)
        Private ReadOnly _owner As LayoutGroup

        Friend Sub New(owner As LayoutGroup)
            _owner = owner
        End Sub

        Public Sub AddRange(items As BaseLayoutItem())
            For Each it In items
                Add(it)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As BaseLayoutItem)
            MyBase.InsertItem(index, item)
            item.Parent = _owner
            _owner.Changed()
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            Me(index).Parent = Nothing
            MyBase.RemoveItem(index)
            _owner.Changed()
        End Sub
    End Class

    Public MustInherit Class BaseLayoutItem
        Inherits Component
        Implements ISupportInitialize, IBindableComponent

        Private _text As String = ""
        Private _textVisible As Boolean = True
        Private _location As Point
        Private _size As Size
        Private _visibility As LayoutVisibility = LayoutVisibility.Always
        Private _enabled As Boolean = True
        Private _bindings As ControlBindingsCollection
        Private _context As BindingContext
        Friend Parent As LayoutGroup
        Friend Bounds As Rectangle

        Public Property Name As String = ""
        Public Property CustomizationFormText As String = ""
        Public Property AllowHotTrack As Boolean = True
        Public Property TextSize As Size

        Public Property Text As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = If(value, "")
                Changed()
            End Set
        End Property

        Public Property TextVisible As Boolean
            Get
                Return _textVisible
            End Get
            Set(value As Boolean)
                _textVisible = value
                Changed()
            End Set
        End Property

        Public Property Location As Point
            Get
                Return _location
            End Get
            Set(value As Point)
                _location = value
                Changed()
            End Set
        End Property

        Public Property Size As Size
            Get
                Return _size
            End Get
            Set(value As Size)
                _size = value
                Changed()
            End Set
        End Property

        Public Property Visibility As LayoutVisibility
            Get
                Return _visibility
            End Get
            Set(value As LayoutVisibility)
                _visibility = value
                Changed()
            End Set
        End Property

        ' A disabled item greys out its control; a disabled group everything in it.
        Public Property Enabled As Boolean
            Get
                Return _enabled
            End Get
            Set(value As Boolean)
                _enabled = value
                ApplyEnabled()
            End Set
        End Property

        Public ReadOnly Property DataBindings As ControlBindingsCollection Implements IBindableComponent.DataBindings
            Get
                If _bindings Is Nothing Then _bindings = New ControlBindingsCollection(Me)
                Return _bindings
            End Get
        End Property

        Public Property BindingContext As BindingContext Implements IBindableComponent.BindingContext
            Get
                If _context Is Nothing Then
                    Dim ctx = Owner?.BindingContext
                    If ctx IsNot Nothing Then Return ctx
                    _context = New BindingContext()
                End If
                Return _context
            End Get
            Set(value As BindingContext)
                _context = value
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Friend ReadOnly Property Shown As Boolean
            Get
                Return _visibility = LayoutVisibility.Always
            End Get
        End Property

        Friend Overridable ReadOnly Property Owner As LayoutControl
            Get
                Return Parent?.Owner
            End Get
        End Property

        ' Items taller than two rows (grids, memos, fillers) take the spare height.
        Friend Overridable ReadOnly Property Stretchable As Boolean
            Get
                Return _size.Height >= 60
            End Get
        End Property

        Friend Sub Changed()
            Owner?.RequestLayout()
        End Sub

        Friend Overridable Sub ApplyEnabled()
        End Sub
    End Class

    Public Class EmptySpaceItem
        Inherits BaseLayoutItem
    End Class

    ''' <summary>
    ''' Unlike DevExpress, where the user can drag a splitter to resize the neighbouring items, this
    ''' stub neither paints a splitter nor handles the mouse for one. It only keeps its designer
    ''' cell and never takes spare height.
    ''' </summary>
    Public Class SplitterItem
        Inherits BaseLayoutItem

        Friend Overrides ReadOnly Property Stretchable As Boolean
            Get
                Return False
            End Get
        End Property
    End Class

    ' One control with its caption on the left.
    Public Class LayoutControlItem
        Inherits BaseLayoutItem

        Private _control As Control
        Private _caption As Label
        Private _fixedHeight As Integer = -1

        Public Sub New()
            AddHandler AppearanceItemCaption.Changed, Sub() Changed()
        End Sub

        Public ReadOnly Property AppearanceItemCaption As New AppearanceObject
        Public Property TextToControlDistance As Integer = 3
        Public Property TextAlignMode As TextAlignModeItem
        Public Property SizeConstraintsType As SizeConstraintsType
        ''' <summary>
        ''' MinSize is stored but never read here. Of MaxSize, only the width is used, in Measure
        ''' and only with Custom constraints. DevExpress applies both the minimum and the maximum
        ''' size when the constraints are custom.
        ''' </summary>
        Public Property MinSize As Size
        Public Property MaxSize As Size
        ''' <summary>
        ''' This stub stores ControlAlignment but never reads it: Place always spreads the control
        ''' over the full cell width. DevExpress uses this alignment to position a control that is
        ''' smaller than its cell.
        ''' </summary>
        Public Property ControlAlignment As ContentAlignment = ContentAlignment.MiddleCenter

        Public Property Control As Control
            Get
                Return _control
            End Get
            Set(value As Control)
                _control = value
                If value IsNot Nothing AndAlso Not Enabled Then value.Enabled = False
                Changed()
            End Set
        End Property

        Friend Overrides Sub ApplyEnabled()
            If _control IsNot Nothing Then _control.Enabled = Enabled
            If _caption IsNot Nothing Then _caption.Enabled = Enabled
        End Sub

        Friend Sub Hide()
            If _control IsNot Nothing Then _control.Visible = False
            If _caption IsNot Nothing Then _caption.Visible = False
        End Sub

        Friend Function CaptionWidth(host As Control) As Integer
            Return TextRenderer.MeasureText(Text, If(AppearanceItemCaption.Font, host.Font)).Width + 6
        End Function

        ' Puts caption and control into the host within r (the item's cell, host coordinates).
        ' Caption width: the designer's TextSize (scaled like the form for a wider font), widened to the group's
        ' widest caption unless set as a custom size. Controls of one row height keep it at the top of a taller cell.
        Friend Sub Place(host As Control, r As Rectangle, groupCaptionWidth As Integer, textScale As Double)
            r.Inflate(-2, -2)
            Dim tw = 0
            If TextVisible Then
                tw = CInt(TextSize.Width * textScale)
                If TextAlignMode <> TextAlignModeItem.CustomSize OrElse tw = 0 Then tw = Math.Max(tw, groupCaptionWidth)
                If _caption Is Nothing Then _caption = New Label() With {.AutoSize = False, .UseMnemonic = False, .AutoEllipsis = True, .Enabled = Enabled}
                Dim a = AppearanceItemCaption
                _caption.Text = Text
                _caption.ForeColor = a.ForeColor
                _caption.Font = a.Font
                _caption.TextAlign = If(a.TextOptions.HAlignment = HorzAlignment.Far, ContentAlignment.MiddleRight,
                                        If(a.TextOptions.HAlignment = HorzAlignment.Center, ContentAlignment.MiddleCenter, ContentAlignment.MiddleLeft))
                _caption.Parent = host
                _caption.Bounds = New Rectangle(r.X, r.Y, tw, Math.Min(r.Height, 20))
                _caption.Visible = True
                tw += TextToControlDistance
            ElseIf _caption IsNot Nothing Then
                _caption.Visible = False
            End If
            If _control Is Nothing Then Return
            If _fixedHeight < 0 Then _fixedHeight = If(_control.Height <= 25, _control.Height, 0)
            _control.Parent = host
            _control.Bounds = New Rectangle(r.X + tw, r.Y, Math.Max(0, r.Width - tw), If(_fixedHeight > 0, Math.Min(_fixedHeight, r.Height), r.Height))
            _control.Visible = True
        End Sub
    End Class

    Public MustInherit Class LayoutGroup
        Inherits BaseLayoutItem

        Private _padding As Utils.Padding?
        Friend Host As LayoutGroupHost

        Public Property Padding As Utils.Padding
            Get
                Return _padding.GetValueOrDefault()
            End Get
            Set(value As Utils.Padding)
                _padding = value
                Changed()
            End Set
        End Property

        ' Frame, caption and indents around the group's items.
        Friend MustOverride Function Chrome() As WinPadding

        ' Computes the items' bounds for a content width; returns the content height.
        Friend MustOverride Function Measure(width As Integer, extra As Integer) As Integer

        ' Moves the items' captions, controls and sub-groups into this group's panel.
        Friend MustOverride Sub Place()

        Friend Function Indents(border As Integer, top As Integer, byDefault As Integer) As WinPadding
            Dim p = If(_padding, New Utils.Padding(byDefault, byDefault, byDefault, byDefault))
            Return New WinPadding(border + p.Left, top + p.Top, border + p.Right, border + p.Bottom)
        End Function

        Friend Function EnsureHost(parentHost As Control) As LayoutGroupHost
            If Host Is Nothing Then Host = New LayoutGroupHost(Me) With {.Enabled = Enabled}
            Host.Parent = parentHost
            Return Host
        End Function

        Friend Overrides Sub ApplyEnabled()
            If Host IsNot Nothing Then Host.Enabled = Enabled
        End Sub

        Friend Overrides ReadOnly Property Stretchable As Boolean
            Get
                Return False
            End Get
        End Property

        ' Places a child group's panel at its bounds (offset by this group's chrome) and fills it.
        Friend Shared Sub PlaceChild(child As BaseLayoutItem, host As Control, c As WinPadding, visible As Boolean, Optional captionWidth As Integer = 0, Optional textScale As Double = 1)
            Dim g = TryCast(child, LayoutGroup)
            If g IsNot Nothing Then
                Dim h = g.EnsureHost(host)
                h.Bounds = New Rectangle(child.Bounds.X + c.Left, child.Bounds.Y + c.Top, child.Bounds.Width, child.Bounds.Height)
                h.Visible = visible
                g.Place()
                h.TabIndex = h.Controls.Cast(Of Control)().Where(Function(x) x.TabStop OrElse x.Controls.Count > 0).Select(Function(x) x.TabIndex).DefaultIfEmpty(0).Min()
                h.Invalidate()
            ElseIf TypeOf child Is LayoutControlItem Then
                Dim it = DirectCast(child, LayoutControlItem)
                If visible Then
                    it.Place(host, New Rectangle(child.Bounds.X + c.Left, child.Bounds.Y + c.Top, child.Bounds.Width, child.Bounds.Height), captionWidth, textScale)
                Else
                    it.Hide()
                End If
            End If
        End Sub
    End Class

    Public Class LayoutControlGroup
        Inherits LayoutGroup

        Friend OwnerControl As LayoutControl

        Public Sub New()
            Items = New LayoutGroupItemCollection(Me)
        End Sub

        Public ReadOnly Property Items As LayoutGroupItemCollection
        Public Property GroupBordersVisible As Boolean = True
        Public Property EnableIndentsWithoutBorders As DefaultBoolean = DefaultBoolean.Default

        Friend Overrides ReadOnly Property Owner As LayoutControl
            Get
                Return If(OwnerControl, Parent?.Owner)
            End Get
        End Property

        Friend Overrides Function Chrome() As WinPadding
            If TypeOf Parent Is TabbedControlGroup Then Return Indents(0, 0, 0)
            If GroupBordersVisible AndAlso Not TextVisible Then Return Indents(3, 3, 9)
            If GroupBordersVisible Then
                ' The caption bar height follows the designer's sizes when they are consistent.
                Dim c = Indents(3, 0, 9)
                Dim caption = Size.Height - Items.Select(Function(i) i.Location.Y + i.Size.Height).DefaultIfEmpty(0).Max() - c.Vertical
                Return New WinPadding(c.Left, c.Top + If(caption >= 15 AndAlso caption <= 40, caption, 24), c.Right, c.Bottom)
            End If
            Return Indents(0, 0, If(OwnerControl IsNot Nothing, 10, 0))
        End Function

        ' Each visible item keeps its designer column (scaled to the width) and moves up below the visible items
        ' that ended above its designer top, so hidden items and shrunk groups leave no gap.
        Friend Overrides Function Measure(width As Integer, extra As Integer) As Integer
            Dim designWidth = Math.Max(1, Items.Select(Function(i) i.Location.X + i.Size.Width).DefaultIfEmpty(0).Max())
            Dim sx = width / designWidth
            Dim placed As New List(Of BaseLayoutItem)
            Dim bottom = 0
            For Each it In Items.Where(Function(i) i.Shown).OrderBy(Function(i) i.Location.Y).ThenBy(Function(i) i.Location.X)
                Dim x = CInt(it.Location.X * sx), w = CInt((it.Location.X + it.Size.Width) * sx) - x
                Dim ci = TryCast(it, LayoutControlItem)
                If ci IsNot Nothing AndAlso ci.SizeConstraintsType = SizeConstraintsType.Custom AndAlso ci.MaxSize.Width > 0 Then w = Math.Min(w, ci.MaxSize.Width)
                Dim top = 0
                For Each p In placed
                    If p.Location.Y + p.Size.Height <= it.Location.Y Then top = Math.Max(top, p.Bounds.Bottom)
                Next
                Dim h = it.Size.Height + If(it.Stretchable, extra, 0)
                Dim g = TryCast(it, LayoutGroup)
                If g IsNot Nothing Then
                    Dim c = g.Chrome()
                    h = g.Measure(w - c.Horizontal, extra) + c.Vertical
                End If
                it.Bounds = New Rectangle(x, top, w, h)
                placed.Add(it)
                bottom = Math.Max(bottom, top + h)
            Next
            Return bottom
        End Function

        Friend Overrides Sub Place()
            Dim c = Chrome()
            Dim captionWidth = Items.OfType(Of LayoutControlItem)().Where(Function(i) i.TextVisible AndAlso i.TextAlignMode <> TextAlignModeItem.CustomSize).
                Select(Function(i) i.CaptionWidth(Host)).DefaultIfEmpty(0).Max()
            ' Designer text sizes assume a font 6 pixels wide on average (AutoScaleDimensions 6 x 13).
            Dim textScale = Math.Max(1.0, TextRenderer.MeasureText("abcdefghijklmnopqrstuvwxyzABCDEFGHIJKLMNOPQRSTUVWXYZ", Host.Font).Width / 52.0 / 6.0)
            For Each it In Items
                PlaceChild(it, Host, c, it.Shown, captionWidth, textScale)
            Next
        End Sub
    End Class

    ' Pages (groups) behind a row of tab headers; only the selected page shows.
    Public Class TabbedControlGroup
        Inherits LayoutGroup

        Private _selected As LayoutControlGroup
        Private _showTabHeader As DefaultBoolean = DefaultBoolean.Default

        Public Sub New()
            TabPages = New LayoutGroupItemCollection(Me)
        End Sub

        Public ReadOnly Property TabPages As LayoutGroupItemCollection

        Public Property SelectedTabPage As LayoutControlGroup
            Get
                If _selected IsNot Nothing AndAlso _selected.Shown AndAlso TabPages.Contains(_selected) Then Return _selected
                Return TabPages.OfType(Of LayoutControlGroup)().FirstOrDefault(Function(p) p.Shown)
            End Get
            Set(value As LayoutControlGroup)
                _selected = value
                Changed()
            End Set
        End Property

        Public Property ShowTabHeader As DefaultBoolean
            Get
                Return _showTabHeader
            End Get
            Set(value As DefaultBoolean)
                _showTabHeader = value
                Changed()
            End Set
        End Property

        ' Dissolves the tabs: the pages become groups of the parent, stacked where the tabs were.
        Public Sub Ungroup()
            Dim parentGroup = TryCast(Parent, LayoutControlGroup)
            If parentGroup Is Nothing Then Return
            Dim pages = TabPages.ToList()
            Dim grow = pages.Sum(Function(p) p.Size.Height) - Size.Height
            For Each sib In parentGroup.Items
                If sib.Location.Y >= Location.Y + Size.Height Then sib.Location = New Point(sib.Location.X, sib.Location.Y + grow)
            Next
            TabPages.Clear()
            parentGroup.Items.Remove(Me)
            Dim y = Location.Y
            For Each p In pages
                p.Location = New Point(Location.X, y)
                p.Size = New Size(Size.Width, p.Size.Height)
                y += p.Size.Height
                parentGroup.Items.Add(p)
                Dim pg = TryCast(p, LayoutGroup)
                If pg?.Host IsNot Nothing Then pg.Host.Parent = parentGroup.Host
            Next
            If Host IsNot Nothing Then
                Host.Dispose()
                Host = Nothing
            End If
        End Sub

        Friend ReadOnly Property HeadersShown As Boolean
            Get
                Return _showTabHeader <> DefaultBoolean.False
            End Get
        End Property

        Friend Overrides Function Chrome() As WinPadding
            Return Indents(3, If(HeadersShown, 25, 3), 0)
        End Function

        Friend Overrides Function Measure(width As Integer, extra As Integer) As Integer
            Dim h = 0
            For Each p In TabPages.OfType(Of LayoutGroup)().Where(Function(i) i.Shown)
                Dim c = p.Chrome()
                h = Math.Max(h, p.Measure(width - c.Horizontal, extra) + c.Vertical)
            Next
            For Each p In TabPages
                p.Bounds = New Rectangle(0, 0, width, h)
            Next
            Return h
        End Function

        Friend Overrides Sub Place()
            Dim c = Chrome(), sel = SelectedTabPage
            For Each p In TabPages
                PlaceChild(p, Host, c, p.Shown AndAlso p Is sel)
            Next
        End Sub
    End Class

    ' The panel of a group: paints the frame and caption (or the tab headers of a tabbed group).
    Friend Class LayoutGroupHost
        Inherits Panel

        Private ReadOnly _group As LayoutGroup

        Friend Sub New(group As LayoutGroup)
            _group = group
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer, True)
        End Sub

        Private Function Headers() As List(Of KeyValuePair(Of Rectangle, LayoutControlGroup))
            Dim list As New List(Of KeyValuePair(Of Rectangle, LayoutControlGroup))
            Dim tabs = TryCast(_group, TabbedControlGroup)
            If tabs Is Nothing OrElse Not tabs.HeadersShown Then Return list
            Dim x = 3
            For Each p In tabs.TabPages.OfType(Of LayoutControlGroup)().Where(Function(i) i.Shown)
                Dim w = TextRenderer.MeasureText(p.Text, Font).Width + 16
                list.Add(New KeyValuePair(Of Rectangle, LayoutControlGroup)(New Rectangle(x, 2, w, 23), p))
                x += w
            Next
            Return list
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim gr = e.Graphics
            Dim textColor = If(Enabled, ForeColor, SystemColors.GrayText)
            Dim tabs = TryCast(_group, TabbedControlGroup)
            If tabs IsNot Nothing Then
                Dim top = If(tabs.HeadersShown, 24, 0)
                gr.DrawRectangle(SystemPens.ControlDark, 0, top, Width - 1, Height - top - 1)
                For Each hd In Headers()
                    Dim b = hd.Key
                    If hd.Value Is tabs.SelectedTabPage Then
                        gr.FillRectangle(New SolidBrush(BackColor), b.X, b.Y, b.Width, b.Height + 1)
                        gr.DrawLines(SystemPens.ControlDark, {New Point(b.X, b.Bottom), New Point(b.X, b.Y), New Point(b.Right, b.Y), New Point(b.Right, b.Bottom)})
                    Else
                        gr.FillRectangle(SystemBrushes.ControlLight, b.X + 1, b.Y + 2, b.Width - 1, b.Height - 3)
                    End If
                    TextRenderer.DrawText(gr, hd.Value.Text, Font, b, textColor, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
                Next
                Return
            End If
            Dim g = DirectCast(_group, LayoutControlGroup)
            If Not g.GroupBordersVisible OrElse TypeOf g.Parent Is TabbedControlGroup Then Return
            gr.DrawRectangle(SystemPens.ControlDark, 0, 0, Width - 1, Height - 1)
            If g.TextVisible Then
                gr.FillRectangle(SystemBrushes.ControlLight, 1, 1, Width - 2, 21)
                gr.DrawLine(SystemPens.ControlDark, 1, 22, Width - 2, 22)
                TextRenderer.DrawText(gr, g.Text, New Font(Font, FontStyle.Bold), New Rectangle(6, 1, Width - 12, 21), textColor,
                                      TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
            End If
        End Sub

        Protected Overrides Sub OnMouseClick(e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            For Each hd In Headers()
                If hd.Key.Contains(e.Location) Then DirectCast(_group, TabbedControlGroup).SelectedTabPage = hd.Value
            Next
        End Sub
    End Class

    ' Hosts the editors of a form and arranges them by its Root group.
    Public Class LayoutControl
        Inherits Panel
        Implements ISupportInitialize

        Private _root As LayoutControlGroup
        Private _lock As Integer
        Private _arranging As Boolean

        ''' <summary>
        ''' The stub only arranges the items. It does not offer the runtime customization that the
        ''' DevExpress layout control provides, such as the right-click customization menu and
        ''' moving items by dragging.
        ''' </summary>
        Public Sub New()
            AutoScroll = True
        End Sub

        Public ReadOnly Property OptionsCustomizationForm As New OptionsCustomizationForm

        Public Property Root As LayoutControlGroup
            Get
                Return _root
            End Get
            Set(value As LayoutControlGroup)
                If _root IsNot Nothing Then _root.OwnerControl = Nothing
                _root = value
                If value IsNot Nothing Then value.OwnerControl = Me
                RequestLayout()
            End Set
        End Property

        Public Sub BeginUpdate()
            _lock += 1
        End Sub

        Public Sub EndUpdate()
            _lock = Math.Max(0, _lock - 1)
            RequestLayout()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            BeginUpdate()
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            EndUpdate()
        End Sub

        Friend Sub RequestLayout()
            If _lock > 0 OrElse _arranging OrElse _root Is Nothing Then Return
            _arranging = True
            Try
                Dim c = _root.Chrome()
                Dim minWidth = _root.Items.Select(Function(i) i.Location.X + i.Size.Width).DefaultIfEmpty(0).Max() * 3 \ 4
                Dim w = Math.Max(Width - c.Horizontal, minWidth)
                Dim h = Measure(w, Height - c.Vertical)
                If h > Height - c.Vertical Then
                    w = Math.Max(Width - c.Horizontal - SystemInformation.VerticalScrollBarWidth, minWidth)
                    h = Measure(w, Height - c.Vertical)
                End If
                Dim host = _root.EnsureHost(Me)
                host.Bounds = New Rectangle(AutoScrollPosition.X, AutoScrollPosition.Y, w + c.Horizontal, Math.Max(h + c.Vertical, ClientSize.Height))
                host.Visible = True
                _root.Place()
            Finally
                _arranging = False
            End Try
        End Sub

        ' Height of the root's items at a width; spare room goes to the tall items (height grows by k * extra
        ' when k of them are stacked, so each gets room / k).
        Private Function Measure(width As Integer, room As Integer) As Integer
            Dim h0 = _root.Measure(width, 0), extra = 0
            If room > h0 Then
                Dim h1 = _root.Measure(width, room - h0)
                If h1 > h0 Then extra = CInt(CLng(room - h0) * (room - h0) \ (h1 - h0))
            End If
            Return _root.Measure(width, extra)
        End Function

        Protected Overrides Sub OnLayout(levent As LayoutEventArgs)
            MyBase.OnLayout(levent)
            RequestLayout()
        End Sub
    End Class

End Namespace
