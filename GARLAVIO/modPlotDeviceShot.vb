' Fills a chart with four series from one device shot: the raw points and three processed versions
' of them. All four share the same time-based X axis. The full-chart routine titles the chart with
' well details and shot notes. The strip-chart routine titles it with the shot time and a pressure
' string, and shows a scrolling window. Both return False instead of raising if any step fails.
Option Explicit On

Imports System.Math
Imports ChartFX
Imports ChartFX.WinForms

Imports Srs1Regression

Module modPlotDeviceShot
    ''' <summary>
    ''' Each of the four arrays must hold at least TotalDataPoints values. A shorter array raises an
    ''' index error, which jumps to REPORTERROR and makes the function return False, leaving the
    ''' chart partly filled.
    ''' </summary>
    Friend Function PlotFullChartFromDevice(ByVal thisChart As ChartFX.WinForms.Chart, _
                                  ByVal ShotHeader As modAcousticShot.ShotHeader_Type, _
                               ByVal DataPoints() As Double, _
                               ByVal StartKickFilteredData() As Double, _
                               ByVal AutoAveragedData() As Double, _
                               ByVal StartFilteredData() As Double, _
                            ByVal TotalDataPoints As Integer) As Boolean
        On Error GoTo REPORTERROR
        Dim lngCount As Integer

        'Chart the data by filling the X and Y values
            With thisChart
                .Data.Series = 4
                .Data.Points = TotalDataPoints
                For lngCount = 0 To TotalDataPoints - 1
                    ' X is (index + 1) divided by SampleRate/1000. With a SampleRate of 4000, the
                    ' first point sits at 0.25 and the fourth at 1.0. The same X is written for
                    ' every series so that they line up.
                    .Data.X(0, lngCount) = CDbl((lngCount + 1) / (ShotHeader.SampleRate / 1000))
                    .Data.Y(0, lngCount) = DataPoints(lngCount)
                    .Data.X(1, lngCount) = CDbl((lngCount + 1) / (ShotHeader.SampleRate / 1000))
                    .Data.Y(1, lngCount) = StartKickFilteredData(lngCount)
                    .Data.X(2, lngCount) = CDbl((lngCount + 1) / (ShotHeader.SampleRate / 1000))
                    .Data.Y(2, lngCount) = AutoAveragedData(lngCount)
                    .Data.X(3, lngCount) = CDbl((lngCount + 1) / (ShotHeader.SampleRate / 1000))
                    .Data.Y(3, lngCount) = StartFilteredData(lngCount)
                Next

                ' Clearing first stops titles from piling up when the same chart is plotted again.
                .Titles.Clear()

                'Title 1... well name
                Dim Title As New ChartFX.WinForms.TitleDockable
                Title.Text = ShotHeader.Well.Name
                .Titles.Add(Title)
                Title.Font = New Font(Title.Font, FontStyle.Bold)
                Title.Dock = DockArea.Top

                'Title2... uwi
                Dim Title2 As New ChartFX.WinForms.TitleDockable
                Title2.Text = ShotHeader.Well.UWI
                .Titles.Add(Title2)
                ' Both later titles build their font from the first title's font, which is already
                ' bold.
                Title2.Font = New Font(Title.Font, FontStyle.Bold)
                Title2.Dock = DockArea.Top

                'Title 3... shot notes
                Dim Title3 As New ChartFX.WinForms.TitleDockable
                Title3.Text = ShotHeader.DataHeader.Notes
                .Titles.Add(Title3)
                Title3.Font = New Font(Title.Font, FontStyle.Bold)
                Title3.Dock = DockArea.Top

            End With
            PlotFullChartFromDevice = True
            Exit Function
REPORTERROR:
            PlotFullChartFromDevice = False
        End Function

        ''' <summary>
        ''' Fills the same four series as PlotFullChartFromDevice with identical X values. The
        ''' difference lies in the scroll view and in titles drawn from the shot time and the
        ''' caller's pressure text.
        ''' </summary>
        Friend Function PlotStripChartFromDevice(ByVal thisChart As ChartFX.WinForms.Chart, _
                                  ByVal ShotHeader As modAcousticShot.ShotHeader_Type, _
                                  ByVal strPressure As String, _
                               ByVal DataPoints() As Double, _
                               ByVal StartKickFilteredData() As Double, _
                               ByVal AutoAveragedData() As Double, _
                               ByVal StartFilteredData() As Double, _
                            ByVal TotalDataPoints As Integer) As Boolean
        On Error GoTo REPORTERROR
        Dim lngCount As Integer
        'Chart the data by filling the X and Y values
            With thisChart
                .Data.Series = 4
                .Data.Points = TotalDataPoints
                .AxisX.AutoScroll = True
                ' Shows X values 0 to 1.5 at first, and AutoScroll lets the user move through the
                ' rest of the shot.
                .AxisX.SetScrollView(0, 1.5)
                For lngCount = 0 To TotalDataPoints - 1
                    .Data.X(0, lngCount) = CDbl((lngCount + 1) / (ShotHeader.SampleRate / 1000))
                    .Data.Y(0, lngCount) = DataPoints(lngCount)
                    .Data.X(1, lngCount) = CDbl((lngCount + 1) / (ShotHeader.SampleRate / 1000))
                    .Data.Y(1, lngCount) = StartKickFilteredData(lngCount)
                    .Data.X(2, lngCount) = CDbl((lngCount + 1) / (ShotHeader.SampleRate / 1000))
                    .Data.Y(2, lngCount) = AutoAveragedData(lngCount)
                    .Data.X(3, lngCount) = CDbl((lngCount + 1) / (ShotHeader.SampleRate / 1000))
                    .Data.Y(3, lngCount) = StartFilteredData(lngCount)
                Next

                .Titles.Clear()

                'Title 1... shottime
                Dim Title As New ChartFX.WinForms.TitleDockable

                ' Uses the decoded DateTime of the shot time. The pattern gives year, abbreviated
                ' month and day, then 24-hour time.
                Title.Text = String.Format("{0:yyyy-MMM-dd  HH:mm:ss}", ShotHeader.Time.DateTime)
                .Titles.Add(Title)
                Title.Font = New Font(Title.Font, FontStyle.Bold)
                Title.Dock = DockArea.Top


                'Title2... pressure
                Dim Title2 As New ChartFX.WinForms.TitleDockable
                Title2.Text = strPressure
                .Titles.Add(Title2)
                Title2.Font = New Font(Title.Font, FontStyle.Bold)
                Title2.Dock = DockArea.Top

            End With
            PlotStripChartFromDevice = True
            Exit Function
' Any error in filling or titling lands here, and the caller sees only False with no message.
REPORTERROR:
            PlotStripChartFromDevice = False
        End Function
 End Module
