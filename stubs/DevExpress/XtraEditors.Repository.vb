' Stands in for DevExpress: the editors' settings objects (DevExpress.XtraEditors.Repository), their
' buttons, items and enums (DevExpress.XtraEditors.Controls) and input masks (DevExpress.XtraEditors.Mask).
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Text.RegularExpressions
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Mask

Namespace DevExpress.XtraEditors
    Public Enum PopupWidthMode
        UseEditorWidth = 1
    End Enum
End Namespace

Namespace DevExpress.XtraEditors.Controls

    Public Enum ButtonPredefines
        Ellipsis = 1
        Combo = 4
        Clear = 8
    End Enum

    Public Enum TextEditStyles
        Standard = 0
        DisableTextEditor = 1
        HideTextEditor = 2
    End Enum

    Public Enum EditValueChangedFiringMode
        [Default] = 0
        Buffered = 1
    End Enum

    Public Enum CheckStyles
        Standard3D = 0
        SvgRadioItem4 = &H100
        SvgRadioItem5 = &H200
    End Enum

    Public Enum CheckBoxStyle
        [Default] = 0
        SvgToggle1 = 1
    End Enum

    Public Enum ProgressViewStyle
        Solid = 1
    End Enum

    ' One button of a ButtonEdit.
    Public Class EditorButton
        Friend Owner As EditorButtonCollection

        Public Sub New()
            Me.New(ButtonPredefines.Ellipsis)
        End Sub

        Public Sub New(kind As ButtonPredefines)
            Me.Kind = kind
        End Sub

        Public Property Kind As ButtonPredefines

        Public ReadOnly Property Index As Integer
            Get
                Return If(Owner Is Nothing, -1, Owner.IndexOf(Me))
            End Get
        End Property
    End Class

    Public Class EditorButtonCollection
        Inherits Collection(Of EditorButton)
        Friend Event Changed As EventHandler

        Public Sub AddRange(buttons As EditorButton())
            For Each b In buttons
                Add(b)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As EditorButton)
            item.Owner = Me
            MyBase.InsertItem(index, item)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub SetItem(index As Integer, item As EditorButton)
            item.Owner = Me
            MyBase.SetItem(index, item)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
    End Class

    Public Class ButtonPressedEventArgs
        Inherits EventArgs

        Public Sub New(button As EditorButton)
            Me.Button = button
        End Sub

        Public ReadOnly Property Button As EditorButton
    End Class

    Public Delegate Sub ButtonPressedEventHandler(sender As Object, e As ButtonPressedEventArgs)

    Public Class ComboBoxItemCollection
        Inherits Collection(Of Object)

        Public Sub AddRange(items As Object())
            For Each it In items
                Add(it)
            Next
        End Sub
    End Class

    ' A column of a LookUpEdit's drop-down list.
    Public Class LookUpColumnInfo
        Friend ReadOnly FieldName As String
        Friend ReadOnly Caption As String
        Friend ReadOnly Width As Integer
        Friend ReadOnly Format As New FormatInfo
        Friend ReadOnly Visible As Boolean

        ''' <summary>
        ''' alignment, sortOrder and allowSort are ignored here, while DevExpress keeps them as the
        ''' column's Alignment, SortOrder and AllowSort. FieldName, Caption, Width and Visible are
        ''' readable only inside this assembly, not as the public properties DevExpress offers.
        ''' </summary>
        Public Sub New(fieldName As String, caption As String, width As Integer, formatType As FormatType, formatString As String,
                       visible As Boolean, alignment As HorzAlignment, sortOrder As DevExpress.Data.ColumnSortOrder, allowSort As DefaultBoolean)
            Me.FieldName = fieldName
            Me.Caption = caption
            Me.Width = width
            Format.FormatType = formatType
            Format.FormatString = formatString
            Me.Visible = visible
        End Sub
    End Class

    Public Class LookUpColumnInfoCollection
        Inherits Collection(Of LookUpColumnInfo)

        Public Sub AddRange(columns As LookUpColumnInfo())
            For Each c In columns
                Add(c)
            Next
        End Sub
    End Class

    Public Class CheckBoxOptions
        Public Property Style As CheckBoxStyle
    End Class

    Public Class CheckEditImageOptions
        Public Property ImageChecked As Image
        Public Property ImageUnchecked As Image
        Public Property ImageGrayed As Image
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Mask

    Public Enum MaskType
        None = 0
        RegEx = 4
    End Enum

    ' Input mask. A RegEx mask made of literals and character classes with quantifiers lets
    ' through only keystrokes that keep the text a possible beginning of a match.
    Public Class MaskProperties
        Private _editMask As String = ""
        Private _tokens As List(Of KeyValuePair(Of Regex, Integer()))
        Private _parsed As Boolean

        Public Property MaskType As MaskType
        Public Property ShowPlaceHolders As Boolean = True

        Public Property EditMask As String
            Get
                Return _editMask
            End Get
            Set(value As String)
                _editMask = If(value, "")
                _parsed = False
            End Set
        End Property

        Friend Function AcceptsPrefix(text As String) As Boolean
            If MaskType <> MaskType.RegEx OrElse _editMask = "" Then Return True
            If Not _parsed Then _tokens = ParseMask(_editMask) : _parsed = True
            If _tokens Is Nothing Then Return True
            Return Fits(text, 0, 0)
        End Function

        Private Function Fits(s As String, i As Integer, t As Integer) As Boolean
            If i = s.Length Then Return True
            If t = _tokens.Count Then Return False
            Dim rx = _tokens(t).Key, min = _tokens(t).Value(0), max = _tokens(t).Value(1)
            Dim j = i, n = 0
            Do
                If n >= min AndAlso Fits(s, j, t + 1) Then Return True
                If n = max OrElse Not rx.IsMatch(s(j).ToString()) Then Return False
                j += 1
                n += 1
                If j = s.Length Then Return True
            Loop
        End Function

        Private Shared Function ParseMask(mask As String) As List(Of KeyValuePair(Of Regex, Integer()))
            Dim list As New List(Of KeyValuePair(Of Regex, Integer()))
            Dim i = 0
            While i < mask.Length
                Dim pattern As String
                Dim c = mask(i)
                If c = "["c Then
                    Dim k = i + 1
                    While k < mask.Length AndAlso mask(k) <> "]"c
                        If mask(k) = "\"c Then k += 1
                        k += 1
                    End While
                    If k >= mask.Length Then Return Nothing
                    pattern = mask.Substring(i, k - i + 1)
                    i = k + 1
                ElseIf c = "\"c AndAlso i + 1 < mask.Length Then
                    pattern = mask.Substring(i, 2)
                    i += 2
                ElseIf "(){}|*+?^$".IndexOf(c) >= 0 Then
                    ' Groups, alternation, anchors or a quantifier with nothing before it make
                    ' ParseMask return Nothing, and AcceptsPrefix then lets any text through.
                    ' DevExpress enforces the full regular-expression syntax in its RegEx masks.
                    Return Nothing
                Else
                    pattern = If(c = "."c, ".", Regex.Escape(c.ToString()))
                    i += 1
                End If
                Dim min = 1, max = 1
                If i < mask.Length Then
                    Select Case mask(i)
                        Case "?"c : min = 0 : i += 1
                        Case "*"c : min = 0 : max = Integer.MaxValue : i += 1
                        Case "+"c : max = Integer.MaxValue : i += 1
                        Case "{"c
                            Dim k = mask.IndexOf("}"c, i)
                            If k < 0 Then Return Nothing
                            Dim parts = mask.Substring(i + 1, k - i - 1).Split(","c)
                            If Not Integer.TryParse(parts(0), min) Then Return Nothing
                            max = min
                            If parts.Length > 1 Then max = If(parts(1).Trim() = "", Integer.MaxValue, CInt(parts(1)))
                            i = k + 1
                    End Select
                End If
                list.Add(New KeyValuePair(Of Regex, Integer())(New Regex("^" & pattern & "$"), {min, max}))
            End While
            Return list
        End Function
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Repository

    ' Settings of an editor; the owning editor listens to PropertiesChanged and applies them.
    Public Class RepositoryItem
        Inherits Component
        Implements ISupportInitialize

        Private _readOnly As Boolean
        Friend Event PropertiesChanged As EventHandler

        Public Sub New()
            AddHandler Appearance.Changed, Sub() OnChanged()
        End Sub

        Public Property Name As String = ""
        Public ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property DisplayFormat As New FormatInfo
        Public ReadOnly Property EditFormat As New FormatInfo

        Public Property [ReadOnly] As Boolean
            Get
                Return _readOnly
            End Get
            Set(value As Boolean)
                _readOnly = value
                OnChanged()
            End Set
        End Property

        Friend Sub OnChanged()
            RaiseEvent PropertiesChanged(Me, EventArgs.Empty)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            OnChanged()
        End Sub
    End Class

    Public Class RepositoryItemTextEdit
        Inherits RepositoryItem
        Private _maxLength As Integer

        Public ReadOnly Property Mask As New MaskProperties

        Public Property MaxLength As Integer
            Get
                Return _maxLength
            End Get
            Set(value As Integer)
                _maxLength = value
                OnChanged()
            End Set
        End Property
    End Class

    Public Class RepositoryItemMemoEdit
        Inherits RepositoryItemTextEdit
    End Class

    Public Class RepositoryItemButtonEdit
        Inherits RepositoryItemTextEdit
        Private _textEditStyle As TextEditStyles

        Public Sub New()
            AddHandler Buttons.Changed, Sub() OnChanged()
        End Sub

        Public ReadOnly Property Buttons As New EditorButtonCollection

        Public Property TextEditStyle As TextEditStyles
            Get
                Return _textEditStyle
            End Get
            Set(value As TextEditStyles)
                _textEditStyle = value
                OnChanged()
            End Set
        End Property
    End Class

    Public Class RepositoryItemSpinEdit
        Inherits RepositoryItemButtonEdit

        Public Property IsFloatValue As Boolean = True
        Public Property MinValue As Decimal
        Public Property MaxValue As Decimal
    End Class

    Public Class RepositoryItemPopupBase
        Inherits RepositoryItemButtonEdit
    End Class

    Public Class RepositoryItemComboBox
        Inherits RepositoryItemPopupBase

        Public ReadOnly Property Items As New ComboBoxItemCollection
        Public Property EditValueChangedFiringMode As EditValueChangedFiringMode
    End Class

    Public Class RepositoryItemDateEdit
        Inherits RepositoryItemPopupBase

        Public Property CalendarTimeEditing As DefaultBoolean = DefaultBoolean.Default
        Public ReadOnly Property CalendarTimeProperties As New RepositoryItemButtonEdit
    End Class

    Public Class RepositoryItemLookUpEdit
        Inherits RepositoryItemPopupBase
        Private _dataSource As Object
        Private _valueMember As String = ""
        Private _displayMember As String = ""

        Public ReadOnly Property Columns As New LookUpColumnInfoCollection
        Public Property PopupWidthMode As PopupWidthMode

        Public Property DataSource As Object
            Get
                Return _dataSource
            End Get
            Set(value As Object)
                _dataSource = value
                OnChanged()
            End Set
        End Property

        Public Property ValueMember As String
            Get
                Return _valueMember
            End Get
            Set(value As String)
                _valueMember = If(value, "")
                OnChanged()
            End Set
        End Property

        Public Property DisplayMember As String
            Get
                Return _displayMember
            End Get
            Set(value As String)
                _displayMember = If(value, "")
                OnChanged()
            End Set
        End Property

        ' Rows of the data source with their value and display text.
        Friend Function GetRows() As List(Of Object)
            Dim rows As New List(Of Object)
            Dim list = TryCast(ListBindingHelper.GetList(_dataSource), IList)
            If list IsNot Nothing Then
                For Each r In list
                    rows.Add(r)
                Next
            End If
            Return rows
        End Function

        Friend Shared Function GetField(row As Object, member As String) As Object
            If row Is Nothing OrElse String.IsNullOrEmpty(member) Then Return row
            Dim pd = TypeDescriptor.GetProperties(row).Find(member, True)
            Return If(pd Is Nothing, Nothing, pd.GetValue(row))
        End Function
    End Class

    Public Class RepositoryItemCheckEdit
        Inherits RepositoryItem
        Private _caption As String = ""

        Public Property AutoHeight As Boolean = True
        Public Property ValueChecked As Object = True
        Public Property ValueUnchecked As Object = False
        Public Property ValueGrayed As Object
        Public Property DisplayValueChecked As String = ""
        Public Property DisplayValueUnchecked As String = ""
        Public Property DisplayValueGrayed As String = ""
        Public Property CheckStyle As CheckStyles
        Public ReadOnly Property CheckBoxOptions As New CheckBoxOptions
        Public ReadOnly Property ImageOptions As New CheckEditImageOptions

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = If(value, "")
                OnChanged()
            End Set
        End Property
    End Class

    Public Class RepositoryItemPictureEdit
        Inherits RepositoryItem
    End Class

    Public Class RepositoryItemProgressBar
        Inherits RepositoryItem

        Public Property ProgressViewStyle As ProgressViewStyle
        Public Property ShowTitle As Boolean
    End Class

End Namespace
