' Stands in for DevExpress: DevExpress.Utils (enums, appearance, format, images, super tooltips),
' DevExpress.Data (enums) and DevExpress.LookAndFeel (DefaultLookAndFeel), on plain System.Windows.Forms.
Imports System.ComponentModel

Namespace DevExpress.Utils

    Public Enum DefaultBoolean
        [True] = 0
        [False] = 1
        [Default] = 2
    End Enum

    Public Enum FormatType
        None = 0
        Numeric = 1
        DateTime = 2
        Custom = 3
    End Enum

    Public Enum HorzAlignment
        [Default] = 0
        Center = 2
        Far = 3
    End Enum

    Public Class AppearanceOptions
        Public Property UseForeColor As Boolean
        Public Property UseTextOptions As Boolean
        Public Property UseFont As Boolean
        Public Property UseImage As Boolean
    End Class

    Public Class TextOptions
        Private _hAlignment As HorzAlignment
        Friend Owner As AppearanceObject
        Public Property HAlignment As HorzAlignment
            Get
                Return _hAlignment
            End Get
            Set(value As HorzAlignment)
                _hAlignment = value
                Owner?.RaiseChanged()
            End Set
        End Property
    End Class

    ' Colours, font and image of an element; owners listen to Changed to repaint.
    Public Class AppearanceObject
        Private _foreColor As Color = Color.Empty
        Private _backColor As Color = Color.Empty
        Private _backColor2 As Color = Color.Empty
        Private _font As Font
        Private _image As Image
        Friend Event Changed As EventHandler

        Public Sub New()
            TextOptions = New TextOptions With {.Owner = Me}
        End Sub

        Public ReadOnly Property Options As New AppearanceOptions
        Public ReadOnly Property TextOptions As TextOptions

        Public Property ForeColor As Color
            Get
                Return _foreColor
            End Get
            Set(value As Color)
                _foreColor = value
                Options.UseForeColor = True
                RaiseChanged()
            End Set
        End Property

        Public Property BackColor As Color
            Get
                Return _backColor
            End Get
            Set(value As Color)
                ' Assigning BackColor here raises Changed but turns on no Use option, because this
                ' stub has no UseBackColor, while DevExpress switches UseBackColor on when a back
                ' colour is assigned.
                _backColor = value
                RaiseChanged()
            End Set
        End Property

        Public Property BackColor2 As Color
            Get
                Return _backColor2
            End Get
            Set(value As Color)
                _backColor2 = value
                RaiseChanged()
            End Set
        End Property

        Public Property Font As Font
            Get
                Return _font
            End Get
            Set(value As Font)
                ' Assigning Font here leaves Options.UseFont as it was, unlike DevExpress, which
                ' sets UseFont to True when a font is assigned.
                _font = value
                RaiseChanged()
            End Set
        End Property

        Public Property Image As Image
            Get
                Return _image
            End Get
            Set(value As Image)
                _image = value
                RaiseChanged()
            End Set
        End Property

        Friend Sub RaiseChanged()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
    End Class

    ' How a value is turned into display text.
    Public Class FormatInfo
        Public Property FormatType As FormatType
        Public Property FormatString As String = ""

        Friend Function GetDisplayText(value As Object) As String
            If value Is Nothing OrElse IsDBNull(value) Then Return ""
            If FormatType = FormatType.None OrElse String.IsNullOrEmpty(FormatString) Then Return value.ToString()
            Try
                If FormatString.Contains("{") Then Return String.Format(FormatString, value)
                Dim f = TryCast(value, IFormattable)
                If f IsNot Nothing Then Return f.ToString(FormatString, Nothing)
            Catch ex As FormatException
            End Try
            Return value.ToString()
        End Function
    End Class

    ' Serialized image list as stored in resources; the stand-in resources hold none.
    Public Class ImageCollectionStreamer
    End Class

    Public Class ImageCollection
        Inherits Component
        Implements ISupportInitialize

        Private _stream As ImageCollectionStreamer

        Public Sub New(Optional container As IContainer = Nothing)
            Images = New ImageItems(Me)
            container?.Add(Me)
        End Sub

        Public ReadOnly Property Images As ImageItems
        Public Property ImageSize As New Size(16, 16)

        Public Property ImageStream As ImageCollectionStreamer
            Get
                Return _stream
            End Get
            Set(value As ImageCollectionStreamer)
                _stream = value
                ' Assigning a stream here only empties the image list, while DevExpress loads the
                ' streamer's images into the collection.
                Images.List.Clear()
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ' Images of the collection; a key set for a missing image gets a blank placeholder.
        Public Class ImageItems
            Friend ReadOnly List As New List(Of Image)
            Private ReadOnly _owner As ImageCollection

            Friend Sub New(owner As ImageCollection)
                _owner = owner
            End Sub

            Default Public ReadOnly Property Item(index As Integer) As Image
                Get
                    Return List(index)
                End Get
            End Property

            ''' <summary>
            ''' The name is ignored here, whereas DevExpress stores it as the key of the image at
            ''' that index. To keep the index usable, this stub pads the list with blank bitmaps of
            ''' ImageSize, at least 1 by 1 pixel.
            ''' </summary>
            Public Sub SetKeyName(index As Integer, name As String)
                While List.Count <= index
                    List.Add(New Bitmap(Math.Max(1, _owner.ImageSize.Width), Math.Max(1, _owner.ImageSize.Height)))
                End While
            End Sub
        End Class
    End Class

    Public MustInherit Class BaseToolTipItem
    End Class

    Public Class ToolTipItem
        Inherits BaseToolTipItem
        Public Property Text As String = ""
        Public Property LeftIndent As Integer
    End Class

    Public Class ToolTipTitleItem
        Inherits ToolTipItem
    End Class

    Public Class ToolTipSeparatorItem
        Inherits BaseToolTipItem
    End Class

    ' A tooltip of title, items and separators; ToString gives the plain text shown.
    Public Class SuperToolTip
        Public ReadOnly Property Items As New List(Of BaseToolTipItem)

        Public Overrides Function ToString() As String
            Dim parts As New List(Of String)
            For Each it In Items
                Dim t = TryCast(it, ToolTipItem)
                If t IsNot Nothing AndAlso t.Text <> "" Then parts.Add(t.Text)
            Next
            Return String.Join(Environment.NewLine, parts)
        End Function
    End Class

End Namespace

Namespace DevExpress.Utils.Drawing
    <Flags>
    Public Enum ObjectState
        Disabled = 8
    End Enum
End Namespace

Namespace DevExpress.Utils.Behaviors
    Public Class BehaviorManager
        Inherits Component
        Implements ISupportInitialize

        Public Sub New(container As IContainer)
            container?.Add(Me)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace

Namespace DevExpress.Data
    Public Enum ColumnSortOrder
        None = 0
    End Enum

    Public Enum SummaryItemType
        Sum = 0
        Custom = 6
    End Enum
End Namespace

Namespace DevExpress.LookAndFeel
    Public Class UserLookAndFeel
        Public Property SkinName As String = ""
    End Class

    ' The application skin; the stand-in draws with the system look, so the name is only kept.
    Public Class DefaultLookAndFeel
        Inherits Component

        Public Sub New(Optional container As IContainer = Nothing)
            container?.Add(Me)
        End Sub

        Public ReadOnly Property LookAndFeel As New UserLookAndFeel
    End Class
End Namespace
