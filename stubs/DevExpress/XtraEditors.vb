' Stands in for DevExpress: the DevExpress.XtraEditors controls (text, button, spin, combo, date,
' lookup, memo and check editors, buttons, labels, panels, progress bar, user control) on plain
' System.Windows.Forms. Text editors are TextBoxes, so focus, Validating and ValidateChildren
' behave as for any WinForms text box; their buttons are non-focusable child controls.
Imports System.ComponentModel
Imports System.Globalization
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraEditors

    Public Class XtraUserControl
        Inherits UserControl

        Public Overrides Function ValidateChildren(validationConstraints As ValidationConstraints) As Boolean
            Return ContainerValidation.ValidateChildrenOf(Me, validationConstraints)
        End Function
    End Class

    ' ValidateChildren as .NET does it: every child that passes the constraints is validated, also
    ' after one fails (Mono stops at the first failure).
    Friend Module ContainerValidation
        Private ReadOnly OnValidatingMethod As Reflection.MethodInfo = GetType(Control).GetMethod("OnValidating", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)

        Friend Function ValidateChildrenOf(container As Control, constraints As ValidationConstraints) As Boolean
            Dim ok = True
            For Each c As Control In container.Controls
                If (constraints And ValidationConstraints.ImmediateChildren) = 0 AndAlso Not ValidateChildrenOf(c, constraints) Then ok = False
                If (constraints And ValidationConstraints.Enabled) <> 0 AndAlso Not c.Enabled Then Continue For
                If (constraints And ValidationConstraints.Visible) <> 0 AndAlso Not c.Visible Then Continue For
                If (constraints And ValidationConstraints.TabStop) <> 0 AndAlso Not c.TabStop Then Continue For
                If (constraints And ValidationConstraints.Selectable) <> 0 AndAlso Not c.CanSelect Then Continue For
                If Not c.CausesValidation Then Continue For
                Dim te = TryCast(c, TextEdit)
                If te IsNot Nothing Then
                    If Not te.DoValidate() Then ok = False
                Else
                    Dim e As New CancelEventArgs
                    OnValidatingMethod.Invoke(c, {e})
                    If e.Cancel Then ok = False
                End If
            Next
            Return ok
        End Function
    End Module

    Public Class PanelControl
        Inherits Panel
        Implements ISupportInitialize

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class LabelControl
        Inherits Label

        Public Sub New()
            AutoSize = True
        End Sub
    End Class

    Public Class SimpleButtonImageOptions
        Private ReadOnly _owner As SimpleButton

        Friend Sub New(owner As SimpleButton)
            _owner = owner
        End Sub

        Public Property Image As Image
            Get
                Return _owner.Image
            End Get
            Set(value As Image)
                _owner.Image = value
                _owner.ImageAlign = ContentAlignment.MiddleLeft
                _owner.TextImageRelation = TextImageRelation.ImageBeforeText
            End Set
        End Property
    End Class

    Public Class SimpleButton
        Inherits Button

        Public Sub New()
            ImageOptions = New SimpleButtonImageOptions(Me)
        End Sub

        Public ReadOnly Property ImageOptions As SimpleButtonImageOptions
        ''' <summary>
        ''' StyleController is only stored here and nothing reads it, whereas in DevExpress an
        ''' assigned style controller supplies the button's appearance.
        ''' </summary>
        Public Property StyleController As Object

        ' Raises Click whenever the button is enabled, also while it is not shown.
        Public Shadows Sub PerformClick()
            If Enabled Then OnClick(EventArgs.Empty)
        End Sub
    End Class

    Public Class ProgressBarControl
        Inherits ProgressBar

        Public Property EditValue As Object
            Get
                Return Value
            End Get
            Set(v As Object)
                Dim n = 0
                If v IsNot Nothing AndAlso Not IsDBNull(v) Then n = CInt(v)
                Value = Math.Max(Minimum, Math.Min(Maximum, n))
            End Set
        End Property
    End Class

    Public Class CheckEdit
        Inherits CheckBox

        Public Sub New()
            Properties = New RepositoryItemCheckEdit
            AddHandler Properties.PropertiesChanged, Sub()
                                                         Text = Properties.Caption
                                                         AutoCheck = Not Properties.ReadOnly
                                                     End Sub
        End Sub

        Public ReadOnly Property Properties As RepositoryItemCheckEdit
        Public Property MenuManager As Object
        Public Property StyleController As Object

        Public Property EditValue As Object
            Get
                Return If(Checked, Properties.ValueChecked, Properties.ValueUnchecked)
            End Get
            Set(value As Object)
                Checked = Object.Equals(value, Properties.ValueChecked) OrElse (TypeOf value Is Boolean AndAlso CBool(value))
            End Set
        End Property
    End Class

    ' A button drawn inside an editor; it never takes the focus, so the editor keeps it.
    Friend Class EditorButtonPart
        Inherits Control

        Friend ReadOnly Button As EditorButton
        Friend ReadOnly IsSpin As Boolean
        Friend UpPressed As Boolean
        Private _pressed As Boolean

        Friend Sub New(button As EditorButton, isSpin As Boolean)
            Me.Button = button
            Me.IsSpin = isSpin
            SetStyle(ControlStyles.Selectable, False)
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            TabStop = False
            Cursor = Cursors.Default
            Dock = DockStyle.Right
            Width = 17
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            UpPressed = e.Y < Height \ 2
            _pressed = True
            Invalidate()
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            _pressed = False
            Invalidate()
            MyBase.OnMouseUp(e)
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim g = e.Graphics
            Dim r = ClientRectangle
            ControlPaint.DrawButton(g, r, If(Not Enabled, ButtonState.Inactive, If(_pressed AndAlso Not IsSpin, ButtonState.Pushed, ButtonState.Normal)))
            Dim br = If(Enabled, SystemBrushes.ControlText, SystemBrushes.GrayText)
            Dim cx = r.Width \ 2, cy = r.Height \ 2
            If IsSpin Then
                g.FillPolygon(br, {New Point(cx - 3, cy - 2), New Point(cx + 4, cy - 2), New Point(cx, cy - 6)})
                g.FillPolygon(br, {New Point(cx - 3, cy + 2), New Point(cx + 4, cy + 2), New Point(cx, cy + 6)})
            ElseIf Button.Kind = ButtonPredefines.Combo Then
                g.FillPolygon(br, {New Point(cx - 4, cy - 2), New Point(cx + 5, cy - 2), New Point(cx, cy + 3)})
            ElseIf Button.Kind = ButtonPredefines.Clear Then
                Using p As New Pen(br, 2)
                    g.DrawLine(p, cx - 3, cy - 3, cx + 3, cy + 3)
                    g.DrawLine(p, cx - 3, cy + 3, cx + 3, cy - 3)
                End Using
            Else
                For k = -1 To 1
                    g.FillRectangle(br, cx + k * 4 - 1, cy + 1, 2, 2)
                Next
            End If
        End Sub
    End Class

    ' Text editor: EditValue follows the text typed and sets the text shown.
    Public Class TextEdit
        Inherits TextBox

        Private Shared ReadOnly Tip As New ToolTip
        Private ReadOnly _properties As RepositoryItemTextEdit
        Private _editValue As Object
        Private _syncing As Boolean
        Private _errorText As String = ""
        Private _errorMark As Label
        Private _superTip As SuperToolTip

        Public Event EditValueChanged As EventHandler

        Public Sub New()
            _properties = CreateProperties()
            AddHandler _properties.PropertiesChanged, Sub() OnPropertiesChanged()
        End Sub

        Friend Overridable Function CreateProperties() As RepositoryItemTextEdit
            Return New RepositoryItemTextEdit
        End Function

        Public ReadOnly Property Properties As RepositoryItemTextEdit
            Get
                Return _properties
            End Get
        End Property

        ''' <summary>
        ''' MenuManager and StyleController are only stored in this stub and nothing reads them,
        ''' whereas in DevExpress the style controller applies its appearance settings to the
        ''' editor.
        ''' </summary>
        Public Property MenuManager As Object
        Public Property StyleController As Object

        ''' <summary>
        ''' DevExpress shows a SuperToolTip as a formatted tip with its own title and items; this
        ''' stub shows only the string from its ToString in one plain WinForms ToolTip shared by all
        ''' editors.
        ''' </summary>
        Public Property SuperTip As SuperToolTip
            Get
                Return _superTip
            End Get
            Set(value As SuperToolTip)
                _superTip = value
                Tip.SetToolTip(Me, If(value Is Nothing, Nothing, value.ToString()))
            End Set
        End Property

        Public Property EditValue As Object
            Get
                Return _editValue
            End Get
            Set(value As Object)
                SetEditValue(NormalizeValue(value), True)
            End Set
        End Property

        ' Message of a failed validation; shown as a red mark with the message as its tooltip.
        Public Property ErrorText As String
            Get
                Return _errorText
            End Get
            Set(value As String)
                _errorText = If(value, "")
                If _errorText <> "" AndAlso _errorMark Is Nothing Then
                    _errorMark = New Label With {.Text = "!", .Dock = DockStyle.Right, .Width = 12, .BackColor = Color.Red, .ForeColor = Color.White,
                        .TextAlign = ContentAlignment.MiddleCenter, .Font = New Font(Font, FontStyle.Bold), .Cursor = Cursors.Default}
                    Controls.Add(_errorMark)
                    _errorMark.BringToFront()
                End If
                If _errorMark IsNot Nothing Then
                    _errorMark.Visible = _errorText <> ""
                    Tip.SetToolTip(_errorMark, _errorText)
                End If
            End Set
        End Property

        ' Raises Validating (and Validated when not cancelled) as leaving the editor would.
        Public Function DoValidate() As Boolean
            Dim e As New CancelEventArgs
            OnValidating(e)
            If Not e.Cancel Then OnValidated(EventArgs.Empty)
            Return Not e.Cancel
        End Function

        Friend Sub SetEditValue(value As Object, updateText As Boolean)
            Dim changed = Not Object.Equals(value, _editValue)
            _editValue = value
            If updateText Then
                Dim t = FormatEditValue(value)
                If t <> MyBase.Text Then
                    _syncing = True
                    Try
                        MyBase.Text = t
                    Finally
                        _syncing = False
                    End Try
                End If
            End If
            If changed Then OnEditValueChanged(EventArgs.Empty)
        End Sub

        Friend Overridable Function NormalizeValue(value As Object) As Object
            Return value
        End Function

        Friend Overridable Function FormatEditValue(value As Object) As String
            If value Is Nothing OrElse IsDBNull(value) Then Return ""
            Return value.ToString()
        End Function

        Friend Overridable Function ParseEditText(text As String) As Object
            Return text
        End Function

        Friend Overridable ReadOnly Property IsTextEditable As Boolean
            Get
                Return True
            End Get
        End Property

        Protected Overridable Sub OnEditValueChanged(e As EventArgs)
            RaiseEvent EditValueChanged(Me, e)
        End Sub

        Protected Overrides Sub OnCreateControl()
            MyBase.OnCreateControl()
            OnPropertiesChanged()
        End Sub

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            If Not _syncing Then SetEditValue(ParseEditText(Text), False)
        End Sub

        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            If Not Char.IsControl(e.KeyChar) AndAlso Not MyBase.ReadOnly Then
                Dim candidate = Text.Remove(SelectionStart, SelectionLength).Insert(SelectionStart, e.KeyChar)
                If Not Properties.Mask.AcceptsPrefix(candidate) OrElse Not AcceptsText(candidate) Then e.Handled = True
            End If
            MyBase.OnKeyPress(e)
        End Sub

        Friend Overridable Function AcceptsText(candidate As String) As Boolean
            Return True
        End Function

        Friend Overridable Sub OnPropertiesChanged()
            Dim locked = Properties.ReadOnly OrElse Not IsTextEditable
            MyBase.ReadOnly = locked
            If locked AndAlso Not Properties.ReadOnly Then BackColor = SystemColors.Window
            If Properties.MaxLength > 0 Then MaxLength = Properties.MaxLength
            If Properties.Appearance.Font IsNot Nothing Then Font = Properties.Appearance.Font
        End Sub
    End Class

    Public Class MemoEdit
        Inherits TextEdit

        Public Sub New()
            Multiline = True
            ScrollBars = ScrollBars.Vertical
            AcceptsReturn = True
        End Sub

        Friend Overrides Function CreateProperties() As RepositoryItemTextEdit
            Return New RepositoryItemMemoEdit
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemMemoEdit
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemMemoEdit)
            End Get
        End Property
    End Class

    ' Text editor with buttons at its right; a click on one raises ButtonClick.
    Public Class ButtonEdit
        Inherits TextEdit

        Private ReadOnly _parts As New List(Of EditorButtonPart)

        Public Event ButtonClick As ButtonPressedEventHandler

        Friend Overrides Function CreateProperties() As RepositoryItemTextEdit
            Return New RepositoryItemButtonEdit
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemButtonEdit
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemButtonEdit)
            End Get
        End Property

        Friend Overrides Sub OnPropertiesChanged()
            MyBase.OnPropertiesChanged()
            Dim wanted = WantedButtons()
            If wanted.Count = _parts.Count AndAlso wanted.TrueForAll(Function(b) _parts.Exists(Function(p) p.Button Is b)) Then Return
            For Each p In _parts
                Controls.Remove(p)
                p.Dispose()
            Next
            _parts.Clear()
            For Each b In wanted
                Dim part As New EditorButtonPart(b, TypeOf Me Is BaseSpinEdit)
                AddHandler part.MouseDown, AddressOf PartMouseDown
                AddHandler part.MouseUp, AddressOf PartMouseUp
                _parts.Add(part)
                Controls.Add(part)
            Next
        End Sub

        Friend Overrides ReadOnly Property IsTextEditable As Boolean
            Get
                Return Properties.TextEditStyle = TextEditStyles.Standard
            End Get
        End Property

        Friend Overridable Function WantedButtons() As List(Of EditorButton)
            Return New List(Of EditorButton)(Properties.Buttons)
        End Function

        ' Spin buttons act on press, other buttons on release over the button.
        Private Sub PartMouseDown(sender As Object, e As MouseEventArgs)
            If e.Button <> MouseButtons.Left OrElse Not Enabled Then Return
            If Not Focused Then Focus()
            Dim part = DirectCast(sender, EditorButtonPart)
            If part.IsSpin Then OnButtonPressed(part)
        End Sub

        Private Sub PartMouseUp(sender As Object, e As MouseEventArgs)
            Dim part = DirectCast(sender, EditorButtonPart)
            If e.Button <> MouseButtons.Left OrElse Not Enabled OrElse part.IsSpin OrElse Not part.ClientRectangle.Contains(e.Location) Then Return
            OnButtonPressed(part)
        End Sub

        Friend Overridable Sub OnButtonPressed(part As EditorButtonPart)
            OnButtonClick(New ButtonPressedEventArgs(part.Button))
        End Sub

        Protected Overridable Sub OnButtonClick(e As ButtonPressedEventArgs)
            RaiseEvent ButtonClick(Me, e)
        End Sub
    End Class

    Public Class BaseSpinEdit
        Inherits ButtonEdit
    End Class

    ' Numeric editor holding a Decimal; spin buttons, Up/Down keys and the wheel step it by one.
    Public Class SpinEdit
        Inherits BaseSpinEdit

        Private ReadOnly _spinButton As New EditorButton

        Friend Overrides Function CreateProperties() As RepositoryItemTextEdit
            Return New RepositoryItemSpinEdit
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemSpinEdit
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemSpinEdit)
            End Get
        End Property

        Public Property Value As Decimal
            Get
                Dim v = EditValue
                If v Is Nothing OrElse IsDBNull(v) Then Return 0D
                Return Convert.ToDecimal(v)
            End Get
            Set(v As Decimal)
                EditValue = v
            End Set
        End Property

        Friend Overrides Function WantedButtons() As List(Of EditorButton)
            Return New List(Of EditorButton) From {_spinButton}
        End Function

        Private Function Constrain(v As Decimal) As Decimal
            If Not Properties.IsFloatValue Then v = Math.Round(v, 0)
            If Properties.MinValue <> 0D OrElse Properties.MaxValue <> 0D Then
                v = Math.Max(Properties.MinValue, Math.Min(Properties.MaxValue, v))
            End If
            Return v
        End Function

        Friend Overrides Function FormatEditValue(value As Object) As String
            If value Is Nothing OrElse IsDBNull(value) Then Return ""
            Return Convert.ToDecimal(value).ToString(CultureInfo.CurrentCulture)
        End Function

        Friend Overrides Function ParseEditText(text As String) As Object
            Dim d As Decimal
            If Decimal.TryParse(text, NumberStyles.Number, CultureInfo.CurrentCulture, d) Then Return d
            Return 0D
        End Function

        Friend Overrides Function NormalizeValue(v As Object) As Object
            If v Is Nothing OrElse IsDBNull(v) OrElse (TypeOf v Is String AndAlso CStr(v).Trim() = "") Then Return 0D
            Return Constrain(Convert.ToDecimal(v))
        End Function

        Friend Overrides Function AcceptsText(candidate As String) As Boolean
            Dim nf = CultureInfo.CurrentCulture.NumberFormat
            For Each c In candidate
                If Char.IsDigit(c) OrElse nf.NegativeSign.Contains(c) OrElse nf.NumberGroupSeparator.Contains(c) Then Continue For
                If Properties.IsFloatValue AndAlso nf.NumberDecimalSeparator.Contains(c) Then Continue For
                Return False
            Next
            Return True
        End Function

        Private Sub Spin(delta As Decimal)
            If Properties.ReadOnly Then Return
            EditValue = Value + delta
            SelectAll()
        End Sub

        Friend Overrides Sub OnButtonPressed(part As EditorButtonPart)
            Spin(If(part.UpPressed, 1D, -1D))
        End Sub

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            If e.KeyCode = Keys.Up OrElse e.KeyCode = Keys.Down Then
                Spin(If(e.KeyCode = Keys.Up, 1D, -1D))
                e.Handled = True
            End If
            MyBase.OnKeyDown(e)
        End Sub

        Protected Overrides Sub OnMouseWheel(e As MouseEventArgs)
            If Focused Then Spin(Math.Sign(e.Delta))
            MyBase.OnMouseWheel(e)
        End Sub

        ' Shows the value in its normal form (limits and whole numbers applied) on leaving.
        Protected Overrides Sub OnLeave(e As EventArgs)
            EditValue = ParseEditText(Text)
            MyBase.OnLeave(e)
        End Sub
    End Class

    ' Editor with a drop-down shown under it, opened by its Combo button, Alt+Down or F4.
    Public Class PopupBaseEdit
        Inherits ButtonEdit

        Private _popup As ToolStripDropDown
        Private _closedAt As Date

        Friend Overridable Function CreatePopupControl() As Control
            Return Nothing
        End Function

        Friend ReadOnly Property PopupOpen As Boolean
            Get
                Return _popup IsNot Nothing AndAlso _popup.Visible
            End Get
        End Property

        Friend Sub ShowPopup()
            ' A click that closed the drop-down by pressing outside it does not open it again.
            If PopupOpen OrElse Properties.ReadOnly OrElse Not Enabled OrElse (Now - _closedAt).TotalMilliseconds < 300 Then Return
            Dim c = CreatePopupControl()
            If c Is Nothing Then Return
            Dim host As New ToolStripControlHost(c) With {.AutoSize = False, .Margin = Padding.Empty, .Padding = Padding.Empty, .Size = c.Size}
            _popup = New ToolStripDropDown With {.Padding = Padding.Empty, .AutoClose = True, .Font = c.Font}
            _popup.Items.Add(host)
            Dim dd = _popup
            AddHandler dd.Closed, Sub()
                                      _closedAt = Now
                                      BeginInvoke(New MethodInvoker(AddressOf dd.Dispose))
                                  End Sub
            _popup.Show(Me, New Point(0, Height))
        End Sub

        Friend Sub ClosePopup()
            If PopupOpen Then _popup.Close()
            _closedAt = Nothing
            If CanFocus Then Focus()
        End Sub

        Friend Overrides Sub OnButtonPressed(part As EditorButtonPart)
            If part.Button.Kind = ButtonPredefines.Combo Then
                If PopupOpen Then ClosePopup() Else ShowPopup()
            Else
                MyBase.OnButtonPressed(part)
            End If
        End Sub

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            If e.KeyCode = Keys.F4 OrElse (e.Alt AndAlso e.KeyCode = Keys.Down) Then
                ShowPopup()
                e.Handled = True
            End If
            MyBase.OnKeyDown(e)
        End Sub

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            If e.Button = MouseButtons.Left AndAlso Not IsTextEditable Then ShowPopup()
        End Sub

        ' A list of texts for the drop-down; picking one calls onPick with its index.
        Friend Function CreateList(texts As IList(Of String), selected As Integer, onPick As Action(Of Integer)) As Control
            Dim lb As New ListBox With {.IntegralHeight = False, .BorderStyle = BorderStyle.FixedSingle, .Font = Font}
            For Each t In texts
                lb.Items.Add(t)
            Next
            If selected >= 0 AndAlso selected < lb.Items.Count Then lb.SelectedIndex = selected
            lb.Size = New Size(Math.Max(Width, 60), Math.Min(Math.Max(texts.Count, 1), 12) * lb.ItemHeight + 4)
            AddHandler lb.MouseClick, Sub(s, e)
                                          Dim i = lb.IndexFromPoint(e.Location)
                                          If i < 0 Then Return
                                          ClosePopup()
                                          onPick(i)
                                      End Sub
            AddHandler lb.KeyDown, Sub(s, e)
                                       If e.KeyCode = Keys.Enter AndAlso lb.SelectedIndex >= 0 Then
                                           Dim i = lb.SelectedIndex
                                           ClosePopup()
                                           onPick(i)
                                       ElseIf e.KeyCode = Keys.Escape Then
                                           ClosePopup()
                                       End If
                                   End Sub
            Return lb
        End Function
    End Class

    ' Editor choosing one of Properties.Items; with DisableTextEditor/HideTextEditor nothing can be typed.
    Public Class ComboBoxEdit
        Inherits PopupBaseEdit

        Private _lastIndex As Integer = -1

        Public Event SelectedIndexChanged As EventHandler

        Friend Overrides Function CreateProperties() As RepositoryItemTextEdit
            Return New RepositoryItemComboBox
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemComboBox
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemComboBox)
            End Get
        End Property

        Public Property SelectedIndex As Integer
            Get
                Dim items = Properties.Items
                For i = 0 To items.Count - 1
                    If Object.Equals(items(i), EditValue) Then Return i
                Next
                If EditValue IsNot Nothing Then
                    For i = 0 To items.Count - 1
                        If items(i) IsNot Nothing AndAlso items(i).ToString() = EditValue.ToString() Then Return i
                    Next
                End If
                Return -1
            End Get
            Set(value As Integer)
                EditValue = If(value >= 0 AndAlso value < Properties.Items.Count, Properties.Items(value), Nothing)
            End Set
        End Property

        Protected Overrides Sub OnEditValueChanged(e As EventArgs)
            MyBase.OnEditValueChanged(e)
            Dim i = SelectedIndex
            If i <> _lastIndex Then
                _lastIndex = i
                RaiseEvent SelectedIndexChanged(Me, EventArgs.Empty)
            End If
        End Sub

        Friend Overrides Function CreatePopupControl() As Control
            Dim texts As New List(Of String)
            For Each it In Properties.Items
                texts.Add(If(it Is Nothing, "", it.ToString()))
            Next
            Return CreateList(texts, SelectedIndex, Sub(i) SelectedIndex = i)
        End Function

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            If Not e.Alt AndAlso (e.KeyCode = Keys.Up OrElse e.KeyCode = Keys.Down) AndAlso Not Properties.ReadOnly AndAlso Properties.Items.Count > 0 Then
                Dim i = SelectedIndex + If(e.KeyCode = Keys.Up, -1, 1)
                SelectedIndex = Math.Max(0, Math.Min(Properties.Items.Count - 1, i))
                e.Handled = True
            End If
            MyBase.OnKeyDown(e)
        End Sub
    End Class

    ' Date editor; DateTime is Date.MinValue while empty. The drop-down is a month calendar.
    Public Class DateEdit
        Inherits PopupBaseEdit

        Friend Overrides Function CreateProperties() As RepositoryItemTextEdit
            Return New RepositoryItemDateEdit
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemDateEdit
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemDateEdit)
            End Get
        End Property

        Public Property DateTime As Date
            Get
                Return If(TypeOf EditValue Is Date, CDate(EditValue), Date.MinValue)
            End Get
            Set(value As Date)
                EditValue = value
            End Set
        End Property

        Private ReadOnly Property DateFormat As String
            Get
                Dim f = Properties.DisplayFormat.FormatString
                If String.IsNullOrEmpty(f) Then f = Properties.Mask.EditMask
                Return If(String.IsNullOrEmpty(f), "d", f)
            End Get
        End Property

        Friend Overrides Function FormatEditValue(value As Object) As String
            If TypeOf value Is Date Then Return If(CDate(value) = Date.MinValue, "", CDate(value).ToString(DateFormat))
            Return MyBase.FormatEditValue(value)
        End Function

        Friend Overrides Function ParseEditText(text As String) As Object
            If text.Trim() = "" Then Return Nothing
            Dim d As Date
            If Date.TryParse(text, d) Then Return d
            Return EditValue
        End Function

        Protected Overrides Sub OnLeave(e As EventArgs)
            SetEditValue(EditValue, True)
            MyBase.OnLeave(e)
        End Sub

        Friend Overrides Function CreatePopupControl() As Control
            ' An 8 point font: Mono's calendar leaves out day numbers that do not fit their cells.
            Dim cal As New MonthCalendar With {.MaxSelectionCount = 1, .Font = New Font(Font.FontFamily, 8)}
            Dim current = DateTime
            If current > Date.MinValue Then cal.SetDate(current)
            AddHandler cal.DateSelected, Sub(s, e)
                                             Dim d = e.Start.Date
                                             If current > Date.MinValue Then d = d.Add(current.TimeOfDay)
                                             ClosePopup()
                                             EditValue = d
                                         End Sub
            Return cal
        End Function
    End Class

    ' Editor showing the DisplayMember of the data-source row whose ValueMember is EditValue.
    Public Class LookUpEdit
        Inherits PopupBaseEdit

        Friend Overrides Function CreateProperties() As RepositoryItemTextEdit
            Return New RepositoryItemLookUpEdit
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemLookUpEdit
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemLookUpEdit)
            End Get
        End Property

        Friend Overrides ReadOnly Property IsTextEditable As Boolean
            Get
                Return False
            End Get
        End Property

        Friend Overrides Function FormatEditValue(value As Object) As String
            If value Is Nothing OrElse IsDBNull(value) Then Return ""
            For Each r In Properties.GetRows()
                If Object.Equals(RepositoryItemLookUpEdit.GetField(r, Properties.ValueMember), value) Then
                    Return If(RepositoryItemLookUpEdit.GetField(r, Properties.DisplayMember), "").ToString()
                End If
            Next
            Return ""
        End Function

        Friend Overrides Function ParseEditText(text As String) As Object
            Return EditValue
        End Function

        Friend Overrides Sub OnPropertiesChanged()
            MyBase.OnPropertiesChanged()
            SetEditValue(EditValue, True)
        End Sub

        Friend Overrides Function CreatePopupControl() As Control
            Dim rows = Properties.GetRows()
            Dim cols As New List(Of LookUpColumnInfo)
            For Each c In Properties.Columns
                If c.Visible Then cols.Add(c)
            Next
            Dim texts As New List(Of String)
            Dim selected = -1
            For i = 0 To rows.Count - 1
                Dim r = rows(i)
                If Object.Equals(RepositoryItemLookUpEdit.GetField(r, Properties.ValueMember), EditValue) Then selected = i
                If cols.Count = 0 Then
                    texts.Add(If(RepositoryItemLookUpEdit.GetField(r, Properties.DisplayMember), "").ToString())
                Else
                    texts.Add(String.Join("  |  ", cols.ConvertAll(Function(c) c.Format.GetDisplayText(RepositoryItemLookUpEdit.GetField(r, c.FieldName)))))
                End If
            Next
            Return CreateList(texts, selected, Sub(i) EditValue = RepositoryItemLookUpEdit.GetField(rows(i), Properties.ValueMember))
        End Function
    End Class

End Namespace
