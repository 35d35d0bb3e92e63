' Fills ChartFX charts with per-shot values from the rows of a DevExpress grid view whose SELECTED
' column is true, with one Draw routine per graph type. Each routine sets the chart's series and
' point counts, then walks the grid rows. For each selected row it writes one point per series,
' with X set to the hours since StartDateTime, and tags the point with its grid row index. While
' filling, it tracks minimum and maximum values for the series whose checkbox on the passed
' dxfrmGraph is checked, and uses them as axis limits. It then labels series and axes, moves some
' series to the secondary axis, and replaces the chart titles with up to three bold titles docked
' at the top.
Imports ChartFX.WinForms

Module modGraphs
    ' Chart titles. The main form passes one of these to dxfrmGraph, which picks its buttons by it.
    Friend Const cCHART_SPvsT As String = "Surface Pressure vs. Time"
    Friend Const cCHART_RTvsT As String = "Return Time vs. Time"
    Friend Const cCHART_FDvsT As String = "Fluid Depth vs. Time"
    Friend Const cCHART_TSPvT As String = "Temperature and Surface Pressure vs. Time"
    Friend Const cCHART_SPRTvT As String = "Surface Pressure and Return Time vs. Time"
    Friend Const cCHART_SPFDvT As String = "Surface Pressure and Fluid Depth vs. Time"
    Friend Const cCHART_RTFDvT As String = "Return Time and Fluid Depth vs. Time"
    Friend Const cCHART_AVFDvT As String = "Acoustic Velocity and Fluid Depth vs. Time"
    Friend Const cCHART_ELFDvT As String = "Event Location and Fluid Depth vs. Time"

