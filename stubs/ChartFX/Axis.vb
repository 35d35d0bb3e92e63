' Stand-in for ChartFX.WinForms (not the real library): an axis of the chart (AxisX, AxisY, AxisY2),
' with its range, scroll view (the part of the range on show), labels, custom grid lines and sections.
Imports System.Drawing

Namespace ChartFX.WinForms

    <Serializable>
    Public Class Axis
        <NonSerialized> Friend Owner As Chart
        ' 0 = X, 1 = Y, 2 = Y2.
        Friend ReadOnly Kind As Integer
        Friend MinValue As Double = Double.NaN
        Friend MaxValue As Double = Double.NaN
        Friend StepValue As Double = Double.NaN
        Friend MinorStepValue As Double = Double.NaN
        Friend ViewMin As Double = Double.NaN
        Friend ViewMax As Double = Double.NaN

        Friend Sub New(kind As Integer)
            Me.Kind = kind
        End Sub

        Public Property Title As New Title
        ''' <summary>Whether labels and title show (AxisY2 shows only while a series uses it).</summary>
        Public Property Visible As Boolean = True
        Public Property AutoScroll As Boolean
        Public Property LabelAngle As Short
        Public Property Font As Font
        Public ReadOnly Property LabelsFormat As New ValueFormat
        Public ReadOnly Property CustomGridLines As New CustomGridLineCollection
        Public ReadOnly Property Sections As New AxisSectionCollection

        ''' <summary>Lowest value of the axis; follows the data until set.</summary>
        Public Property Min As Double
            Get
                Return If(Double.IsNaN(MinValue), Owner.AutoRange(Me)(0), MinValue)
            End Get
            Set(value As Double)
                MinValue = value
            End Set
        End Property

        Public Property Max As Double
            Get
                Return If(Double.IsNaN(MaxValue), Owner.AutoRange(Me)(1), MaxValue)
            End Get
            Set(value As Double)
                MaxValue = value
            End Set
        End Property

        ''' <summary>Distance between labelled values; chosen from the view and the plot size until set.</summary>
        Public Property [Step] As Double
            Get
                Return If(Double.IsNaN(StepValue) OrElse StepValue <= 0, Owner.AutoStep(Me), StepValue)
            End Get
            Set(value As Double)
                StepValue = value
            End Set
        End Property

        Public Property MinorStep As Double
            Get
                Return If(Double.IsNaN(MinorStepValue) OrElse MinorStepValue <= 0, [Step] / 5, MinorStepValue)
            End Get
            Set(value As Double)
                MinorStepValue = value
            End Set
        End Property

        ''' <summary>Shows only minValue..maxValue of the axis; a pair with maxValue &lt;= minValue shows the whole axis.</summary>
        Public Sub SetScrollView(minValue As Double, maxValue As Double)
            If maxValue > minValue Then
                ViewMin = minValue
                ViewMax = maxValue
            Else
                ViewMin = Double.NaN
                ViewMax = Double.NaN
            End If
        End Sub

        ''' <summary>The values at the two ends of the part on show.</summary>
        Public Sub GetScrollView(ByRef minValue As Double, ByRef maxValue As Double)
            If Double.IsNaN(ViewMin) Then
                minValue = Min
                maxValue = Max
            Else
                minValue = ViewMin
                maxValue = ViewMax
            End If
        End Sub

        Public Sub Zoom(minValue As Double, maxValue As Double)
            SetScrollView(minValue, maxValue)
        End Sub

        Public Sub ZoomOff()
            SetScrollView(0, 0)
        End Sub

        ''' <summary>The value at the low end of the view; setting it moves the view and keeps its width.</summary>
        Public Property ScrollPosition As Double
            Get
                Dim a, b As Double
                GetScrollView(a, b)
                Return a
            End Get
            Set(value As Double)
                Dim a, b As Double
                GetScrollView(a, b)
                SetScrollView(value, value + (b - a))
            End Set
        End Property

        ''' <summary>The value under a pixel of the chart (X for AxisX, Y for the others) as last laid out on screen.</summary>
        Public Function PixelToValue(pixel As Integer) As Double
            Dim plot = Owner.ScreenPlot()
            Dim a, b As Double
            GetScrollView(a, b)
            If Kind = 0 Then Return a + (pixel - plot.Left) * (b - a) / Math.Max(1, plot.Width)
            Return a + (plot.Bottom - pixel) * (b - a) / Math.Max(1, plot.Height)
        End Function

        Public Function ValueToPixel(value As Double) As Integer
            Return CInt(Math.Max(-100000, Math.Min(100000, Owner.ToPixel(Me, Owner.ScreenPlot(), value))))
        End Function

        Friend ReadOnly Property Signature As String
            Get
                Dim sb As New System.Text.StringBuilder
                sb.Append(String.Join(",", MinValue, MaxValue, StepValue, MinorStepValue, ViewMin, ViewMax, Visible, Title.Text, LabelsFormat.Decimals, LabelsFormat.Format))
                For Each g In CustomGridLines
                    sb.Append(String.Join(",", "|", g.Value, g.Text, g.Color.ToArgb(), g.TextColor.ToArgb(), g.Width, g.ShowLine, g.ShowText, g.Style, g.Alignment, g.LineAlignment))
                Next
                For Each s In Sections
                    sb.Append(String.Join(",", "#", s.From, s.To, s.BackColor.ToArgb(), s.Text, s.Visible))
                Next
                Return sb.ToString()
            End Get
        End Property
    End Class

End Namespace
