' Small stand-in for the DevExpress WinForms controls (which can't be had here), built on plain
' System.Windows.Forms: the shared DevExpress.Utils and DevExpress.Data types the forms use
' (alignment and format enums, appearance, display format, image options) and a small collection
' that tells its owner when it changes. Appearance values are only kept, except where a control
' applies them (labels and panels use font, colours and text alignment).
Imports System.Collections.ObjectModel
Imports System.Drawing
Imports System.Globalization
Imports System.Windows.Forms

Namespace Global.DevExpress.Utils

    Public Enum HorzAlignment
        [Default]
        Near
        Center
        Far
    End Enum

    Public Enum VertAlignment
        [Default]
        Top
        Center
        Bottom
    End Enum

    Public Enum FormatType
        None
        Numeric
        DateTime
        Custom
    End Enum

    Public Enum DefaultBoolean
        [True]
        [False]
        [Default]
    End Enum

    Public Enum ToolTipAnchor
        [Default]
        Cursor
        [Object]
    End Enum

    Public Enum GroupElementLocation
        [Default]
        BeforeText
        AfterText
    End Enum

    ''' <summary>A key combination; only kept.</summary>
    Public Class KeyShortcut
        Public Sub New(key As Keys)
            Me.Key = key
        End Sub
        Public ReadOnly Property Key As Keys
    End Class

    Public Class AppearanceOptions
        Private ReadOnly Owner As AppearanceObject
        Friend Sub New(owner As AppearanceObject)
            Me.Owner = owner
        End Sub
        Public Property UseFont As Boolean
        Public Property UseForeColor As Boolean
        Public Property UseBackColor As Boolean
        Public Property UseImage As Boolean
        Private _useTextOptions As Boolean
        Public Property UseTextOptions As Boolean
            Get
                Return _useTextOptions
            End Get
            Set(value As Boolean)
                _useTextOptions = value
                Owner.RaiseChanged()
            End Set
        End Property
    End Class

    Public Class TextOptions
        Private ReadOnly Owner As AppearanceObject
        Private _h As HorzAlignment
        Private _v As VertAlignment
        Friend Sub New(owner As AppearanceObject)
            Me.Owner = owner
        End Sub
        Public Property HAlignment As HorzAlignment
            Get
                Return _h
            End Get
            Set(value As HorzAlignment)
                _h = value
                Owner.RaiseChanged()
            End Set
        End Property
        Public Property VAlignment As VertAlignment
            Get
                Return _v
            End Get
            Set(value As VertAlignment)
                _v = value
                Owner.RaiseChanged()
            End Set
        End Property

        ''' <summary>The alignment as a Label's TextAlign (near/top when left at Default).</summary>
        Friend Function ToContentAlignment() As ContentAlignment
            Dim row As Integer = If(_v = VertAlignment.Center, 1, If(_v = VertAlignment.Bottom, 2, 0))
            Dim col As Integer = If(_h = HorzAlignment.Center, 1, If(_h = HorzAlignment.Far, 2, 0))
            Dim all As ContentAlignment() = {ContentAlignment.TopLeft, ContentAlignment.TopCenter, ContentAlignment.TopRight,
                                             ContentAlignment.MiddleLeft, ContentAlignment.MiddleCenter, ContentAlignment.MiddleRight,
                                             ContentAlignment.BottomLeft, ContentAlignment.BottomCenter, ContentAlignment.BottomRight}
            Return all(row * 3 + col)
        End Function
    End Class

    ''' <summary>
    ''' Font, colours, image and text alignment of an element. Kept as given; a control that wants
    ''' them listens to Changed and calls ApplyTo.
    ''' </summary>
    Public Class AppearanceObject
        Private _font As Font
        Private _foreColor As Color = Color.Empty
        Private _backColor As Color = Color.Empty
        Friend Event Changed As EventHandler

        Public Sub New()
            Options = New AppearanceOptions(Me)
            TextOptions = New TextOptions(Me)
        End Sub

        Public ReadOnly Property Options As AppearanceOptions
        Public ReadOnly Property TextOptions As TextOptions
        Public Property Image As Image

        Public Property Font As Font
            Get
                Return _font
            End Get
            Set(value As Font)
                _font = value
                RaiseChanged()
            End Set
        End Property

        Public Property ForeColor As Color
            Get
                Return _foreColor
            End Get
            Set(value As Color)
                _foreColor = value
                RaiseChanged()
            End Set
        End Property

        Public Property BackColor As Color
            Get
                Return _backColor
            End Get
            Set(value As Color)
                _backColor = value
                RaiseChanged()
            End Set
        End Property

        Friend Sub RaiseChanged()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        ''' <summary>Puts the font and colours that were set onto the control.</summary>
        Friend Sub ApplyTo(c As Control)
            Try
                If _font IsNot Nothing Then c.Font = _font
                If Not _foreColor.IsEmpty Then c.ForeColor = _foreColor
                If Not _backColor.IsEmpty Then c.BackColor = _backColor
            Catch ex As ArgumentException
                ' A colour the control can't show (e.g. transparent) is left out.
            End Try
        End Sub
    End Class

    Public Class SerializableAppearanceObject
        Inherits AppearanceObject
    End Class

    ''' <summary>How a value is shown: FormatType and FormatString ("n2", "G", or "{0:...}").</summary>
    Public Class FormatInfo
        Private _type As FormatType
        Private _format As String = ""
        Friend Event Changed As EventHandler

        Public Property FormatType As FormatType
            Get
                Return _type
            End Get
            Set(value As FormatType)
                _type = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property FormatString As String
            Get
                Return _format
            End Get
            Set(value As String)
                _format = If(value, "")
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        ''' <summary>The value as text under this format ("" for Nothing/DBNull).</summary>
        Friend Function Format(value As Object) As String
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return ""
            If _type <> FormatType.None AndAlso _format <> "" Then
                Try
                    If _format.Contains("{") Then Return String.Format(CultureInfo.CurrentCulture, _format, value)
                    Dim f = TryCast(value, IFormattable)
                    If f IsNot Nothing Then Return f.ToString(_format, CultureInfo.CurrentCulture)
                Catch ex As FormatException
                End Try
            End If
            Return Convert.ToString(value, CultureInfo.CurrentCulture)
        End Function
    End Class

    ''' <summary>An image (and, for bar items, a large image) of an element.</summary>
    Public Class ImageOptions
        Private _image As Image
        Friend Event Changed As EventHandler

        Public Property Image As Image
            Get
                Return _image
            End Get
            Set(value As Image)
                _image = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        ''' <summary>The image at most 16x16, for small buttons.</summary>
        Friend Function SmallImage() As Image
            If _image Is Nothing Then Return Nothing
            If _image.Width <= 16 AndAlso _image.Height <= 16 Then Return _image
            Try
                Return New Bitmap(_image, New Size(16, 16))
            Catch ex As Exception
                Return Nothing
            End Try
        End Function
    End Class

    ''' <summary>
    ''' A list whose owner hears of added and removed items (the column, button and item lists).
    ''' </summary>
    Public Class NotifyingCollection(Of T)
        Inherits Collection(Of T)

        Friend Event ItemAdded(item As T)
        Friend Event ItemRemoved(item As T)
        Friend Event Changed As EventHandler

        Public Sub AddRange(items As IEnumerable(Of T))
            For Each i In items
                Add(i)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As T)
            MyBase.InsertItem(index, item)
            RaiseEvent ItemAdded(item)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub SetItem(index As Integer, item As T)
            Dim old = Me(index)
            MyBase.SetItem(index, item)
            RaiseEvent ItemRemoved(old)
            RaiseEvent ItemAdded(item)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            Dim old = Me(index)
            MyBase.RemoveItem(index)
            RaiseEvent ItemRemoved(old)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub ClearItems()
            Dim old = Me.ToList()
            MyBase.ClearItems()
            For Each i In old
                RaiseEvent ItemRemoved(i)
            Next
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
    End Class

End Namespace

Namespace Global.DevExpress.Utils.Drawing
    Public Enum ImageLayoutMode
        [Default]
        Stretch
        Squeeze
        ZoomInside
    End Enum
End Namespace

Namespace Global.DevExpress.Data
    Public Enum SummaryItemType
        Sum
        Min
        Max
        Count
        Average
        Custom
        None
    End Enum
End Namespace