#Region "Standard Drawing Procedures"
    ''' <summary>
    ''' Plots nine series for each selected shot: event time in seconds (series 0), return time
    ''' (series 1) and seven count columns (series 2 to 8). Series 0 and 1 share the left axis,
    ''' which is in seconds. Series 2 to 8 go on the right axis. Checkboxes ceditViewSeries1 to 9 on
    ''' g, one per series in order, decide which series widen the axis ranges. An unchecked series
    ''' is still filled with data; it only stops affecting the range.
    ''' </summary>
    Friend Sub DrawEventMarkerGraph(ByVal cfx As Chart, ByVal GridView1 As DevExpress.XtraGrid.Views.Grid.GridView, ByVal TotalShotsSelected As Integer, ByVal StartDateTime As Date, ByVal strMainTitle As String, ByVal strSubTitle As String, ByVal strSubSubTitle As String, ByVal pic As System.Windows.Forms.PictureBox, ByVal imagesGraphs As DevExpress.Utils.ImageCollection, ByVal g As GARLAVIO.dxfrmGraph)
        ' Image index 8 is this graph's icon; each Draw routine in the module uses its own index
        ' from 0 to 8.
        pic.Image = imagesGraphs.Images(8)
        Dim Join As Double
        Dim JointStart As Integer
        Dim JointPlacement As Integer
        Dim Joints As Double
        Dim LeftAxisMax As Double
        Dim LeftAxisMin As Double
        Dim RightAxisMax As Double
        Dim RightAxisMin As Double
        Dim SampleRate As Double
        Dim Title1 As ChartFX.WinForms.TitleDockable
        Dim Title2 As ChartFX.WinForms.TitleDockable
        Dim Title3 As ChartFX.WinForms.TitleDockable
        Dim TotalSeries As Integer
        Dim TotalDataPoints As Integer
        Dim ShotColumnNumber As Integer
        Dim ShotDataRow As DataRow

        With cfx
            ' The series count must cover the highest series index written below, which is 8 here,
            ' so Data.Series is set before any Data.X or Data.Y write.
            TotalSeries = 9
            TotalDataPoints = TotalShotsSelected
            .Data.Series = TotalSeries
            ' Point slots are sized from the caller's count, not from the grid. The loop writes
            ' one slot per row with SELECTED true, so the two must agree; a larger
            ' TotalShotsSelected leaves the trailing slots unwritten by this loop.
            .Data.Points = TotalShotsSelected
            ' ShotColumnNumber counts the selected rows seen so far, and the slot index is
            ' ShotColumnNumber - 1. So the third selected row writes slot 2 even if it sits at
            ' grid row 10.
            ShotColumnNumber = 0
            ' Sentinel starting bounds: a value between -1 and 100000 replaces them on its first
            ' comparison. If no checked series contributes, the bounds stay at 100000 and -1 and
            ' reach the axes that way; the left axis then gets Max = Ceiling(-1) = -1 and Min =
            ' Floor(100000) = 100000.
            LeftAxisMin = 100000
            LeftAxisMax = -1
            RightAxisMin = 100000
            RightAxisMax = -1
            ' Set before any value is written. In this routine, series 0 and 7 can skip slots for
            ' shots without an event, which does not happen in the other routines, and none of
            ' them set this flag.
            .Data.InitializeHidden = True
            ' Rows are visited by row handle from 0 to DataRowCount - 1, so points are written in
            ' the order the view presents its rows.
            For ShotRow As Integer = 0 To GridView1.DataRowCount - 1
                ' Only rows the view reports as data rows are read through GetDataRow.
                If GridView1.IsDataRow(ShotRow) = True Then
                    ShotDataRow = GridView1.GetDataRow(ShotRow)
                    ' The comparison with True relies on late binding of the Object cell. A row
                    ' whose SELECTED is false is skipped without advancing the slot counter.
                    If ShotDataRow.Item("SELECTED") = True Then
                        ShotColumnNumber = ShotColumnNumber + 1
                        ' X value: the whole seconds from StartDateTime to the shot's DATE - TIME,
                        ' expressed as hours. A shot at 02:15:00 after a 00:00:00 start gives 8100
                        ' / 3600 = 2.25. A shot earlier than the start gives a negative X.
                        Join = Convert.ToDouble(DateDiff(DateInterval.Second, StartDateTime, CDate(ShotDataRow.Item("DATE - TIME")))) / 3600
                        SampleRate = CDbl(ShotDataRow.Item("SAMPLE RATE"))
                        ' START OF DATA and EVENT LOCATION are treated as sample positions; CInt
                        ' rounds any fractional cell value to a whole number.
                        JointStart = CInt(ShotDataRow.Item("START OF DATA"))
                        JointPlacement = CInt(ShotDataRow.Item("EVENT LOCATION"))
                        ' Series 0 and series 7 (EVENT-BASED COUNT) are written only when both the
                        ' event location and the sample rate are positive. Otherwise those two
                        ' slots are not written for this shot and do not touch the axis ranges.
                        ' And is not short-circuit here, so both tests are always evaluated.
                        If JointPlacement > 0 And SampleRate > 0 Then
                            ' Seconds from the start of data to the event, counting both end
                            ' samples. A location of 1500, a start of 501 and a rate of 500 give
                            ' (1500 - 501 + 1) / 500 = 2.0 s.
                            Joints = (JointPlacement - JointStart + 1) / SampleRate
                            .Data.X(0, ShotColumnNumber - 1) = Join
                            .Data.Y(0, ShotColumnNumber - 1) = Joints
                            ' The Tag holds the grid row index, not the slot index, so each point
                            ' can be mapped back to its own grid row even when unselected rows
                            ' were skipped.
                            .Points(0, ShotColumnNumber - 1).Tag = ShotRow
                            ' The event time widens the left (seconds) axis only while checkbox 1
                            ' is on.
                            If g.ceditViewSeries1.Checked = True Then
                                If Joints < LeftAxisMin Then LeftAxisMin = Joints
                                If Joints > LeftAxisMax Then LeftAxisMax = Joints
                            End If
                            .Data.X(7, ShotColumnNumber - 1) = Join
                            ' CDbl fails on a DBNull cell, so this column must hold a number for
                            ' every selected shot that has an event.
                            .Data.Y(7, ShotColumnNumber - 1) = CDbl(ShotDataRow.Item("EVENT-BASED COUNT"))
                            .Points(7, ShotColumnNumber - 1).Tag = ShotRow
                            ' EVENT-BASED COUNT widens the right axis inside the event check,
                            ' because only there is its point written.
                            If g.ceditViewSeries8.Checked = True Then
                                If ShotDataRow.Item("EVENT-BASED COUNT") < RightAxisMin Then RightAxisMin = CDbl(ShotDataRow.Item("EVENT-BASED COUNT"))
                                If ShotDataRow.Item("EVENT-BASED COUNT") > RightAxisMax Then RightAxisMax = CDbl(ShotDataRow.Item("EVENT-BASED COUNT"))
                            End If
                        Else
                            Joints = 0
                        End If
                        ' Series 1 to 6 and series 8 are written for every selected shot, whether
                        ' or not it has an event.
                        .Data.X(1, ShotColumnNumber - 1) = Join
                        .Data.Y(1, ShotColumnNumber - 1) = CDbl(ShotDataRow.Item("RETURN TIME (seconds)"))
                        .Points(1, ShotColumnNumber - 1).Tag = ShotRow
                        .Data.X(2, ShotColumnNumber - 1) = Join
                        .Data.Y(2, ShotColumnNumber - 1) = CDbl(ShotDataRow.Item("FIXED CALLIPER COUNT"))
                        .Points(2, ShotColumnNumber - 1).Tag = ShotRow
                        .Data.X(3, ShotColumnNumber - 1) = Join
                        .Data.Y(3, ShotColumnNumber - 1) = CDbl(ShotDataRow.Item("ROLLING CALLIPER COUNT"))
                        .Points(3, ShotColumnNumber - 1).Tag = ShotRow
                        .Data.X(4, ShotColumnNumber - 1) = Join
                        .Data.Y(4, ShotColumnNumber - 1) = CDbl(ShotDataRow.Item("ACOUSTIC VELOCITY COUNT"))
                        .Points(4, ShotColumnNumber - 1).Tag = ShotRow
                        .Data.X(5, ShotColumnNumber - 1) = Join
                        .Data.Y(5, ShotColumnNumber - 1) = CDbl(ShotDataRow.Item("MANUALLY ENTERED COUNT"))
                        .Points(5, ShotColumnNumber - 1).Tag = ShotRow
                        .Data.X(6, ShotColumnNumber - 1) = Join
                        .Data.Y(6, ShotColumnNumber - 1) = CDbl(ShotDataRow.Item("PEAK-BASED COUNT"))
                        .Points(6, ShotColumnNumber - 1).Tag = ShotRow
                        .Data.X(8, ShotColumnNumber - 1) = Join
                        .Data.Y(8, ShotColumnNumber - 1) = CDbl(ShotDataRow.Item("SMART-SHOT COUNT"))
                        .Points(8, ShotColumnNumber - 1).Tag = ShotRow
                        ' Return time shares the left axis with the event time, so both feed
                        ' LeftAxisMin and LeftAxisMax.
                        If g.ceditViewSeries2.Checked = True Then
                            If ShotDataRow.Item("RETURN TIME (seconds)") < LeftAxisMin Then LeftAxisMin = CDbl(ShotDataRow.Item("RETURN TIME (seconds)"))
                            If ShotDataRow.Item("RETURN TIME (seconds)") > LeftAxisMax Then LeftAxisMax = CDbl(ShotDataRow.Item("RETURN TIME (seconds)"))
                        End If
                        ' Each count widens the right axis only when its checkbox is on; checkbox
                        ' n governs series n - 1.
                        If g.ceditViewSeries3.Checked = True Then
                            If ShotDataRow.Item("FIXED CALLIPER COUNT") < RightAxisMin Then RightAxisMin = CDbl(ShotDataRow.Item("FIXED CALLIPER COUNT"))
                            If ShotDataRow.Item("FIXED CALLIPER COUNT") > RightAxisMax Then RightAxisMax = CDbl(ShotDataRow.Item("FIXED CALLIPER COUNT"))
                        End If
                        If g.ceditViewSeries4.Checked = True Then
                            If ShotDataRow.Item("ROLLING CALLIPER COUNT") < RightAxisMin Then RightAxisMin = CDbl(ShotDataRow.Item("ROLLING CALLIPER COUNT"))
                            If ShotDataRow.Item("ROLLING CALLIPER COUNT") > RightAxisMax Then RightAxisMax = CDbl(ShotDataRow.Item("ROLLING CALLIPER COUNT"))
                        End If
                        If g.ceditViewSeries5.Checked = True Then
                            If ShotDataRow.Item("ACOUSTIC VELOCITY COUNT") < RightAxisMin Then RightAxisMin = CDbl(ShotDataRow.Item("ACOUSTIC VELOCITY COUNT"))
                            If ShotDataRow.Item("ACOUSTIC VELOCITY COUNT") > RightAxisMax Then RightAxisMax = CDbl(ShotDataRow.Item("ACOUSTIC VELOCITY COUNT"))
                        End If
                        If g.ceditViewSeries6.Checked = True Then
                            If ShotDataRow.Item("MANUALLY ENTERED COUNT") < RightAxisMin Then RightAxisMin = CDbl(ShotDataRow.Item("MANUALLY ENTERED COUNT"))
                            If ShotDataRow.Item("MANUALLY ENTERED COUNT") > RightAxisMax Then RightAxisMax = CDbl(ShotDataRow.Item("MANUALLY ENTERED COUNT"))
                        End If
                        If g.ceditViewSeries7.Checked = True Then
                            If ShotDataRow.Item("PEAK-BASED COUNT") < RightAxisMin Then RightAxisMin = CDbl(ShotDataRow.Item("PEAK-BASED COUNT"))
                            If ShotDataRow.Item("PEAK-BASED COUNT") > RightAxisMax Then RightAxisMax = CDbl(ShotDataRow.Item("PEAK-BASED COUNT"))
                        End If
                        If g.ceditViewSeries9.Checked = True Then
                            If ShotDataRow.Item("SMART-SHOT COUNT") < RightAxisMin Then RightAxisMin = CDbl(ShotDataRow.Item("SMART-SHOT COUNT"))
                            If ShotDataRow.Item("SMART-SHOT COUNT") > RightAxisMax Then RightAxisMax = CDbl(ShotDataRow.Item("SMART-SHOT COUNT"))
                        End If
                    End If
                End If
            Next

            ' An axis is shown when any of its series is checked: series 0 and 1 for the left
            ' axis, and series 2 to 8 for the right axis.
            .AxisY.Visible = g.ceditViewSeries1.Checked Or g.ceditViewSeries2.Checked
            .AxisY2.Visible = g.ceditViewSeries3.Checked Or g.ceditViewSeries4.Checked Or g.ceditViewSeries5.Checked Or g.ceditViewSeries6.Checked Or g.ceditViewSeries7.Checked Or g.ceditViewSeries8.Checked Or g.ceditViewSeries9.Checked
            ' The right axis limits are swapped and not rounded: the largest count becomes Min and
            ' the smallest becomes Max. Counts from 40 to 120 give Min = 120 and Max = 40.
            .AxisY2.Min = RightAxisMax
            .AxisY2.Max = RightAxisMin
            .AxisY2.Title.Text = "Joints-To-Fluid / Collars"
            .AxisY2.LabelsFormat.Decimals = 1
            ' Series 2 to 8 are moved to the secondary axis; series 0 and 1 stay on the default
            ' left axis.
            .Series(2).AxisY = .AxisY2
            .Series(3).AxisY = .AxisY2
            .Series(4).AxisY = .AxisY2
            .Series(5).AxisY = .AxisY2
            .Series(6).AxisY = .AxisY2
            .Series(7).AxisY = .AxisY2
            .Series(8).AxisY = .AxisY2
            .Series(0).Text = "EVENT LOCATION (seconds)"
            .Series(1).Text = "RETURN TIME (seconds)"
            .Series(2).Text = "FIXED CALLIPER COUNT"
            .Series(3).Text = "ROLLING CALLIPER COUNT"
            .Series(4).Text = "ACOUSTIC VELOCITY COUNT"
            .Series(5).Text = "MANUALLY ENTERED COUNT"
            .Series(6).Text = "PEAK-BASED COUNT"
            .Series(7).Text = "EVENT-BASED COUNT"
            .Series(8).Text = "SMART-SHOT COUNT"
            ' Only the event, return time and event-based count series get their own marker shapes
            ' and size 5; the rest keep the chart's current settings.
            .Series(0).MarkerShape = MarkerShape.RightTriangle
            .Series(1).MarkerShape = MarkerShape.LeftTriangle
            .Series(7).MarkerShape = MarkerShape.Cross
            .Series(0).MarkerSize = 5
            .Series(1).MarkerSize = 5
            .Series(7).MarkerSize = 5
            .LegendBox.Visible = True
            ' StartDateTime.ToString uses the current culture's date format in the axis title.
            .AxisX.Title.Text = "Hours Since " & StartDateTime.ToString
            ' The left axis is rounded outward to whole seconds. Times from 1.3 to 6.7 give an
            ' axis from 1 to 7.
            .AxisY.Max = System.Math.Ceiling(LeftAxisMax)
            .AxisY.Min = System.Math.Floor(LeftAxisMin)
            .AxisY.LabelsFormat.Decimals = 1
            .AxisY.Title.Text = "Seconds"

            ' Clearing first means a redraw on the same chart replaces the earlier titles instead
            ' of adding more.
            .Titles.Clear()
            ' Each of the three titles is added only when its text is non-empty. Length is read
            ' directly, so none of the strings may be Nothing.
            If strMainTitle.Length > 0 Then
                Title1 = New ChartFX.WinForms.TitleDockable()
                Title1.Text = strMainTitle
                .Titles.Add(Title1)
                ' The bold font is built from the title's current font after the title is added,
                ' keeping that font's family and size.
                Title1.Font = New System.Drawing.Font(Title1.Font, System.Drawing.FontStyle.Bold)
                ' All three titles dock at the top and are added in the order main, sub, sub-sub.
                Title1.Dock = DockArea.Top
            End If

            If strSubTitle.Length > 0 Then
                Title2 = New ChartFX.WinForms.TitleDockable()
                Title2.Text = strSubTitle
                .Titles.Add(Title2)
                Title2.Font = New System.Drawing.Font(Title2.Font, System.Drawing.FontStyle.Bold)
                Title2.Dock = DockArea.Top
            End If

            ' A blank sub-sub title leaves only the titles above it on the chart.
            If strSubSubTitle.Length > 0 Then
                Title3 = New ChartFX.WinForms.TitleDockable()
                Title3.Text = strSubSubTitle
                .Titles.Add(Title3)
                Title3.Font = New System.Drawing.Font(Title3.Font, System.Drawing.FontStyle.Bold)
                Title3.Dock = DockArea.Top
            End If
        End With
    End Sub

    ''' <summary>
    ''' Plots two series for each selected shot. Series 0 is a derived speed in joints or collars
    ''' per second on the left axis. Series 1 is the raw count from the column named by
    ''' strJointCountType, on the right axis. The caller picks which count column drives both series
    ''' by passing its column name, and that name also becomes the legend text for series 1.
    ''' </summary>
    Friend Sub DrawAcousticVelocitiesAndFluidDepthsGraph(ByVal cfx As Chart, ByVal GridView1 As DevExpress.XtraGrid.Views.Grid.GridView, ByVal TotalShotsSelected As Integer, ByVal StartDateTime As Date, ByVal strMainTitle As String, ByVal strSubTitle As String, ByVal strSubSubTitle As String, ByVal pic As System.Windows.Forms.PictureBox, ByVal imagesGraphs As DevExpress.Utils.ImageCollection, ByVal g As GARLAVIO.dxfrmGraph, ByVal strJointCountType As String)
        ' Image index 7 is this graph's icon.
        pic.Image = imagesGraphs.Images(7)
        Dim Join As Double
        Dim JointCount As Double
        Dim Joints As Double
        Dim LeftAxisMax As Double
        Dim LeftAxisMin As Double
        Dim RightAxisMax As Double
        Dim RightAxisMin As Double
        Dim Title1 As ChartFX.WinForms.TitleDockable
        Dim Title2 As ChartFX.WinForms.TitleDockable
        Dim Title3 As ChartFX.WinForms.TitleDockable
        Dim TotalSeries As Integer
        Dim TotalDataPoints As Integer
        Dim ShotColumnNumber As Integer
        Dim ShotDataRow As DataRow

        With cfx
            ' Two series: index 0 holds the speed and index 1 holds the chosen count.
            TotalSeries = 2
            TotalDataPoints = TotalShotsSelected
            .Data.Series = TotalSeries
            .Data.Points = TotalShotsSelected
            ShotColumnNumber = 0
            ' Sentinel bounds as in the other routines: real values between -1 and 100000 replace
            ' them on first comparison.
            LeftAxisMin = 100000
            LeftAxisMax = -1
            RightAxisMin = 100000
            RightAxisMax = -1
            For ShotRow As Integer = 0 To GridView1.DataRowCount - 1
                If GridView1.IsDataRow(ShotRow) = True Then
                    ShotDataRow = GridView1.GetDataRow(ShotRow)
                    If ShotDataRow.Item("SELECTED") = True Then
                        ShotColumnNumber = ShotColumnNumber + 1
                        ' Same hours-since-start X as the other routines, e.g. 5400 s after the
                        ' start gives 1.5.
                        Join = Convert.ToDouble(DateDiff(DateInterval.Second, StartDateTime, CDate(ShotDataRow.Item("DATE - TIME")))) / 3600
                        ' Half the return time: a 6.0 s return gives 3.0 s.
                        Joints = ShotDataRow.Item("RETURN TIME (seconds)") / 2.0
                        ' Speed is the count divided by the halved time, so 150 over 3.0 s gives
                        ' 50 per second. A return time of zero or less yields a speed of 0 instead
                        ' of a division.
                        If Joints > 0 Then JointCount = ShotDataRow.Item(strJointCountType) / (Joints) Else JointCount = 0
                        .Data.X(0, ShotColumnNumber - 1) = Join
                        .Data.Y(0, ShotColumnNumber - 1) = JointCount
                        .Points(0, ShotColumnNumber - 1).Tag = ShotRow
                        .Data.X(1, ShotColumnNumber - 1) = Join
                        ' Series 1 plots the chosen count column itself, at the same X as the
                        ' speed.
                        .Data.Y(1, ShotColumnNumber - 1) = CDbl(ShotDataRow.Item(strJointCountType))
                        .Points(1, ShotColumnNumber - 1).Tag = ShotRow

                        ' The speed widens the left axis for every selected shot, with no checkbox
                        ' test. A shot without a return time contributes 0, pulling the minimum
                        ' down to 0.
                        If JointCount < LeftAxisMin Then LeftAxisMin = JointCount
                        If JointCount > LeftAxisMax Then LeftAxisMax = JointCount
                        ' Only the count series is filtered, by its checkbox ceditViewSeries2.
                        If g.ceditViewSeries2.Checked = True Then
                            If ShotDataRow.Item(strJointCountType) < RightAxisMin Then RightAxisMin = CDbl(ShotDataRow.Item(strJointCountType))
                            If ShotDataRow.Item(strJointCountType) > RightAxisMax Then RightAxisMax = CDbl(ShotDataRow.Item(strJointCountType))
                        End If
                    End If
                End If
            Next

            ' The left axis visibility follows checkbox 1 only; its range is still computed and
            ' applied.
            .AxisY.Visible = g.ceditViewSeries1.Checked
            ' The right axis is swapped and rounded outward from its own ends. Counts from 40.3 to
            ' 119.6 give Min = Ceiling(119.6) = 120 and Max = Floor(40.3) = 40.
            .AxisY2.Min = System.Math.Ceiling(RightAxisMax)
            .AxisY2.Max = System.Math.Floor(RightAxisMin)
            .AxisY2.Title.Text = "Joints-To-Fluid / Collars"
            .AxisY2.LabelsFormat.Decimals = 1
            .Series(1).AxisY = .AxisY2
            .AxisY2.Visible = g.ceditViewSeries2.Checked
            .Series(0).Text = "Acoustic Velocity (jts/sec)"
            .Series(1).Text = strJointCountType
            .LegendBox.Visible = True
            .AxisX.Title.Text = "Hours Since " & StartDateTime.ToString
            ' The left range always includes the configured absolute velocity limits from
            ' My.Settings. Speeds from 30 to 55 with limits of 20 and 60 give an axis from 20 to
            ' 60; speeds beyond the limits extend it, rounded outward.
            .AxisY.Max = System.Math.Ceiling(System.Math.Max(LeftAxisMax, My.Settings.SmartShotCount_MaxAbsoluteAcousticVelocityLimits))
            .AxisY.Min = System.Math.Floor(System.Math.Min(LeftAxisMin, My.Settings.SmartShotCount_MinAbsoluteAcousticVelocityLimits))
            .AxisY.LabelsFormat.Decimals = 1
            .AxisY.Title.Text = "Joints/Collars per Second"
            ' Titles are rebuilt from scratch on every call, adding only the non-empty strings,
            ' each bold and docked at the top.
            .Titles.Clear()
            If strMainTitle.Length > 0 Then
                Title1 = New ChartFX.WinForms.TitleDockable()
                Title1.Text = strMainTitle
                .Titles.Add(Title1)
                Title1.Font = New System.Drawing.Font(Title1.Font, System.Drawing.FontStyle.Bold)
                Title1.Dock = DockArea.Top
            End If

            If strSubTitle.Length > 0 Then
                Title2 = New ChartFX.WinForms.TitleDockable()
                Title2.Text = strSubTitle
                .Titles.Add(Title2)
                Title2.Font = New System.Drawing.Font(Title2.Font, System.Drawing.FontStyle.Bold)
                Title2.Dock = DockArea.Top
            End If

            If strSubSubTitle.Length > 0 Then
                Title3 = New ChartFX.WinForms.TitleDockable()
                Title3.Text = strSubSubTitle
                .Titles.Add(Title3)
                Title3.Font = New System.Drawing.Font(Title3.Font, System.Drawing.FontStyle.Bold)
                Title3.Dock = DockArea.Top
            End If
        End With
    End Sub

    ''' <summary>
    ''' Plots gauge pressure (series 0) and manually entered pressure (series 1) on one kPag axis.
    ''' The axis runs exactly from the smallest to the largest pressure counted, with no padding or
    ''' rounding.
    ''' </summary>
    Friend Sub DrawPressureGraph(ByVal cfx As Chart, ByVal GridView1 As DevExpress.XtraGrid.Views.Grid.GridView, ByVal TotalShotsSelected As Integer, ByVal StartDateTime As Date, ByVal strMainTitle As String, ByVal strSubTitle As String, ByVal strSubSubTitle As String, ByVal pic As System.Windows.Forms.PictureBox, ByVal imagesGraphs As DevExpress.Utils.ImageCollection, ByVal g As GARLAVIO.dxfrmGraph)
        ' Image index 0 is this graph's icon.
        pic.Image = imagesGraphs.Images(0)
        Dim Join As Double
        Dim MaxValue As Double
        Dim MinValue As Double
        Dim Title1 As ChartFX.WinForms.TitleDockable
        Dim Title2 As ChartFX.WinForms.TitleDockable
        Dim Title3 As ChartFX.WinForms.TitleDockable
        Dim TotalSeries As Integer
        Dim TotalDataPoints As Integer
        Dim ShotColumnNumber As Integer
        Dim ShotDataRow As DataRow

        With cfx
            ' Two series: 0 for the gauge pressure and 1 for the manual entry.
            TotalSeries = 2
            TotalDataPoints = TotalShotsSelected
            .Data.Series = TotalSeries
            .Data.Points = TotalShotsSelected
            ' Unlike the sentinel starts elsewhere, the bounds start at 0 and are then seeded by
            ' the first selected shot.
            MinValue = 0
            MaxValue = 0
            ShotColumnNumber = 0
            For ShotRow As Integer = 0 To GridView1.DataRowCount - 1
                If GridView1.IsDataRow(ShotRow) = True Then
                    ShotDataRow = GridView1.GetDataRow(ShotRow)
                    If ShotDataRow.Item("SELECTED") = True Then
                        ShotColumnNumber = ShotColumnNumber + 1

                        ' X is the hours since StartDateTime; a shot 900 s after the start gives
                        ' 0.25.
                        Join = Convert.ToDouble(DateDiff(DateInterval.Second, StartDateTime, CDate(ShotDataRow.Item("DATE - TIME")))) / 3600
                        .Data.X(0, ShotColumnNumber - 1) = Join
                        .Data.Y(0, ShotColumnNumber - 1) = CDbl(ShotDataRow.Item("PRESSURE (kPag)"))
                        .Points(0, ShotColumnNumber - 1).Tag = ShotRow

                        ' The first selected shot seeds both bounds from its gauge pressure even
                        ' when checkbox 1 is off; later gauge pressures count only while it is on.
                        ' So with checkbox 1 off and a first pressure of 350, the axis still
                        ' reaches 350.
                        If ShotColumnNumber = 1 Then
                            MinValue = CDbl(ShotDataRow.Item("PRESSURE (kPag)"))
                            MaxValue = CDbl(ShotDataRow.Item("PRESSURE (kPag)"))
                        Else
                            If g.ceditViewSeries1.Checked = True Then
                                If ShotDataRow.Item("PRESSURE (kPag)") < MinValue Then MinValue = CDbl(ShotDataRow.Item("PRESSURE (kPag)"))
                                If ShotDataRow.Item("PRESSURE (kPag)") > MaxValue Then MaxValue = CDbl(ShotDataRow.Item("PRESSURE (kPag)"))
                            End If
                        End If

                        .Data.X(1, ShotColumnNumber - 1) = Join
                        .Data.Y(1, ShotColumnNumber - 1) = CDbl(ShotDataRow.Item("MANUALLY ENTERED PRESSURE"))
                        .Points(1, ShotColumnNumber - 1).Tag = ShotRow

                        ' Manual pressure is compared after seeding, so on the first shot it can
                        ' widen the seeded range. A gauge reading of 350 and a manual reading of
                        ' 340 give bounds of 340 to 350.
                        If g.ceditViewSeries2.Checked = True Then
                            If ShotDataRow.Item("MANUALLY ENTERED PRESSURE") < MinValue Then MinValue = CDbl(ShotDataRow.Item("MANUALLY ENTERED PRESSURE"))
                            If ShotDataRow.Item("MANUALLY ENTERED PRESSURE") > MaxValue Then MaxValue = CDbl(ShotDataRow.Item("MANUALLY ENTERED PRESSURE"))
                        End If
                    End If
                End If
            Next

            .Series(0).Text = "S2S GAUGE PRESSURE (kPag)"
            ' Gauge pressure is drawn in cyan with size 4 markers.
            .Series(0).Color = Color.Cyan
            .Series(0).MarkerSize = 4
            .Series(1).Text = "MANUALLY ENTERED PRESSURE"
            ' Series 1 uses the scatter gallery with size 1 cross markers.
            .Series(1).Gallery = ChartFX.WinForms.Gallery.Scatter
            .Series(1).MarkerShape = MarkerShape.Cross
            .Series(1).MarkerSize = 1

            .LegendBox.Visible = True
            .AxisX.Title.Text = "Hours Since " & StartDateTime.ToString
            ' If no row is selected, both bounds stay 0 and the axis runs from 0 to 0.
            .AxisY.Max = MaxValue
            .AxisY.Min = MinValue
            .AxisY.Title.Text = "kPag"

            ' Titles are rebuilt as in the other routines: cleared, then each non-empty string is
            ' added in bold at the top.
            .Titles.Clear()
            If strMainTitle.Length > 0 Then
                Title1 = New ChartFX.WinForms.TitleDockable()
                Title1.Text = strMainTitle
                .Titles.Add(Title1)
                Title1.Font = New System.Drawing.Font(Title1.Font, System.Drawing.FontStyle.Bold)
                Title1.Dock = DockArea.Top
            End If

            If strSubTitle.Length > 0 Then
                Title2 = New ChartFX.WinForms.TitleDockable()
                Title2.Text = strSubTitle
                .Titles.Add(Title2)
                Title2.Font = New System.Drawing.Font(Title2.Font, System.Drawing.FontStyle.Bold)
                Title2.Dock = DockArea.Top
            End If

            If strSubSubTitle.Length > 0 Then
                Title3 = New ChartFX.WinForms.TitleDockable()
                Title3.Text = strSubSubTitle
                .Titles.Add(Title3)
                Title3.Font = New System.Drawing.Font(Title3.Font, System.Drawing.FontStyle.Bold)
                Title3.Dock = DockArea.Top
            End If
        End With
    End Sub

    ''' <summary>
    ''' Plots one series, return time in seconds, with the legend hidden. The range is seeded as in
    ''' the pressure graph: the first selected shot always sets both bounds, and later shots count
    ''' only while checkbox 1 is on.
    ''' </summary>
    Friend Sub DrawReturnTimesGraph(ByVal cfx As Chart, ByVal GridView1 As DevExpress.XtraGrid.Views.Grid.GridView, ByVal TotalShotsSelected As Integer, ByVal StartDateTime As Date, ByVal strMainTitle As String, ByVal strSubTitle As String, ByVal strSubSubTitle As String, ByVal pic As System.Windows.Forms.PictureBox, ByVal imagesGraphs As DevExpress.Utils.ImageCollection, ByVal g As GARLAVIO.dxfrmGraph)
        ' Image index 1 is this graph's icon.
        pic.Image = imagesGraphs.Images(1)
        Dim Join As Double
        Dim MaxValue As Double
        Dim MinValue As Double
        Dim Title1 As ChartFX.WinForms.TitleDockable
        Dim Title2 As ChartFX.WinForms.TitleDockable
        Dim Title3 As ChartFX.WinForms.TitleDockable
        Dim TotalSeries As Integer
        Dim TotalDataPoints As Integer
        Dim ShotColumnNumber As Integer
        Dim ShotDataRow As DataRow

        With cfx
            ' A single series, so only index 0 is written below.
            TotalSeries = 1
            TotalDataPoints = TotalShotsSelected
            .Data.Series = TotalSeries
            .Data.Points = TotalShotsSelected
            ShotColumnNumber = 0
            MinValue = 0
            MaxValue = 0
            For ShotRow As Integer = 0 To GridView1.DataRowCount - 1
                If GridView1.IsDataRow(ShotRow) = True Then
                    ShotDataRow = GridView1.GetDataRow(ShotRow)
                    If ShotDataRow.Item("SELECTED") = True Then
                        ShotColumnNumber = ShotColumnNumber + 1

                        ' X is the hours since StartDateTime, as in every routine here.
                        Join = Convert.ToDouble(DateDiff(DateInterval.Second, StartDateTime, CDate(ShotDataRow.Item("DATE - TIME")))) / 3600
                        .Data.X(0, ShotColumnNumber - 1) = Join
                        .Data.Y(0, ShotColumnNumber - 1) = CDbl(ShotDataRow.Item("RETURN TIME (seconds)"))
                        .Points(0, ShotColumnNumber - 1).Tag = ShotRow
                        ' Seeding from the first selected shot avoids any sentinel; a single
                        ' selected shot gives equal bounds.
                        If ShotColumnNumber = 1 Then
                            MinValue = CDbl(ShotDataRow.Item("RETURN TIME (seconds)"))
                            MaxValue = CDbl(ShotDataRow.Item("RETURN TIME (seconds)"))
                        Else
                            If g.ceditViewSeries1.Checked = True Then
                                If ShotDataRow.Item("RETURN TIME (seconds)") < MinValue Then MinValue = CDbl(ShotDataRow.Item("RETURN TIME (seconds)"))
                                If ShotDataRow.Item("RETURN TIME (seconds)") > MaxValue Then MaxValue = CDbl(ShotDataRow.Item("RETURN TIME (seconds)"))
                            End If
                        End If
                    End If
                End If
            Next

            .Series(0).Text = "RETURN TIME"
            .LegendBox.Visible = False
            .AxisX.Title.Text = "Hours Since " & StartDateTime.ToString
            ' Half a second of padding on each side. Times from 5.2 to 6.8 give an axis from 4.7
            ' to 7.3, and no selected row gives an axis from -0.5 to 0.5.
            .AxisY.Max = MaxValue + 0.5
            .AxisY.Min = MinValue - 0.5
            ' Two decimals on the labels, one more than the combined return time axis uses.
            .AxisY.LabelsFormat.Decimals = 2
            .AxisY.Title.Text = "Seconds"

            ' Titles are rebuilt: cleared, then each non-empty string is added in bold and docked
            ' at the top.
            .Titles.Clear()
            If strMainTitle.Length > 0 Then
                Title1 = New ChartFX.WinForms.TitleDockable()
                Title1.Text = strMainTitle
                .Titles.Add(Title1)
                Title1.Font = New System.Drawing.Font(Title1.Font, System.Drawing.FontStyle.Bold)
                Title1.Dock = DockArea.Top
            End If

            If strSubTitle.Length > 0 Then
                Title2 = New ChartFX.WinForms.TitleDockable()
                Title2.Text = strSubTitle
                .Titles.Add(Title2)
                Title2.Font = New System.Drawing.Font(Title2.Font, System.Drawing.FontStyle.Bold)
                Title2.Dock = DockArea.Top
            End If

            If strSubSubTitle.Length > 0 Then
                Title3 = New ChartFX.WinForms.TitleDockable()
                Title3.Text = strSubSubTitle
                .Titles.Add(Title3)
                Title3.Font = New System.Drawing.Font(Title3.Font, System.Drawing.FontStyle.Bold)
                Title3.Dock = DockArea.Top
            End If
        End With
    End Sub

    ''' <summary>
    ''' Plots the seven count columns as series 0 to 6 on a single axis titled joints-to-fluid.
    ''' Checkboxes 1 to 7 decide which counts set the axis range, and checkbox n governs series n -
    ''' 1.
    ''' </summary>
    Friend Sub DrawFluidDepthsGraph(ByVal cfx As Chart, ByVal GridView1 As DevExpress.XtraGrid.Views.Grid.GridView, ByVal TotalShotsSelected As Integer, ByVal StartDateTime As Date, ByVal strMainTitle As String, ByVal strSubTitle As String, ByVal strSubSubTitle As String, ByVal pic As System.Windows.Forms.PictureBox, ByVal imagesGraphs As DevExpress.Utils.ImageCollection, ByVal g As GARLAVIO.dxfrmGraph)
        ' Image index 2 is this graph's icon.
        pic.Image = imagesGraphs.Images(2)
        Dim Join As Double
        Dim MaxValue As Double
        Dim MinValue As Double
        Dim Title1 As ChartFX.WinForms.TitleDockable
        Dim Title2 As ChartFX.WinForms.TitleDockable
        Dim Title3 As ChartFX.WinForms.TitleDockable
        Dim TotalSeries As Integer
        Dim TotalDataPoints As Integer
        Dim ShotColumnNumber As Integer
        Dim ShotDataRow As DataRow

        With cfx
            ' Seven series, indexes 0 to 6, one per count column.
            TotalSeries = 7
            TotalDataPoints = TotalShotsSelected
            .Data.Series = TotalSeries
            ' This routine alone passes TotalDataPoints, which holds the same value as
            ' TotalShotsSelected.
            .Data.Points = TotalDataPoints
            ShotColumnNumber = 0
            ' Sentinel bounds; with every checkbox off, the axis gets Min 100000 and Max -1.
            MinValue = 100000
            MaxValue = -1
            For ShotRow As Integer = 0 To GridView1.DataRowCount - 1
                If GridView1.IsDataRow(ShotRow) = True Then
                    ShotDataRow = GridView1.GetDataRow(ShotRow)
                    If ShotDataRow.Item("SELECTED") = True Then
                        ShotColumnNumber = ShotColumnNumber + 1

                        Join = Convert.ToDouble(DateDiff(DateInterval.Second, StartDateTime, CDate(ShotDataRow.Item("DATE - TIME")))) / 3600
                        .Data.X(0, ShotColumnNumber - 1) = Join
                        ' CDbl fails on a DBNull cell, so each count column must hold a number for
                        ' every selected shot.
                        .Data.Y(0, ShotColumnNumber - 1) = CDbl(ShotDataRow.Item("FIXED CALLIPER COUNT"))
                        ' The tag stores the grid row index so the point maps back to its source
                        ' row.
                        .Points(0, ShotColumnNumber - 1).Tag = ShotRow
                        .Data.X(1, ShotColumnNumber - 1) = Join
                        .Data.Y(1, ShotColumnNumber - 1) = CDbl(ShotDataRow.Item("ROLLING CALLIPER COUNT"))
                        .Points(1, ShotColumnNumber - 1).Tag = ShotRow
                        .Data.X(2, ShotColumnNumber - 1) = Join
                        .Data.Y(2, ShotColumnNumber - 1) = CDbl(ShotDataRow.Item("ACOUSTIC VELOCITY COUNT"))
                        .Points(2, ShotColumnNumber - 1).Tag = ShotRow
                        .Data.X(3, ShotColumnNumber - 1) = Join
                        .Data.Y(3, ShotColumnNumber - 1) = CDbl(ShotDataRow.Item("MANUALLY ENTERED COUNT"))
                        .Points(3, ShotColumnNumber - 1).Tag = ShotRow
                        .Data.X(4, ShotColumnNumber - 1) = Join
                        .Data.Y(4, ShotColumnNumber - 1) = CDbl(ShotDataRow.Item("PEAK-BASED COUNT"))
                        .Points(4, ShotColumnNumber - 1).Tag = ShotRow
                        .Data.X(5, ShotColumnNumber - 1) = Join
                        .Data.Y(5, ShotColumnNumber - 1) = CDbl(ShotDataRow.Item("EVENT-BASED COUNT"))
                        .Points(5, ShotColumnNumber - 1).Tag = ShotRow
                        .Data.X(6, ShotColumnNumber - 1) = Join
                        .Data.Y(6, ShotColumnNumber - 1) = CDbl(ShotDataRow.Item("SMART-SHOT COUNT"))
                        .Points(6, ShotColumnNumber - 1).Tag = ShotRow

                        ' Checkbox 1 governs series 0, and so on through checkbox 7 and series 6.
                        If g.ceditViewSeries1.Checked = True Then
                            If ShotDataRow.Item("FIXED CALLIPER COUNT") < MinValue Then MinValue = CDbl(ShotDataRow.Item("FIXED CALLIPER COUNT"))
                            If ShotDataRow.Item("FIXED CALLIPER COUNT") > MaxValue Then MaxValue = CDbl(ShotDataRow.Item("FIXED CALLIPER COUNT"))
                        End If
                        If g.ceditViewSeries2.Checked = True Then
                            If ShotDataRow.Item("ROLLING CALLIPER COUNT") < MinValue Then MinValue = CDbl(ShotDataRow.Item("ROLLING CALLIPER COUNT"))
                            If ShotDataRow.Item("ROLLING CALLIPER COUNT") > MaxValue Then MaxValue = CDbl(ShotDataRow.Item("ROLLING CALLIPER COUNT"))
                        End If
                        If g.ceditViewSeries3.Checked = True Then
                            If ShotDataRow.Item("ACOUSTIC VELOCITY COUNT") < MinValue Then MinValue = CDbl(ShotDataRow.Item("ACOUSTIC VELOCITY COUNT"))
                            If ShotDataRow.Item("ACOUSTIC VELOCITY COUNT") > MaxValue Then MaxValue = CDbl(ShotDataRow.Item("ACOUSTIC VELOCITY COUNT"))
                        End If
                        If g.ceditViewSeries4.Checked = True Then
                            If ShotDataRow.Item("MANUALLY ENTERED COUNT") < MinValue Then MinValue = CDbl(ShotDataRow.Item("MANUALLY ENTERED COUNT"))
                            If ShotDataRow.Item("MANUALLY ENTERED COUNT") > MaxValue Then MaxValue = CDbl(ShotDataRow.Item("MANUALLY ENTERED COUNT"))
                        End If
                        If g.ceditViewSeries5.Checked = True Then
                            If ShotDataRow.Item("PEAK-BASED COUNT") < MinValue Then MinValue = CDbl(ShotDataRow.Item("PEAK-BASED COUNT"))
                            If ShotDataRow.Item("PEAK-BASED COUNT") > MaxValue Then MaxValue = CDbl(ShotDataRow.Item("PEAK-BASED COUNT"))
                        End If
                        If g.ceditViewSeries6.Checked = True Then
                            If ShotDataRow.Item("EVENT-BASED COUNT") < MinValue Then MinValue = CDbl(ShotDataRow.Item("EVENT-BASED COUNT"))
                            If ShotDataRow.Item("EVENT-BASED COUNT") > MaxValue Then MaxValue = CDbl(ShotDataRow.Item("EVENT-BASED COUNT"))
                        End If
                        If g.ceditViewSeries7.Checked = True Then
                            If ShotDataRow.Item("SMART-SHOT COUNT") < MinValue Then MinValue = CDbl(ShotDataRow.Item("SMART-SHOT COUNT"))
                            If ShotDataRow.Item("SMART-SHOT COUNT") > MaxValue Then MaxValue = CDbl(ShotDataRow.Item("SMART-SHOT COUNT"))
                        End If
                    End If
                End If
            Next

            .Series(0).Text = "FIXED CALLIPER COUNT"
            .Series(1).Text = "ROLLING CALLIPER COUNT"
            .Series(2).Text = "ACOUSTIC VELOCITY COUNT"
            .Series(3).Text = "MANUALLY ENTERED COUNT"
            .Series(4).Text = "PEAK-BASED COUNT"
            .Series(5).Text = "EVENT-BASED COUNT"
            .Series(6).Text = "SMART-SHOT COUNT"

            .LegendBox.Visible = True
            .AxisX.Title.Text = "Hours Since " & StartDateTime.ToString
            ' Swapped with no rounding: counts from 40 to 120 give Min = 120 and Max = 40, the
            ' same arrangement the count axis gets in the two-axis routines.
            .AxisY.Min = MaxValue
            .AxisY.Max = MinValue
            ' Two decimals on the labels.
            .AxisY.LabelsFormat.Decimals = 2
            .AxisY.Title.Text = "Joints-To-Fluid / Collars"

            ' Titles are rebuilt: cleared, then each non-empty string is added in bold at the top.
            .Titles.Clear()
            If strMainTitle.Length > 0 Then
                Title1 = New ChartFX.WinForms.TitleDockable()
                Title1.Text = strMainTitle
                .Titles.Add(Title1)
                Title1.Font = New System.Drawing.Font(Title1.Font, System.Drawing.FontStyle.Bold)
                Title1.Dock = DockArea.Top
            End If

            If strSubTitle.Length > 0 Then
                Title2 = New ChartFX.WinForms.TitleDockable()
                Title2.Text = strSubTitle
                .Titles.Add(Title2)
                Title2.Font = New System.Drawing.Font(Title2.Font, System.Drawing.FontStyle.Bold)
                Title2.Dock = DockArea.Top
            End If

            If strSubSubTitle.Length > 0 Then
                Title3 = New ChartFX.WinForms.TitleDockable()
                Title3.Text = strSubSubTitle
                .Titles.Add(Title3)
                Title3.Font = New System.Drawing.Font(Title3.Font, System.Drawing.FontStyle.Bold)
                Title3.Dock = DockArea.Top
            End If
        End With
    End Sub

    ''' <summary>
    ''' Plots gauge and manual pressure on the left kPag axis and return time on the right seconds
    ''' axis. Checkboxes 1 and 2 filter the pressure range. The return time range uses every
    ''' selected shot, and neither axis is padded or rounded.
    ''' </summary>
    Friend Sub DrawPressuresAndReturnTimesGraph(ByVal cfx As Chart, ByVal GridView1 As DevExpress.XtraGrid.Views.Grid.GridView, ByVal TotalShotsSelected As Integer, ByVal StartDateTime As Date, ByVal strMainTitle As String, ByVal strSubTitle As String, ByVal strSubSubTitle As String, ByVal pic As System.Windows.Forms.PictureBox, ByVal imagesGraphs As DevExpress.Utils.ImageCollection, ByVal g As GARLAVIO.dxfrmGraph)
        ' Image index 3 is this graph's icon.
        pic.Image = imagesGraphs.Images(3)
        Dim Join As Double
        Dim LeftAxisMax As Double
        Dim LeftAxisMin As Double
        Dim RightAxisMax As Double
        Dim RightAxisMin As Double
        Dim Title1 As ChartFX.WinForms.TitleDockable
        Dim Title2 As ChartFX.WinForms.TitleDockable
        Dim Title3 As ChartFX.WinForms.TitleDockable
        Dim TotalSeries As Integer
        Dim TotalDataPoints As Integer
        Dim ShotColumnNumber As Integer
        Dim ShotDataRow As DataRow

        With cfx
            ' Three series: 0 and 1 for the pressures, 2 for the return time.
            TotalSeries = 3
            TotalDataPoints = TotalShotsSelected
            .Data.Series = TotalSeries
            .Data.Points = TotalShotsSelected
            ShotColumnNumber = 0
            ' Sentinel bounds for both axes; with checkboxes 1 and 2 off, the left axis gets Max
            ' -1 and Min 100000.
            LeftAxisMin = 100000
            LeftAxisMax = -1
            RightAxisMin = 100000
            RightAxisMax = -1
            For ShotRow As Integer = 0 To GridView1.DataRowCount - 1
                If GridView1.IsDataRow(ShotRow) = True Then
                    ShotDataRow = GridView1.GetDataRow(ShotRow)
                    If ShotDataRow.Item("SELECTED") = True Then
                        ShotColumnNumber = ShotColumnNumber + 1

                        ' X is the hours since StartDateTime, shared by all three series of the
                        ' shot.
                        Join = Convert.ToDouble(DateDiff(DateInterval.Second, StartDateTime, CDate(ShotDataRow.Item("DATE - TIME")))) / 3600
                        .Data.X(0, ShotColumnNumber - 1) = Join
                        .Data.Y(0, ShotColumnNumber - 1) = CDbl(ShotDataRow.Item("PRESSURE (kPag)"))
                        .Points(0, ShotColumnNumber - 1).Tag = ShotRow
                        .Data.X(1, ShotColumnNumber - 1) = Join
                        .Data.Y(1, ShotColumnNumber - 1) = CDbl(ShotDataRow.Item("MANUALLY ENTERED PRESSURE"))
                        .Points(1, ShotColumnNumber - 1).Tag = ShotRow
                        .Data.X(2, ShotColumnNumber - 1) = Join
                        .Data.Y(2, ShotColumnNumber - 1) = CDbl(ShotDataRow.Item("RETURN TIME (seconds)"))
                        .Points(2, ShotColumnNumber - 1).Tag = ShotRow

                        ' Gauge pressure widens the left range only while checkbox 1 is on.
                        If g.ceditViewSeries1.Checked = True Then
                            If ShotDataRow.Item("PRESSURE (kPag)") < LeftAxisMin Then LeftAxisMin = CDbl(ShotDataRow.Item("PRESSURE (kPag)"))
                            If ShotDataRow.Item("PRESSURE (kPag)") > LeftAxisMax Then LeftAxisMax = CDbl(ShotDataRow.Item("PRESSURE (kPag)"))
                        End If
                        ' Manual pressure shares the left axis and is governed by checkbox 2.
                        If g.ceditViewSeries2.Checked = True Then
                            If ShotDataRow.Item("MANUALLY ENTERED PRESSURE") < LeftAxisMin Then LeftAxisMin = CDbl(ShotDataRow.Item("MANUALLY ENTERED PRESSURE"))
                            If ShotDataRow.Item("MANUALLY ENTERED PRESSURE") > LeftAxisMax Then LeftAxisMax = CDbl(ShotDataRow.Item("MANUALLY ENTERED PRESSURE"))
                        End If
                        ' The return time bounds do not read checkbox 3 and take every selected
                        ' shot.
                        If ShotDataRow.Item("RETURN TIME (seconds)") < RightAxisMin Then RightAxisMin = CDbl(ShotDataRow.Item("RETURN TIME (seconds)"))
                        If ShotDataRow.Item("RETURN TIME (seconds)") > RightAxisMax Then RightAxisMax = CDbl(ShotDataRow.Item("RETURN TIME (seconds)"))
                    End If
                End If
            Next

            ' The right axis is set in normal order here, unlike the swapped count axes elsewhere;
            ' return times from 5.2 to 6.8 give exactly 5.2 to 6.8.
            .AxisY2.Max = RightAxisMax
            .AxisY2.Min = RightAxisMin
            .AxisY2.Title.Text = "Seconds"
            .AxisY2.LabelsFormat.Decimals = 2
            ' Only series 2 moves to the secondary axis; both pressures stay on the left.
            .Series(2).AxisY = .AxisY2
            .Series(0).Text = "S2S GAUGE PRESSURE (kPag)"
            .Series(1).Text = "MANUALLY ENTERED PRESSURE"
            .Series(2).Text = "RETURN TIME (seconds)"
            .LegendBox.Visible = True
            .AxisX.Title.Text = "Hours Since " & StartDateTime.ToString
            ' The left axis spans the counted pressures with no rounding.
            .AxisY.Max = LeftAxisMax
            .AxisY.Min = LeftAxisMin
            .AxisY.LabelsFormat.Decimals = 1
            .AxisY.Title.Text = "kPag"

            ' Titles are rebuilt: cleared, then each non-empty string is added in bold at the top.
            .Titles.Clear()
            If strMainTitle.Length > 0 Then
                Title1 = New ChartFX.WinForms.TitleDockable()
                Title1.Text = strMainTitle
                .Titles.Add(Title1)
                Title1.Font = New System.Drawing.Font(Title1.Font, System.Drawing.FontStyle.Bold)
                Title1.Dock = DockArea.Top
            End If

            If strSubTitle.Length > 0 Then
                Title2 = New ChartFX.WinForms.TitleDockable()
                Title2.Text = strSubTitle
                .Titles.Add(Title2)
                Title2.Font = New System.Drawing.Font(Title2.Font, System.Drawing.FontStyle.Bold)
                Title2.Dock = DockArea.Top
            End If

            If strSubSubTitle.Length > 0 Then
                Title3 = New ChartFX.WinForms.TitleDockable()
                Title3.Text = strSubSubTitle
                .Titles.Add(Title3)
                Title3.Font = New System.Drawing.Font(Title3.Font, System.Drawing.FontStyle.Bold)
                Title3.Dock = DockArea.Top
            End If
        End With
    End Sub

    ''' <summary>
    ''' Plots gauge and manual pressure (series 0 and 1, on the left kPag axis) together with the
    ''' seven count columns (series 2 to 8, on the right axis). For the ranges, checkbox n governs
    ''' series n - 1 across all nine series.
    ''' </summary>
    Friend Sub DrawPressuresAndFluidDepthsGraph(ByVal cfx As Chart, ByVal GridView1 As DevExpress.XtraGrid.Views.Grid.GridView, ByVal TotalShotsSelected As Integer, ByVal StartDateTime As Date, ByVal strMainTitle As String, ByVal strSubTitle As String, ByVal strSubSubTitle As String, ByVal pic As System.Windows.Forms.PictureBox, ByVal imagesGraphs As DevExpress.Utils.ImageCollection, ByVal g As GARLAVIO.dxfrmGraph)
        ' Image index 4 is this graph's icon.
        pic.Image = imagesGraphs.Images(4)
        Dim Join As Double
        Dim LeftAxisMax As Double
        Dim LeftAxisMin As Double
        Dim RightAxisMax As Double
        Dim RightAxisMin As Double
        Dim Title1 As ChartFX.WinForms.TitleDockable
        Dim Title2 As ChartFX.WinForms.TitleDockable
        Dim Title3 As ChartFX.WinForms.TitleDockable
        Dim TotalSeries As Integer
        Dim TotalDataPoints As Integer
        Dim ShotColumnNumber As Integer
        Dim ShotDataRow As DataRow

        With cfx
            ' Nine series: two pressures and seven counts.
            TotalSeries = 9
            TotalDataPoints = TotalShotsSelected
            .Data.Series = TotalSeries
            .Data.Points = TotalShotsSelected
            ShotColumnNumber = 0
            ' Sentinel bounds for both axes, as in the other two-axis routines.
            LeftAxisMin = 100000
            LeftAxisMax = -1
            RightAxisMin = 100000
            RightAxisMax = -1
            For ShotRow As Integer = 0 To GridView1.DataRowCount - 1
                If GridView1.IsDataRow(ShotRow) = True Then
                    ShotDataRow = GridView1.GetDataRow(ShotRow)
                    If ShotDataRow.Item("SELECTED") = True Then
                        ShotColumnNumber = ShotColumnNumber + 1

                        ' X is the hours since StartDateTime; every series of the shot shares it.
                        Join = Convert.ToDouble(DateDiff(DateInterval.Second, StartDateTime, CDate(ShotDataRow.Item("DATE - TIME")))) / 3600
                        .Data.X(0, ShotColumnNumber - 1) = Join
                        .Data.Y(0, ShotColumnNumber - 1) = CDbl(ShotDataRow.Item("PRESSURE (kPag)"))
                        .Points(0, ShotColumnNumber - 1).Tag = ShotRow
                        .Data.X(1, ShotColumnNumber - 1) = Join
                        .Data.Y(1, ShotColumnNumber - 1) = CDbl(ShotDataRow.Item("MANUALLY ENTERED PRESSURE"))
                        .Points(1, ShotColumnNumber - 1).Tag = ShotRow
                        .Data.X(2, ShotColumnNumber - 1) = Join
                        .Data.Y(2, ShotColumnNumber - 1) = CDbl(ShotDataRow.Item("FIXED CALLIPER COUNT"))
                        .Points(2, ShotColumnNumber - 1).Tag = ShotRow
                        .Data.X(3, ShotColumnNumber - 1) = Join
                        .Data.Y(3, ShotColumnNumber - 1) = CDbl(ShotDataRow.Item("ROLLING CALLIPER COUNT"))
                        .Points(3, ShotColumnNumber - 1).Tag = ShotRow
                        .Data.X(4, ShotColumnNumber - 1) = Join
                        .Data.Y(4, ShotColumnNumber - 1) = CDbl(ShotDataRow.Item("ACOUSTIC VELOCITY COUNT"))
                        .Points(4, ShotColumnNumber - 1).Tag = ShotRow
                        .Data.X(5, ShotColumnNumber - 1) = Join
                        .Data.Y(5, ShotColumnNumber - 1) = CDbl(ShotDataRow.Item("MANUALLY ENTERED COUNT"))
                        .Points(5, ShotColumnNumber - 1).Tag = ShotRow
                        .Data.X(6, ShotColumnNumber - 1) = Join
                        .Data.Y(6, ShotColumnNumber - 1) = CDbl(ShotDataRow.Item("PEAK-BASED COUNT"))
                        .Points(6, ShotColumnNumber - 1).Tag = ShotRow
                        .Data.X(7, ShotColumnNumber - 1) = Join
                        .Data.Y(7, ShotColumnNumber - 1) = CDbl(ShotDataRow.Item("EVENT-BASED COUNT"))
                        .Points(7, ShotColumnNumber - 1).Tag = ShotRow
                        .Data.X(8, ShotColumnNumber - 1) = Join
                        .Data.Y(8, ShotColumnNumber - 1) = CDbl(ShotDataRow.Item("SMART-SHOT COUNT"))
                        .Points(8, ShotColumnNumber - 1).Tag = ShotRow

                        ' Pressures from checkboxes 1 and 2 feed the left bounds.
                        If g.ceditViewSeries1.Checked = True Then
                            If ShotDataRow.Item("PRESSURE (kPag)") < LeftAxisMin Then LeftAxisMin = CDbl(ShotDataRow.Item("PRESSURE (kPag)"))
                            If ShotDataRow.Item("PRESSURE (kPag)") > LeftAxisMax Then LeftAxisMax = CDbl(ShotDataRow.Item("PRESSURE (kPag)"))
                        End If
                        If g.ceditViewSeries2.Checked = True Then
                            If ShotDataRow.Item("MANUALLY ENTERED PRESSURE") < LeftAxisMin Then LeftAxisMin = CDbl(ShotDataRow.Item("MANUALLY ENTERED PRESSURE"))
                            If ShotDataRow.Item("MANUALLY ENTERED PRESSURE") > LeftAxisMax Then LeftAxisMax = CDbl(ShotDataRow.Item("MANUALLY ENTERED PRESSURE"))
                        End If
                        ' Counts from checkboxes 3 to 9 feed the right bounds.
                        If g.ceditViewSeries3.Checked = True Then
                            If ShotDataRow.Item("FIXED CALLIPER COUNT") < RightAxisMin Then RightAxisMin = CDbl(ShotDataRow.Item("FIXED CALLIPER COUNT"))
                            If ShotDataRow.Item("FIXED CALLIPER COUNT") > RightAxisMax Then RightAxisMax = CDbl(ShotDataRow.Item("FIXED CALLIPER COUNT"))
                        End If
                        If g.ceditViewSeries4.Checked = True Then
                            If ShotDataRow.Item("ROLLING CALLIPER COUNT") < RightAxisMin Then RightAxisMin = CDbl(ShotDataRow.Item("ROLLING CALLIPER COUNT"))
                            If ShotDataRow.Item("ROLLING CALLIPER COUNT") > RightAxisMax Then RightAxisMax = CDbl(ShotDataRow.Item("ROLLING CALLIPER COUNT"))
                        End If
                        If g.ceditViewSeries5.Checked = True Then
                            If ShotDataRow.Item("ACOUSTIC VELOCITY COUNT") < RightAxisMin Then RightAxisMin = CDbl(ShotDataRow.Item("ACOUSTIC VELOCITY COUNT"))
                            If ShotDataRow.Item("ACOUSTIC VELOCITY COUNT") > RightAxisMax Then RightAxisMax = CDbl(ShotDataRow.Item("ACOUSTIC VELOCITY COUNT"))
                        End If
                        If g.ceditViewSeries6.Checked = True Then
                            If ShotDataRow.Item("MANUALLY ENTERED COUNT") < RightAxisMin Then RightAxisMin = CDbl(ShotDataRow.Item("MANUALLY ENTERED COUNT"))
                            If ShotDataRow.Item("MANUALLY ENTERED COUNT") > RightAxisMax Then RightAxisMax = CDbl(ShotDataRow.Item("MANUALLY ENTERED COUNT"))
                        End If
                        If g.ceditViewSeries7.Checked = True Then
                            If ShotDataRow.Item("PEAK-BASED COUNT") < RightAxisMin Then RightAxisMin = CDbl(ShotDataRow.Item("PEAK-BASED COUNT"))
                            If ShotDataRow.Item("PEAK-BASED COUNT") > RightAxisMax Then RightAxisMax = CDbl(ShotDataRow.Item("PEAK-BASED COUNT"))
                        End If
                        If g.ceditViewSeries8.Checked = True Then
                            If ShotDataRow.Item("EVENT-BASED COUNT") < RightAxisMin Then RightAxisMin = CDbl(ShotDataRow.Item("EVENT-BASED COUNT"))
                            If ShotDataRow.Item("EVENT-BASED COUNT") > RightAxisMax Then RightAxisMax = CDbl(ShotDataRow.Item("EVENT-BASED COUNT"))
                        End If
                        If g.ceditViewSeries9.Checked = True Then
                            If ShotDataRow.Item("SMART-SHOT COUNT") < RightAxisMin Then RightAxisMin = CDbl(ShotDataRow.Item("SMART-SHOT COUNT"))
                            If ShotDataRow.Item("SMART-SHOT COUNT") > RightAxisMax Then RightAxisMax = CDbl(ShotDataRow.Item("SMART-SHOT COUNT"))
                        End If
                    End If
                End If
            Next

            ' The right axis is swapped and not rounded: counts from 40 to 120 give Min = 120 and
            ' Max = 40.
            .AxisY2.Min = RightAxisMax
            .AxisY2.Max = RightAxisMin
            .AxisY2.Title.Text = "Joints-To-Fluid / Collars"
            .AxisY2.LabelsFormat.Decimals = 1
            ' Series 2 to 8 move to the secondary axis; the pressures stay on the left.
            .Series(2).AxisY = .AxisY2
            .Series(3).AxisY = .AxisY2
            .Series(4).AxisY = .AxisY2
            .Series(5).AxisY = .AxisY2
            .Series(6).AxisY = .AxisY2
            .Series(7).AxisY = .AxisY2
            .Series(8).AxisY = .AxisY2
            .Series(0).Text = "S2S GAUGE PRESSURE (kPag)"
            .Series(1).Text = "MANUALLY ENTERED PRESSURE"
            .Series(2).Text = "FIXED CALLIPER COUNT"
            .Series(3).Text = "ROLLING CALLIPER COUNT"
            .Series(4).Text = "ACOUSTIC VELOCITY COUNT"
            .Series(5).Text = "MANUALLY ENTERED COUNT"
            .Series(6).Text = "PEAK-BASED COUNT"
            .Series(7).Text = "EVENT-BASED COUNT"
            .Series(8).Text = "SMART-SHOT COUNT"
            .LegendBox.Visible = True
            .AxisX.Title.Text = "Hours Since " & StartDateTime.ToString
            ' The left axis spans the counted pressures exactly, with one decimal on its labels.
            .AxisY.Max = LeftAxisMax
            .AxisY.Min = LeftAxisMin
            .AxisY.LabelsFormat.Decimals = 1
            .AxisY.Title.Text = "kPag"

            ' Titles are rebuilt: cleared, then each non-empty string is added in bold at the top.
            .Titles.Clear()
            If strMainTitle.Length > 0 Then
                Title1 = New ChartFX.WinForms.TitleDockable()
                Title1.Text = strMainTitle
                .Titles.Add(Title1)
                Title1.Font = New System.Drawing.Font(Title1.Font, System.Drawing.FontStyle.Bold)
                Title1.Dock = DockArea.Top
            End If

            If strSubTitle.Length > 0 Then
                Title2 = New ChartFX.WinForms.TitleDockable()
                Title2.Text = strSubTitle
                .Titles.Add(Title2)
                Title2.Font = New System.Drawing.Font(Title2.Font, System.Drawing.FontStyle.Bold)
                Title2.Dock = DockArea.Top
            End If

            If strSubSubTitle.Length > 0 Then
                Title3 = New ChartFX.WinForms.TitleDockable()
                Title3.Text = strSubSubTitle
                .Titles.Add(Title3)
                Title3.Font = New System.Drawing.Font(Title3.Font, System.Drawing.FontStyle.Bold)
                Title3.Dock = DockArea.Top
            End If
        End With
    End Sub

    ''' <summary>
    ''' Plots return time as series 0 on the left axis and the seven counts as series 1 to 7 on the
    ''' right axis. Checkboxes 2 to 8 filter the count ranges, and the return time range takes every
    ''' selected shot.
    ''' </summary>
    Friend Sub DrawReturnTimesAndFluidDepthsGraph(ByVal cfx As Chart, ByVal GridView1 As DevExpress.XtraGrid.Views.Grid.GridView, ByVal TotalShotsSelected As Integer, ByVal StartDateTime As Date, ByVal strMainTitle As String, ByVal strSubTitle As String, ByVal strSubSubTitle As String, ByVal pic As System.Windows.Forms.PictureBox, ByVal imagesGraphs As DevExpress.Utils.ImageCollection, ByVal g As GARLAVIO.dxfrmGraph)
        ' Image index 5 is this graph's icon.
        pic.Image = imagesGraphs.Images(5)
        Dim Join As Double
        Dim LeftAxisMax As Double
        Dim LeftAxisMin As Double
        Dim RightAxisMax As Double
        Dim RightAxisMin As Double
        Dim Title1 As ChartFX.WinForms.TitleDockable
        Dim Title2 As ChartFX.WinForms.TitleDockable
        Dim Title3 As ChartFX.WinForms.TitleDockable
        Dim TotalSeries As Integer
        Dim TotalDataPoints As Integer
        Dim ShotColumnNumber As Integer
        Dim ShotDataRow As DataRow

        With cfx
            ' Eight series: return time plus seven counts.
            TotalSeries = 8
            TotalDataPoints = TotalShotsSelected
            .Data.Series = TotalSeries
            .Data.Points = TotalShotsSelected
            ShotColumnNumber = 0
            ' Sentinel bounds; the left pair is always replaced once a shot with a return time
            ' between -1 and 100000 is selected.
            LeftAxisMin = 100000
            LeftAxisMax = -1
            RightAxisMin = 100000
            RightAxisMax = -1
            For ShotRow As Integer = 0 To GridView1.DataRowCount - 1
                If GridView1.IsDataRow(ShotRow) = True Then
                    ShotDataRow = GridView1.GetDataRow(ShotRow)
                    If ShotDataRow.Item("SELECTED") = True Then
                        ShotColumnNumber = ShotColumnNumber + 1

                        ' X is the hours since StartDateTime, e.g. 1800 s after the start gives
                        ' 0.5.
                        Join = Convert.ToDouble(DateDiff(DateInterval.Second, StartDateTime, CDate(ShotDataRow.Item("DATE - TIME")))) / 3600
                        .Data.X(0, ShotColumnNumber - 1) = Join
                        .Data.Y(0, ShotColumnNumber - 1) = CDbl(ShotDataRow.Item("RETURN TIME (seconds)"))
                        .Points(0, ShotColumnNumber - 1).Tag = ShotRow
                        .Data.X(1, ShotColumnNumber - 1) = Join
                        .Data.Y(1, ShotColumnNumber - 1) = CDbl(ShotDataRow.Item("FIXED CALLIPER COUNT"))
                        .Points(1, ShotColumnNumber - 1).Tag = ShotRow
                        .Data.X(2, ShotColumnNumber - 1) = Join
                        .Data.Y(2, ShotColumnNumber - 1) = CDbl(ShotDataRow.Item("ROLLING CALLIPER COUNT"))
                        .Points(2, ShotColumnNumber - 1).Tag = ShotRow
                        .Data.X(3, ShotColumnNumber - 1) = Join
                        .Data.Y(3, ShotColumnNumber - 1) = CDbl(ShotDataRow.Item("ACOUSTIC VELOCITY COUNT"))
                        .Points(3, ShotColumnNumber - 1).Tag = ShotRow
                        .Data.X(4, ShotColumnNumber - 1) = Join
                        .Data.Y(4, ShotColumnNumber - 1) = CDbl(ShotDataRow.Item("MANUALLY ENTERED COUNT"))
                        .Points(4, ShotColumnNumber - 1).Tag = ShotRow
                        .Data.X(5, ShotColumnNumber - 1) = Join
                        .Data.Y(5, ShotColumnNumber - 1) = CDbl(ShotDataRow.Item("PEAK-BASED COUNT"))
                        .Points(5, ShotColumnNumber - 1).Tag = ShotRow
                        .Data.X(6, ShotColumnNumber - 1) = Join
                        .Data.Y(6, ShotColumnNumber - 1) = CDbl(ShotDataRow.Item("EVENT-BASED COUNT"))
                        .Points(6, ShotColumnNumber - 1).Tag = ShotRow
                        .Data.X(7, ShotColumnNumber - 1) = Join
                        .Data.Y(7, ShotColumnNumber - 1) = CDbl(ShotDataRow.Item("SMART-SHOT COUNT"))
                        .Points(7, ShotColumnNumber - 1).Tag = ShotRow

                        ' Return time widens the left axis for every selected shot, without a
                        ' checkbox test.
                        If ShotDataRow.Item("RETURN TIME (seconds)") < LeftAxisMin Then LeftAxisMin = CDbl(ShotDataRow.Item("RETURN TIME (seconds)"))
                        If ShotDataRow.Item("RETURN TIME (seconds)") > LeftAxisMax Then LeftAxisMax = CDbl(ShotDataRow.Item("RETURN TIME (seconds)"))
                        ' Checkbox n governs series n - 1 here, from checkbox 2 for series 1
                        ' through checkbox 8 for series 7.
                        If g.ceditViewSeries2.Checked = True Then
                            If ShotDataRow.Item("FIXED CALLIPER COUNT") < RightAxisMin Then RightAxisMin = CDbl(ShotDataRow.Item("FIXED CALLIPER COUNT"))
                            If ShotDataRow.Item("FIXED CALLIPER COUNT") > RightAxisMax Then RightAxisMax = CDbl(ShotDataRow.Item("FIXED CALLIPER COUNT"))
                        End If
                        If g.ceditViewSeries3.Checked = True Then
                            If ShotDataRow.Item("ROLLING CALLIPER COUNT") < RightAxisMin Then RightAxisMin = CDbl(ShotDataRow.Item("ROLLING CALLIPER COUNT"))
                            If ShotDataRow.Item("ROLLING CALLIPER COUNT") > RightAxisMax Then RightAxisMax = CDbl(ShotDataRow.Item("ROLLING CALLIPER COUNT"))
                        End If
                        If g.ceditViewSeries4.Checked = True Then
                            If ShotDataRow.Item("ACOUSTIC VELOCITY COUNT") < RightAxisMin Then RightAxisMin = CDbl(ShotDataRow.Item("ACOUSTIC VELOCITY COUNT"))
                            If ShotDataRow.Item("ACOUSTIC VELOCITY COUNT") > RightAxisMax Then RightAxisMax = CDbl(ShotDataRow.Item("ACOUSTIC VELOCITY COUNT"))
                        End If
                        If g.ceditViewSeries5.Checked = True Then
                            If ShotDataRow.Item("MANUALLY ENTERED COUNT") < RightAxisMin Then RightAxisMin = CDbl(ShotDataRow.Item("MANUALLY ENTERED COUNT"))
                            If ShotDataRow.Item("MANUALLY ENTERED COUNT") > RightAxisMax Then RightAxisMax = CDbl(ShotDataRow.Item("MANUALLY ENTERED COUNT"))
                        End If
                        If g.ceditViewSeries6.Checked = True Then
                            If ShotDataRow.Item("PEAK-BASED COUNT") < RightAxisMin Then RightAxisMin = CDbl(ShotDataRow.Item("PEAK-BASED COUNT"))
                            If ShotDataRow.Item("PEAK-BASED COUNT") > RightAxisMax Then RightAxisMax = CDbl(ShotDataRow.Item("PEAK-BASED COUNT"))
                        End If
                        If g.ceditViewSeries7.Checked = True Then
                            If ShotDataRow.Item("EVENT-BASED COUNT") < RightAxisMin Then RightAxisMin = CDbl(ShotDataRow.Item("EVENT-BASED COUNT"))
                            If ShotDataRow.Item("EVENT-BASED COUNT") > RightAxisMax Then RightAxisMax = CDbl(ShotDataRow.Item("EVENT-BASED COUNT"))
                        End If
                        If g.ceditViewSeries8.Checked = True Then
                            If ShotDataRow.Item("SMART-SHOT COUNT") < RightAxisMin Then RightAxisMin = CDbl(ShotDataRow.Item("SMART-SHOT COUNT"))
                            If ShotDataRow.Item("SMART-SHOT COUNT") > RightAxisMax Then RightAxisMax = CDbl(ShotDataRow.Item("SMART-SHOT COUNT"))
                        End If
                    End If
                End If
            Next

            ' The right axis is swapped and not rounded, as in the other count axes: counts from
            ' 40 to 120 give Min = 120 and Max = 40.
            .AxisY2.Min = RightAxisMax
            .AxisY2.Max = RightAxisMin
            .AxisY2.Title.Text = "Joints-To-Fluid / Collars"
            .AxisY2.LabelsFormat.Decimals = 1
            ' Series 1 to 7 move to the secondary axis, and return time stays on the left.
            .Series(1).AxisY = .AxisY2
            .Series(2).AxisY = .AxisY2
            .Series(3).AxisY = .AxisY2
            .Series(4).AxisY = .AxisY2
            .Series(5).AxisY = .AxisY2
            .Series(6).AxisY = .AxisY2
            .Series(7).AxisY = .AxisY2
            .Series(0).Text = "RETURN TIME (seconds)"
            .Series(1).Text = "FIXED CALLIPER COUNT"
            .Series(2).Text = "ROLLING CALLIPER COUNT"
            .Series(3).Text = "ACOUSTIC VELOCITY COUNT"
            .Series(4).Text = "MANUALLY ENTERED COUNT"
            .Series(5).Text = "PEAK-BASED COUNT"
            .Series(6).Text = "EVENT-BASED COUNT"
            .Series(7).Text = "SMART-SHOT COUNT"
            .LegendBox.Visible = True
            .AxisX.Title.Text = "Hours Since " & StartDateTime.ToString
            ' Half a second of padding on each side, with one decimal on the labels: times from
            ' 5.2 to 6.8 give an axis from 4.7 to 7.3.
            .AxisY.Max = LeftAxisMax + 0.5
            .AxisY.Min = LeftAxisMin - 0.5
            .AxisY.LabelsFormat.Decimals = 1
            .AxisY.Title.Text = "Seconds"

            ' Titles are rebuilt: cleared, then each non-empty string is added in bold at the top.
            .Titles.Clear()
            If strMainTitle.Length > 0 Then
                Title1 = New ChartFX.WinForms.TitleDockable()
                Title1.Text = strMainTitle
                .Titles.Add(Title1)
                Title1.Font = New System.Drawing.Font(Title1.Font, System.Drawing.FontStyle.Bold)
                Title1.Dock = DockArea.Top
            End If

            If strSubTitle.Length > 0 Then
                Title2 = New ChartFX.WinForms.TitleDockable()
                Title2.Text = strSubTitle
                .Titles.Add(Title2)
                Title2.Font = New System.Drawing.Font(Title2.Font, System.Drawing.FontStyle.Bold)
                Title2.Dock = DockArea.Top
            End If

            If strSubSubTitle.Length > 0 Then
                Title3 = New ChartFX.WinForms.TitleDockable()
                Title3.Text = strSubSubTitle
                .Titles.Add(Title3)
                Title3.Font = New System.Drawing.Font(Title3.Font, System.Drawing.FontStyle.Bold)
                Title3.Dock = DockArea.Top
            End If
        End With
    End Sub

    ''' <summary>
    ''' Plots temperature (series 0) on the default AxisY and both pressures (series 1 and 2) on
    ''' AxisY2. The variables named Right* collect temperature and those named Left* collect
    ''' pressure. So despite their names, the Right* bounds end up on AxisY and the Left* bounds on
    ''' AxisY2.
    ''' </summary>
    Friend Sub DrawTemperaturesAndPressuresGraph(ByVal cfx As Chart, ByVal GridView1 As DevExpress.XtraGrid.Views.Grid.GridView, ByVal TotalShotsSelected As Integer, ByVal StartDateTime As Date, ByVal strMainTitle As String, ByVal strSubTitle As String, ByVal strSubSubTitle As String, ByVal pic As System.Windows.Forms.PictureBox, ByVal imagesGraphs As DevExpress.Utils.ImageCollection, ByVal g As GARLAVIO.dxfrmGraph)
        ' Image index 6 is this graph's icon.
        pic.Image = imagesGraphs.Images(6)
        Dim Join As Double
        Dim LeftAxisMax As Double
        Dim LeftAxisMin As Double
        Dim RightAxisMax As Double
        Dim RightAxisMin As Double
        Dim Title1 As ChartFX.WinForms.TitleDockable
        Dim Title2 As ChartFX.WinForms.TitleDockable
        Dim Title3 As ChartFX.WinForms.TitleDockable
        Dim TotalSeries As Integer
        Dim TotalDataPoints As Integer
        Dim ShotColumnNumber As Integer
        Dim ShotDataRow As DataRow

        With cfx
            ' Three series: temperature, gauge pressure and manual pressure.
            TotalSeries = 3
            TotalDataPoints = TotalShotsSelected
            .Data.Series = TotalSeries
            .Data.Points = TotalShotsSelected
            ShotColumnNumber = 0
            ' Sentinel bounds for both ranges.
            LeftAxisMin = 100000
            LeftAxisMax = -1
            RightAxisMin = 100000
            RightAxisMax = -1
            For ShotRow As Integer = 0 To GridView1.DataRowCount - 1
                If GridView1.IsDataRow(ShotRow) = True Then
                    ShotDataRow = GridView1.GetDataRow(ShotRow)
                    If ShotDataRow.Item("SELECTED") = True Then
                        ShotColumnNumber = ShotColumnNumber + 1

                        ' X is the hours since StartDateTime, shared by the three series.
                        Join = Convert.ToDouble(DateDiff(DateInterval.Second, StartDateTime, CDate(ShotDataRow.Item("DATE - TIME")))) / 3600
                        .Data.X(0, ShotColumnNumber - 1) = Join
                        .Data.Y(0, ShotColumnNumber - 1) = CDbl(ShotDataRow.Item("TEMPERATURE (Celsius)"))
                        .Points(0, ShotColumnNumber - 1).Tag = ShotRow
                        .Data.X(1, ShotColumnNumber - 1) = Join
                        .Data.Y(1, ShotColumnNumber - 1) = CDbl(ShotDataRow.Item("PRESSURE (kPag)"))
                        .Points(1, ShotColumnNumber - 1).Tag = ShotRow
                        .Data.X(2, ShotColumnNumber - 1) = Join
                        .Data.Y(2, ShotColumnNumber - 1) = CDbl(ShotDataRow.Item("MANUALLY ENTERED PRESSURE"))
                        .Points(2, ShotColumnNumber - 1).Tag = ShotRow
                        ' The temperature bounds take every selected shot; checkbox 1 is not read
                        ' in this routine.
                        If ShotDataRow.Item("TEMPERATURE (Celsius)") < RightAxisMin Then RightAxisMin = CDbl(ShotDataRow.Item("TEMPERATURE (Celsius)"))
                        If ShotDataRow.Item("TEMPERATURE (Celsius)") > RightAxisMax Then RightAxisMax = CDbl(ShotDataRow.Item("TEMPERATURE (Celsius)"))
                        ' Checkboxes 2 and 3 decide whether gauge and manual pressure widen the
                        ' pressure range.
                        If g.ceditViewSeries2.Checked = True Then
                            If ShotDataRow.Item("PRESSURE (kPag)") < LeftAxisMin Then LeftAxisMin = CDbl(ShotDataRow.Item("PRESSURE (kPag)"))
                            If ShotDataRow.Item("PRESSURE (kPag)") > LeftAxisMax Then LeftAxisMax = CDbl(ShotDataRow.Item("PRESSURE (kPag)"))
                        End If
                        If g.ceditViewSeries3.Checked = True Then
                            If ShotDataRow.Item("MANUALLY ENTERED PRESSURE") < LeftAxisMin Then LeftAxisMin = CDbl(ShotDataRow.Item("MANUALLY ENTERED PRESSURE"))
                            If ShotDataRow.Item("MANUALLY ENTERED PRESSURE") > LeftAxisMax Then LeftAxisMax = CDbl(ShotDataRow.Item("MANUALLY ENTERED PRESSURE"))
                        End If
                    End If
                End If
            Next

            ' The temperature axis is rounded outward to whole degrees: 18.4 to 31.2 gives 18 to
            ' 32.
            .AxisY.Max = System.Math.Ceiling(RightAxisMax)
            .AxisY.Min = System.Math.Floor(RightAxisMin)
            .AxisY.Title.Text = "° Celsius"
            .AxisY.LabelsFormat.Decimals = 0
            ' Both pressure series move to the secondary axis, leaving temperature alone on AxisY.
            .Series(1).AxisY = .AxisY2
            .Series(2).AxisY = .AxisY2
            .Series(0).Text = "TEMPERATURE (° Celsius)"
            .Series(1).Text = "S2S GAUGE PRESSURE (kPag)"
            .Series(2).Text = "MANUALLY ENTERED PRESSURE"
            .LegendBox.Visible = True
            .AxisX.Title.Text = "Hours Since " & StartDateTime.ToString
            ' The pressure axis is not rounded, although its labels show no decimals.
            .AxisY2.Max = LeftAxisMax
            .AxisY2.Min = LeftAxisMin
            .AxisY2.LabelsFormat.Decimals = 0
            .AxisY2.Title.Text = "kPag"

            ' Titles are rebuilt: cleared, then each non-empty string is added in bold and docked
            ' at the top.
            .Titles.Clear()
            If strMainTitle.Length > 0 Then
                Title1 = New ChartFX.WinForms.TitleDockable()
                Title1.Text = strMainTitle
                .Titles.Add(Title1)
                Title1.Font = New System.Drawing.Font(Title1.Font, System.Drawing.FontStyle.Bold)
                Title1.Dock = DockArea.Top
            End If

            If strSubTitle.Length > 0 Then
                Title2 = New ChartFX.WinForms.TitleDockable()
                Title2.Text = strSubTitle
                .Titles.Add(Title2)
                Title2.Font = New System.Drawing.Font(Title2.Font, System.Drawing.FontStyle.Bold)
                Title2.Dock = DockArea.Top
            End If

            If strSubSubTitle.Length > 0 Then
                Title3 = New ChartFX.WinForms.TitleDockable()
                Title3.Text = strSubSubTitle
                .Titles.Add(Title3)
                Title3.Font = New System.Drawing.Font(Title3.Font, System.Drawing.FontStyle.Bold)
                Title3.Dock = DockArea.Top
            End If
        End With
    End Sub
#End Region
End Module
