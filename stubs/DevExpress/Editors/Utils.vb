' Stand-in for DevExpress.Utils (not the real library): appearance settings, formats, image collections
' and tool tips, written from the calls in GARLAVIO and QuaveDor. Built on Windows Forms.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Globalization
Imports System.IO
Imports System.Windows.Forms

Namespace DevExpress.Utils

    Public Enum DefaultBoolean
        [True] = 0
        [False] = 1
        [Default] = 2
    End Enum

    Public Enum HorzAlignment
        [Default] = 0
        Near = 1
        Center = 2
        Far = 3
    End Enum

    Public Enum VertAlignment
        [Default] = 0
        Top = 1
        Center = 2
        Bottom = 3
    End Enum

    Public Enum WordWrap
        [Default] = 0
        Wrap = 1
        NoWrap = 2
    End Enum

    Public Enum Trimming
        [Default] = 0
        None = 1
        Character = 2
        Word = 3
        EllipsisCharacter = 4
        EllipsisWord = 5
        EllipsisPath = 6
    End Enum

    Public Enum FormatType
        None = 0
        Numeric = 1
        DateTime = 2
        Custom = 3
    End Enum

    Public Enum Locations
        [Default] = 0
        Top = 1
        Bottom = 2
        Left = 3
        Right = 4
    End Enum

    Public Enum ToolTipType
        [Default] = 0
        Standard = 1
        SuperTip = 2
    End Enum

    ' How a value is shown: FormatString is either a composite format ("{0:n2}") or a plain one ("n2").
    ' A change is told (Changed), so that what shows the value shows it anew.
    Public Class FormatInfo
        Private mFormatType As FormatType = FormatType.None
        Private mFormatString As String = ""
        Public Event Changed As EventHandler

        Public Property FormatType As FormatType
            Get
                Return mFormatType
            End Get
            Set(ByVal value As FormatType)
                mFormatType = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property FormatString As String
            Get
                Return mFormatString
            End Get
            Set(ByVal value As String)
                mFormatString = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Public Function GetDisplayText(ByVal value As Object) As String
            If value Is Nothing OrElse IsDBNull(value) Then Return ""
            If String.IsNullOrEmpty(FormatString) OrElse FormatType = FormatType.None Then Return Convert.ToString(value, CultureInfo.CurrentCulture)
            Try
                If FormatString.Contains("{") Then Return String.Format(CultureInfo.CurrentCulture, FormatString, value)
                Dim f As IFormattable = TryCast(value, IFormattable)
                If f IsNot Nothing Then Return f.ToString(FormatString, CultureInfo.CurrentCulture)
            Catch ex As FormatException
            End Try
            Return Convert.ToString(value, CultureInfo.CurrentCulture)
        End Function

        Public Overrides Function ToString() As String
            Return FormatString
        End Function
    End Class

    Public Class TextOptions
        Private mHAlignment As HorzAlignment = HorzAlignment.Default
        Public Event Changed As EventHandler
        Public Property HAlignment As HorzAlignment
            Get
                Return mHAlignment
            End Get
            Set(ByVal value As HorzAlignment)
                mHAlignment = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property
        Public Property VAlignment As VertAlignment = VertAlignment.Default
        Public Property WordWrap As WordWrap = WordWrap.Default
        Public Property Trimming As Trimming = Trimming.Default
    End Class

    Public Class AppearanceOptions
        Public Property UseFont As Boolean
        Public Property UseBackColor As Boolean
        Public Property UseTextOptions As Boolean
    End Class

    ' Appearance settings, kept; a change of what a grid column draws (font, colours, gradient, alignment)
    ' is told (Changed), so that the column shows it at once.
    Public Class AppearanceObject
        Private ReadOnly mOptions As New AppearanceOptions
        Private ReadOnly mTextOptions As New TextOptions
        Private mFont As Font
        Private mForeColor, mBackColor, mBackColor2 As Color
        Private mGradientMode As Drawing2D.LinearGradientMode = Drawing2D.LinearGradientMode.Horizontal
        Public Event Changed As EventHandler

        Public Sub New()
            AddHandler mTextOptions.Changed, AddressOf OnChanged
        End Sub

        Private Sub OnChanged(ByVal sender As Object, ByVal e As EventArgs)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Public Property Font As Font
            Get
                Return mFont
            End Get
            Set(ByVal value As Font)
                ' This setter leaves Options.UseFont as it was. DevExpress, by contrast, also
                ' turns on Options.UseFont when Font is assigned.
                mFont = value
                OnChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property ForeColor As Color
            Get
                Return mForeColor
            End Get
            Set(ByVal value As Color)
                mForeColor = value
                OnChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property BackColor As Color
            Get
                Return mBackColor
            End Get
            Set(ByVal value As Color)
                ' This setter leaves Options.UseBackColor as it was. DevExpress, by contrast, also
                ' turns on Options.UseBackColor when BackColor is assigned.
                mBackColor = value
                OnChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property BackColor2 As Color
            Get
                Return mBackColor2
            End Get
            Set(ByVal value As Color)
                mBackColor2 = value
                OnChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property GradientMode As Drawing2D.LinearGradientMode
            Get
                Return mGradientMode
            End Get
            Set(ByVal value As Drawing2D.LinearGradientMode)
                mGradientMode = value
                OnChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property Image As Image
        Public ReadOnly Property Options As AppearanceOptions
            Get
                Return mOptions
            End Get
        End Property
        Public ReadOnly Property TextOptions As TextOptions
            Get
                Return mTextOptions
            End Get
        End Property
    End Class

    Public Class AppearanceObjectEx
        Inherits AppearanceObject
    End Class

    ' The images of an ImageCollection, with the key names the designer gives them.
    ' The collections of the stand-in: a Collection that the designers fill with AddRange.
    Public Class RangeCollection(Of T)
        Inherits System.Collections.ObjectModel.Collection(Of T)

        Public Sub AddRange(ByVal values As IEnumerable(Of T))
            For Each v As T In values
                Add(v)
            Next
        End Sub
    End Class

    Public Class Images
        Inherits RangeCollection(Of Image)
        Private ReadOnly mKeys As New Dictionary(Of Integer, String)

        Public Sub SetKeyName(ByVal index As Integer, ByVal name As String)
            mKeys(index) = name
        End Sub

        Public Overloads Function IndexOf(ByVal name As String) As Integer
            For Each kv As KeyValuePair(Of Integer, String) In mKeys
                If String.Equals(kv.Value, name, StringComparison.OrdinalIgnoreCase) Then Return kv.Key
            Next
            Return -1
        End Function

        Default Public Overloads ReadOnly Property Item(ByVal name As String) As Image
            Get
                Dim i As Integer = IndexOf(name)
                If i < 0 OrElse i >= Count Then Return Nothing
                Return Me(i)
            End Get
        End Property
    End Class

    ' Contract with the .resx files: the designer does
    '   x.ImageStream = CType(resources.GetObject("x.ImageStream"), ImageCollectionStreamer)
    ' The .resx entry is a byte array (type="DevExpress.Utils.ImageCollectionStreamer, DevExpress.XtraEditors",
    ' mimetype="application/x-microsoft.net.object.bytearray.base64"), turned into a streamer by the
    ' TypeConverter below (System.Resources.Extensions reads preserialized resources through it).
    ' The bytes are a sequence of records, each a 4-byte little-endian length followed by that many bytes
    ' of a PNG image; assigning the streamer to ImageCollection.ImageStream fills the collection with those
    ' images in order.
    <TypeConverter(GetType(ImageCollectionStreamerConverter))>
    Public Class ImageCollectionStreamer
        Private ReadOnly mImages As New List(Of Image)

        Public Sub New()
        End Sub

        Public Sub New(ByVal data As Byte())
            Dim pos As Integer = 0
            Do While data IsNot Nothing AndAlso pos + 4 <= data.Length
                Dim n As Integer = BitConverter.ToInt32(data, pos)
                pos += 4
                If n < 0 OrElse pos + n > data.Length Then Exit Do
                Using ms As New MemoryStream(data, pos, n)
                    mImages.Add(New Bitmap(Image.FromStream(ms)))
                End Using
                pos += n
            Loop
        End Sub

        Public ReadOnly Property Images As List(Of Image)
            Get
                Return mImages
            End Get
        End Property
    End Class

    Public Class ImageCollectionStreamerConverter
        Inherits TypeConverter

        Public Overrides Function CanConvertFrom(ByVal context As ITypeDescriptorContext, ByVal sourceType As Type) As Boolean
            Return sourceType Is GetType(Byte()) OrElse MyBase.CanConvertFrom(context, sourceType)
        End Function

        Public Overrides Function ConvertFrom(ByVal context As ITypeDescriptorContext, ByVal culture As CultureInfo, ByVal value As Object) As Object
            If TypeOf value Is Byte() Then Return New ImageCollectionStreamer(DirectCast(value, Byte()))
            Return MyBase.ConvertFrom(context, culture, value)
        End Function
    End Class

    Public Class ImageCollection
        Inherits Component
        Implements ISupportInitialize

        Private ReadOnly mImages As New Images
        Private mStream As ImageCollectionStreamer

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public ReadOnly Property Images As Images
            Get
                Return mImages
            End Get
        End Property

        Public Property ImageSize As Size = New Size(16, 16)

        Public Property ImageStream As ImageCollectionStreamer
            Get
                Return mStream
            End Get
            Set(ByVal value As ImageCollectionStreamer)
                mStream = value
                mImages.Clear()
                If value IsNot Nothing Then mImages.AddRange(value.Images)
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ' Gets an image from an ImageCollection, a WinForms ImageList or a list of images.
    Public NotInheritable Class ImageCollectionHelper
        Private Sub New()
        End Sub

        Public Shared Function GetImage(ByVal images As Object, ByVal index As Integer) As Image
            If images Is Nothing OrElse index < 0 Then Return Nothing
            If TypeOf images Is ImageCollection Then
                Dim c As Images = DirectCast(images, ImageCollection).Images
                If index < c.Count Then Return c(index)
            ElseIf TypeOf images Is ImageList Then
                Dim l As ImageList = DirectCast(images, ImageList)
                If index < l.Images.Count Then Return l.Images(index)
            ElseIf TypeOf images Is IList(Of Image) Then
                Dim l As IList(Of Image) = DirectCast(images, IList(Of Image))
                If index < l.Count Then Return l(index)
            End If
            Return Nothing
        End Function
    End Class

    Public Class BaseToolTipItem
    End Class

    Public Class ToolTipItem
        Inherits BaseToolTipItem
        Private ReadOnly mAppearance As New AppearanceObject
        Public Property Text As String = ""
        Public Property LeftIndent As Integer
        Public Property Image As Image
        Public ReadOnly Property Appearance As AppearanceObject
            Get
                Return mAppearance
            End Get
        End Property
    End Class

    Public Class ToolTipTitleItem
        Inherits ToolTipItem
    End Class

    Public Class ToolTipSeparatorItem
        Inherits BaseToolTipItem
    End Class

    Public Class ToolTipItemCollection
        Inherits System.Collections.ObjectModel.Collection(Of BaseToolTipItem)
    End Class

    ' A tool tip of several items; its text is the items' texts, one a line.
    Public Class SuperToolTip
        Private ReadOnly mItems As New ToolTipItemCollection
        Public ReadOnly Property Items As ToolTipItemCollection
            Get
                Return mItems
            End Get
        End Property

        Public Overrides Function ToString() As String
            Dim lines As New List(Of String)
            For Each it As BaseToolTipItem In mItems
                If TypeOf it Is ToolTipItem Then lines.Add(DirectCast(it, ToolTipItem).Text)
            Next
            Return String.Join(Environment.NewLine, lines)
        End Function
    End Class

    Public Class ToolTipController
        Inherits Component
        Public Sub New()
        End Sub
        Public Sub New(ByVal container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub
        ''' <summary>
        ''' In this stub, AutoPopDelay, InitialDelay, Rounded, ShowBeak and ToolTipType are only
        ''' stored, and nothing here reads them. The DevExpress ToolTipController applies these
        ''' settings when it shows tips.
        ''' </summary>
        Public Property AutoPopDelay As Integer = 5000
        Public Property InitialDelay As Integer = 500
        Public Property Rounded As Boolean
        Public Property ShowBeak As Boolean
        Public Property ToolTipType As ToolTipType = ToolTipType.Default
    End Class

    ' One WinForms ToolTip shared by the controls' ToolTip/SuperTip properties.
    Friend Module SharedToolTip
        Private mTip As ToolTip

        Friend Sub SetTip(ByVal ctl As Control, ByVal text As String, ByVal tip As SuperToolTip)
            If mTip Is Nothing Then mTip = New ToolTip()
            Dim s As String = text
            If String.IsNullOrEmpty(s) AndAlso tip IsNot Nothing Then s = tip.ToString()
            mTip.SetToolTip(ctl, s)
        End Sub
    End Module

End Namespace

Namespace DevExpress.Utils.Menu
    ' Something a DropDownButton can drop down (a popup menu of the bars part).
    Public Interface IDXDropDownControl
        Sub ShowPopup(ByVal screenPoint As Point)
    End Interface
End Namespace

Namespace DevExpress.Utils.Frames
    Friend Module FramesNote
    End Module
End Namespace

Namespace DevExpress.Utils.Drawing
    Friend Module DrawingNote
    End Module
End Namespace
