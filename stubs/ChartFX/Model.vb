' Stand-in for ChartFX.WinForms (not the real library): the chart's settings and data, written from
' the program's calls. Everything here is [Serializable]: Chart.Export/Import clone a chart by
' serialising its ChartModel (see Chart.vb). Appearance-only settings are plain properties.
Imports System.Collections.ObjectModel
Imports System.Drawing
Imports System.Drawing.Drawing2D

Namespace ChartFX.WinForms

    ''' <summary>Values per series and point: Y (and X when the program gives it), point labels.</summary>
    <Serializable>
    Public Class Data
        Private mX As New List(Of Double())
        Private mY As New List(Of Double())
        Private mLabels As New List(Of String)
        Private mPoints As Integer
        ' Bumped on every change, so the chart can cache its automatic axis ranges.
        Friend Version As Integer
        ' Whether any X value was given; without X values points stand at 1, 2, 3...
        Friend HasX As Boolean

        Private mHidden As Boolean

        ''' <summary>Points not written after this is set are hidden (not drawn) instead of standing at 0:
        ''' setting it hides every present value, and new points start hidden.</summary>
        Public Property InitializeHidden As Boolean
            Get
                Return mHidden
            End Get
            Set(value As Boolean)
                mHidden = value
                If value Then
                    For Each ys In mY
                        For p = 0 To ys.Length - 1
                            ys(p) = Double.NaN
                        Next
                    Next
                    Version += 1
                End If
            End Set
        End Property

        Public Property Series As Integer
            Get
                Return mY.Count
            End Get
            Set(value As Integer)
                While mY.Count > value
                    mY.RemoveAt(mY.Count - 1) : mX.RemoveAt(mX.Count - 1)
                End While
                While mY.Count < value
                    mX.Add(NewValues(mPoints, Double.NaN)) : mY.Add(NewValues(mPoints, Empty))
                End While
                Version += 1
            End Set
        End Property

        Public Property Points As Integer
            Get
                Return mPoints
            End Get
            Set(value As Integer)
                For s = 0 To mY.Count - 1
                    mX(s) = Resized(mX(s), value, Double.NaN)
                    mY(s) = Resized(mY(s), value, Empty)
                Next
                mPoints = value
                Version += 1
            End Set
        End Property

        Public Property X(series As Integer, point As Integer) As Double
            Get
                Return mX(series)(point)
            End Get
            Set(value As Double)
                Grow(series, point)
                mX(series)(point) = value
                HasX = True
                Version += 1
            End Set
        End Property

        Public Property Y(series As Integer, point As Integer) As Double
            Get
                Return mY(series)(point)
            End Get
            Set(value As Double)
                Grow(series, point)
                mY(series)(point) = value
                Version += 1
            End Set
        End Property

        ''' <summary>Data(series, point) is the Y value.</summary>
        Default Public Property Item(series As Integer, point As Integer) As Double
            Get
                Return Y(series, point)
            End Get
            Set(value As Double)
                Y(series, point) = value
            End Set
        End Property

        ''' <summary>Label of a point (X axis category text, pie slice text).</summary>
        Public Property Labels(index As Integer) As String
            Get
                Return If(index < mLabels.Count, mLabels(index), Nothing)
            End Get
            Set(value As String)
                While mLabels.Count <= index
                    mLabels.Add(Nothing)
                End While
                mLabels(index) = value
                Version += 1
            End Set
        End Property

        Friend Function XValues(series As Integer) As Double()
            Return mX(series)
        End Function

        Friend Function YValues(series As Integer) As Double()
            Return mY(series)
        End Function

        Private ReadOnly Property Empty As Double
            Get
                Return If(mHidden, Double.NaN, 0.0)
            End Get
        End Property

        Private Sub Grow(series As Integer, point As Integer)
            If series >= Me.Series Then Me.Series = series + 1
            If point >= mPoints Then Points = point + 1
        End Sub

        Private Shared Function NewValues(n As Integer, v As Double) As Double()
            Dim a(n - 1) As Double
            For i = 0 To n - 1
                a(i) = v
            Next
            Return a
        End Function

        Private Shared Function Resized(a As Double(), n As Integer, v As Double) As Double()
            Dim b = NewValues(n, v)
            Array.Copy(a, b, Math.Min(a.Length, n))
            Return b
        End Function
    End Class

    <Serializable>
    Public Class LineAttributes
        Public Property Width As Short = 1
        Public Property Style As DashStyle = DashStyle.Solid
    End Class

    <Serializable>
    Public Class BorderAttributes
        Public Property Width As Short = 1
    End Class

    <Serializable>
    Public Class PointLabelAttributes
        Public Property Visible As Boolean
    End Class

    ''' <summary>Settings of one series. Gallery, marker shape and size fall back to AllSeries when not set.</summary>
    <Serializable>
    Public Class SeriesAttributes
        Friend GalleryValue As Gallery?
        Friend MarkerShapeValue As MarkerShape?
        Friend MarkerSizeValue As Short?

        Public Property Visible As Boolean = True
        Public Property Text As String = ""
        Public Property Color As Color = Color.Empty
        Public Property AlternateColor As Color = Color.Empty
        Public Property Line As New LineAttributes
        Public Property Border As New BorderAttributes
        ''' <summary>The Y axis the series is drawn against (the chart's AxisY when Nothing).</summary>
        Public Property AxisY As Axis
        Public Property MarkerStep As Short = 1
        Public Property FillMode As FillMode
        Public Property BarShape As BarShape
        Public Property Pattern As HatchStyle
        Public Property Volume As Short = 50

        Public Property Gallery As Gallery
            Get
                Return GalleryValue.GetValueOrDefault(Gallery.Lines)
            End Get
            Set(value As Gallery)
                GalleryValue = value
            End Set
        End Property

        Public Property MarkerShape As MarkerShape
            Get
                Return MarkerShapeValue.GetValueOrDefault(MarkerShape.Auto)
            End Get
            Set(value As MarkerShape)
                MarkerShapeValue = value
            End Set
        End Property

        Public Property MarkerSize As Short
            Get
                Return MarkerSizeValue.GetValueOrDefault(4)
            End Get
            Set(value As Short)
                MarkerSizeValue = value
            End Set
        End Property
    End Class

    ''' <summary>Defaults for every series (Chart.AllSeries).</summary>
    <Serializable>
    Public Class AllSeriesAttributes
        Public Property Gallery As Gallery = Gallery.Lines
        Public Property Line As New LineAttributes
        Public Property MarkerShape As MarkerShape = MarkerShape.Auto
        Public Property MarkerSize As Short = 4
        Public Property PointLabels As New PointLabelAttributes
    End Class

    ''' <summary>Chart.Series: one SeriesAttributes per data series, made on first use.</summary>
    <Serializable>
    Public Class SeriesAttributesCollection
        Private ReadOnly mList As New List(Of SeriesAttributes)
        Private ReadOnly mData As Data

        Friend Sub New(data As Data)
            mData = data
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return mData.Series
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As SeriesAttributes
            Get
                While mList.Count <= index
                    mList.Add(New SeriesAttributes)
                End While
                Return mList(index)
            End Get
        End Property

        Public Sub AddRange(items As SeriesAttributes())
            mList.AddRange(items)
            If mData.Series < mList.Count Then mData.Series = mList.Count
        End Sub
    End Class

    ''' <summary>Colour and Tag of one point (Chart.Points(series, point)).</summary>
    <Serializable>
    Public Class PointAttributes
        Public Property Color As Color = Color.Empty
        Public Property Tag As Object
    End Class

    <Serializable>
    Public Class PointAttributesCollection
        Private ReadOnly mItems As New Dictionary(Of Long, PointAttributes)
        Private ReadOnly mData As Data

        Friend Sub New(data As Data)
            mData = data
        End Sub

        ''' <summary>Number of points per series.</summary>
        Public ReadOnly Property Count As Integer
            Get
                Return mData.Points
            End Get
        End Property

        Default Public ReadOnly Property Item(series As Integer, point As Integer) As PointAttributes
            Get
                Dim key = CLng(series) << 32 Or CLng(point)
                Dim p As PointAttributes = Nothing
                If Not mItems.TryGetValue(key, p) Then
                    p = New PointAttributes
                    mItems(key) = p
                End If
                Return p
            End Get
        End Property

        ''' <summary>The colour set on a point, or Color.Empty.</summary>
        Friend Function ColorOf(series As Integer, point As Integer) As Color
            Dim p As PointAttributes = Nothing
            If mItems.Count > 0 AndAlso mItems.TryGetValue(CLng(series) << 32 Or CLng(point), p) Then Return p.Color
            Return Color.Empty
        End Function

        Friend ReadOnly Property Signature As String
            Get
                Dim h As Long = mItems.Count
                For Each kv In mItems
                    h = (h * 31 + kv.Key + kv.Value.Color.ToArgb()) And &HFFFFFFFFFFFL
                Next
                Return h.ToString()
            End Get
        End Property
    End Class

    ''' <summary>An axis title, or the base of a chart title.</summary>
    <Serializable>
    Public Class Title
        Public Property Text As String = ""
        Public Property Font As Font = New Font("Tahoma", 8.25F)
        Public Property TextColor As Color = Color.Black
        Public Property LineAlignment As StringAlignment = StringAlignment.Center
        Public Property Separation As Integer
    End Class

    ''' <summary>A chart title docked on one side (Chart.Titles).</summary>
    <Serializable>
    Public Class TitleDockable
        Inherits Title
        Public Property Dock As DockArea = DockArea.Top
    End Class

    <Serializable>
    Public Class TitleDockableCollection
        Inherits Collection(Of TitleDockable)
    End Class

    ''' <summary>Number format of axis labels; Decimals -1 lets the chart choose.</summary>
    <Serializable>
    Public Class ValueFormat
        Public Property Decimals As Integer = -1
        Public Property Format As AxisFormat = AxisFormat.Number
    End Class

    ''' <summary>A line across the plot at Value of its axis, with an optional text.</summary>
    <Serializable>
    Public Class CustomGridLine
        Public Property Value As Double
        Public Property Text As String = ""
        Public Property Color As Color = Color.Red
        Public Property TextColor As Color = Color.Empty
        Public Property Width As Integer = 1
        Public Property Style As DashStyle = DashStyle.Solid
        Public Property EndCap As LineCap = LineCap.Flat
        Public Property ShowLine As Boolean = True
        Public Property ShowText As Boolean = True
        ''' <summary>Position of the text along the line: Near = top (X axis) or left (Y axis).</summary>
        Public Property Alignment As StringAlignment = StringAlignment.Near
        ''' <summary>Side of the line for the text: Near = left (X axis) or above (Y axis).</summary>
        Public Property LineAlignment As StringAlignment = StringAlignment.Near
        Public Property Font As Font
    End Class

    <Serializable>
    Public Class CustomGridLineCollection
        Inherits Collection(Of CustomGridLine)

        Public Sub AddRange(items As CustomGridLine())
            For Each i In items
                Add(i)
            Next
        End Sub
    End Class

    ''' <summary>A shaded band of the plot from From to To of its axis.</summary>
    <Serializable>
    Public Class AxisSection
        Public Property From As Double
        Public Property [To] As Double
        Public Property BackColor As Color = Color.FromArgb(80, Color.SteelBlue)
        Public Property Text As String = ""
        Public Property Visible As Boolean = True
    End Class

    <Serializable>
    Public Class AxisSectionCollection
        Inherits Collection(Of AxisSection)

        Public Sub AddRange(items As AxisSection())
            For Each i In items
                Add(i)
            Next
        End Sub
    End Class

    <Serializable>
    Public Class LegendItemAttributes
        Public Property Visible As Boolean = True
    End Class

    <Serializable>
    Public Class LegendBox
        Private ReadOnly mItems As New Dictionary(Of Object, LegendItemAttributes)

        Public Property Visible As Boolean = True
        Public Property Dock As DockArea = DockArea.Right
        Public Property Border As DockBorder = DockBorder.Default

        ''' <summary>Legend settings for a group of items (the program hides the custom grid lines' entries).
        ''' The stand-in's legend lists series only, so these settings change nothing drawn.</summary>
        Public ReadOnly Property ItemAttributes(items As Object) As LegendItemAttributes
            Get
                If Not mItems.ContainsKey(items) Then mItems(items) = New LegendItemAttributes
                Return mItems(items)
            End Get
        End Property
    End Class

    ''' <summary>Space in pixels kept around the plot area.</summary>
    <Serializable>
    Public Class Margin
        Public Property Left As Integer
        Public Property Right As Integer
        Public Property Top As Integer
        Public Property Bottom As Integer
    End Class

    <Serializable>
    Public Class Highlight
        Public Property Enabled As Boolean = True
        Public Property Dimmed As Boolean = True
        Public Property IgnorePointAttributes As Boolean
        Public Property Speed As HighlightSpeed = HighlightSpeed.Fast
    End Class

    ''' <summary>Sample data shown at design time only.</summary>
    <Serializable>
    Public Class RandomData
        Public Property Series As Integer
        Public Property Points As Integer
        Public Property Style As RandomDataStyles
    End Class

    <Serializable>
    Public Class View3D
        Public Property Enabled As Boolean
        Public Property AngleX As Integer
        Public Property AngleY As Integer
        Public Property Rotated As Boolean
        Public Property Shadow As Shadow
    End Class

    <Serializable>
    Public Class Pane
        Public Property Title As New Title
    End Class

    <Serializable>
    Public Class ToolBar
        Public Property Border As DockBorder
    End Class

    <Serializable>
    Public Class Printer
        Public Property Orientation As PageOrientation
    End Class

End Namespace

Namespace ChartFX.WinForms.Galleries
    ''' <summary>Pie settings (Chart.GalleryAttributes).</summary>
    <Serializable>
    Public Class Pie
        Public Property ExplodingMode As ExplodingMode
        Public Property SliceSeparation As Integer
    End Class
End Namespace

Namespace ChartFX.WinForms.Adornments
    <Serializable>
    Public Class ImageBorder
        Public Sub New(type As ImageBorderType)
            Me.Type = type
        End Sub

        Public Sub New(type As ImageBorderType, color As Color)
            Me.Type = type
            Me.Color = color
        End Sub

        Public Property Type As ImageBorderType
        Public Property Color As Color = Color.Gray
    End Class

    <Serializable>
    Public Class GradientBackground
        Public Property ColorFrom As Color = Color.White
        Public Property ColorTo As Color = Color.White
    End Class
End Namespace
