' Stand-in for DevExpress.XtraGauges (not the real library): a gauge control that draws its circular
' gauges (scale, coloured ranges, ticks, needle at the scale's Value) and digital gauges (their Text).
' Built on Windows Forms and GDI+. Written from the calls in GARLAVIO and QuaveDor.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms

Namespace DevExpress.XtraGauges.Core.Base

    ''' <summary>
    ''' Imitates the DevExpress gauge control, which draws circular gauges (scale, coloured ranges,
    ''' ticks and a needle) and digital gauges (text). Each gauge collection calls back on insert:
    ''' the control points each added gauge's Redraw at Invalidate, and each gauge points its added
    ''' parts' Redraw at its own Changed, so setting a part's Value or Text ends in a repaint.
    ''' OnPaint checks each gauge's type and hands it the area that Place gives for its Bounds. A
    ''' circular gauge joins the Extent of all its scales, scales and centres that box into the
    ''' area, then draws the scales and then each needle with its cap.
    ''' </summary>
    Public Structure PointF2D
        Friend X, Y As Single

        Public Sub New(ByVal x As Single, ByVal y As Single)
            Me.X = x
            Me.Y = y
        End Sub
    End Structure

    ' A list of gauge parts that tells its owner when parts are added, so that it can redraw.
    Public Class GaugePartCollection(Of T)
        Inherits Collection(Of T)

        Private ReadOnly mAdded As Action(Of T)

        Friend Sub New(ByVal added As Action(Of T))
            mAdded = added
        End Sub

        Public Sub AddRange(ByVal parts As T())
            For Each p As T In parts
                Add(p)
            Next
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As T)
            MyBase.InsertItem(index, item)
            If mAdded IsNot Nothing Then mAdded(item)
        End Sub
    End Class

    ' Base of the gauge parts: a named component that asks its gauge control to redraw.
    Public MustInherit Class GaugePart
        Inherits Component
        Implements ISupportInitialize

        Friend Redraw As Action

        Public Property Name As String = ""
        Public Property ZOrder As Integer

        Friend Sub Changed()
            If Redraw IsNot Nothing Then Redraw()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Changed()
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraGauges.Core.Drawing

    ' A brush given as "Color:Name" or "Color:#RRGGBB" / "Color:#AARRGGBB".
    Public Class SolidBrushObject
        Friend ReadOnly Color As Color

        Public Sub New(ByVal description As String)
            Dim s As String = If(description, "").Trim()
            If s.StartsWith("Color:", StringComparison.OrdinalIgnoreCase) Then s = s.Substring(6).Trim()
            If s.StartsWith("#") Then
                Dim v As UInteger = Convert.ToUInt32(s.Substring(1), 16)
                If s.Length <= 7 Then v = v Or &HFF000000UI
                Color = Color.FromArgb(CInt(v >> 24), CInt((v >> 16) And &HFF), CInt((v >> 8) And &HFF), CInt(v And &HFF))
            Else
                Color = Color.FromName(s)
            End If
        End Sub

        Friend Shared Function ColorOf(ByVal brush As SolidBrushObject, ByVal fallback As Color) As Color
            If brush Is Nothing Then Return fallback
            Return brush.Color
        End Function
    End Class

    Public Class BaseShapeAppearance
        Public Property ContentBrush As SolidBrushObject
        Public Property BorderBrush As SolidBrushObject
        Public Property BorderWidth As Single
    End Class

    Public Class BaseTextAppearance
        Public Property TextBrush As SolidBrushObject
        Public Property Font As Font
    End Class

    Public Class RangeAppearance
        Public Property ContentBrush As SolidBrushObject
    End Class

End Namespace

Namespace DevExpress.XtraGauges.Core.Model

    Public Enum BackgroundLayerShapeType
        CircularFull9
        CircularThin16
    End Enum

    Public Enum DigitalBackgroundShapeSetType
        [Default] = 0
    End Enum

    Public Enum DigitalGaugeDisplayMode
        [Default] = 0
    End Enum

    Public Enum LabelOrientation
        [Default] = 0
        AlongScaleArc = 1
    End Enum

    Public Enum NeedleShapeType
        CircularFull4
        Style12
    End Enum

    Public Enum SpindleCapShapeType
        CircularThin2
    End Enum

    Public Enum TickmarkShapeType
        Style11_Big5
        Style11_Small5
        Style28_Big6
        Style28_Small6
    End Enum

    Public Interface IRange
    End Interface

    ' A coloured band of the scale between two values.
    Public Class ArcScaleRange
        Implements IRange

        Private ReadOnly mAppearance As New Drawing.RangeAppearance

        Public Property Name As String = ""
        Public Property StartValue As Single
        Public Property EndValue As Single
        Public Property StartThickness As Single
        Public Property EndThickness As Single
        Public Property ShapeOffset As Single

        Public ReadOnly Property AppearanceRange As Drawing.RangeAppearance
            Get
                Return mAppearance
            End Get
        End Property
    End Class

    Public Class MajorTickmark
        Public Property FormatString As String = "{0}"
        Public Property ShapeOffset As Single
        Public Property ShapeType As TickmarkShapeType
        Public Property TextOrientation As LabelOrientation
    End Class

    Public Class MinorTickmark
        Public Property ShapeOffset As Single
        Public Property ShapeType As TickmarkShapeType
    End Class

End Namespace

Namespace DevExpress.XtraGauges.Base

    ' A gauge that a GaugeControl draws.
    Public Interface IGauge
    End Interface

End Namespace

Namespace DevExpress.XtraGauges.Win.Base

    Public Class LabelComponent
        Inherits Core.Base.GaugePart

        Private mText As String = ""
        Private ReadOnly mAppearance As New Core.Drawing.BaseTextAppearance

        Public Property Position As Core.Base.PointF2D
        Public Property Size As SizeF

        Public Property Text As String
            Get
                Return mText
            End Get
            Set(ByVal value As String)
                mText = If(value, "")
                Changed()
            End Set
        End Property

        Public ReadOnly Property AppearanceText As Core.Drawing.BaseTextAppearance
            Get
                Return mAppearance
            End Get
        End Property
    End Class

End Namespace

Namespace DevExpress.XtraGauges.Win.Gauges.Circular

    ' A circular scale: angles in degrees, clockwise on screen, 0 pointing right; Value moves the needle.
    Public Class ArcScaleComponent
        Inherits Core.Base.GaugePart

        Private mValue As Single
        Private ReadOnly mMajor As New Core.Model.MajorTickmark
        Private ReadOnly mMinor As New Core.Model.MinorTickmark
        Private ReadOnly mText As New Core.Drawing.BaseTextAppearance
        Private ReadOnly mRanges As New Core.Base.GaugePartCollection(Of Core.Model.IRange)(Nothing)

        Public Property Center As Core.Base.PointF2D
        Public Property RadiusX As Single = 100
        Public Property RadiusY As Single = 100
        Public Property StartAngle As Single = -240
        Public Property EndAngle As Single = 60
        Public Property MaxValue As Single = 100
        Public Property MajorTickCount As Integer = 11
        Public Property MinorTickCount As Integer = 1

        Public Property Value As Single
            Get
                Return mValue
            End Get
            Set(ByVal value As Single)
                mValue = value
                Changed()
            End Set
        End Property

        Public ReadOnly Property MajorTickmark As Core.Model.MajorTickmark
            Get
                Return mMajor
            End Get
        End Property

        Public ReadOnly Property MinorTickmark As Core.Model.MinorTickmark
            Get
                Return mMinor
            End Get
        End Property

        Public ReadOnly Property AppearanceTickmarkText As Core.Drawing.BaseTextAppearance
            Get
                Return mText
            End Get
        End Property

        Public ReadOnly Property Ranges As Core.Base.GaugePartCollection(Of Core.Model.IRange)
            Get
                Return mRanges
            End Get
        End Property

        ''' <summary>
        ''' The scale here always starts at 0, with values pinned to 0..MaxValue, unlike DevExpress
        ''' scales, which run from their MinValue to MaxValue. With the defaults, a value of 50
        ''' gives -240 + 0.5 * 300 = -90, pointing straight up.
        ''' </summary>
        Friend Function AngleOf(ByVal v As Single) As Single
            Dim f As Single = If(MaxValue = 0, 0, Math.Max(0, Math.Min(1, v / MaxValue)))
            Return StartAngle + f * (EndAngle - StartAngle)
        End Function

        Friend Function PointAt(ByVal angle As Single, ByVal radius As Single) As PointF
            Dim a As Double = angle * Math.PI / 180
            Return New PointF(Center.X + CSng(radius * Math.Cos(a)), Center.Y + CSng(radius * Math.Sin(a)))
        End Function

        ' Draws in model coordinates (the caller has set the transform).
        Friend Sub Draw(ByVal g As Graphics, ByVal font As Font)
            Dim r As Single = RadiusX
            For Each item As Core.Model.IRange In mRanges
                Dim range As Core.Model.ArcScaleRange = TryCast(item, Core.Model.ArcScaleRange)
                If range Is Nothing Then Continue For
                Dim c As Color = Core.Drawing.SolidBrushObject.ColorOf(range.AppearanceRange.ContentBrush, Color.LightGray)
                If c.A = 0 Then c = Color.FromArgb(60, Color.Gray)
                ' Averaging the two thicknesses gives a band of even width, unlike DevExpress,
                ' which tapers a range from StartThickness to EndThickness.
                Dim w As Single = Math.Max(1, (range.StartThickness + range.EndThickness) / 2)
                Dim rr As Single = r - range.ShapeOffset - w / 2
                Dim a1 As Single = AngleOf(range.StartValue), a2 As Single = AngleOf(range.EndValue)
                If rr > 0 AndAlso a2 <> a1 Then
                    Using p As New Pen(c, w)
                        g.DrawArc(p, Center.X - rr, Center.Y - rr, 2 * rr, 2 * rr, a1, a2 - a1)
                    End Using
                End If
            Next
            Using arc As New Pen(Color.FromArgb(72, 78, 90), 1.5F)
                g.DrawArc(arc, Center.X - r, Center.Y - r, 2 * r, 2 * r, StartAngle, EndAngle - StartAngle)
            End Using
            Dim textColor As Color = Core.Drawing.SolidBrushObject.ColorOf(mText.TextBrush, Color.Black)
            ' The tickmarks' ShapeType and ShapeOffset and the labels' TextOrientation are not
            ' read in this stub, which draws plain lines of fixed length (10 major, 5 minor) with
            ' upright labels, unlike DevExpress, which draws the chosen tickmark shapes.
            Dim majors As Integer = Math.Max(2, MajorTickCount)
            Using tick As New Pen(textColor, 2), minor As New Pen(textColor, 1), tb As New SolidBrush(textColor), sf As New StringFormat
                sf.Alignment = StringAlignment.Center
                sf.LineAlignment = StringAlignment.Center
                For i As Integer = 0 To majors - 1
                    Dim v As Single = MaxValue * i / (majors - 1)
                    Dim a As Single = AngleOf(v)
                    g.DrawLine(tick, PointAt(a, r), PointAt(a, r - 10))
                    Dim label As String = String.Format(If(String.IsNullOrEmpty(mMajor.FormatString), "{0}", mMajor.FormatString), v)
                    g.DrawString(label, If(mText.Font, font), tb, PointAt(a, r - 22), sf)
                    If i < majors - 1 Then
                        For j As Integer = 1 To MinorTickCount
                            Dim am As Single = AngleOf(v + MaxValue / (majors - 1) * j / (MinorTickCount + 1))
                            g.DrawLine(minor, PointAt(am, r), PointAt(am, r - 5))
                        Next
                    End If
                Next
            End Using
        End Sub

        ''' <summary>
        ''' The needle's ShapeType is not used in this stub, which always draws the same red line,
        ''' unlike DevExpress, which draws the chosen needle shape.
        ''' </summary>
        Friend Sub DrawNeedle(ByVal g As Graphics, ByVal startOffset As Single, ByVal endOffset As Single)
            Dim a As Single = AngleOf(mValue)
            Using p As New Pen(Color.FromArgb(200, 40, 40), 3)
                p.EndCap = LineCap.Triangle
                g.DrawLine(p, PointAt(a, Math.Max(0, startOffset)), PointAt(a, RadiusX - 8 - endOffset))
            End Using
        End Sub

        Friend Sub DrawCap(ByVal g As Graphics, ByVal size As SizeF)
            Dim d As Single = Math.Max(6, size.Width)
            Using b As New SolidBrush(Color.FromArgb(72, 78, 90))
                g.FillEllipse(b, Center.X - d / 2, Center.Y - d / 2, d, d)
            End Using
        End Sub

        ' The part of the model plane that the scale covers, with room for its labels.
        Friend Function Extent() As RectangleF
            Dim r As Single = RadiusX
            Dim minX As Single = Center.X, maxX As Single = Center.X, minY As Single = Center.Y, maxY As Single = Center.Y
            For k As Integer = 0 To 32
                Dim p As PointF = PointAt(StartAngle + (EndAngle - StartAngle) * k / 32, r + 4)
                minX = Math.Min(minX, p.X) : maxX = Math.Max(maxX, p.X)
                minY = Math.Min(minY, p.Y) : maxY = Math.Max(maxY, p.Y)
            Next
            Return RectangleF.FromLTRB(minX - 8, minY - 8, maxX + 8, maxY + 8)
        End Function
    End Class

    Public Class ArcScaleNeedleComponent
        Inherits Core.Base.GaugePart

        Public Property ArcScale As ArcScaleComponent
        Public Property ShapeType As Core.Model.NeedleShapeType
        Public Property StartOffset As Single
        Public Property EndOffset As Single
    End Class

    Public Class ArcScaleSpindleCapComponent
        Inherits Core.Base.GaugePart

        Public Property ArcScale As ArcScaleComponent
        Public Property ShapeType As Core.Model.SpindleCapShapeType
        Public Property Size As SizeF
    End Class

    Public Class ArcScaleBackgroundLayerComponent
        Inherits Core.Base.GaugePart

        Public Property ArcScale As ArcScaleComponent
        Public Property ShapeType As Core.Model.BackgroundLayerShapeType
        Public Property ScaleCenterPos As Core.Base.PointF2D
        Public Property Size As SizeF
    End Class

    ' A circular gauge: its scales, with their needles, drawn to fit its Bounds in the gauge control.
    Public Class CircularGauge
        Inherits Core.Base.GaugePart
        Implements XtraGauges.Base.IGauge

        Private ReadOnly mScales As Core.Base.GaugePartCollection(Of ArcScaleComponent)
        Private ReadOnly mNeedles As Core.Base.GaugePartCollection(Of ArcScaleNeedleComponent)
        Private ReadOnly mLayers As Core.Base.GaugePartCollection(Of ArcScaleBackgroundLayerComponent)

        Public Property Bounds As Rectangle

        Public Sub New()
            mScales = New Core.Base.GaugePartCollection(Of ArcScaleComponent)(AddressOf Adopt)
            mNeedles = New Core.Base.GaugePartCollection(Of ArcScaleNeedleComponent)(AddressOf Adopt)
            mLayers = New Core.Base.GaugePartCollection(Of ArcScaleBackgroundLayerComponent)(AddressOf Adopt)
        End Sub

        Private Sub Adopt(ByVal part As Core.Base.GaugePart)
            part.Redraw = AddressOf Changed
            Changed()
        End Sub

        Public ReadOnly Property Scales As Core.Base.GaugePartCollection(Of ArcScaleComponent)
            Get
                Return mScales
            End Get
        End Property

        Public ReadOnly Property Needles As Core.Base.GaugePartCollection(Of ArcScaleNeedleComponent)
            Get
                Return mNeedles
            End Get
        End Property

        Public ReadOnly Property BackgroundLayers As Core.Base.GaugePartCollection(Of ArcScaleBackgroundLayerComponent)
            Get
                Return mLayers
            End Get
        End Property

        Friend Sub Draw(ByVal g As Graphics, ByVal area As Rectangle, ByVal font As Font)
            If mScales.Count = 0 OrElse area.Width <= 0 OrElse area.Height <= 0 Then Return
            Dim model As RectangleF = mScales(0).Extent()
            For Each s As ArcScaleComponent In mScales
                model = RectangleF.Union(model, s.Extent())
            Next
            Dim k As Single = Math.Min(area.Width / model.Width, area.Height / model.Height)
            Dim state As GraphicsState = g.Save()
            g.SmoothingMode = SmoothingMode.AntiAlias
            g.TranslateTransform(area.X + (area.Width - model.Width * k) / 2, area.Y + (area.Height - model.Height * k) / 2)
            g.ScaleTransform(k, k)
            g.TranslateTransform(-model.X, -model.Y)
            Using back As New SolidBrush(Color.FromArgb(245, 245, 245)), edge As New Pen(Color.Silver)
                g.FillRectangle(back, model)
                g.DrawRectangle(edge, model.X, model.Y, model.Width, model.Height)
            End Using
            For Each s As ArcScaleComponent In mScales
                s.Draw(g, font)
            Next
            For Each n As ArcScaleNeedleComponent In mNeedles
                Dim s As ArcScaleComponent = If(n.ArcScale, mScales(0))
                s.DrawNeedle(g, n.StartOffset, n.EndOffset)
                ' The cap is a fixed 10 by 10 disc drawn under every needle, whatever spindle cap
                ' components exist. Background layers are not drawn either, unlike DevExpress,
                ' which draws both from their shape types.
                s.DrawCap(g, New SizeF(10, 10))
            Next
            g.Restore(state)
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraGauges.Win.Gauges.Digital

    Public Class DigitalBackgroundLayerComponent
        Inherits Core.Base.GaugePart

        Public Property TopLeft As Core.Base.PointF2D
        Public Property BottomRight As Core.Base.PointF2D
        Public Property ShapeType As Core.Model.DigitalBackgroundShapeSetType
    End Class

    ' A digital display: its Text in large digits, its labels above them.
    Public Class DigitalGauge
        Inherits Core.Base.GaugePart
        Implements XtraGauges.Base.IGauge

        Private mText As String = ""
        Private ReadOnly mOn As New Core.Drawing.BaseShapeAppearance
        Private ReadOnly mOff As New Core.Drawing.BaseShapeAppearance
        Private ReadOnly mLayers As Core.Base.GaugePartCollection(Of DigitalBackgroundLayerComponent)
        Private ReadOnly mLabels As Core.Base.GaugePartCollection(Of Win.Base.LabelComponent)

        Public Property Bounds As Rectangle
        Public Property DigitCount As Integer = 5
        Public Property DisplayMode As Core.Model.DigitalGaugeDisplayMode

        Public Sub New()
            mLayers = New Core.Base.GaugePartCollection(Of DigitalBackgroundLayerComponent)(AddressOf Adopt)
            mLabels = New Core.Base.GaugePartCollection(Of Win.Base.LabelComponent)(AddressOf Adopt)
        End Sub

        Private Sub Adopt(ByVal part As Core.Base.GaugePart)
            part.Redraw = AddressOf Changed
            Changed()
        End Sub

        Public Property Text As String
            Get
                Return mText
            End Get
            Set(ByVal value As String)
                mText = If(value, "")
                Changed()
            End Set
        End Property

        Public ReadOnly Property AppearanceOn As Core.Drawing.BaseShapeAppearance
            Get
                Return mOn
            End Get
        End Property

        Public ReadOnly Property AppearanceOff As Core.Drawing.BaseShapeAppearance
            Get
                Return mOff
            End Get
        End Property

        Public ReadOnly Property BackgroundLayers As Core.Base.GaugePartCollection(Of DigitalBackgroundLayerComponent)
            Get
                Return mLayers
            End Get
        End Property

        Public ReadOnly Property Labels As Core.Base.GaugePartCollection(Of Win.Base.LabelComponent)
            Get
                Return mLabels
            End Get
        End Property

        Friend Sub Draw(ByVal g As Graphics, ByVal area As Rectangle, ByVal font As Font)
            If area.Width <= 0 OrElse area.Height <= 0 Then Return
            Dim labelHeight As Integer = If(mLabels.Count > 0, Math.Max(font.Height * 2, area.Height \ 10), 0)
            Using b As New SolidBrush(Color.Black), sf As New StringFormat
                sf.Alignment = StringAlignment.Center
                sf.LineAlignment = StringAlignment.Center
                Dim y As Integer = area.Y
                For Each l As Win.Base.LabelComponent In mLabels
                    Using lb As New SolidBrush(Core.Drawing.SolidBrushObject.ColorOf(l.AppearanceText.TextBrush, Color.Black)),
                          lf As New Font(If(l.AppearanceText.Font, font).FontFamily, Math.Max(8, labelHeight \ 2), FontStyle.Regular, GraphicsUnit.Pixel)
                        g.DrawString(l.Text, lf, lb, New RectangleF(area.X, y, area.Width, labelHeight), sf)
                    End Using
                Next
                Dim face As New Rectangle(area.X, area.Y + labelHeight, area.Width, area.Height - labelHeight)
                If face.Height <= 0 Then Return
                Using back As New SolidBrush(Color.FromArgb(30, 30, 30))
                    g.FillRectangle(back, face)
                End Using
                If mOn.BorderBrush IsNot Nothing Then
                    Using p As New Pen(mOn.BorderBrush.Color, Math.Max(1, mOn.BorderWidth))
                        g.DrawRectangle(p, face)
                    End Using
                End If
                ' The text is drawn in a monospace font in this stub, unlike DevExpress, which
                ' draws segment digits. AppearanceOff, DisplayMode and the background layers are
                ' not read here.
                Dim digits As Integer = Math.Max(1, Math.Max(DigitCount, mText.Length))
                Dim size As Single = Math.Max(8, Math.Min(face.Height * 0.8F, face.Width * 1.4F / digits))
                Using f As New Font(FontFamily.GenericMonospace, size, FontStyle.Bold, GraphicsUnit.Pixel),
                      fore As New SolidBrush(Core.Drawing.SolidBrushObject.ColorOf(mOn.ContentBrush, Color.Red))
                    g.DrawString(mText, f, fore, face, sf)
                End Using
            End Using
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraGauges.Win

    ' Hosts gauges and draws them; redraws when a gauge's value or text changes.
    Public Class GaugeControl
        Inherits Control
        Implements ISupportInitialize

        Private ReadOnly mGauges As Core.Base.GaugePartCollection(Of XtraGauges.Base.IGauge)

        Public Sub New()
            mGauges = New Core.Base.GaugePartCollection(Of XtraGauges.Base.IGauge)(AddressOf Adopt)
            DoubleBuffered = True
            ResizeRedraw = True
            BackColor = Color.White
        End Sub

        Private Sub Adopt(ByVal gauge As XtraGauges.Base.IGauge)
            Dim part As Core.Base.GaugePart = TryCast(gauge, Core.Base.GaugePart)
            If part IsNot Nothing Then part.Redraw = AddressOf Invalidate
            Invalidate()
        End Sub

        Public ReadOnly Property Gauges As Core.Base.GaugePartCollection(Of XtraGauges.Base.IGauge)
            Get
                Return mGauges
            End Get
        End Property

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            For Each gauge As XtraGauges.Base.IGauge In mGauges
                Dim circular As Gauges.Circular.CircularGauge = TryCast(gauge, Gauges.Circular.CircularGauge)
                If circular IsNot Nothing Then circular.Draw(e.Graphics, Place(circular.Bounds), Font)
                Dim digital As Gauges.Digital.DigitalGauge = TryCast(gauge, Gauges.Digital.DigitalGauge)
                If digital IsNot Nothing Then digital.Draw(e.Graphics, Place(digital.Bounds), Font)
            Next
        End Sub

        ' A gauge's Bounds as the designer gave them, or the whole control when it has none; the
        ' margins are kept when the control is resized.
        Private Function Place(ByVal bounds As Rectangle) As Rectangle
            If bounds.Width <= 0 OrElse bounds.Height <= 0 Then Return ClientRectangle
            Dim m As Integer = Math.Min(bounds.X, bounds.Y)
            Return Rectangle.Inflate(ClientRectangle, -m, -m)
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Invalidate()
        End Sub
    End Class

End Namespace
