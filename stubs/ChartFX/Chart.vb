' Stand-in for ChartFX.WinForms (not the real library): the Chart control, written from the
' program's calls. It draws its series (lines, scatter, bars, pie, doughnut), axes, titles, legend,
' axis sections and custom grid lines with GDI+, answers PixelToValue and hit tests, raises the
' Mouse* events with HitTestEventArgs, clones itself through Export/Import (a serialised ChartModel)
' and draws on any Graphics with Paint(Graphics, Rectangle, PaintStyles).
' Settings are plain properties; a timer compares a signature of them with the one last drawn and
' repaints when they differ, so changes made by the program show without a Refresh.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Windows.Forms
Imports ChartFX.WinForms.Adornments

Namespace ChartFX.WinForms

    Public Delegate Sub HitTestEventHandler(sender As Object, e As HitTestEventArgs)

    ''' <summary>Mouse event arguments with what the chart has under the mouse.</summary>
    Public Class HitTestEventArgs
        Inherits MouseEventArgs

        Public Sub New(e As MouseEventArgs, hitType As HitType, series As Integer, point As Integer)
            MyBase.New(e.Button, e.Clicks, e.X, e.Y, e.Delta)
            Me.HitType = hitType
            Me.Series = series
            Me.Point = point
        End Sub

        Public ReadOnly Property HitType As HitType
        ''' <summary>Series of the point hit, or -1.</summary>
        Public ReadOnly Property Series As Integer
        ''' <summary>Index of the point hit, or -1.</summary>
        Public ReadOnly Property Point As Integer
    End Class

    ''' <summary>Everything a chart shows; serialised whole by Export.</summary>
    <Serializable>
    Friend Class ChartModel
        Public Data As New Data
        Public Series As SeriesAttributesCollection
        Public Points As PointAttributesCollection
        Public AllSeries As New AllSeriesAttributes
        Public AxisX As New Axis(0)
        Public AxisY As New Axis(1)
        Public AxisY2 As New Axis(2)
        Public Titles As New TitleDockableCollection
        Public LegendBox As New LegendBox
        Public PlotAreaMargin As New Margin
        Public Highlight As New Highlight
        Public RandomData As New RandomData
        Public View3D As New View3D
        Public MainPane As New Pane
        Public ToolBar As New ToolBar
        Public Printer As New Printer
        Public GalleryAttributes As New Galleries.Pie
        Public Border As ImageBorder
        Public Background As GradientBackground
        Public Antialiasing As Boolean = True
        Public Crosshairs As Boolean
        Public ContextMenus As Boolean = True
        Public Palette As String = ""
        Public Font As Font
        Public BackColor As Color

        Public Sub New()
            Series = New SeriesAttributesCollection(Data)
            Points = New PointAttributesCollection(Data)
        End Sub
    End Class

    ''' <summary>Where the parts of a drawn chart are.</summary>
    Friend Class Layout
        Public Bounds As Rectangle
        Public Plot As Rectangle
        Public Titles As New List(Of KeyValuePair(Of TitleDockable, Rectangle))
        Public Legend As Rectangle
        Public LegendItems As New List(Of KeyValuePair(Of String, Color))
        Public Pie As Boolean
        Public ShowY2 As Boolean
    End Class

    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        Private M As New ChartModel
        Private ReadOnly mScroll As New HScrollBar With {.Dock = DockStyle.Bottom, .Visible = False, .Minimum = 0, .Maximum = 10000}
        Private ReadOnly mTimer As New Timer With {.Interval = 100}
        Private mSyncing As Boolean
        Private mFull0, mFull1 As Double
        Private mPainted As String = ""
        Private mScreen As Layout
        ' Plot area of the drawing under way (or last drawn): the automatic label step depends on its size.
        Private mPlotHint As Rectangle
        Private ReadOnly mRanges As New Dictionary(Of String, Double())
        Private ReadOnly mSorted As New Dictionary(Of String, Boolean)
        Private mMenuHit As HitTestEventArgs

        Public Shadows Event MouseClick As HitTestEventHandler
        Public Shadows Event MouseDoubleClick As HitTestEventHandler
        Public Shadows Event MouseDown As HitTestEventHandler
        Public Shadows Event MouseMove As HitTestEventHandler
        Public Shadows Event MouseUp As HitTestEventHandler
        Public Event UserCommand As CommandUIEventHandler

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or
                     ControlStyles.ResizeRedraw Or ControlStyles.StandardClick Or ControlStyles.StandardDoubleClick, True)
            BackColor = Color.White
            Link()
            Controls.Add(mScroll)
            AddHandler mScroll.ValueChanged, AddressOf OnScrollBar
            AddHandler mTimer.Tick, AddressOf OnTimer
        End Sub

        ' The timer runs only while the chart is on screen, so charts made for printing are not kept alive by it.
        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            MyBase.OnHandleCreated(e)
            mTimer.Start()
        End Sub

        Protected Overrides Sub OnHandleDestroyed(e As EventArgs)
            mTimer.Stop()
            MyBase.OnHandleDestroyed(e)
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then mTimer.Dispose()
            MyBase.Dispose(disposing)
        End Sub

        Private Sub Link()
            M.AxisX.Owner = Me
            M.AxisY.Owner = Me
            M.AxisY2.Owner = Me
            mRanges.Clear()
            mSorted.Clear()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

#Region "Properties"
        Public ReadOnly Property Data As Data
            Get
                Return M.Data
            End Get
        End Property

        Public ReadOnly Property Series As SeriesAttributesCollection
            Get
                Return M.Series
            End Get
        End Property

        Public ReadOnly Property Points As PointAttributesCollection
            Get
                Return M.Points
            End Get
        End Property

        Public ReadOnly Property AllSeries As AllSeriesAttributes
            Get
                Return M.AllSeries
            End Get
        End Property

        Public ReadOnly Property AxisX As Axis
            Get
                Return M.AxisX
            End Get
        End Property

        Public ReadOnly Property AxisY As Axis
            Get
                Return M.AxisY
            End Get
        End Property

        Public ReadOnly Property AxisY2 As Axis
            Get
                Return M.AxisY2
            End Get
        End Property

        Public ReadOnly Property Titles As TitleDockableCollection
            Get
                Return M.Titles
            End Get
        End Property

        Public ReadOnly Property LegendBox As LegendBox
            Get
                Return M.LegendBox
            End Get
        End Property

        Public ReadOnly Property PlotAreaMargin As Margin
            Get
                Return M.PlotAreaMargin
            End Get
        End Property

        Public ReadOnly Property Highlight As Highlight
            Get
                Return M.Highlight
            End Get
        End Property

        Public ReadOnly Property RandomData As RandomData
            Get
                Return M.RandomData
            End Get
        End Property

        Public ReadOnly Property View3D As View3D
            Get
                Return M.View3D
            End Get
        End Property

        Public ReadOnly Property MainPane As Pane
            Get
                Return M.MainPane
            End Get
        End Property

        Public ReadOnly Property ToolBar As ToolBar
            Get
                Return M.ToolBar
            End Get
        End Property

        Public ReadOnly Property Printer As Printer
            Get
                Return M.Printer
            End Get
        End Property

        Public ReadOnly Property GalleryAttributes As Galleries.Pie
            Get
                Return M.GalleryAttributes
            End Get
        End Property

        Public ReadOnly Property Commands As New CommandCollection

        Public Property Border As ImageBorder
            Get
                Return M.Border
            End Get
            Set(value As ImageBorder)
                M.Border = value
            End Set
        End Property

        Public Property Background As GradientBackground
            Get
                Return M.Background
            End Get
            Set(value As GradientBackground)
                M.Background = value
            End Set
        End Property

        Public Property Antialiasing As Boolean
            Get
                Return M.Antialiasing
            End Get
            Set(value As Boolean)
                M.Antialiasing = value
            End Set
        End Property

        Public Property Crosshairs As Boolean
            Get
                Return M.Crosshairs
            End Get
            Set(value As Boolean)
                M.Crosshairs = value
            End Set
        End Property

        ''' <summary>Whether a right click shows the menu of user commands.</summary>
        Public Property ContextMenus As Boolean
            Get
                Return M.ContextMenus
            End Get
            Set(value As Boolean)
                M.ContextMenus = value
            End Set
        End Property

        ''' <summary>Palette name; one containing "Earth" gives earth tones, any other the default colours.</summary>
        Public Property Palette As String
            Get
                Return M.Palette
            End Get
            Set(value As String)
                M.Palette = value
            End Set
        End Property
#End Region

#Region "Export, Import, painting on a page"
        ''' <summary>Writes the whole chart (settings and data) to a stream; every format is the same private one.</summary>
        Public Sub Export(format As FileFormat, stream As Stream)
            M.Font = Font
            M.BackColor = BackColor
            ' The format argument is ignored in this stub, which always writes the whole model
            ' through .NET binary serialisation; ChartFX writes the format it is given, such as
            ' XML or text. A stream from this Export can therefore be read back only by this
            ' stub's Import.
            Call New BinaryFormatter().Serialize(stream, M)
        End Sub

        ''' <summary>Reads a chart written by Export.</summary>
        Public Sub Import(format As FileFormat, stream As Stream)
            M = CType(New BinaryFormatter().Deserialize(stream), ChartModel)
            Link()
            If M.Font IsNot Nothing Then Font = M.Font
            If Not M.BackColor.IsEmpty Then BackColor = M.BackColor
            mScreen = Nothing
            Invalidate()
        End Sub

        ''' <summary>Lays the chart out for its present size.</summary>
        Public Sub UpdateSizeNow()
            mScreen = Nothing
            ScreenLayout()
        End Sub

        ''' <summary>Draws the chart into a rectangle of any Graphics (a printer page).</summary>
        Public Shadows Sub Paint(g As Graphics, rect As Rectangle, style As PaintStyles)
            Dim state = g.Save()
            Render(g, rect)
            g.Restore(state)
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            mScreen = Render(e.Graphics, PaintRect())
            mPainted = Signature()
        End Sub
#End Region

#Region "Change tracking and scrolling"
        Private Sub OnTimer(sender As Object, e As EventArgs)
            If Not Visible OrElse Not IsHandleCreated Then Return
            SyncScrollBar()
            If Signature() <> mPainted Then
                mScreen = Nothing
                Invalidate()
            End If
        End Sub

        Private Function Signature() As String
            Dim sb As New System.Text.StringBuilder
            sb.Append(String.Join(",", M.Data.Version, M.Data.Series, M.Data.Points, M.AllSeries.Gallery, M.AllSeries.MarkerShape, M.AllSeries.MarkerSize,
                                  M.LegendBox.Visible, M.LegendBox.Dock, M.PlotAreaMargin.Left, M.PlotAreaMargin.Top, M.PlotAreaMargin.Right, M.PlotAreaMargin.Bottom,
                                  M.Antialiasing, BackColor.ToArgb(), If(M.Border Is Nothing, 0, M.Border.Color.ToArgb()), M.Points.Signature))
            For i = 0 To M.Series.Count - 1
                Dim s = M.Series(i)
                sb.Append(String.Join(",", "S", s.Visible, s.Color.ToArgb(), s.GalleryValue, s.MarkerShapeValue, s.MarkerSizeValue, s.Line.Width, s.Line.Style, s.AxisY Is M.AxisY2, s.Text))
            Next
            For Each t In M.Titles
                sb.Append(String.Join(",", "T", t.Text, t.Dock, t.Font.Size, t.Font.Style, t.TextColor.ToArgb()))
            Next
            sb.Append(M.AxisX.Signature).Append(M.AxisY.Signature).Append(M.AxisY2.Signature)
            Return sb.ToString()
        End Function

        Private Function PaintRect() As Rectangle
            Dim r = ClientRectangle
            If mScroll.Visible Then r.Height -= mScroll.Height
            Return r
        End Function

        ''' <summary>Shows a scroll bar under the chart while AxisX scrolls and the view is narrower than the axis.</summary>
        Private Sub SyncScrollBar()
            Dim ax = M.AxisX
            Dim show = ax.AutoScroll AndAlso Not Double.IsNaN(ax.ViewMin)
            If show Then
                mFull0 = Math.Min(ax.Min, ax.ViewMin)
                mFull1 = Math.Max(ax.Max, ax.ViewMax)
                Dim w = ax.ViewMax - ax.ViewMin
                show = mFull1 - mFull0 > w * 1.0001
                If show Then
                    mSyncing = True
                    mScroll.LargeChange = Math.Max(1, CInt(10000 * w / (mFull1 - mFull0)))
                    Dim room = Math.Max(1, 10001 - mScroll.LargeChange)
                    mScroll.Value = Math.Max(0, Math.Min(room, CInt(room * (ax.ViewMin - mFull0) / (mFull1 - mFull0 - w))))
                    mSyncing = False
                End If
            End If
            If mScroll.Visible <> show Then
                mScroll.Visible = show
                mScreen = Nothing
                Invalidate()
            End If
        End Sub

        Private Sub OnScrollBar(sender As Object, e As EventArgs)
            If mSyncing Then Return
            Dim ax = M.AxisX
            Dim w = ax.ViewMax - ax.ViewMin
            Dim room = Math.Max(1, 10001 - mScroll.LargeChange)
            Dim v0 = mFull0 + (mFull1 - mFull0 - w) * mScroll.Value / room
            ax.SetScrollView(v0, v0 + w)
            Invalidate()
        End Sub
