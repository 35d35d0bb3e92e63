Imports System.Windows.Forms
Imports GARLAVIO

''' <summary>
''' Runs the main window's batch actions on three freshly written shots and checks the grid cells
''' against the files read back. Each test follows the same steps: build a new folder, open the
''' window, set the SELECTED column, trigger one navigation link, then close the window. The close
''' happens inside the DialogDriver's Using block, whose handler answers each window the action
''' opens. A few tests call module routines directly instead of going through a link.
''' </summary>
Public Class BatchCountTests

    ' The three hand-made shots: return times 4.0, 4.1, 3.9 s; the third without marks.
    Private ReadOnly rts() As Double = {4.0, 4.1, 3.9}

    ''' <summary>Writes the three hand-made shots into a new folder.</summary>
    Private Function NewShots() As List(Of String)
        ' A new folder on each call keeps one test's written marks out of another. The tests index
        ' the list in step with rts, so files(i) is taken to be the shot whose return time is
        ' rts(i).
        Return ShotFiles.MakeFolder(ShotFiles.NewFolder())
    End Function

    ''' <summary>Opens the main window on the folder of the shots.</summary>


    ''' <summary>The grid row index of the shot taken i*6 hours after the first.</summary>
    Private Function RowOf(ByVal main As dxfrmStartup, ByVal i As Integer) As Integer
        ' Rows are found by the time part of the file name, not by position, so a grid whose rows
        ' are sorted differently still yields the right shot. For example, i = 1 looks for
        ' "14_00_00".
        Dim tag As String = {"08_00_00", "14_00_00", "20_00_00"}(i)
        ' First throws when no row's FILE NAME contains the tag. A missing shot therefore fails
        ' the test here instead of reading some other row.
        Return Enumerable.Range(0, main.GridView1.DataRowCount).First(Function(r) CStr(main.GridView1.GetRowCellValue(r, "FILE NAME")).Contains(tag))
    End Function

    Private Function Cell(ByVal main As dxfrmStartup, ByVal i As Integer, ByVal column As String) As Object
        ' RowOf is looked up again on every call, so a cell read after a batch that reordered the
        ' grid still lands on shot i.
        Return main.GridView1.GetRowCellValue(RowOf(main, i), column)
    End Function

    Private Sub SetSelected(ByVal main As dxfrmStartup, ByVal ParamArray shots() As Integer)
        ' All three rows are written each time. A shot left out of the arguments is set to False
        ' rather than kept from an earlier call, so SetSelected(main) with no shots deselects
        ' every row.
        For i As Integer = 0 To 2
            ' Contains gives True or False per row, and that value is written to the DataRow
            ' behind the grid row.
            main.GridView1.GetDataRow(RowOf(main, i)).Item("SELECTED") = shots.Contains(i)
        Next
    End Sub

    ''' <summary>Reads a shot back through the program's own file functions.</summary>

    ''' <summary>Rewrites a shot's start and kick marks (and peak-based count) through the program's own file functions.</summary>
    Private Sub WriteMarks(ByVal path As String, ByVal start As Integer, ByVal kick As Integer, Optional ByVal peakCount As Double = 0)
        ' Reads the whole shot, edits three analysis fields, and writes it back, so every other
        ' field is kept as read.
        Dim s As ShotFileInfo_type = ReadShot(path)
        ' peakCount defaults to 0, which also clears any count already stored in the file.
        s.AnalysisInfo.PeakBasedCount = peakCount
        s.AnalysisInfo.DataStart = start
        s.AnalysisInfo.FluidKick = kick
        ' The file is replaced outright with bytes from the program's own builder, which is what
        ' lets ReadShot load it again later.
        IO.File.WriteAllBytes(path, CreateBinaryFileBytesNRT(s.DeviceInfo, s.Coefficients, s.ShotHeader, s.JustShotDataBytes, s.DataSamples, True, s.AnalysisInfo, True, s.CalliperPoints))
    End Sub

    Private Sub CloseMain(ByVal main As dxfrmStartup)
        ' Every dialog handler in this class answers a dxfrmConfirmExit window with "Yes, Exit",
        ' which covers the case where closing asks for confirmation.
        main.Close()
        ' DoEvents lets the messages queued by Close run before the test goes on.
        Application.DoEvents()
    End Sub

    ''' <summary>Answers the kick options with the method given, on its defaults, and every other window with OK.</summary>
    Private Function KickAnswer(ByVal method As String) As Action(Of Form)
        ' A separate handler is built for each method, so a single test body can serve both the
        ' SKFILTER and AUTOGAINED runs.
        Return Sub(f)
                   If TypeOf f Is dxfrmDetectKickOptions Then
                       ' Default is pressed before the method is set, so the run uses defaults for
                       ' everything except the detection method.
                       DialogDriver.Press(f, "Default")
                       ' The radio group's value is the method string itself, for example
                       ' "SKFILTER" or "AUTOGAINED".
                       CType(f, dxfrmDetectKickOptions).rgDetectionMethod.EditValue = method
                       DialogDriver.Press(f, "Go!")
                   Else
                       ' Any other window, such as a message box, gets OK. The exit confirmation
                       ' gets "Yes, Exit" so that closing does not wait on it.
                       DialogDriver.Press(f, If(TypeOf f Is dxfrmConfirmExit, "Yes, Exit", "OK"))
                   End If
               End Sub
    End Function

    ''' <summary>Answers the start options on their defaults, and every other window with OK.</summary>
    Private Sub StartAnswer(ByVal f As Form)
        ' Unlike KickAnswer, no method is chosen here, so start detection runs entirely on the
        ' defaults.
        If TypeOf f Is dxfrmDetectStartOptions Then
            DialogDriver.Press(f, "Default")
            DialogDriver.Press(f, "Go!")
        Else
            DialogDriver.Press(f, If(TypeOf f Is dxfrmConfirmExit, "Yes, Exit", "OK"))
        End If
    End Sub

    ''' <summary>Runs kick detection on the first two shots, whose kicks were erased, and checks
    ''' that the kick found is within a few samples of the shot's real kick, in grid and file.</summary>
    Private Sub DetectKicksFindsTheKicks(ByVal method As String)
        ' Three fresh shots; only the first two are edited and run, and the third serves as the
        ' untouched control.
        Dim files As List(Of String) = NewShots()
        ' Each of the first two shots keeps its start at the mark but gets kick 0 and a peak-based
        ' count of 80. That lets the test see both the kick being found and the old count being
        ' cleared. Marks(rt) is read as start at index 0, kick at index 1, and indices 2 and 3 as
        ' the two ends of the spacing used in the calliper check below.
        For i As Integer = 0 To 1 : WriteMarks(files(i), ShotFiles.Marks(rts(i))(0), 0, 80.0) : Next
        ' The driver lives for the whole test, so every window the link raises, up to the close
        ' confirmation, goes through KickAnswer.
        Using d As New DialogDriver(KickAnswer(method))
            Dim main As dxfrmStartup = OpenMain(files)
            SetSelected(main, 0, 1)
            ' The assertions that follow expect the batch to be finished by the time PressLink
            ' returns.
            PressLink(main.nbiDetectKicks)
            For i As Integer = 0 To 1
                Dim m() As Integer = ShotFiles.Marks(rts(i))
                Dim kick As Integer = CInt(Cell(main, i, "FLUID KICK"))
                ' A margin of five samples each way: for a kick mark of 2000, the grid cell must
                ' lie in 1995 to 2005.
                Assert.InRange(kick, m(1) - 5, m(1) + 5)
                ' With a precision of 1, xUnit rounds both values to one decimal, so any return
                ' time from 4.05 down to 3.95 passes for 4.0.
                Assert.Equal(rts(i), CDbl(Cell(main, i, "RETURN TIME (seconds)")), 1)
                Dim s As ShotFileInfo_type = ReadShot(files(i))
                ' Grid and file must agree exactly, which shows the batch wrote what it displays.
                Assert.Equal(kick, s.AnalysisInfo.FluidKick)
                ' The next two checks work the values out by hand. A span of kick − start = 1952
                ' gives (1952 + 1) / 488.281 ≈ 3.9997, which equals 4.000 at three places. The
                ' calliper count is (kick − start) divided by the m(2)–m(3) spacing, times 10.
                Assert.Equal(rts(i), s.AnalysisInfo.ReturnTime, 1)
                ' The return time is taken at the shot's own rate, 488.281 samples per second.
                Assert.Equal((kick - m(0) + 1) / Math.Round(ShotFiles.Rate, 3), s.AnalysisInfo.ReturnTime, 3)
                ' The fixed calliper count follows the new kick; the counts of the old kick are cleared.
                Assert.Equal(Math.Round((kick - m(0)) / Math.Abs(m(3) - m(2)) * 10, 3), s.AnalysisInfo.FixedCalliperCount, 3)
                ' The 80 written by WriteMarks must be gone from the file and from the grid.
                Assert.Equal(0.0, s.AnalysisInfo.PeakBasedCount)
                Assert.Equal(0.0, CDbl(Cell(main, i, "PEAK-BASED COUNT")))
            Next
            ' The unselected third shot is left as it was.
            Assert.Equal(0, ReadShot(files(2)).AnalysisInfo.FluidKick)
            ' d.Seen is matched on the full window caption, so any change to that caption breaks
            ' this check.
            Assert.Contains("Kick Detection Options - All SELECT-ed Shots in Current View", d.Seen)
            Assert.Empty(d.Errors)
            ' Closed inside the Using block, so the driver is still there to answer the exit
            ' confirmation.
            CloseMain(main)
        End Using
    End Sub

    ' ---- 29: Detect and mark fluid kicks (Separately), SK filter and auto-gained ----

    <Fact>
    Public Sub DetectKicksSKWritesKickAndReturnTimeNearTheMarks()
        ' Same scenario as the AUTOGAINED test; the only difference is the method set in the kick
        ' options.
        DetectKicksFindsTheKicks("SKFILTER")
    End Sub

    <Fact>
    Public Sub DetectKicksAutoGainedWritesKickAndReturnTimeNearTheMarks()
        ' Same scenario as the SKFILTER test, with the automatic-gain method chosen instead.
        DetectKicksFindsTheKicks("AUTOGAINED")
    End Sub

    ' ---- 30: Mark starts-of-data (Separately) ----

    <Fact>
    Public Sub DetectStartsWritesStartNearTheShotAndRecomputesReturnTime()
        Dim files As List(Of String) = NewShots()
        ' The first shot's marks, since rts(0) is 4.0.
        Dim m() As Integer = ShotFiles.Marks(4.0)
        ' The start is erased to 0 and the kick is kept at its mark, so only the start has to be
        ' found.
        WriteMarks(files(0), 0, m(1))
        Using d As New DialogDriver(AddressOf StartAnswer)
            Dim main As dxfrmStartup = OpenMain(files)
            SetSelected(main, 0)
            ' Only shot 0 is selected, and StartAnswer runs the start options on their defaults.
            PressLink(main.nbiMarkStarts)
            Dim start As Integer = CInt(Cell(main, 0, "START OF DATA"))
            ' The same five-sample margin as the kick tests, this time around the start mark m(0).
            Assert.InRange(start, m(0) - 5, m(0) + 5)
            ' The return time is worked out again from the new start and the kept kick. It stays
            ' near 4.0 only if the start lands near its mark.
            Assert.Equal(4.0, CDbl(Cell(main, 0, "RETURN TIME (seconds)")), 1)
            Dim s As ShotFileInfo_type = ReadShot(files(0))
            Assert.Equal(start, s.AnalysisInfo.DataStart)
            ' Start detection must leave the kick exactly as written.
            Assert.Equal(m(1), s.AnalysisInfo.FluidKick)
            ' Grid and file return times must agree to four decimals.
            Assert.Equal(CDbl(Cell(main, 0, "RETURN TIME (seconds)")), s.AnalysisInfo.ReturnTime, 4)
            Assert.Empty(d.Errors)
            CloseMain(main)
        End Using
    End Sub

    ' ---- 31: Acoustic velocity counts (Separately) ----

    <Fact>
    Public Sub AcousticVelocityCountsFromGasPropertiesAndReturnTime()
        Dim files As List(Of String) = NewShots()
        ' Filled by the handler after Continue. inputs(6) gives seven slots, one for each field
        ' read back.
        Dim inputs(6) As Double
        ' The shipped settings: the 93.0 kPa preset, and 101.325 kept for Specify.
        Global.GARLAVIO.My.Settings.AVCalc_AtmosphericPressure = "93.0"
        ' The preset string and the value kept for Specify are two separate settings. The test
        ' expects the dialog to show the 93.0 preset, not 101.325.
        Global.GARLAVIO.My.Settings.AVCalc_SpecifiedAtmosphericPressure = 101.325F
        ' Stays 0 unless the dxfrmAVelCalc branch runs. If it stays 0, the shown-pressure check
        ' below fails.
        Dim shownPatm As Double = 0
        Using d As New DialogDriver(Sub(f)
                                        If TypeOf f Is dxfrmAVelCalc Then
                                            Dim a As dxfrmAVelCalc = CType(f, dxfrmAVelCalc)
                                            ' Read before Default is pressed, so it records the
                                            ' pressure the dialog opened with.
                                            shownPatm = CDbl(a.seditSpecifiedAtmosphericPressure.EditValue)
                                            DialogDriver.Press(f, "Default")
                                            ' Gravity, joint length and wellhead temperature are
                                            ' set after Default, so the calculation uses these
                                            ' three with defaults for the rest.
                                            a.seditGasSpecificGravity.EditValue = 0.65D
                                            a.seditAverageJointLength.EditValue = 9.6D
                                            a.seditWellheadTemperature.EditValue = 15D
                                            DialogDriver.Press(f, "Continue")
                                            ' The fields are read back after Continue, so inputs
                                            ' holds exactly what the calculation was given.
                                            inputs = {CDbl(a.seditSpecifiedAtmosphericPressure.EditValue), CDbl(a.seditTempGradientImperial.EditValue),
                                                      CDbl(a.seditGasSpecificGravity.EditValue), CDbl(a.seditCriticalTemperature.EditValue),
                                                      CDbl(a.seditCriticalPressure.EditValue), CDbl(a.seditAverageJointLength.EditValue), CDbl(a.seditWellheadTemperature.EditValue)}
                                        ElseIf f.Text = "Wellhead Pressure Option" Then
                                            ' No keeps the gauge pressure; the manual-pressure
                                            ' test answers Yes to this same window.
                                            DialogDriver.Press(f, "No")
                                        Else
                                            DialogDriver.Press(f, If(TypeOf f Is dxfrmConfirmExit, "Yes, Exit", "OK"))
                                        End If
                                    End Sub)
            Dim main As dxfrmStartup = OpenMain(files)
            ' Shot 2 is selected to cover a shot without a return time. Shot 1 is left out, so its
            ' count must stay 0.
            SetSelected(main, 0, 2)
            PressLink(main.nbiCalcVelocityCount)
            Dim s As ShotFileInfo_type = ReadShot(files(0))
            ' The expected height comes from MainCalcAVel itself, using the shot's own pressure
            ' and half the return time as the one-way time. The argument order differs from the
            ' inputs order: critical pressure, inputs(4), comes before critical temperature,
            ' inputs(3).
            Dim height As Single = MainCalcAVel(inputs(0), inputs(6), s.Pressure, inputs(1), inputs(2), inputs(4), inputs(3), s.AnalysisInfo.ReturnTime / 2)
            Dim count As Double = CDbl(Cell(main, 0, "ACOUSTIC VELOCITY COUNT"))
            ' The shown preset and Default's preset, 93.0 kPa, are the pressure the count is worked out with.
            Assert.Equal(93.0, shownPatm, 3)
            Assert.Equal(93.0, inputs(0), 3)
            ' The count is height divided by joint length, rounded to four places. For example, a
            ' height of 768 over 9.6 joints gives 80.0.
            Assert.Equal(Math.Round(height / inputs(5), 4), count, 3)
            Assert.Equal(count, s.AnalysisInfo.AcousticVelocityCount, 4)
            ' A natural gas carries sound at 300 to 500 m/s: the count fits that speed over 2.0 s one way.
            Assert.InRange(count * inputs(5) / 2.0, 300.0, 500.0)
            ' The third shot has no return time: its count is 0, as for an invalid height.
            Assert.Equal(0.0, CDbl(Cell(main, 2, "ACOUSTIC VELOCITY COUNT")))
            ' Shot 1 was not selected, so it has no count.
            Assert.Equal(0.0, CDbl(Cell(main, 1, "ACOUSTIC VELOCITY COUNT")))
            Assert.Empty(d.Errors)
            CloseMain(main)
        End Using
    End Sub

    ' ---- 32: Curve-fit joint counts (Separately) ----

    ''' <summary>Three calibration-ready shots whose middle one has lost its fixed calliper count.</summary>
    Private Function CurveFitShots() As List(Of String)
        Dim files As List(Of String) = NewShots()
        ' Shot 2 is rewritten by MakeShot with return time 3.9 and the extra arguments True and
        ' 50200. The curve-fit tests then read it as having a fixed calliper count and use it with
        ' shot 0 to anchor the fit.
        IO.File.WriteAllBytes(files(2), ShotFiles.MakeShot(New DateTime(2024, 3, 1, 20, 0, 0), 3.9, True, 50200))
        Dim s As ShotFileInfo_type = ReadShot(files(1))
        ' Only the middle shot's count is cleared. Its return time stays, so the fit can still
        ' place it.
        s.AnalysisInfo.FixedCalliperCount = 0.0
        ' Written back through the same builder as WriteMarks, so every other field of shot 1 is
        ' kept.
        IO.File.WriteAllBytes(files(1), CreateBinaryFileBytesNRT(s.DeviceInfo, s.Coefficients, s.ShotHeader, s.JustShotDataBytes, s.DataSamples, True, s.AnalysisInfo, True, s.CalliperPoints))
        Return files
    End Function

    ''' <summary>Answers the curve fit; offChart gets each shown point of its chart that lies off the chart.</summary>
    Private Function CurveFitAnswer(ByVal smooth As Boolean, Optional ByVal offChart As List(Of String) = Nothing) As Action(Of Form)
        Return Sub(f)
                   If TypeOf f Is dxfrmWhichJointCount Then
                       ' The fixed calliper count is chosen as the column to fit.
                       CType(f, dxfrmWhichJointCount).rgJointCountType.EditValue = "Fixed Calliper Count"
                       DialogDriver.Press(f, "OK")
                   ElseIf TypeOf f Is dxfrmCurveFit Then
                       Dim c As dxfrmCurveFit = CType(f, dxfrmCurveFit)
                       Dim chart = c.cfxGraph
                       ' Walks every series and point in the chart's data before any button is
                       ' pressed, so it checks the chart as it was first drawn.
                       For s As Integer = 0 To chart.Data.Series - 1
                           For p As Integer = 0 To chart.Data.Points - 1
                               ' Points in hidden series and NaN points are skipped, since neither
                               ' is drawn.
                               If Not chart.Series(s).Visible OrElse Double.IsNaN(chart.Data.Y(s, p)) Then Continue For
                               ' If picks the series' own Y axis when it has one and the chart's
                               ' main Y axis otherwise. Each value is then turned into a pixel
                               ' position.
                               Dim pt As New Drawing.Point(chart.AxisX.ValueToPixel(chart.Data.X(s, p)), If(chart.Series(s).AxisY, chart.AxisY).ValueToPixel(chart.Data.Y(s, p)))
                               ' A point is recorded only when a list was passed, in the form
                               ' "series:point at {X=…,Y=…}".
                               If offChart IsNot Nothing AndAlso Not chart.ClientRectangle.Contains(pt) Then offChart.Add(s & ":" & p & " at " & pt.ToString())
                           Next
                       Next
                       ' The checkbox is set on both paths, so the result never depends on how the
                       ' dialog opened.
                       c.ceditUseSmoothedValues.Checked = smooth
                       If smooth Then
                           ' Every point in each local fit; a changed setting must be plotted before it can be saved.
                           c.seditSmoothingPercentage.Value = 100D
                           ' Update is pressed before Save because, as the comment above says, a
                           ' changed setting must be plotted first.
                           DialogDriver.Press(f, "Update")
                       End If
                       ' Save is always the last press, after any Update.
                       DialogDriver.Press(f, "Save")
                   Else
                       DialogDriver.Press(f, If(TypeOf f Is dxfrmConfirmExit, "Yes, Exit", "OK"))
                   End If
               End Sub
    End Function

    <Fact>
    Public Sub CurveFitFillsTheMissingCountFromReturnTimes()
        Dim files As List(Of String) = CurveFitShots()
        ' The calibration counts and every return time are read before the run, so the expected
        ' value is built from the files as written.
        Dim c0 As Double = ReadShot(files(0)).AnalysisInfo.FixedCalliperCount
        Dim c2 As Double = ReadShot(files(2)).AnalysisInfo.FixedCalliperCount
        Dim r() As Double = files.Select(Function(p) ReadShot(p).AnalysisInfo.ReturnTime).ToArray()
        Dim offChart As New List(Of String)
        Using d As New DialogDriver(CurveFitAnswer(False, offChart))
            Dim main As dxfrmStartup = OpenMain(files)
            SetSelected(main, 0, 1, 2)
            PressLink(main.nbiExtrapolateJointCounts)
            ' The expected count is the straight line through (r0, c0) and (r2, c2), evaluated at
            ' r1. For example, c0 = 74, c2 = 72, r0 = 4.0, r2 = 3.9 gives slope 20, and 74 + 20 ×
            ' (4.1 − 4.0) = 76.0.
            Dim slope As Double = (c2 - c0) / (r(2) - r(0))
            Dim expected As Double = Math.Round(slope * r(1) + (c0 - r(0) * slope), 3)
            ' The line value itself must fall within 74 to 78, so a change in the shot files shows
            ' up here before the fit is compared.
            Assert.InRange(expected, 74.0, 78.0)
            Assert.Equal(expected, CDbl(Cell(main, 1, "FIXED CALLIPER COUNT")), 3)
            Assert.Equal(expected, ReadShot(files(1)).AnalysisInfo.FixedCalliperCount, 3)
            ' The calibration shots keep their counts.
            Assert.Equal(c0, ReadShot(files(0)).AnalysisInfo.FixedCalliperCount)
            ' Shot 2 is checked in the grid, shot 0 in the file, so both places are covered.
            Assert.Equal(c2, CDbl(Cell(main, 2, "FIXED CALLIPER COUNT")), 3)
            ' The fit asked which count to use before fitting.
            Assert.Contains("Which Joint Count?", d.Seen)
            ' Every point of the curve fit's chart lies on the chart (its depth axis runs from the most joints at the bottom).
            Assert.Empty(offChart)
            Assert.Empty(d.Errors)
            CloseMain(main)
        End Using
    End Sub

    <Fact>
    Public Sub CurveFitWithSmoothingWritesLowessValuesToEveryShot()
        Dim files As List(Of String) = CurveFitShots()
        ' Counts before the run, compared below against the smoothed counts.
        Dim before() As Double = files.Select(Function(p) ReadShot(p).AnalysisInfo.FixedCalliperCount).ToArray()
        ' Kept so it can be put back after the run, together with the smoothing flag.
        Dim fraction As Double = Global.GARLAVIO.My.Settings.CurveFit_MinPointsToUseFraction
        Using d As New DialogDriver(CurveFitAnswer(True))
            Dim main As dxfrmStartup = OpenMain(files)
            SetSelected(main, 0, 1, 2)
            PressLink(main.nbiExtrapolateJointCounts)
            Dim after() As Double = files.Select(Function(p) ReadShot(p).AnalysisInfo.FixedCalliperCount).ToArray()
            For i As Integer = 0 To 2
                ' Grid and file agree for every shot, calibration shots included.
                Assert.Equal(after(i), CDbl(Cell(main, i, "FIXED CALLIPER COUNT")), 3)
            Next
            ' A LOWESS over all three points pulls the high middle shot down towards its
            ' neighbours (the fitted value alone is about 75.8) and moves the calibration shots too.
            Assert.InRange(after(1), (before(0) + before(2)) / 2, 75.7)
            Assert.NotEqual(before(0), after(0))
            Assert.NotEqual(before(2), after(2))
            ' Saving with smoothing on leaves this setting True, which is why it is reset below.
            Assert.True(Global.GARLAVIO.My.Settings.CurveFit_SmoothValues)
            Assert.Empty(d.Errors)
            CloseMain(main)
        End Using
        ' Reset after the Using block and saved, so later runs start with smoothing off and the
        ' fraction as it was.
        Global.GARLAVIO.My.Settings.CurveFit_SmoothValues = False
        Global.GARLAVIO.My.Settings.CurveFit_MinPointsToUseFraction = fraction
        Global.GARLAVIO.My.Settings.Save()
    End Sub

    ' ---- 33: Peak-based counts (Separately) ----

    <Fact>
    Public Sub PeakBasedCountsCountTheCollarEchoes()
        Dim files As List(Of String) = NewShots()
        ' Every window gets OK, so the peak-based options run with the values the dialog opened
        ' with.
        Using d As New DialogDriver(Sub(f) DialogDriver.Press(f, If(TypeOf f Is dxfrmConfirmExit, "Yes, Exit", "OK")))
            Dim main As dxfrmStartup = OpenMain(files)
            SetSelected(main, 0, 1)
            PressLink(main.nbiCalcPeakBasedCount)
            For i As Integer = 0 To 1
                Dim count As Double = CDbl(Cell(main, i, "PEAK-BASED COUNT"))
                ' The count must be within 2 of return time / 0.054. For 4.0 s that is 74.07,
                ' giving 72.07 to 76.07.
                Assert.InRange(count, rts(i) / 0.054 - 2, rts(i) / 0.054 + 2)
                Dim s As ShotFileInfo_type = ReadShot(files(i))
                Assert.Equal(count, s.AnalysisInfo.PeakBasedCount, 3)
                ' Trim drops surrounding spaces before comparing the stored filter name.
                Assert.Equal("BP201PTS 13-21", s.AnalysisInfo.FilterName.Trim())
            Next
            ' Shot 2 was not selected and keeps its 0 count.
            Assert.Equal(0.0, ReadShot(files(2)).AnalysisInfo.PeakBasedCount)
            Assert.Contains("Peak-Based Count Calculation Options - All SELECT-ed Shots in Current View", d.Seen)
            Assert.Empty(d.Errors)
            CloseMain(main)
        End Using
    End Sub

    <Fact>
    Public Sub PeakBasedCountsDetectMissingStartAndKickFirstWhenAsked()
        Dim files As List(Of String) = NewShots()
        Using d As New DialogDriver(Sub(f)
                                        If TypeOf f Is dxfrmPeakBasedCountOptions Then
                                            Dim o As dxfrmPeakBasedCountOptions = CType(f, dxfrmPeakBasedCountOptions)
                                            ' Both boxes are ticked so that shot 2, which has no
                                            ' marks, gets a start and a kick before it is counted.
                                            o.ceditDetectStartOfData.Checked = True
                                            o.ceditDetectFluidKick.Checked = True
                                            ' Each Options... button opens its own dialog; then OK.
                                            f.BeginInvoke(Sub()
                                                              ' Start options first, then kick options, and OK
                                                              ' last, so both option windows are answered before
                                                              ' the count runs.
                                                              o.sbtnDetectStartOptions.PerformClick()
                                                              o.sbtnDetectKickOptions.PerformClick()
                                                              o.sbtnOK.PerformClick()
                                                          End Sub)
                                        ElseIf TypeOf f Is dxfrmDetectStartOptions Then
                                            StartAnswer(f)
                                        Else
                                            ' Kick options and any other window go to the SKFILTER
                                            ' answer, which also presses OK on plain messages.
                                            KickAnswer("SKFILTER")(f)
                                        End If
                                    End Sub)
            Dim main As dxfrmStartup = OpenMain(files)
            ' The third shot has neither start nor kick.
            SetSelected(main, 2)
            PressLink(main.nbiCalcPeakBasedCount)
            ' The marks of the third shot, whose return time is 3.9.
            Dim m() As Integer = ShotFiles.Marks(3.9)
            Dim s As ShotFileInfo_type = ReadShot(files(2))
            Assert.InRange(s.AnalysisInfo.DataStart, m(0) - 5, m(0) + 5)
            Assert.InRange(s.AnalysisInfo.FluidKick, m(1) - 5, m(1) + 5)
            ' 3.9 / 0.054 ≈ 72.22, so the count must lie between 70.22 and 74.22.
            Assert.InRange(s.AnalysisInfo.PeakBasedCount, 3.9 / 0.054 - 2, 3.9 / 0.054 + 2)
            Assert.Equal(s.AnalysisInfo.PeakBasedCount, CDbl(Cell(main, 2, "PEAK-BASED COUNT")), 3)
            ' The kick shown in the grid matches the kick written to the file.
            Assert.Equal(s.AnalysisInfo.FluidKick, CInt(Cell(main, 2, "FLUID KICK")))
            Assert.Contains("Start-of-Data Detection Options", d.Seen)
            Assert.Contains("Kick Detection Options", d.Seen)
            Assert.Empty(d.Errors)
            CloseMain(main)
        End Using
    End Sub

    ' ---- 34: SmartShot counts: gated by the licence; the code behind it called directly ----

    <Fact>
    Public Sub SmartShotCountsAreGatedAndCountTheCollarEchoes()
        Dim files As List(Of String) = NewShots()
        Using d As New DialogDriver(Sub(f) DialogDriver.Press(f, If(TypeOf f Is dxfrmConfirmExit, "Yes, Exit", "OK")))
            Dim main As dxfrmStartup = OpenMain(files)
            ' No licence here: the feature flag is off and the nav item stays disabled.
            Assert.False(Global.GARLAVIO.My.Settings.IsSmartShotFeatureEnabled)
            ' The link is disabled, so the count routine is called directly below.
            Assert.False(main.nbiCalcADDCount.Enabled)
            SetSelected(main, 0, 1)
            ' Any row gives the DataTable behind the grid; row 0 is used.
            Dim table As DataTable = main.GridView1.GetDataRow(0).Table
            ' The two False flags and the filter name are passed as given.
            PerformSmartShotCounts(main, table, main.GridView1, main.lcCurrentFolderPath.Text, False, False, "BP201PTS 13-21")
            For i As Integer = 0 To 1
                Dim count As Double = CDbl(Cell(main, i, "SMART-SHOT COUNT"))
                Assert.InRange(count, rts(i) / 0.054 - 2, rts(i) / 0.054 + 2)
                Dim s As ShotFileInfo_type = ReadShot(files(i))
                ' The SMART-SHOT COUNT cell and AutoDetectedDepthCount must agree to three places.
                Assert.Equal(count, s.AnalysisInfo.AutoDetectedDepthCount, 3)
                ' A confidence level must be written, not left blank.
                Assert.NotEqual("", s.AnalysisInfo.AutoDetectedDepthConfidenceLevel.Trim())
            Next
            Assert.Empty(d.Errors)
            CloseMain(main)
        End Using
    End Sub

    ' ---- Rules and error paths ----

    <Fact>
    Public Sub BatchWithNothingSelectedSaysSoAndWritesNothing()
        Dim files As List(Of String) = NewShots()
        ' A snapshot of the first file, compared byte for byte at the end.
        Dim bytes() As Byte = IO.File.ReadAllBytes(files(0))
        Using d As New DialogDriver(KickAnswer("SKFILTER"))
            Dim main As dxfrmStartup = OpenMain(files)
            ' Called with no shots, this deselects every row.
            SetSelected(main)
            PressLink(main.nbiDetectKicks)
            ' The peak-based routine is called directly with nothing selected, alongside the kick
            ' link.
            PerformPeakBasedCounts(main, main.GridView1.GetDataRow(0).Table, main.GridView1, main.lcCurrentFolderPath.Text, False, False, "BP201PTS 13-21")
            ' Neither run may touch the file.
            Assert.Equal(bytes, IO.File.ReadAllBytes(files(0)))
            Assert.Contains("Detect and Mark Fluid Kicks", d.Seen)
            Assert.Contains("Mark Starts-of-Data", d.Seen)
            ' The window is still open after both refusals.
            Assert.True(main.Visible)
            Assert.Empty(d.Errors)
            CloseMain(main)
        End Using
    End Sub

    <Fact>
    Public Sub CurveFitRefusesFewerThanThreeShotsAndShotsWithoutCalibration()
        Dim files As List(Of String) = NewShots()
        Dim bytes() As Byte = IO.File.ReadAllBytes(files(1))
        Using d As New DialogDriver(CurveFitAnswer(False))
            Dim main As dxfrmStartup = OpenMain(files)
            ' Two shots are fewer than three, so the fit must refuse before asking which count to
            ' use.
            SetSelected(main, 0, 1)
            PressLink(main.nbiExtrapolateJointCounts)
            Assert.Contains("Curve-fit Joint Counts", d.Seen)
            ' Refused before the joint-count choice appeared.
            Assert.DoesNotContain("Which Joint Count?", d.Seen)
            ' The last shot (20:00) has no marks, so no return time: it can't anchor the fit.
            SetSelected(main, 0, 1, 2)
            PressLink(main.nbiExtrapolateJointCounts)
            Assert.Contains("Which Joint Count?", d.Seen)
            ' No curve-fit window opened on either attempt.
            Assert.DoesNotContain("Curve Fit", d.Seen)
            ' One "Curve-fit Joint Counts" message for each refusal, two in all.
            Assert.Equal(2, d.Seen.Where(Function(t) t = "Curve-fit Joint Counts").Count())
            ' Shot 1's file is unchanged byte for byte.
            Assert.Equal(bytes, IO.File.ReadAllBytes(files(1)))
            Assert.True(main.Visible)
            Assert.Empty(d.Errors)
            CloseMain(main)
        End Using
    End Sub

    <Fact>
    Public Sub DetectStartsFollowsTheMethodChosenInTheOptions()
        Dim files As List(Of String) = NewShots()
        ' The handler captures this local, so each reassignment below changes the method picked
        ' the next time the options window opens.
        Dim method As String = "FIXEDLOCATION"
        Using d As New DialogDriver(Sub(f)
                                        If TypeOf f Is dxfrmDetectStartOptions Then
                                            Dim o As dxfrmDetectStartOptions = CType(f, dxfrmDetectStartOptions)
                                            DialogDriver.Press(f, "Default")
                                            o.rgDetectionMethod.EditValue = method
                                            ' The fixed location is set after Default, so Default
                                            ' cannot reset it.
                                            o.seditFixedLocation.EditValue = 0.5D
                                            DialogDriver.Press(f, "Go!")
                                        Else
                                            DialogDriver.Press(f, If(TypeOf f Is dxfrmConfirmExit, "Yes, Exit", "OK"))
                                        End If
                                    End Sub)
            Dim main As dxfrmStartup = OpenMain(files)
            SetSelected(main, 0)
            PressLink(main.nbiMarkStarts)
            ' A fixed location of 0.5 s: sample 244 at 488.281 samples a second.
            Assert.InRange(ReadShot(files(0)).AnalysisInfo.DataStart, 243, 245)
            ' The loudest noise near the beginning is the shot itself, at 0.10 s.
            method = "LOUDESTNOISE"
            PressLink(main.nbiMarkStarts)
            ' 0.10 × 488.281 ≈ 48.8, which sets the low end of the 49 to 60 range.
            Assert.InRange(ReadShot(files(0)).AnalysisInfo.DataStart, 49, 60)
            method = "FIRSTPOINT"
            PressLink(main.nbiMarkStarts)
            ' FIRSTPOINT puts the start at sample 0, in the file and in the grid alike.
            Assert.Equal(0, ReadShot(files(0)).AnalysisInfo.DataStart)
            Assert.Equal(0, CInt(Cell(main, 0, "START OF DATA")))
            Assert.Empty(d.Errors)
            CloseMain(main)
        End Using
    End Sub

    <Fact>
    Public Sub AcousticVelocityUsesManualPressureOnlyWhenAskedAndSet()
        Dim files As List(Of String) = NewShots()
        Dim s0 As ShotFileInfo_type = ReadShot(files(0))
        ' Shot 0 gets a manual pressure of 1500 and is rewritten; shot 1 keeps none.
        s0.AnalysisInfo.ManuallyEnteredPressure = 1500.0
        IO.File.WriteAllBytes(files(0), CreateBinaryFileBytesNRT(s0.DeviceInfo, s0.Coefficients, s0.ShotHeader, s0.JustShotDataBytes, s0.DataSamples, True, s0.AnalysisInfo, True, s0.CalliperPoints))
        Dim inputs(6) As Double
        Using d As New DialogDriver(Sub(f)
                                        If TypeOf f Is dxfrmAVelCalc Then
                                            Dim a As dxfrmAVelCalc = CType(f, dxfrmAVelCalc)
                                            ' Continue is pressed without Default, so the values
                                            ' the dialog opened with are used and then read back.
                                            DialogDriver.Press(f, "Continue")
                                            inputs = {CDbl(a.seditSpecifiedAtmosphericPressure.EditValue), CDbl(a.seditTempGradientImperial.EditValue),
                                                      CDbl(a.seditGasSpecificGravity.EditValue), CDbl(a.seditCriticalTemperature.EditValue),
                                                      CDbl(a.seditCriticalPressure.EditValue), CDbl(a.seditAverageJointLength.EditValue), CDbl(a.seditWellheadTemperature.EditValue)}
                                        ElseIf f.Text = "Wellhead Pressure Option" Then
                                            ' Yes asks for the manual pressure where a shot has
                                            ' one.
                                            DialogDriver.Press(f, "Yes")
                                        Else
                                            DialogDriver.Press(f, If(TypeOf f Is dxfrmConfirmExit, "Yes, Exit", "OK"))
                                        End If
                                    End Sub)
            Dim main As dxfrmStartup = OpenMain(files)
            SetSelected(main, 0, 1)
            PressLink(main.nbiCalcVelocityCount)
            ' expected(i, p) works out the count for shot i at pressure p, taking the return time
            ' from the file.
            Dim expected As Func(Of Integer, Double, Double) =
                Function(i, p) Math.Round(MainCalcAVel(inputs(0), inputs(6), p, inputs(1), inputs(2), inputs(4), inputs(3), ReadShot(files(i)).AnalysisInfo.ReturnTime / 2) / inputs(5), 4)
            ' The first shot has a manual pressure of 1500 kPag: it is used instead of the gauge's 500.
            Assert.Equal(expected(0, 1500.0), CDbl(Cell(main, 0, "ACOUSTIC VELOCITY COUNT")), 3)
            ' This makes sure the two pressures lead to different counts, so the first check can
            ' tell which one was used.
            Assert.NotEqual(expected(0, ReadShot(files(0)).Pressure), expected(0, 1500.0))
            ' The second has none: its gauge pressure stands.
            Assert.Equal(expected(1, ReadShot(files(1)).Pressure), ReadShot(files(1)).AnalysisInfo.AcousticVelocityCount, 3)
            Assert.Empty(d.Errors)
            CloseMain(main)
        End Using
    End Sub

    <Fact>
    Public Sub CancelledOptionsRunNoBatch()
        Dim files As List(Of String) = NewShots()
        Dim bytes() As Byte = IO.File.ReadAllBytes(files(0))
        ' Every window gets Cancel except the exit confirmation.
        Using d As New DialogDriver(Sub(f) DialogDriver.Press(f, If(TypeOf f Is dxfrmConfirmExit, "Yes, Exit", "Cancel")))
            Dim main As dxfrmStartup = OpenMain(files)
            SetSelected(main, 0, 1, 2)
            ' All five links run in a row; each should stop at its first dialog.
            PressLink(main.nbiDetectKicks)
            PressLink(main.nbiMarkStarts)
            PressLink(main.nbiCalcVelocityCount)
            PressLink(main.nbiCalcPeakBasedCount)
            PressLink(main.nbiExtrapolateJointCounts)
            Assert.Contains("Kick Detection Options - All SELECT-ed Shots in Current View", d.Seen)
            Assert.Contains("Start Detection Options - All SELECT-ed Shots in Current View", d.Seen)
            Assert.Contains("Wellhead Pressure Option", d.Seen)
            Assert.Contains("Peak-Based Count Calculation Options - All SELECT-ed Shots in Current View", d.Seen)
            Assert.Contains("Which Joint Count?", d.Seen)
            ' Cancelling the pressure option ends the velocity batch before its calculation window
            ' opens.
            Assert.DoesNotContain(d.Seen, Function(t) t.StartsWith("Acoustic Velocity Count Calculation"))
            ' After five cancelled batches, the file is unchanged byte for byte.
            Assert.Equal(bytes, IO.File.ReadAllBytes(files(0)))
            ' The grid count stays 0 as well.
            Assert.Equal(0.0, CDbl(Cell(main, 0, "PEAK-BASED COUNT")))
            Assert.True(main.Visible)
            Assert.Empty(d.Errors)
            CloseMain(main)
        End Using
    End Sub

    <Fact>
    Public Sub ShotWhoseKickIsBeforeItsStartGetsNoReturnTime()
        Dim files As List(Of String) = NewShots()
        ' Start 0 and kick 30, so a start detected at the real shot falls after the kick.
        WriteMarks(files(0), 0, 30)
        Using d As New DialogDriver(AddressOf StartAnswer)
            Dim main As dxfrmStartup = OpenMain(files)
            SetSelected(main, 0)
            PressLink(main.nbiMarkStarts)
            Dim s As ShotFileInfo_type = ReadShot(files(0))
            ' A start above 30 leaves the kick before the start.
            Assert.True(s.AnalysisInfo.DataStart > 30)
            ' With the kick before the start, the return time is 0.
            Assert.Equal(0.0, s.AnalysisInfo.ReturnTime)
            Assert.Equal(0.0, CDbl(Cell(main, 0, "RETURN TIME (seconds)")))
            Assert.Empty(d.Errors)
            CloseMain(main)
        End Using
    End Sub

    <Fact>
    Public Sub AcousticVelocityIsInvalidOnBadInput()
        ' -999 marks an invalid height: no gas, no return time, or a state outside the Z correlation.
        Assert.Equal(-999.0!, MainCalcAVel(101.325, 15, 500, 0.063, 0, 4600, 190, 2.0))
        ' A valid gas but a one-way time of 0.
        Assert.Equal(-999.0!, MainCalcAVel(101.325, 15, 500, 0.063, 0.65, 4600, 190, 0))
        ' Only the seventh argument, which is critical temperature in the order used above,
        ' changes from 190 to 400.
        Assert.Equal(-999.0!, MainCalcAVel(101.325, 15, 500, 0.063, 0.65, 4600, 400, 2.0))
        ' The same inputs as the first call but with gravity 0.65 give a valid height between 600
        ' and 1000.
        Assert.InRange(MainCalcAVel(101.325, 15, 500, 0.063, 0.65, 4600, 190, 2.0), 600.0!, 1000.0!)
    End Sub

    <Fact>
    Public Sub SmartShotSpreadUniformityCountsDivisionsFromTheIntervalStart()
        ' Data start 2000, kick 4000: one spacing over the whole interval puts its points into all
        ' ten divisions of the interval.
        Dim trace As New modViewSignals.structAcousticSignal
        ' A trace of 5000 zeros, long enough to cover the interval from 2000 to 4000.
        trace.PeaksOnlyData = New Double(4999) {}
        ' One spacing with UniqueID 1 that spans exactly the data start to the kick.
        Dim spacings() As modRollingCalliperCount.SpacingsArrayStructure = {
            New modRollingCalliperCount.SpacingsArrayStructure With {.UniqueID = 1, .StartTenCollarSpacing = 2000, .EndTenCollarSpacing = 4000}}
        ' The spacing covers all ten divisions, so uniformity is 100. The final 1 is passed as
        ' given.
        Assert.Equal(100.0!, modADDCount.GetSpreadUniformity(trace, 2000, 4000, spacings, 1))
    End Sub

    <Fact>
    Public Sub NoiseAmplitudeFilteringKeepsAPeakAboveHalfTheLevelledMaximum()
        ' Peaks of 1500 and 1200 on an offset of 500 level to 996.5 and 695: the 1200 peak is above
        ' half the levelled maximum (498.25) and stays, though below half the unlevelled 1500 (750).
        Dim trace() As Double = Enumerable.Repeat(500.0, 400).ToArray()
        trace(200) = 1500 : trace(250) = 1200
        ' The array is changed in place, which is why trace(250) is read back afterwards.
        modViewSignals.ReduceNoiseAmplitudeFiltering(trace, 400, True, 50)
        ' Checked to six decimals against the 695 worked out above.
        Assert.Equal(695.0, trace(250), 6)
    End Sub

    ' ---- 34: a shot with a start but no kick gets its kick detected before the SmartShot count ----

    <Fact>
    Public Sub SmartShotCountsDetectTheMissingKickOfAShotWithAStart()
        Dim files As List(Of String) = NewShots()
        Dim m() As Integer = ShotFiles.Marks(rts(0))
        ' The start is at its mark and the kick is erased to 0.
        WriteMarks(files(0), m(0), 0)
        ' No dialog in this test sets a kick method, so the setting is put to SKFILTER beforehand.
        Global.GARLAVIO.My.Settings.KickDetect_DetectionMethod = "SKFILTER"
        Using d As New DialogDriver(Sub(f) DialogDriver.Press(f, If(TypeOf f Is dxfrmConfirmExit, "Yes, Exit", "OK")))
            Dim main As dxfrmStartup = OpenMain(files)
            SetSelected(main, 0)
            Dim table As DataTable = main.GridView1.GetDataRow(0).Table
            ' Unlike the earlier direct call, the second flag is True here.
            PerformSmartShotCounts(main, table, main.GridView1, main.lcCurrentFolderPath.Text, False, True, "BP201PTS 13-21")
            Dim s As ShotFileInfo_type = ReadShot(files(0))
            ' The start is kept exactly; only the kick was missing.
            Assert.Equal(m(0), s.AnalysisInfo.DataStart)
            Assert.InRange(s.AnalysisInfo.FluidKick, m(1) - 5, m(1) + 5)
            ' The SmartShot count is held to the same return time / 0.054 ± 2 window as the
            ' peak-based counts.
            Assert.InRange(s.AnalysisInfo.AutoDetectedDepthCount, rts(0) / 0.054 - 2, rts(0) / 0.054 + 2)
            Assert.Empty(d.Errors)
            CloseMain(main)
        End Using
    End Sub

    ' ---- 33: a shot with a start but no kick gets its kick detected before the peak-based count ----

    <Fact>
    Public Sub PeakBasedCountsDetectTheMissingKickOfAShotWithAStart()
        Dim files As List(Of String) = NewShots()
        Dim m() As Integer = ShotFiles.Marks(rts(0))
        WriteMarks(files(0), m(0), 0)
        Using d As New DialogDriver(Sub(f)
                                        If TypeOf f Is dxfrmPeakBasedCountOptions Then
                                            Dim o As dxfrmPeakBasedCountOptions = CType(f, dxfrmPeakBasedCountOptions)
                                            ' Only kick detection is ticked, since the start is
                                            ' already there.
                                            o.ceditDetectFluidKick.Checked = True
                                            ' The same queued clicks as before: kick options
                                            ' first, then OK.
                                            f.BeginInvoke(Sub()
                                                              o.sbtnDetectKickOptions.PerformClick()
                                                              o.sbtnOK.PerformClick()
                                                          End Sub)
                                        Else
                                            KickAnswer("SKFILTER")(f)
                                        End If
                                    End Sub)
            Dim main As dxfrmStartup = OpenMain(files)
            SetSelected(main, 0)
            PressLink(main.nbiCalcPeakBasedCount)
            Dim s As ShotFileInfo_type = ReadShot(files(0))
            ' The existing start is kept unchanged.
            Assert.Equal(m(0), s.AnalysisInfo.DataStart)
            Assert.InRange(s.AnalysisInfo.FluidKick, m(1) - 5, m(1) + 5)
            ' The count is held to the same return time / 0.054 ± 2 window as the other peak-based
            ' tests.
            Assert.InRange(s.AnalysisInfo.PeakBasedCount, rts(0) / 0.054 - 2, rts(0) / 0.054 + 2)
            Assert.Empty(d.Errors)
            CloseMain(main)
        End Using
    End Sub

    ' ---- 34: the confidence levels recalculated (Calculation and Translation Options) with the grid sorted by them ----

    <Fact>
    Public Sub ConfidenceLevelsAreRecalculatedForEveryShotWithTheGridSortedByThem()
        Dim files As List(Of String) = NewShots()
        Using d As New DialogDriver(Sub(f) DialogDriver.Press(f, If(TypeOf f Is dxfrmConfirmExit, "Yes, Exit", "OK")))
            Dim main As dxfrmStartup = OpenMain(files)
            Dim v = main.GridView1
            Dim table As DataTable = v.GetDataRow(0).Table
            ' Levels not yet given, and the grid sorted by them (a header click): each level written moves its row.
            table.Columns("CONFIDENCE LEVEL").ReadOnly = False
            For Each r As DataRow In table.Rows : r.Item("CONFIDENCE LEVEL") = "" : Next
            table.Columns("CONFIDENCE LEVEL").ReadOnly = True
            ' Ascending sort on the level, so each level written moves its row during the update.
            v.Columns("CONFIDENCE LEVEL").SortOrder = DevExpress.Data.ColumnSortOrder.Ascending
            ' The routine under test, called directly with the sorted view.
            UpdateConfidenceLevels(main, table, v)
            ' The sort would be saved with the grid's layout on closing, and met by the next window.
            v.ClearSorting()
            For Each r As DataRow In table.Rows
                ' Each row's level must equal GetConfidenceLevel over that row's own coverage,
                ' hits, uniformity and return time, so rows that moved during sorting still match.
                Assert.Equal(GetConfidenceLevel(CSng(r.Item("SPACING COVERAGE (%)")), CSng(r.Item("AVERAGE HITS (%)")), CSng(r.Item("SPREAD UNIFORMITY (%)")), CDbl(r.Item("RETURN TIME (seconds)"))), CStr(r.Item("CONFIDENCE LEVEL")))
            Next
            Assert.Empty(d.Errors)
            CloseMain(main)
        End Using
    End Sub

End Class
