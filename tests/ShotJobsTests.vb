Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports GARLAVIO

''' <summary>
''' The jobs on one shot (jobs.md B, 10-16): each opens the main window on a folder of hand-made
''' shots, focuses a row, runs the job as the user does and reads back what it wrote into the grid
''' and into the .NRT file (through modShotFile's own parser).
''' </summary>
Public Class ShotJobsTests

    ''' <summary>
    ''' Set by OpenMain. xUnit builds a new class instance for each test, so every test gets its own
    ''' folder and its own list of paths.
    ''' </summary>
    Private folder As String
    Private files As List(Of String)

    ''' <summary>Opens the main window on a new folder of the three hand-made shots.</summary>
    Private Function OpenMain() As dxfrmStartup
        folder = ShotFiles.NewFolder()
        files = ShotFiles.MakeFolder(folder)
        Return MainWindow.OpenMain(files)
    End Function

    ''' <summary>Focuses the grid row of the shot taken at the given time ("08_00_00") and returns its handle.</summary>
    Private Function Focus(ByVal main As dxfrmStartup, ByVal taken As String) As Integer
        Dim v = main.GridView1
        ' First throws if no row's FILE NAME contains the stamp, which fails the test at the
        ' lookup rather than somewhere later.
        Dim h As Integer = Enumerable.Range(0, v.DataRowCount).First(Function(i) CStr(v.GetRowCellValue(i, "FILE NAME")).Contains(taken))
        v.FocusedRowHandle = h
        ' DoEvents lets the grid's focus-change handling run, so the job clicked next sees this
        ' row as the focused one.
        Application.DoEvents()
        Return h
    End Function

    Private Function FileOf(ByVal taken As String) As String
        ' Paths come from the list that MakeFolder returned and that is never changed, so a path
        ' is still found after its file has been deleted; the deletion tests rely on this.
        Return files.First(Function(p) p.Contains(taken))
    End Function

    ''' <summary>Reads a shot file back as the program does.</summary>

    ''' <summary>Closes the main window; the driver answers its exit question.</summary>
    Private Shared Sub CloseMain(ByVal main As dxfrmStartup, ByVal d As DialogDriver)
        ' Closing raises the exit question, which the driver answers through Common. DoEvents lets
        ' that finish before the driver's collected errors are checked.
        main.Close()
        Application.DoEvents()
        Assert.Empty(d.Errors)
    End Sub

    ''' <summary>Clicks the strip chart at a sample, as the user does: scrolls it into view, then raises the chart's own click there.</summary>
    Friend Shared Sub ClickStrip(ByVal f As Form, ByVal sample As Integer, ByVal rate As Double)
        Dim chart = DialogDriver.Find(Of ChartFX.WinForms.Chart)(f, "cfxStripChart")
        ' Converts a sample index to seconds; for example, sample 2001 at 488.281 is about 4.098
        ' s.
        Dim sec As Double = sample / rate
        ' A one-second view centred on the point puts it on screen, so ValueToPixel returns a
        ' pixel inside the chart.
        chart.AxisX.SetScrollView(sec - 0.5, sec + 0.5)
        ' Refresh and DoEvents apply the new view before the pixel is computed from it.
        chart.Refresh()
        Application.DoEvents()
        Dim x As Integer = chart.AxisX.ValueToPixel(sec)
        ' OnMouseClick is protected on Control, so it is called through reflection. This raises
        ' the chart's click as a left click at that pixel, half-way up the chart.
        GetType(Control).GetMethod("OnMouseClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(chart, New Object() {New MouseEventArgs(MouseButtons.Left, 1, x, chart.Height \ 2, 0)})
    End Sub

    ''' <summary>Answers the exit question, message boxes, the detection options and the exit's SELECTED save question.</summary>
    Private Shared Sub Common(ByVal f As Form)
        ' Order matters. The save question is matched by its title before the last branch, which
        ' would otherwise press OK on it, and the main window itself is never pressed.
        If TypeOf f Is dxfrmConfirmExit Then
            DialogDriver.Press(f, "Yes, Exit")
        ElseIf TypeOf f Is dxfrmDetectStartOptions OrElse TypeOf f Is dxfrmDetectKickOptions Then
            DialogDriver.Press(f, "Go!")
        ElseIf f.Text = "Update/Save SELECTED Settings" Then
            DialogDriver.Press(f, "Ignore")
        ElseIf TypeOf f IsNot dxfrmStartup Then
            DialogDriver.Press(f, "OK")
        End If
    End Sub

    <Fact>
    Public Sub ViewShotMarksPickedOnStripChartThenAcceptWritesThemToFileAndGrid()
        ' For the 4.0 s shot at 08:00, the stored marks are {49, 2001, 181, 445}.
        Dim m() As Integer = ShotFiles.Marks(4.0)
        Dim got(3) As Integer
        Dim rate As Double
        Using d As New DialogDriver(Sub(f)
                                        If TypeOf f Is dxfrmViewShot Then
                                            Dim vs = CType(f, dxfrmViewShot)
                                            ' BeginInvoke queues the picks on the form's message
                                            ' loop, so they run only after this handler has
                                            ' returned.
                                            f.BeginInvoke(New Action(Sub()
                                                                         rate = vs.ShotSampleRate
                                                                         ' Ten-collar start then end (the mode moves on by itself), data start, fluid kick.
                                                                         vs.rgMarkingMode.EditValue = "Marking Mode = Pick Start of 10-Collar Spaces"
                                                                         ' Each pick is offset from its stored mark (+40,
                                                                         ' +100, +20, -60), so the new marks can be told
                                                                         ' apart from the ones already in the file.
                                                                         ClickStrip(f, m(2) + 40, rate)
                                                                         ClickStrip(f, m(3) + 100, rate)
                                                                         vs.rgMarkingMode.EditValue = "Marking Mode = Pick Data Start"
                                                                         ClickStrip(f, m(0) + 20, rate)
                                                                         vs.rgMarkingMode.EditValue = "Marking Mode = Pick Fluid Kick"
                                                                         ClickStrip(f, m(1) - 60, rate)
                                                                         With vs.SignalTrace
                                                                             ' The marks are read from the trace before Accept
                                                                             ' closes the form.
                                                                             got = {.DataStart, .FluidKick, .StartTenCollarSpacing, .EndTenCollarSpacing}
                                                                         End With
                                                                         vs.bbiAccept.PerformClick()
                                                                     End Sub))
                                        Else
                                            Common(f)
                                        End If
                                    End Sub)
            Dim main As dxfrmStartup = OpenMain()
            Dim h As Integer = Focus(main, "08_00_00")
            main.bbiViewShotSignal.PerformClick()
            ' The expected marks are {69, 1941, 221, 545}. The ±2 samples allow for rounding
            ' between pixels and samples.
            Dim wanted() As Integer = {m(0) + 20, m(1) - 60, m(2) + 40, m(3) + 100}
            For i As Integer = 0 To 3
                Assert.InRange(got(i), wanted(i) - 2, wanted(i) + 2)
            Next
            ' Uses the same formulas as MakeShot's analysis section. With exact picks: (1941 - 69
            ' + 1) / 488.281 ≈ 3.8359 and (1941 - 69) / (545 - 221) * 10 = 57.778.
            Dim rt As Double = Math.Round((got(1) - got(0) + 1) / rate, 4)
            Dim fcc As Double = Math.Round((got(1) - got(0)) / (got(3) - got(2)) * 10, 3)
            Dim shot = ReadShot(FileOf("08_00_00"))
            ' The file must now hold exactly the picked marks, with none of the stored ones left
            ' over.
            Assert.Equal(got, {shot.AnalysisInfo.DataStart, shot.AnalysisInfo.FluidKick, shot.AnalysisInfo.StartTenCollarSpacing, shot.AnalysisInfo.EndTenCollarSpacing})
            Assert.Equal(rt, shot.AnalysisInfo.ReturnTime, 6)
            Assert.Equal(fcc, shot.AnalysisInfo.FixedCalliperCount, 6)
            Dim v = main.GridView1
            ' The focused grid row must show the same four marks and both derived values.
            Assert.Equal(got, {CInt(v.GetRowCellValue(h, "START OF DATA")), CInt(v.GetRowCellValue(h, "FLUID KICK")), CInt(v.GetRowCellValue(h, "TEN COLLAR SPACING START")), CInt(v.GetRowCellValue(h, "TEN COLLAR SPACING END"))})
            Assert.Equal(rt, CDbl(v.GetRowCellValue(h, "RETURN TIME (seconds)")), 6)
            Assert.Equal(fcc, CDbl(v.GetRowCellValue(h, "FIXED CALLIPER COUNT")), 6)
            CloseMain(main, d)
        End Using
    End Sub

    <Fact>
    Public Sub ViewShotDetectStartAndKickThisShotOnlyFindTheShotsMarks()
        ' The 20:00 shot has no stored marks. Marks(3.9) gives data start 49 and kick 49 + 1904 -
        ' 1 = 1952, one sample before the kick waveform begins at Int(4.0 * 488.281) = 1953.
        Dim m() As Integer = ShotFiles.Marks(3.9)
        Dim found(1) As Integer
        Using d As New DialogDriver(Sub(f)
                                        If TypeOf f Is dxfrmViewShot Then
                                            Dim vs = CType(f, dxfrmViewShot)
                                            f.BeginInvoke(New Action(Sub()
                                                                         ' The start is detected before the kick, and Common
                                                                         ' presses Go! on each detection options dialog that
                                                                         ' opens.
                                                                         vs.bbiDetectStart.PerformClick()
                                                                         vs.bbiDetectKick.PerformClick()
                                                                         ' The detected marks are read before Accept closes
                                                                         ' the form, so they can be compared with the file
                                                                         ' and the grid.
                                                                         found = {vs.SignalTrace.DataStart, vs.SignalTrace.FluidKick}
                                                                         vs.bbiAccept.PerformClick()
                                                                     End Sub))
                                        Else
                                            Common(f)
                                        End If
                                    End Sub)
            Dim main As dxfrmStartup = OpenMain()
            Dim h As Integer = Focus(main, "20_00_00")
            main.bbiViewShotSignal.PerformClick()
            Dim shot = ReadShot(FileOf("20_00_00"))
            Assert.Equal(found(0), shot.AnalysisInfo.DataStart)
            Assert.Equal(found(1), shot.AnalysisInfo.FluidKick)
            Assert.Equal(found(1), CInt(main.GridView1.GetRowCellValue(h, "FLUID KICK")))
            ' Detection must land within five samples of where Samples placed each event.
            Assert.InRange(found(0), m(0) - 5, m(0) + 5)
            Assert.InRange(found(1), m(1) - 5, m(1) + 5)
            CloseMain(main, d)
        End Using
    End Sub

    <Fact>
    Public Sub RollingCountAddSpacingThenAcceptWritesCountAndCalliperPoints()
        ' The 08:00 shot stores one ten-collar spacing, 181 to 445, between data start 49 and kick
        ' 2001.
        Dim m() As Integer = ShotFiles.Marks(4.0)
        Dim pairs As New List(Of Integer)
        Dim shownCount As Double
        Using d As New DialogDriver(Sub(f)
                                        If TypeOf f Is dxfrmRollingCount Then
                                            Dim rc = CType(f, dxfrmRollingCount)
                                            f.BeginInvoke(New Action(Sub()
                                                                         ' Add puts in a second spacing. The loop then reads
                                                                         ' every spacing from the form's grid as start and
                                                                         ' end values.
                                                                         rc.bbiAdd.PerformClick()
                                                                         For i As Integer = 0 To rc.GridViewSpacings.DataRowCount - 1
                                                                             pairs.Add(CInt(rc.GridViewSpacings.GetDataRow(i)("START TEN COLLAR SPACING")))
                                                                             pairs.Add(CInt(rc.GridViewSpacings.GetDataRow(i)("END TEN COLLAR SPACING")))
                                                                         Next
                                                                         ' The count shown in the form is read before Accept
                                                                         ' closes it.
                                                                         shownCount = rc.SignalTrace.RollingCalliperCount
                                                                         rc.bbiAccept.PerformClick()
                                                                     End Sub))
                                        Else
                                            Common(f)
                                        End If
                                    End Sub)
            Dim main As dxfrmStartup = OpenMain()
            Dim h As Integer = Focus(main, "08_00_00")
            main.bbiRollingCount.PerformClick()
            ' The spacing read from the shot's ten-collar marks, and the one added.
            Assert.Equal(4, pairs.Count)
            Assert.Contains(m(2), pairs)
            ' Each spacing sets the rate from its start to the next one's (the first from the data start).
            Dim starts = Enumerable.Range(0, 2).OrderBy(Function(i) pairs(2 * i)).ToList()
            ' The variable from tracks how far the counted range has reached. With the stored
            ' spacing alone, the count would be (2001 - 49) * 10 / 264 = 73.939, the value
            ' MakeShot stores.
            Dim expected As Double = 0, from As Integer = m(0)
            For k As Integer = 0 To 1
                Dim i As Integer = starts(k)
                ' The earlier spacing's range ends at the later spacing's start or at the kick,
                ' whichever comes first, and the later spacing runs to the kick. A range ending at
                ' or before from adds nothing, and Max keeps from from moving backwards.
                Dim upto As Integer = If(k = 1, m(1), Math.Min(pairs(2 * starts(1)), m(1)))
                If upto > from Then expected += (upto - from) * 10.0 / (pairs(2 * i + 1) - pairs(2 * i))
                from = Math.Max(from, upto)
            Next
            Dim shot = ReadShot(FileOf("08_00_00"))
            ' The file keeps the count rounded to three places, so both expected values are
            ' rounded the same way before the comparison.
            Assert.Equal(Math.Round(expected, 3), shot.AnalysisInfo.RollingCalliperCount, 6)
            Assert.Equal(Math.Round(shownCount, 3), shot.AnalysisInfo.RollingCalliperCount, 6)
            ' Both sides are sorted, so only the set of spacing ends is checked, not the order in
            ' which they were written.
            Assert.Equal(pairs.OrderBy(Function(v) v), shot.CalliperPoints.OrderBy(Function(v) v))
            Assert.Equal(shot.AnalysisInfo.RollingCalliperCount, CDbl(main.GridView1.GetRowCellValue(h, "ROLLING CALLIPER COUNT")), 6)
            CloseMain(main, d)
        End Using
    End Sub

    <Fact>
    Public Sub RollingCountIsRefusedWithoutDataStartAndKick()
        ' Common answers every dialog, since no job form is expected to open.
        Using d As New DialogDriver(AddressOf Common)
            Dim main As dxfrmStartup = OpenMain()
            Focus(main, "20_00_00")
            ' The bytes are taken before the job, so any write to the file shows up in the
            ' comparison.
            Dim before() As Byte = File.ReadAllBytes(FileOf("20_00_00"))
            main.bbiRollingCount.PerformClick()
            ' The refusal appears as a dialog titled "Perform Rolling Calliper Count". No other
            ' title ending that way may appear, which shows the count window never opened.
            Assert.Contains("Perform Rolling Calliper Count", d.Seen)
            Assert.DoesNotContain(d.Seen, Function(t) t.EndsWith("Rolling Calliper Count") AndAlso t <> "Perform Rolling Calliper Count")
            Assert.Equal(before, File.ReadAllBytes(FileOf("20_00_00")))
            CloseMain(main, d)
        End Using
    End Sub

    <Fact>
    Public Sub EditNotesWritesNotesToFileAndGrid()
        Using d As New DialogDriver(Sub(f)
                                        If TypeOf f Is dxfrmEditShotNotes Then
                                            ' The notes are set and OK is pressed directly in the
                                            ' handler, as a user would do in the dialog.
                                            CType(f, dxfrmEditShotNotes).teditNotes.Text = "casing leak at 300 m"
                                            DialogDriver.Press(f, "OK")
                                        Else
                                            Common(f)
                                        End If
                                    End Sub)
            Dim main As dxfrmStartup = OpenMain()
            Dim h As Integer = Focus(main, "08_00_00")
            main.bbiEditNotes.PerformClick()
            ' Trim is needed because the notes sit in a padded fixed-width field; MakeShot writes
            ' them as "hand-made shot" padded to 100 bytes.
            Assert.Equal("casing leak at 300 m", CStr(main.GridView1.GetRowCellValue(h, "NOTES")).Trim())
            Dim shot = ReadShot(FileOf("08_00_00"))
            Assert.Equal("casing leak at 300 m", shot.ShotHeader.DataHeader.Notes.Trim())
            ' The rest of the analysis is written back unchanged.
            Assert.Equal(ShotFiles.Marks(4.0)(1), shot.AnalysisInfo.FluidKick)
            CloseMain(main, d)
        End Using
    End Sub

    <Fact>
    Public Sub EnterManualReadingsWritesCountAndPressureToFileAndGrid()
        Using d As New DialogDriver(Sub(f)
                                        If TypeOf f Is dxfrmEnterManualReadings Then
                                            Dim m = CType(f, dxfrmEnterManualReadings)
                                            m.seditManuallyEnteredCount.EditValue = 123.5D
                                            m.seditManuallyEnteredPressure.EditValue = 777.25D
                                            DialogDriver.Press(f, "OK")
                                        Else
                                            Common(f)
                                        End If
                                    End Sub)
            Dim main As dxfrmStartup = OpenMain()
            ' The 14:00 shot is used, so the other two files are left untouched.
            Dim h As Integer = Focus(main, "14_00_00")
            main.bbiEnterManualReadings.PerformClick()
            Assert.Equal(123.5, CDbl(main.GridView1.GetRowCellValue(h, "MANUALLY ENTERED COUNT")), 3)
            Assert.Equal(777.25, CDbl(main.GridView1.GetRowCellValue(h, "MANUALLY ENTERED PRESSURE")), 3)
            Dim shot = ReadShot(FileOf("14_00_00"))
            ' The stored values are compared to three places, the same tolerance used for the
            ' grid.
            Assert.Equal(123.5, shot.AnalysisInfo.ManuallyEnteredCount, 3)
            Assert.Equal(777.25, shot.AnalysisInfo.ManuallyEnteredPressure, 3)
            CloseMain(main, d)
        End Using
    End Sub

    <Fact>
    Public Sub DeviceInformationShowsPersonalisationStoredInShot()
        Dim shown As New Dictionary(Of String, String)
        Using d As New DialogDriver(Sub(f)
                                        If TypeOf f Is dxfrmDeviceInfo Then
                                            ' Every field is read before OK closes the dialog. The
                                            ' expected values come from MakeShot's elements list.
                                            Dim i = CType(f, dxfrmDeviceInfo)
                                            shown("title") = f.Text
                                            shown("company") = i.teditCompanyName.Text
                                            shown("city") = i.teditCompanyCity.Text
                                            shown("operator") = i.teditOperatorNames.Text
                                            shown("field") = i.teditFieldName.Text
                                            shown("area") = i.teditAreaName.Text
                                            DialogDriver.Press(f, "OK")
                                        Else
                                            Common(f)
                                        End If
                                    End Sub)
            Dim main As dxfrmStartup = OpenMain()
            Focus(main, "08_00_00")
            main.bbiDeviceINformation.PerformClick()
            Assert.EndsWith(" - Device Information", shown("title"))
            ' Trim is needed because each value was written padded to 100 bytes.
            Assert.Equal("Test Co", shown("company").Trim())
            Assert.Equal("Calgary", shown("city").Trim())
            Assert.Equal("Op", shown("operator").Trim())
            Assert.Equal("Field", shown("field").Trim())
            Assert.Equal("Area", shown("area").Trim())
            CloseMain(main, d)
        End Using
    End Sub

    <Fact>
    Public Sub CoefficientsShowsCalibrationStoredInShot()
        Dim shown As New Dictionary(Of String, String)
        Using d As New DialogDriver(Sub(f)
                                        If TypeOf f Is dxfrmCoefficients Then
                                            Dim c = CType(f, dxfrmCoefficients)
                                            shown("title") = f.Text
                                            shown("a0") = c.tedit_a0.Text
                                            shown("b0") = c.tedit_b0.Text
                                            shown("t1") = c.tedit_t1.Text
                                            DialogDriver.Press(f, "OK")
                                        Else
                                            Common(f)
                                        End If
                                    End Sub)
            Dim main As dxfrmStartup = OpenMain()
            Focus(main, "08_00_00")
            ' The nav bar's Calibration Coefficients link calls this.
            modFileFunctions.ShowCoefficients(main.GridView1, main.lcCurrentFolderPath.Text, main)
            Assert.EndsWith(" - Calibration Coefficients", shown("title"))
            ' The expected values are the zero and the two 0.01 entries that MakeShot writes into
            ' the coefficient section.
            Assert.Equal(0.0, CDbl(shown("a0")))
            Assert.Equal(0.01, CDbl(shown("b0")))
            Assert.Equal(0.01, CDbl(shown("t1")))
            CloseMain(main, d)
        End Using
    End Sub

    <Fact>
    Public Sub RecycleAndEraseRemoveFileAndRowAfterConfirmation()
        Using d As New DialogDriver(Sub(f)
                                        ' Only the two confirmation dialogs are answered Yes;
                                        ' every other dialog goes to Common.
                                        If f.Text = "Confirm Sending of Shot File to Recycle Bin" OrElse f.Text = "Confirm Shot File Erase" Then DialogDriver.Press(f, "Yes") Else Common(f)
                                    End Sub)
            Dim main As dxfrmStartup = OpenMain()
            Focus(main, "08_00_00")
            main.bbiRecycleShotFile.PerformClick()
            ' FileOf still returns the path, so the check confirms that the file itself has gone
            ' from disk.
            Assert.False(File.Exists(FileOf("08_00_00")))
            ' The row is removed too: three rows become two.
            Assert.Equal(2, main.GridView1.DataRowCount)
            Focus(main, "14_00_00")
            main.bbiEraseShotFile.PerformClick()
            Assert.False(File.Exists(FileOf("14_00_00")))
            Assert.True(File.Exists(FileOf("20_00_00")))
            Assert.Equal(1, main.GridView1.DataRowCount)
            ' The only row left is the 20:00 shot, which neither job touched.
            Assert.Contains("20_00_00", CStr(main.GridView1.GetRowCellValue(0, "FILE NAME")))
            Assert.Contains("Confirm Sending of Shot File to Recycle Bin", d.Seen)
            Assert.Contains("Confirm Shot File Erase", d.Seen)
            CloseMain(main, d)
        End Using
    End Sub

    <Fact>
    Public Sub EraseOfFileGoneFromDiskWarnsAndKeepsRow()
        Using d As New DialogDriver(AddressOf Common)
            Dim main As dxfrmStartup = OpenMain()
            Focus(main, "08_00_00")
            ' The file is removed behind the program's back after its row has been loaded.
            File.Delete(FileOf("08_00_00"))
            main.bbiEraseShotFile.PerformClick()
            ' The program warns instead of asking for confirmation, and all three rows are kept.
            Assert.Contains("File Doesn't Exist!", d.Seen)
            Assert.DoesNotContain("Confirm Shot File Erase", d.Seen)
            Assert.Equal(3, main.GridView1.DataRowCount)
            CloseMain(main, d)
        End Using
    End Sub

    <Fact>
    Public Sub CancelInEachEditingJobWritesNothing()
        Dim m() As Integer = ShotFiles.Marks(4.0)
        ' Records the type of every form the driver sees, so the check below can prove that all
        ' four editors opened.
        Dim opened As New List(Of Type)
        Using d As New DialogDriver(Sub(f)
                                        opened.Add(f.GetType())
                                        If TypeOf f Is dxfrmViewShot Then
                                            Dim vs = CType(f, dxfrmViewShot)
                                            f.BeginInvoke(New Action(Sub()
                                                                         ' Each editor changes something before Cancel, so
                                                                         ' any write made on Cancel would show up in the file
                                                                         ' or the grid.
                                                                         vs.rgMarkingMode.EditValue = "Marking Mode = Pick Fluid Kick"
                                                                         ClickStrip(f, m(1) - 60, vs.ShotSampleRate)
                                                                         vs.bbiCancel.PerformClick()
                                                                     End Sub))
                                        ElseIf TypeOf f Is dxfrmRollingCount Then
                                            Dim rc = CType(f, dxfrmRollingCount)
                                            f.BeginInvoke(New Action(Sub()
                                                                         rc.bbiAdd.PerformClick()
                                                                         rc.bbiCancel.PerformClick()
                                                                     End Sub))
                                        ElseIf TypeOf f Is dxfrmEditShotNotes Then
                                            CType(f, dxfrmEditShotNotes).teditNotes.Text = "not kept"
                                            DialogDriver.Press(f, "Cancel")
                                        ElseIf TypeOf f Is dxfrmEnterManualReadings Then
                                            CType(f, dxfrmEnterManualReadings).seditManuallyEnteredCount.EditValue = 99D
                                            DialogDriver.Press(f, "Cancel")
                                        Else
                                            Common(f)
                                        End If
                                    End Sub)
            Dim main As dxfrmStartup = OpenMain()
            Dim h As Integer = Focus(main, "08_00_00")
            Dim before() As Byte = File.ReadAllBytes(FileOf("08_00_00"))
            main.bbiViewShotSignal.PerformClick()
            main.bbiRollingCount.PerformClick()
            main.bbiEditNotes.PerformClick()
            main.bbiEnterManualReadings.PerformClick()
            ' Intersect removes duplicates, so a count of 4 means each of the four editor types
            ' appeared at least once.
            Assert.Equal(4, opened.Intersect({GetType(dxfrmViewShot), GetType(dxfrmRollingCount), GetType(dxfrmEditShotNotes), GetType(dxfrmEnterManualReadings)}).Count())
            Assert.Equal(before, File.ReadAllBytes(FileOf("08_00_00")))
            ' The grid still shows the values read from the file: kick 2001, zero counts and
            ' MakeShot's header text as the notes.
            Assert.Equal(m(1), CInt(main.GridView1.GetRowCellValue(h, "FLUID KICK")))
            Assert.Equal(0.0, CDbl(main.GridView1.GetRowCellValue(h, "ROLLING CALLIPER COUNT")))
            Assert.Equal(0.0, CDbl(main.GridView1.GetRowCellValue(h, "MANUALLY ENTERED COUNT")))
            Assert.Equal("hand-made shot", CStr(main.GridView1.GetRowCellValue(h, "NOTES")).Trim())
            CloseMain(main, d)
        End Using
    End Sub

    <Fact>
    Public Sub CorruptShotIsRefusedByEveryShotJobAndLeftAsItWas()
        Using d As New DialogDriver(AddressOf Common)
            Dim main As dxfrmStartup = OpenMain()
            Focus(main, "08_00_00")
            Dim p As String = FileOf("08_00_00")
            Dim bytes() As Byte = File.ReadAllBytes(p)
            ' Inverting byte 500 changes the body without a new CRC. The byte falls at body offset
            ' 498, inside the device section, which spans body offsets 58 to 2485.
            bytes(500) = CByte(bytes(500) Xor &HFF)
            File.WriteAllBytes(p, bytes)
            ' The jobs run in the same order as the expected titles listed below.
            main.bbiViewShotSignal.PerformClick()
            main.bbiRollingCount.PerformClick()
            main.bbiDeviceINformation.PerformClick()
            modFileFunctions.ShowCoefficients(main.GridView1, main.lcCurrentFolderPath.Text, main)
            main.bbiEnterManualReadings.PerformClick()
            main.bbiEditNotes.PerformClick()
            ' Only titles ending in "!" are compared, so their order is checked while other
            ' dialogs are ignored.
            Assert.Equal({"View Shot Data - Unable to Display!", "Perform Calliper Count - Unable to Display!", "Device Information - Unable to Display!",
                          "Calibration Coefficients - Unable to Display!", "Enter Manual Readings - Failed!", "Edit Notes - Failed!"},
                         d.Seen.Where(Function(t) t.EndsWith("!")).ToArray())
            ' Neither the viewer nor the count window is left open after a refusal.
            Assert.False(Application.OpenForms.OfType(Of Form).Any(Function(f) TypeOf f Is dxfrmViewShot OrElse TypeOf f Is dxfrmRollingCount))
            ' The file must still hold the corrupted bytes written above, unchanged by any job.
            Assert.Equal(bytes, File.ReadAllBytes(p))
            CloseMain(main, d)
        End Using
    End Sub

    ''' <summary>IsValidFileNRT's checks, in the order it makes them, each with its message.</summary>
    <Fact>
    Public Sub IsValidFileNRTRefusesInvalidFilesWithTheirMessages()
        ' Each case is written to its own GUID-named file in this folder.
        Dim dir As String = ShotFiles.NewFolder()
        Dim good() As Byte = ShotFiles.MakeShot(New DateTime(2024, 3, 1, 8, 0, 0), 4.0, True, 50000)
        Dim check = Function(bytes() As Byte) As String
                        Dim p As String = dir & Guid.NewGuid().ToString("N") & ".NRT"
                        ' When Nothing is passed, no file is written, which produces the
                        ' missing-file case.
                        If bytes IsNot Nothing Then File.WriteAllBytes(p, bytes)
                        Dim msg As String = ""
                        Dim result() As Byte = modShotFile.IsValidFileNRT(p, msg)
                        ' A valid file comes back without its two CRC bytes, and a refused one
                        ' gives an empty array. The bytes argument is only touched when the
                        ' message is empty, so the Nothing case never dereferences it.
                        If msg = "" Then Assert.Equal(bytes.Length - 2, result.Length) Else Assert.Empty(result)
                        ' Only the first line of the message is compared.
                        Return msg.Split(ControlChars.Cr, ControlChars.Lf)(0)
                    End Function
        ' Re-signs a changed body with a correct CRC, so only the later checks can refuse it.
        Dim resign = Function(bytes() As Byte) As Byte()
                         ' body(bytes.Length - 3) declares Length - 2 elements, which is
                         ' everything after the CRC.
                         Dim body(bytes.Length - 3) As Byte
                         Array.Copy(bytes, 2, body, 0, body.Length)
                         ' The new CRC is written over the first bytes in place, so the array
                         ' passed in is itself changed and then returned.
                         BitConverter.GetBytes(clsCRC.CalcCRC(body, body.Length)).CopyTo(bytes, 0)
                         Return bytes
                     End Function

        Assert.Equal("", check(good))
        Assert.Equal("File does not exist!", check(Nothing))
        Assert.Equal("The file is too small to be a valid file!", check(good.Take(1000).ToArray()))
        ' New Byte(102400) {} appends 102401 zero bytes.
        Assert.Equal("The file is too big to be a valid file!", check(good.Concat(New Byte(102400) {}).ToArray()))
        Dim flipped() As Byte = CType(good.Clone(), Byte())
        ' Byte 2000 lies inside the device section of the body, so only the CRC check can catch
        ' this change.
        flipped(2000) = CByte(flipped(2000) Xor 1)
        Assert.Equal("File data failed CRC validation!", check(flipped))
        Dim badTag() As Byte = CType(good.Clone(), Byte())
        ' Byte 2 is the first byte of the magic number, which comes right after the CRC.
        badTag(2) = CByte(badTag(2) Xor 1)
        Assert.Equal("Magic number did not match!", check(resign(badTag)))
        Dim badLength() As Byte = CType(good.Clone(), Byte())
        ' Offset 6 is the total-length field (2 CRC bytes + 4 magic bytes). The new value claims 4
        ' more bytes than the file has.
        BitConverter.GetBytes(CUInt(good.Length + 4)).CopyTo(badLength, 6)
        Assert.Equal("File size did not match contents!", check(resign(badLength)))
    End Sub

    <Fact>
    Public Sub ReturnTimeCountsBothEndSamplesAtTheRate()
        ' (FluidKick - DataStart + 1) / rate: the hand-made shot's marks give back its return time.
        Dim m() As Integer = ShotFiles.Marks(4.0)
        ' For the stored marks: (2001 - 49 + 1) / 488.281 ≈ 3.9997, which is 4.0 to three places.
        Assert.Equal(4.0, modCommonFunctions.CalcReturnTime(m(0), m(1), Math.Round(ShotFiles.Rate, 3)), 3)
        ' (1099 - 100 + 1) / 1000 = 1.0 exactly.
        Assert.Equal(1.0, modCommonFunctions.CalcReturnTime(100, 1099, 1000.0), 9)
        ' A zero rate gives 0 rather than the infinity that a plain division would produce.
        Assert.Equal(0.0, modCommonFunctions.CalcReturnTime(100, 1099, 0.0))
    End Sub

    <Fact>
    Public Sub RollingCountStartsAtTheDataStartWhenASpacingLiesBeforeIt()
        ' Data start 1000, kick 5000. A (200-600) lies before the start; B (800-1200) sets the rate
        ' from the data start to C (3000-3500): 2000 * 10 / 400 + 2000 * 10 / 500 = 90.
        Dim spacings() As modRollingCalliperCount.SpacingsArrayStructure = {
            New modRollingCalliperCount.SpacingsArrayStructure With {.UniqueID = 1, .StartTenCollarSpacing = 200, .EndTenCollarSpacing = 600},
            New modRollingCalliperCount.SpacingsArrayStructure With {.UniqueID = 2, .StartTenCollarSpacing = 800, .EndTenCollarSpacing = 1200},
            New modRollingCalliperCount.SpacingsArrayStructure With {.UniqueID = 3, .StartTenCollarSpacing = 3000, .EndTenCollarSpacing = 3500}}
        ' The result is compared to nine places, so the two counted ranges must add up to exactly
        ' 90.
        Assert.Equal(90.0, modRollingCalliperCount.CalculateRollingCalliperCount(1000, 5000, spacings, 3), 9)
    End Sub
End Class