#End Region

#Region "Scales"
        ''' <summary>Automatic range of an axis from the data on it, rounded out to its step.</summary>
        Friend Function AutoRange(a As Axis) As Double()
            Dim key = a.Kind & "|" & M.Data.Version & "|" & M.Data.Series
            For i = 0 To M.Data.Series - 1
                key &= If(OnY2(i), "2", "1")
            Next
            Dim r As Double() = Nothing
            If mRanges.TryGetValue(key, r) Then Return r
            Dim lo = Double.PositiveInfinity, hi = Double.NegativeInfinity
            Dim bars = False
            For s = 0 To M.Data.Series - 1
                If a.Kind > 0 AndAlso OnY2(s) <> (a.Kind = 2) Then Continue For
                If GalleryOf(s) = Gallery.Bar Then bars = True
                Dim xs = M.Data.XValues(s), ys = M.Data.YValues(s)
                For p = 0 To ys.Length - 1
                    If Double.IsNaN(ys(p)) Then Continue For
                    Dim v = If(a.Kind = 0, XAt(xs, p), ys(p))
                    If v < lo Then lo = v
                    If v > hi Then hi = v
                Next
            Next
            If Double.IsInfinity(lo) Then
                lo = 0 : hi = 10
            End If
            If a.Kind = 0 AndAlso Not M.Data.HasX Then
                lo -= 0.5 : hi += 0.5
            Else
                If bars Then lo = Math.Min(lo, 0) : hi = Math.Max(hi, 0)
                If hi - lo < 1.0E-300 Then lo -= 1 : hi += 1
                Dim st = NiceStep((hi - lo) / 5)
                lo = Math.Floor(lo / st) * st
                hi = Math.Ceiling(hi / st) * st
            End If
            r = {lo, hi}
            If mRanges.Count > 64 Then mRanges.Clear()
            mRanges(key) = r
            Return r
        End Function

        ''' <summary>Automatic label step: about one label per 80 pixels across, 40 up.</summary>
        Friend Function AutoStep(a As Axis) As Double
            Dim v0, v1 As Double
            View(a, v0, v1)
            Dim plot = If(mPlotHint.IsEmpty, New Rectangle(0, 0, Width - 80, Height - 60), mPlotHint)
            Dim pixels = If(a.Kind = 0, plot.Width, plot.Height)
            Return NiceStep(Math.Abs(v1 - v0) * If(a.Kind = 0, 80, 40) / Math.Max(20, pixels))
        End Function

        Private Shared Function NiceStep(raw As Double) As Double
            If raw <= 0 OrElse Double.IsNaN(raw) OrElse Double.IsInfinity(raw) Then Return 1
            Dim e = Math.Pow(10, Math.Floor(Math.Log10(raw)))
            Dim f = raw / e
            Return If(f <= 1, 1, If(f <= 2, 2, If(f <= 5, 5, 10))) * e
        End Function

        ''' <summary>The values at the origin (left, bottom) and at the far end of an axis' view; a Min
        ''' above the Max runs the axis the other way (the program turns its depth axes so).</summary>
        Private Shared Sub View(a As Axis, ByRef v0 As Double, ByRef v1 As Double)
            a.GetScrollView(v0, v1)
            If v1 = v0 Then v1 = v0 + 1
        End Sub

        Friend Function ToPixel(a As Axis, plot As Rectangle, v As Double) As Double
            Return ScaleOf(a, plot).Pixel(v)
        End Function

        ''' <summary>Value to pixel along an axis: Origin + (value - V0) * Factor.</summary>
        Friend Structure Scale
            Public Origin, V0, Factor As Double

            Public Function Pixel(v As Double) As Double
                Return Math.Max(-100000.0, Math.Min(100000.0, Origin + (v - V0) * Factor))
            End Function
        End Structure

        Friend Shared Function ScaleOf(a As Axis, plot As Rectangle) As Scale
            Dim v0, v1 As Double
            View(a, v0, v1)
            If a.Kind = 0 Then Return New Scale With {.Origin = plot.Left, .V0 = v0, .Factor = plot.Width / (v1 - v0)}
            Return New Scale With {.Origin = plot.Bottom, .V0 = v0, .Factor = -plot.Height / (v1 - v0)}
        End Function

        Private Shared Function XAt(xs As Double(), p As Integer) As Double
            Return If(Double.IsNaN(xs(p)), p + 1, xs(p))
        End Function

        Private Function OnY2(s As Integer) As Boolean
            Return M.Series(s).AxisY Is M.AxisY2
        End Function

        Private Function YAxisOf(s As Integer) As Axis
            Return If(OnY2(s), M.AxisY2, M.AxisY)
        End Function

        Private Function GalleryOf(s As Integer) As Gallery
            Return M.Series(s).GalleryValue.GetValueOrDefault(M.AllSeries.Gallery)
        End Function

        Private Function SeriesColor(s As Integer) As Color
            Dim c = M.Series(s).Color
            Return If(c.IsEmpty, PaletteColor(s), c)
        End Function

        Private Function PaletteColor(i As Integer) As Color
            Dim colors = If(M.Palette IsNot Nothing AndAlso M.Palette.Contains("Earth"),
                {Color.SaddleBrown, Color.OliveDrab, Color.Goldenrod, Color.Sienna, Color.DarkKhaki, Color.Peru, Color.DarkOliveGreen, Color.Tan},
                {Color.RoyalBlue, Color.DarkOrange, Color.ForestGreen, Color.Crimson, Color.MediumPurple, Color.SaddleBrown, Color.DeepPink, Color.DimGray, Color.Olive, Color.DarkCyan})
            Return colors(i Mod colors.Length)
        End Function

        ''' <summary>First and last point of a series inside v0..v1 (plus one each side) when its X values rise; else all points.</summary>
        Private Sub PointRange(s As Integer, v0 As Double, v1 As Double, ByRef i0 As Integer, ByRef i1 As Integer)
            Dim xs = M.Data.XValues(s)
            Dim n = xs.Length
            i0 = 0 : i1 = n - 1
            If n = 0 Then Return
            Dim key = s & "|" & M.Data.Version
            Dim sorted As Boolean
            If Not mSorted.TryGetValue(key, sorted) Then
                sorted = True
                For p = 1 To n - 1
                    If XAt(xs, p) < XAt(xs, p - 1) Then sorted = False : Exit For
                Next
                If mSorted.Count > 64 Then mSorted.Clear()
                mSorted(key) = sorted
            End If
            If Not sorted Then Return
            i0 = Math.Max(0, FirstAtLeast(xs, v0) - 1)
            i1 = Math.Min(n - 1, FirstAtLeast(xs, v1))
        End Sub

        Private Shared Function FirstAtLeast(xs As Double(), v As Double) As Integer
            Dim lo = 0, hi = xs.Length
            While lo < hi
                Dim mid = (lo + hi) \ 2
                If XAt(xs, mid) < v Then lo = mid + 1 Else hi = mid
            End While
            Return lo
        End Function

        Private Function MainIsPie() As Boolean
            Return M.Data.Series > 0 AndAlso (GalleryOf(0) = Gallery.Pie OrElse GalleryOf(0) = Gallery.Doughnut)
        End Function

        Private Function ShowsY2() As Boolean
            If Not M.AxisY2.Visible Then Return False
            For s = 0 To M.Data.Series - 1
                If OnY2(s) Then Return True
            Next
            Return False
        End Function

        Private Function LabelText(a As Axis, v As Double, stepValue As Double) As String
            If a.Kind = 0 AndAlso Not M.Data.HasX Then
                Dim p = CInt(Math.Round(v)) - 1
                If Math.Abs(v - Math.Round(v)) < 0.001 AndAlso p >= 0 AndAlso M.Data.Labels(p) IsNot Nothing Then Return M.Data.Labels(p)
            End If
            Dim d = a.LabelsFormat.Decimals
            If d < 0 Then d = Math.Max(0, Math.Min(10, CInt(-Math.Floor(Math.Log10(stepValue) + 0.000001))))
            If Math.Abs(v) < stepValue * 0.000001 Then v = 0
            Return v.ToString(If(a.LabelsFormat.Format = AxisFormat.Decimal, "F", "N") & d)
        End Function
#End Region

#Region "Layout and drawing"
        Private Function AxisFont(a As Axis) As Font
            Return If(a.Font, Font)
        End Function

        Private Function LegendItems() As List(Of KeyValuePair(Of String, Color))
            Dim items As New List(Of KeyValuePair(Of String, Color))
            If MainIsPie() Then
                For p = 0 To M.Data.Points - 1
                    items.Add(New KeyValuePair(Of String, Color)(If(M.Data.Labels(p), "Point " & (p + 1)), SliceColor(p)))
                Next
            Else
                For s = 0 To M.Data.Series - 1
                    If M.Series(s).Visible Then items.Add(New KeyValuePair(Of String, Color)(If(M.Series(s).Text = "", "Series " & (s + 1), M.Series(s).Text), SeriesColor(s)))
                Next
            End If
            Return items
        End Function

        Private Function SliceColor(p As Integer) As Color
            Dim c = M.Points.ColorOf(0, p)
            Return If(c.IsEmpty, PaletteColor(p), c)
        End Function

        Private Function MakeLayout(g As Graphics, r As Rectangle) As Layout
            Dim L As New Layout With {.Bounds = r}
            Dim inner = Rectangle.Inflate(r, -4, -4)
            For Each t In M.Titles
                If String.IsNullOrEmpty(t.Text) Then Continue For
                Dim side = t.Dock = DockArea.Left OrElse t.Dock = DockArea.LeftFloat OrElse t.Dock = DockArea.Right
                Dim h = CInt(Math.Ceiling(g.MeasureString(t.Text, t.Font, Math.Max(10, If(side, inner.Height, inner.Width))).Height)) + 2
                Dim tr As Rectangle
                Select Case t.Dock
                    Case DockArea.Bottom
                        tr = New Rectangle(inner.X, inner.Bottom - h, inner.Width, h) : inner.Height -= h
                    Case DockArea.Left, DockArea.LeftFloat
                        tr = New Rectangle(inner.X, inner.Y, h, inner.Height) : inner.X += h : inner.Width -= h
                    Case DockArea.Right
                        tr = New Rectangle(inner.Right - h, inner.Y, h, inner.Height) : inner.Width -= h
                    Case Else
                        tr = New Rectangle(inner.X, inner.Y, inner.Width, h) : inner.Y += h : inner.Height -= h
                End Select
                L.Titles.Add(New KeyValuePair(Of TitleDockable, Rectangle)(t, tr))
            Next
            If M.LegendBox.Visible Then
                L.LegendItems = LegendItems()
                If L.LegendItems.Count > 0 Then
                    Dim lh = Font.Height + 4
                    Dim widths = L.LegendItems.Select(Function(i) CInt(g.MeasureString(i.Key, Font).Width) + 24).ToList()
                    Select Case M.LegendBox.Dock
                        Case DockArea.Top, DockArea.Bottom
                            Dim rows = 1, x = 0
                            For Each w In widths
                                If x > 0 AndAlso x + w > inner.Width Then rows += 1 : x = 0
                                x += w
                            Next
                            Dim h = rows * lh + 4
                            If M.LegendBox.Dock = DockArea.Top Then
                                L.Legend = New Rectangle(inner.X, inner.Y, inner.Width, h) : inner.Y += h : inner.Height -= h
                            Else
                                L.Legend = New Rectangle(inner.X, inner.Bottom - h, inner.Width, h) : inner.Height -= h
                            End If
                        Case Else
                            Dim w = Math.Min(inner.Width \ 2, widths.Max() + 8)
                            Dim h = Math.Min(inner.Height, L.LegendItems.Count * lh + 4)
                            If M.LegendBox.Dock = DockArea.Right Then
                                L.Legend = New Rectangle(inner.Right - w, inner.Y, w, h) : inner.Width -= w
                            Else
                                L.Legend = New Rectangle(inner.X, inner.Y, w, h) : inner.X += w : inner.Width -= w
                            End If
                    End Select
                End If
            End If
            Dim mg = M.PlotAreaMargin
            If MainIsPie() Then
                L.Pie = True
                L.Plot = Rectangle.Inflate(inner, -6, -6)
                Return L
            End If
            Dim left = 4, right = 10, top = 8, bottom = 4
            If M.AxisY.Visible Then left += AxisLabelWidth(g, M.AxisY) + 6 + TitleSize(g, M.AxisY.Title)
            L.ShowY2 = ShowsY2()
            If L.ShowY2 Then right += AxisLabelWidth(g, M.AxisY2) + 6 + TitleSize(g, M.AxisY2.Title)
            If M.AxisX.Visible Then
                bottom += AxisFont(M.AxisX).Height + 6 + TitleSize(g, M.AxisX.Title)
                Dim half = AxisLabelWidth(g, M.AxisX) \ 2 + 2
                left = Math.Max(left, half) : right = Math.Max(right, half)
            End If
            L.Plot = New Rectangle(inner.X + left + mg.Left, inner.Y + top + mg.Top,
                                   Math.Max(10, inner.Width - left - right - mg.Left - mg.Right),
                                   Math.Max(10, inner.Height - top - bottom - mg.Top - mg.Bottom))
            Return L
        End Function

        Private Shared Function TitleSize(g As Graphics, t As Title) As Integer
            If t Is Nothing OrElse String.IsNullOrEmpty(t.Text) Then Return 0
            Return CInt(Math.Ceiling(g.MeasureString(t.Text, t.Font).Height)) + 2
        End Function

        Private Function AxisLabelWidth(g As Graphics, a As Axis) As Integer
            Dim v0, v1 As Double
            View(a, v0, v1)
            Dim st = a.Step
            Return CInt(Math.Ceiling(Math.Max(g.MeasureString(LabelText(a, v0, st), AxisFont(a)).Width, g.MeasureString(LabelText(a, v1, st), AxisFont(a)).Width)))
        End Function

        Private Function Render(g As Graphics, r As Rectangle) As Layout
            mPlotHint = New Rectangle(r.X, r.Y, r.Width - 80, r.Height - 60)
            Dim L = MakeLayout(g, r)
            mPlotHint = L.Plot
            g.SmoothingMode = If(M.Antialiasing, SmoothingMode.AntiAlias, SmoothingMode.None)
            If M.Background IsNot Nothing AndAlso r.Width > 0 AndAlso r.Height > 0 Then
                Using b As New LinearGradientBrush(r, M.Background.ColorFrom, M.Background.ColorTo, LinearGradientMode.Vertical)
                    g.FillRectangle(b, r)
                End Using
            Else
                Using b As New SolidBrush(BackColor)
                    g.FillRectangle(b, r)
                End Using
            End If
            If M.Border IsNot Nothing AndAlso M.Border.Color.A > 0 Then
                Using p As New Pen(M.Border.Color)
                    g.DrawRectangle(p, r.X, r.Y, r.Width - 1, r.Height - 1)
                End Using
            End If
            For Each kv In L.Titles
                DrawTitle(g, kv.Key, kv.Value)
            Next
            If L.LegendItems.Count > 0 AndAlso Not L.Legend.IsEmpty Then DrawLegend(g, L)
            If L.Pie Then DrawPie(g, L) Else DrawPlot(g, L)
            Return L
        End Function

        Private Shared Sub DrawTitle(g As Graphics, t As Title, r As Rectangle)
            Using b As New SolidBrush(t.TextColor), sf As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}
                If r.Height > r.Width Then
                    Dim st = g.Save()
                    g.TranslateTransform(r.X + r.Width / 2.0F, r.Y + r.Height / 2.0F)
                    g.RotateTransform(-90)
                    g.DrawString(t.Text, t.Font, b, New RectangleF(-r.Height / 2.0F, -r.Width / 2.0F, r.Height, r.Width), sf)
                    g.Restore(st)
                Else
                    g.DrawString(t.Text, t.Font, b, r, sf)
                End If
            End Using
        End Sub

        Private Sub DrawLegend(g As Graphics, L As Layout)
            Dim lh = Font.Height + 4
            Dim x = L.Legend.X + 4, y = L.Legend.Y + 2
            Dim across = M.LegendBox.Dock = DockArea.Top OrElse M.LegendBox.Dock = DockArea.Bottom
            g.DrawRectangle(Pens.Gray, L.Legend.X, L.Legend.Y, L.Legend.Width - 1, L.Legend.Height - 1)
            For Each item In L.LegendItems
                Dim w = CInt(g.MeasureString(item.Key, Font).Width) + 24
                If across AndAlso x > L.Legend.X + 4 AndAlso x + w > L.Legend.Right Then x = L.Legend.X + 4 : y += lh
                Using b As New SolidBrush(item.Value)
                    g.FillRectangle(b, x, y + lh \ 2 - 5, 12, 10)
                End Using
                g.DrawString(item.Key, Font, Brushes.Black, x + 16, y + 1)
                If across Then x += w Else y += lh
            Next
        End Sub

        Private Sub DrawPlot(g As Graphics, L As Layout)
            Dim plot = L.Plot
            Using b As New SolidBrush(Color.FromArgb(200, Color.White))
                g.FillRectangle(b, plot)
            End Using
            For Each a In {M.AxisX, M.AxisY, M.AxisY2}
                If a.Kind = 2 AndAlso Not L.ShowY2 Then Continue For
                DrawSections(g, a, plot)
            Next
            DrawAxis(g, M.AxisX, L)
            DrawAxis(g, M.AxisY, L)
            If L.ShowY2 Then DrawAxis(g, M.AxisY2, L)
            Dim clip = g.Clip
            g.SetClip(plot)
            For s = 0 To M.Data.Series - 1
                If M.Series(s).Visible Then DrawSeries(g, s, plot)
            Next
            g.SmoothingMode = SmoothingMode.None
            For Each a In {M.AxisX, M.AxisY, M.AxisY2}
                If a.Kind = 2 AndAlso Not L.ShowY2 Then Continue For
                DrawGridLines(g, a, plot)
            Next
            g.Clip = clip
            g.DrawRectangle(Pens.Gray, plot)
        End Sub

        Private Sub DrawSections(g As Graphics, a As Axis, plot As Rectangle)
            For Each sec In a.Sections
                If Not sec.Visible Then Continue For
                Dim p0 = ToPixel(a, plot, sec.From), p1 = ToPixel(a, plot, sec.To)
                If Double.IsNaN(p0) OrElse Double.IsNaN(p1) Then Continue For
                Dim band As RectangleF
                If a.Kind = 0 Then
                    band = RectangleF.FromLTRB(CSng(Math.Max(plot.Left, Math.Min(p0, p1))), plot.Top, CSng(Math.Min(plot.Right, Math.Max(p0, p1))), plot.Bottom)
                Else
                    band = RectangleF.FromLTRB(plot.Left, CSng(Math.Max(plot.Top, Math.Min(p0, p1))), plot.Right, CSng(Math.Min(plot.Bottom, Math.Max(p0, p1))))
                End If
                If band.Width <= 0 OrElse band.Height <= 0 Then Continue For
                Using b As New SolidBrush(sec.BackColor)
                    g.FillRectangle(b, band)
                End Using
                If Not String.IsNullOrEmpty(sec.Text) Then g.DrawString(sec.Text, Font, Brushes.DimGray, band.X + 2, band.Y + 2)
            Next
        End Sub

        Private Sub DrawAxis(g As Graphics, a As Axis, L As Layout)
            Dim plot = L.Plot
            Dim v0, v1 As Double
            View(a, v0, v1)
            Dim st = a.Step
            If v1 < v0 Then
                Dim t = v0 : v0 = v1 : v1 = t
            End If
            If (v1 - v0) / st > 500 Then st = NiceStep((v1 - v0) / 20)
            Dim f = AxisFont(a)
            Dim first = Math.Ceiling(v0 / st - 0.000001)
            Using grid As New Pen(Color.FromArgb(225, 225, 225)), sf As New StringFormat
                For i = 0 To 500
                    Dim v = (first + i) * st
                    If v > v1 + st * 0.000001 Then Exit For
                    Dim p = CSng(ToPixel(a, plot, v))
                    Dim txt = LabelText(a, v, st)
                    If a.Kind = 0 Then
                        g.DrawLine(grid, p, plot.Top, p, plot.Bottom)
                        If a.Visible Then
                            sf.Alignment = StringAlignment.Center
                            g.DrawLine(Pens.Gray, p, plot.Bottom, p, plot.Bottom + 3)
                            g.DrawString(txt, f, Brushes.Black, p, plot.Bottom + 4, sf)
                        End If
                    ElseIf a.Visible Then
                        If a.Kind = 1 Then g.DrawLine(grid, plot.Left, p, plot.Right, p)
                        sf.LineAlignment = StringAlignment.Center
                        sf.Alignment = If(a.Kind = 1, StringAlignment.Far, StringAlignment.Near)
                        g.DrawString(txt, f, Brushes.Black, If(a.Kind = 1, plot.Left - 4, plot.Right + 4), p, sf)
                    End If
                Next
            End Using
            If Not a.Visible OrElse String.IsNullOrEmpty(a.Title.Text) Then Return
            Dim th = TitleSize(g, a.Title)
            Select Case a.Kind
                Case 0
                    DrawTitle(g, a.Title, New Rectangle(plot.Left, plot.Bottom + AxisFont(a).Height + 6, plot.Width, th))
                Case 1
                    Dim x = plot.Left - M.PlotAreaMargin.Left - 6 - AxisLabelWidth(g, a) - th - 4
                    DrawTitle(g, a.Title, New Rectangle(Math.Max(L.Bounds.Left, x), plot.Top, th, plot.Height))
                Case 2
                    DrawTitle(g, a.Title, New Rectangle(plot.Right + 10 + AxisLabelWidth(g, a), plot.Top, th, plot.Height))
            End Select
        End Sub

        Private Sub DrawSeries(g As Graphics, s As Integer, plot As Rectangle)
            Dim xs = M.Data.XValues(s), ys = M.Data.YValues(s)
            Dim ay = YAxisOf(s)
            Dim x0, x1 As Double
            View(M.AxisX, x0, x1)
            Dim i0, i1 As Integer
            PointRange(s, x0, x1, i0, i1)
            If i1 < i0 Then Return
            Dim sa = M.Series(s)
            Dim col = SeriesColor(s)
            Dim gal = GalleryOf(s)
            Dim shape = sa.MarkerShapeValue.GetValueOrDefault(M.AllSeries.MarkerShape)
            Dim size = sa.MarkerSizeValue.GetValueOrDefault(M.AllSeries.MarkerSize)
            If gal = Gallery.Bar Then
                DrawBars(g, s, plot, i0, i1, col)
                Return
            End If
            If gal = Gallery.Lines Then
                Using pen As New Pen(col, Math.Max(1, CInt(sa.Line.Width))) With {.DashStyle = sa.Line.Style}
                    DrawPolyline(g, pen, xs, ys, ay, plot, i0, i1)
                End Using
                If i1 - i0 > plot.Width \ 4 Then Return
            End If
            If shape = MarkerShape.None OrElse size <= 0 Then Return
            ' A marker may pass the plot's edges by its size, so a point at an end of an axis' range shows whole.
            g.SetClip(Rectangle.Inflate(plot, size + 2, size + 2))
            For p = i0 To i1
                If Double.IsNaN(ys(p)) Then Continue For
                Dim pc = M.Points.ColorOf(s, p)
                DrawMarker(g, shape, CSng(ToPixel(M.AxisX, plot, XAt(xs, p))), CSng(ToPixel(ay, plot, ys(p))), size, If(pc.IsEmpty, col, pc))
            Next
            g.SetClip(plot)
        End Sub

        ''' <summary>Draws points i0..i1 as a line; where there are many more points than pixels, each pixel
        ''' column keeps its first, lowest, highest and last value. Hidden (NaN) values break the line.</summary>
        Private Sub DrawPolyline(g As Graphics, pen As Pen, xs As Double(), ys As Double(), ay As Axis, plot As Rectangle, i0 As Integer, i1 As Integer)
            Dim pts As New List(Of PointF)
            Dim thin = i1 - i0 > 3 * plot.Width
            Dim col = Integer.MinValue
            Dim cFirst, cMin, cMax, cLast As Single
            Dim sx = ScaleOf(M.AxisX, plot), sy = ScaleOf(ay, plot)
            For p = i0 To i1 + 1
                Dim valid = p <= i1 AndAlso Not Double.IsNaN(ys(p))
                Dim px, py As Single
                If valid Then
                    px = CSng(sx.Pixel(XAt(xs, p)))
                    py = CSng(sy.Pixel(ys(p)))
                End If
                If thin AndAlso col <> Integer.MinValue AndAlso (Not valid OrElse CInt(Math.Floor(px)) <> col) Then
                    pts.Add(New PointF(col, cFirst))
                    If cMin <> cFirst Then pts.Add(New PointF(col, cMin))
                    If cMax <> cMin Then pts.Add(New PointF(col, cMax))
                    If cLast <> cMax Then pts.Add(New PointF(col, cLast))
                    col = Integer.MinValue
                End If
                If Not valid Then
                    If pts.Count > 1 Then g.DrawLines(pen, pts.ToArray())
                    pts.Clear()
                    Continue For
                End If
                If Not thin Then
                    pts.Add(New PointF(px, py))
                ElseIf col = Integer.MinValue Then
                    col = CInt(Math.Floor(px)) : cFirst = py : cMin = py : cMax = py : cLast = py
                Else
                    cMin = Math.Min(cMin, py) : cMax = Math.Max(cMax, py) : cLast = py
                End If
            Next
        End Sub

        Private Shared Sub DrawMarker(g As Graphics, shape As MarkerShape, x As Single, y As Single, size As Integer, c As Color)
            Dim h = Math.Max(1.5F, size / 2.0F + 1)
            Using b As New SolidBrush(c), p As New Pen(c, 1.5F)
                Select Case shape
                    Case MarkerShape.Diamond
                        g.FillPolygon(b, {New PointF(x, y - h), New PointF(x + h, y), New PointF(x, y + h), New PointF(x - h, y)})
                    Case MarkerShape.Cross
                        g.DrawLine(p, x - h, y - h, x + h, y + h) : g.DrawLine(p, x - h, y + h, x + h, y - h)
                    Case MarkerShape.LeftTriangle
                        g.FillPolygon(b, {New PointF(x - h, y), New PointF(x + h, y - h), New PointF(x + h, y + h)})
                    Case MarkerShape.RightTriangle
                        g.FillPolygon(b, {New PointF(x + h, y), New PointF(x - h, y - h), New PointF(x - h, y + h)})
                    Case MarkerShape.VerticalLine
                        g.DrawLine(p, x, y - h, x, y + h)
                    Case Else
                        g.FillEllipse(b, x - h, y - h, 2 * h, 2 * h)
                        If shape = MarkerShape.Marble Then g.FillEllipse(Brushes.White, x - h / 2, y - h / 2, h / 2, h / 2)
                End Select
            End Using
        End Sub

        ''' <summary>Bar of point p of series s: bars of the bar series stand side by side around each X.</summary>
        Private Function BarRect(s As Integer, p As Integer, plot As Rectangle) As RectangleF
            Dim bars As New List(Of Integer)
            For i = 0 To M.Data.Series - 1
                If M.Series(i).Visible AndAlso GalleryOf(i) = Gallery.Bar Then bars.Add(i)
            Next
            Dim xs = M.Data.XValues(s)
            Dim unit = 1.0
            If p > 0 Then unit = Math.Abs(XAt(xs, p) - XAt(xs, p - 1)) Else If xs.Length > 1 Then unit = Math.Abs(XAt(xs, 1) - XAt(xs, 0))
            If unit = 0 Then unit = 1
            Dim w = 0.8 * unit / Math.Max(1, bars.Count)
            Dim left = XAt(xs, p) - 0.4 * unit + Math.Max(0, bars.IndexOf(s)) * w
            Dim ay = YAxisOf(s)
            Dim y0, y1 As Double
            View(ay, y0, y1)
            Dim baseValue = If(y0 > 0, y0, If(y1 < 0, y1, 0))
            Dim pa = ToPixel(M.AxisX, plot, left), pb = ToPixel(M.AxisX, plot, left + w)
            Dim qa = ToPixel(ay, plot, baseValue), qb = ToPixel(ay, plot, M.Data.YValues(s)(p))
            Return RectangleF.FromLTRB(CSng(Math.Min(pa, pb)), CSng(Math.Min(qa, qb)), CSng(Math.Max(pa, pb)), CSng(Math.Max(qa, qb)))
        End Function

        Private Sub DrawBars(g As Graphics, s As Integer, plot As Rectangle, i0 As Integer, i1 As Integer, col As Color)
            Dim ys = M.Data.YValues(s)
            For p = i0 To i1
                If Double.IsNaN(ys(p)) Then Continue For
                Dim pc = M.Points.ColorOf(s, p)
                Using b As New SolidBrush(If(pc.IsEmpty, col, pc))
                    g.FillRectangle(b, BarRect(s, p, plot))
                End Using
            Next
        End Sub

        Private Sub DrawGridLines(g As Graphics, a As Axis, plot As Rectangle)
            For Each cg In a.CustomGridLines
                Dim v = ToPixel(a, plot, cg.Value)
                If Double.IsNaN(v) Then Continue For
                If a.Kind = 0 AndAlso (v < plot.Left - 1 OrElse v > plot.Right + 1) Then Continue For
                If a.Kind > 0 AndAlso (v < plot.Top - 1 OrElse v > plot.Bottom + 1) Then Continue For
                Dim p = CSng(v)
                If cg.ShowLine Then
                    Using pen As New Pen(cg.Color, Math.Max(1, cg.Width)) With {.DashStyle = cg.Style, .EndCap = cg.EndCap}
                        If a.Kind = 0 Then g.DrawLine(pen, p, plot.Bottom, p, plot.Top) Else g.DrawLine(pen, plot.Left, p, plot.Right, p)
                    End Using
                End If
                If Not cg.ShowText OrElse String.IsNullOrEmpty(cg.Text) Then Continue For
                Dim f = If(cg.Font, Font)
                Dim sz = g.MeasureString(cg.Text, f)
                Dim tx, ty As Single
                If a.Kind = 0 Then
                    tx = Place(cg.LineAlignment, p - sz.Width - 2, p - sz.Width / 2, p + 2)
                    ty = Place(cg.Alignment, plot.Top + 2, plot.Top + (plot.Height - sz.Height) / 2, plot.Bottom - sz.Height - 2)
                Else
                    tx = Place(cg.Alignment, plot.Left + 2, plot.Left + (plot.Width - sz.Width) / 2, plot.Right - sz.Width - 2)
                    ty = Place(cg.LineAlignment, p - sz.Height - 1, p - sz.Height / 2, p + 1)
                End If
                Using b As New SolidBrush(If(cg.TextColor.IsEmpty, cg.Color, cg.TextColor))
                    g.DrawString(cg.Text, f, b, tx, ty)
                End Using
            Next
        End Sub

        Private Shared Function Place(al As StringAlignment, near As Single, center As Single, far As Single) As Single
            Return If(al = StringAlignment.Near, near, If(al = StringAlignment.Center, center, far))
        End Function

        Private Function PieTotal() As Double
            Dim total = 0.0
            For Each v In M.Data.YValues(0)
                If v > 0 Then total += v
            Next
            Return total
        End Function

        Private Shared Function PieSquare(plot As Rectangle) As RectangleF
            Dim d = Math.Max(10, Math.Min(plot.Width, plot.Height))
            Return New RectangleF(plot.X + (plot.Width - d) / 2.0F, plot.Y + (plot.Height - d) / 2.0F, d, d)
        End Function

        Private Sub DrawPie(g As Graphics, L As Layout)
            Dim total = PieTotal()
            If total <= 0 Then Return
            Dim sq = PieSquare(L.Plot)
            Dim ys = M.Data.YValues(0)
            Dim a = -90.0F
            For p = 0 To ys.Length - 1
                If Not ys(p) > 0 Then Continue For
                Dim sweep = CSng(360 * ys(p) / total)
                Using b As New SolidBrush(SliceColor(p))
                    g.FillPie(b, sq.X, sq.Y, sq.Width, sq.Height, a, sweep)
                End Using
                g.DrawPie(Pens.White, sq.X, sq.Y, sq.Width, sq.Height, a, sweep)
                If M.AllSeries.PointLabels.Visible Then
                    Dim mid = (a + sweep / 2) * Math.PI / 180
                    Dim txt = ys(p).ToString("N0")
                    Dim sz = g.MeasureString(txt, Font)
                    Dim rr = sq.Width * If(GalleryOf(0) = Gallery.Doughnut, 0.37, 0.3)
                    g.DrawString(txt, Font, Brushes.Black, CSng(sq.X + sq.Width / 2 + rr * Math.Cos(mid) - sz.Width / 2), CSng(sq.Y + sq.Height / 2 + rr * Math.Sin(mid) - sz.Height / 2))
                End If
                a += sweep
            Next
            If GalleryOf(0) = Gallery.Doughnut Then
                Using b As New SolidBrush(BackColor)
                    g.FillEllipse(b, sq.X + sq.Width / 4, sq.Y + sq.Height / 4, sq.Width / 2, sq.Height / 2)
                End Using
            End If
        End Sub
#End Region

#Region "Hit testing and mouse"
        Private Function ScreenLayout() As Layout
            Dim r = PaintRect()
            If mScreen Is Nothing OrElse mScreen.Bounds <> r Then
                Using bmp As New Bitmap(1, 1), g = Graphics.FromImage(bmp)
                    mPlotHint = New Rectangle(r.X, r.Y, r.Width - 80, r.Height - 60)
                    mScreen = MakeLayout(g, r)
                    mPlotHint = mScreen.Plot
                End Using
            End If
            Return mScreen
        End Function

        Friend Function ScreenPlot() As Rectangle
            Return ScreenLayout().Plot
        End Function

        ''' <summary>What is at a pixel: a title, the legend, a data point (series, point), a custom grid
        ''' line, the plot area, an axis' labels or the background.</summary>
        Private Function HitTest(e As MouseEventArgs) As HitTestEventArgs
            Dim L = ScreenLayout()
            Dim x = e.X, y = e.Y
            For Each kv In L.Titles
                If kv.Value.Contains(x, y) Then Return New HitTestEventArgs(e, HitType.Title, -1, -1)
            Next
            If L.Legend.Contains(x, y) Then Return New HitTestEventArgs(e, HitType.LegendBox, -1, -1)
            Dim plot = L.Plot
            If L.Pie Then
                Dim sq = PieSquare(plot)
                Dim dx = x - (sq.X + sq.Width / 2), dy = y - (sq.Y + sq.Height / 2)
                Dim total = PieTotal()
                If total > 0 AndAlso Math.Sqrt(dx * dx + dy * dy) <= sq.Width / 2 Then
                    Dim ang = (Math.Atan2(dy, dx) * 180 / Math.PI + 90 + 360) Mod 360
                    Dim ys = M.Data.YValues(0)
                    Dim a = 0.0
                    For p = 0 To ys.Length - 1
                        If Not ys(p) > 0 Then Continue For
                        a += 360 * ys(p) / total
                        If ang <= a Then Return New HitTestEventArgs(e, HitType.Point, 0, p)
                    Next
                End If
                Return New HitTestEventArgs(e, HitType.Background, -1, -1)
            End If
            ' The plot's edges count as inside: a point at an end of an axis' range is drawn on them.
            If x < plot.Left OrElse x > plot.Right OrElse y < plot.Top OrElse y > plot.Bottom Then
                Dim axisZone = (y > plot.Bottom AndAlso x >= plot.Left AndAlso x <= plot.Right) OrElse (y >= plot.Top AndAlso y <= plot.Bottom)
                Return New HitTestEventArgs(e, If(axisZone, HitType.AxisLabel, HitType.Background), -1, -1)
            End If
            Dim best = 5.0, bs = -1, bp = -1
            Dim v0 = M.AxisX.PixelToValue(x - 6), v1 = M.AxisX.PixelToValue(x + 6)
            For s = M.Data.Series - 1 To 0 Step -1
                If Not M.Series(s).Visible Then Continue For
                Dim xs = M.Data.XValues(s), ys = M.Data.YValues(s)
                Dim ay = YAxisOf(s)
                Dim gal = GalleryOf(s)
                Dim i0 = 0, i1 = ys.Length - 1
                If gal <> Gallery.Bar Then PointRange(s, v0, v1, i0, i1)
                Dim sx = ScaleOf(M.AxisX, plot), sy = ScaleOf(ay, plot)
                For p = i0 To i1
                    If Double.IsNaN(ys(p)) Then Continue For
                    If gal = Gallery.Bar Then
                        If BarRect(s, p, plot).Contains(x, y) Then Return New HitTestEventArgs(e, HitType.Point, s, p)
                        Continue For
                    End If
                    Dim px = sx.Pixel(XAt(xs, p)), py = sy.Pixel(ys(p))
                    Dim d = Math.Sqrt((px - x) ^ 2 + (py - y) ^ 2)
                    If d < best Then best = d : bs = s : bp = p
                    If gal = Gallery.Lines AndAlso p < ys.Length - 1 AndAlso Not Double.IsNaN(ys(p + 1)) Then
                        Dim qx = sx.Pixel(XAt(xs, p + 1)), qy = sy.Pixel(ys(p + 1))
                        Dim d2 = SegmentDistance(x, y, px, py, qx, qy)
                        If d2 < best Then best = d2 : bs = s : bp = If(Math.Abs(x - px) <= Math.Abs(x - qx), p, p + 1)
                    End If
                Next
            Next
            If bs >= 0 Then Return New HitTestEventArgs(e, HitType.Point, bs, bp)
            For Each a In {M.AxisX, M.AxisY, M.AxisY2}
                For Each cg In a.CustomGridLines
                    If cg.ShowLine AndAlso Math.Abs(ToPixel(a, plot, cg.Value) - If(a.Kind = 0, x, y)) <= 3 Then Return New HitTestEventArgs(e, HitType.CustomGridLine, -1, -1)
                Next
            Next
            Return New HitTestEventArgs(e, HitType.PlotArea, -1, -1)
        End Function

        Private Shared Function SegmentDistance(x As Double, y As Double, ax As Double, ay As Double, bx As Double, by As Double) As Double
            Dim dx = bx - ax, dy = by - ay
            Dim len = dx * dx + dy * dy
            Dim t = If(len = 0, 0, Math.Max(0, Math.Min(1, ((x - ax) * dx + (y - ay) * dy) / len)))
            Return Math.Sqrt((ax + t * dx - x) ^ 2 + (ay + t * dy - y) ^ 2)
        End Function

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            RaiseEvent MouseDown(Me, HitTest(e))
        End Sub

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            RaiseEvent MouseMove(Me, HitTest(e))
        End Sub

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            Dim hit = HitTest(e)
            RaiseEvent MouseUp(Me, hit)
            If e.Button = MouseButtons.Right Then ShowCommandMenu(hit)
        End Sub

        Protected Overrides Sub OnMouseClick(e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            RaiseEvent MouseClick(Me, HitTest(e))
        End Sub

        Protected Overrides Sub OnMouseDoubleClick(e As MouseEventArgs)
            MyBase.OnMouseDoubleClick(e)
            RaiseEvent MouseDoubleClick(Me, HitTest(e))
        End Sub

        ''' <summary>The menu of the commands listed under CommandId.MainMenu; a choice raises UserCommand with this hit.</summary>
        Private Sub ShowCommandMenu(hit As HitTestEventArgs)
            If Not M.ContextMenus Then Return
            Dim ids = Commands(CommandId.MainMenu).SubCommands
            If ids.Count = 0 Then Return
            mMenuHit = hit
            Dim menu As New ContextMenuStrip
            For Each id In ids
                Dim c = Commands(id)
                Dim item = New ToolStripMenuItem(c.Text) With {.Enabled = c.Enabled, .Tag = id}
                If c.ImageIndex >= 0 AndAlso c.ImageIndex < Commands.Images.Count Then item.Image = Commands.Images(c.ImageIndex)
                AddHandler item.Click, Sub(sender, args)
                                           RaiseEvent UserCommand(Me, New CommandUIEventArgs(CInt(CType(sender, ToolStripMenuItem).Tag), mMenuHit.HitType, mMenuHit.Series, mMenuHit.Point))
                                       End Sub
                menu.Items.Add(item)
            Next
            menu.Show(Me, hit.Location)
        End Sub
#End Region

    End Class

End Namespace
