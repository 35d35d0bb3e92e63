Imports System.Windows.Forms
Imports GARLAVIO

''' <summary>
''' Exercises the main window's batch edits of shot files: well name and UWI, date-time shifts,
''' copies into the manual columns, erasing marks, the pressure and return-time compensations,
''' confidence-level copies and interactive kick marking. Each test builds a fresh folder of
''' hand-made shots and opens the main window inside a Using DialogDriver, whose handler fills in
''' the job's own dialog and passes every other form to Answer. The test then ticks SELECTED or
''' highlights rows and presses the job's link. It checks both the files, read back with ReadShot,
''' and the grid cells, which it finds through RowOf by the time tag in each file name. CloseMain
''' runs inside the Using, so boxes shown on closing are still answered, and every test ends by
''' asserting that d.Errors is empty.
''' </summary>
Public Class BatchEditTests

    ' The three hand-made shots: return times 4.0, 4.1, 3.9 s, six hours apart; the third without marks.
    Private ReadOnly rts() As Double = {4.0, 4.1, 3.9}
    ''' <summary>
    ''' Index i of tags and rts names the same shot. The tag is the time part of that shot's file
    ''' name, so RowOf can find the shot's row whatever order the grid shows.
    ''' </summary>
    Private ReadOnly tags() As String = {"08_00_00", "14_00_00", "20_00_00"}

    ''' <summary>Opens the main window on a new folder of the three hand-made shots.</summary>


    ''' <summary>The grid row of shot i (by the time in its file name).</summary>
    Private Function RowOf(ByVal main As dxfrmStartup, ByVal i As Integer) As Integer
        ' Scans the view's data rows for a FILE NAME that contains the shot's tag. First throws
        ' when no row matches, so a shot whose file has been renamed to a new time can no longer
        ' be found this way.
        Return Enumerable.Range(0, main.GridView1.DataRowCount).First(Function(r) CStr(main.GridView1.GetRowCellValue(r, "FILE NAME")).Contains(tags(i)))
    End Function

    Private Function Cell(ByVal main As dxfrmStartup, ByVal i As Integer, ByVal column As String) As Object
        ' Looks the row up by file name on every call, so the result stays right after the grid is
        ' re-sorted or refreshed.
        Return main.GridView1.GetRowCellValue(RowOf(main, i), column)
    End Function

    ''' <summary>Ticks SELECTED on the given shots only.</summary>
    Private Sub SetSelected(ByVal main As dxfrmStartup, ByVal ParamArray shots() As Integer)
        ' Writes all three rows, setting True for the listed shots and False for the others, so
        ' calling it with no shots clears SELECTED everywhere.
        For i As Integer = 0 To 2
            ' Sets the value on the underlying DataRow rather than through the view's editor.
            main.GridView1.GetDataRow(RowOf(main, i)).Item("SELECTED") = shots.Contains(i)
        Next
    End Sub

    ''' <summary>Activates Row Selections and highlights the given shots.</summary>
    Private Sub Highlight(ByVal main As dxfrmStartup, ByVal ParamArray shots() As Integer)
        ' The Row Selections group must be active first; a later test shows this is when the grid
        ' turns on MultiSelect, which lets several rows be highlighted at once.
        main.nbcMain.ActiveGroup = main.nbgSelections
        ' Lets the group-change handlers run before any row is selected.
        Application.DoEvents()
        For Each i As Integer In shots
            main.GridView1.SelectRow(RowOf(main, i))
        Next
        ' Lets the selection-changed handling run, so the row-selection links are enabled before
        ' the caller presses one.
        Application.DoEvents()
    End Sub

    ''' <summary>Reads a shot back through the program's own file functions.</summary>

    ''' <summary>Writes a shot back through the program's own file writer.</summary>
    Private Sub WriteShot(ByVal s As ShotFileInfo_type)
        ' Rebuilds the whole file from the parsed parts and overwrites s.FileName. Tests use it to
        ' seed analysis values before the main window reads the folder.
        IO.File.WriteAllBytes(s.FileName, CreateBinaryFileBytesNRT(s.DeviceInfo, s.Coefficients, s.ShotHeader, s.JustShotDataBytes, s.DataSamples, True, s.AnalysisInfo, True, s.CalliperPoints))
    End Sub

    ''' <summary>Answers the confirm boxes with Yes, other boxes with OK, and the exit with Yes, Exit.</summary>
    Private Sub Answer(ByVal f As Form)
        ' The exit box is matched by type before any title test, because it needs its own button
        ' text.
        If TypeOf f Is dxfrmConfirmExit Then
            DialogDriver.Press(f, "Yes, Exit")
        ElseIf f.Text.StartsWith("Confirm") OrElse f.Text = "Please Confirm" Then
            DialogDriver.Press(f, "Yes")
        Else
            DialogDriver.Press(f, "OK")
        End If
    End Sub

    ''' <summary>
    ''' Closing can raise boxes of its own, such as saving SELECTED. The DoEvents keeps their
    ''' handling inside the caller's Using, where the driver still answers them.
    ''' </summary>
    Private Sub CloseMain(ByVal main As dxfrmStartup)
        main.Close()
        Application.DoEvents()
    End Sub

    ' ---- 39: Change Well Name and UWI (Combined) ----

    ''' <summary>Gives the selected shots a new UWI and well name; answers the rest.</summary>
    Private Sub RenameTheWell(ByVal f As Form)
        ' Only the well-name dialog gets the new values; any other box, such as a confirm, goes to
        ' Answer.
        If TypeOf f Is dxfrmChangeWellNameUWI Then
            Dim w As dxfrmChangeWellNameUWI = CType(f, dxfrmChangeWellNameUWI)
            w.teditUWI.Text = "102/16-36-045-22W4/00"
            w.teditWellName.Text = "RENAMED WELL"
            ' Both text boxes are filled before OK is pressed, so the job reads the new UWI and
            ' name together.
            DialogDriver.Press(f, "OK")
        Else
            Answer(f)
        End If
    End Sub

    ''' <summary>
    ''' Shots 0 and 2 are SELECTED and shot 1 is not, so the test can show that the job writes
    ''' exactly the ticked shots.
    ''' </summary>
    <Fact>
    Public Sub ChangeWellNameAndUWIRewritesSelectedShotHeaders()
        Dim files As List(Of String) = ShotFiles.MakeFolder(ShotFiles.NewFolder())
        Using d As New DialogDriver(AddressOf RenameTheWell)
            Dim main As dxfrmStartup = OpenMain(files)
            SetSelected(main, 0, 2)
            PressLink(main.nbiChangeWellNameAndUWI)
            For Each i As Integer In {0, 2}
                Dim s As ShotFileInfo_type = ReadShot(files(i))
                ' Values are trimmed before comparing, so trailing padding in the stored fields
                ' does not matter.
                Assert.Equal("102/16-36-045-22W4/00", s.ShotHeader.Well.UWI.Trim())
                Assert.Equal("RENAMED WELL", s.ShotHeader.Well.Name.Trim())
                ' The grid must show the new values without a folder refresh.
                Assert.Equal("102/16-36-045-22W4/00", CStr(Cell(main, i, "U.W.I.")).Trim())
                Assert.Equal("RENAMED WELL", CStr(Cell(main, i, "WELL NAME")).Trim())
            Next
            ' The shot that is not SELECTED keeps its header.
            Assert.Equal("TEST WELL 1", ReadShot(files(1)).ShotHeader.Well.Name.Trim())
            ' The untouched shot is checked in the grid as well as in its file.
            Assert.Equal("TEST WELL 1", CStr(Cell(main, 1, "WELL NAME")).Trim())
            Assert.Empty(d.Errors)
            CloseMain(main)
        End Using
    End Sub

    ''' <summary>
    ''' A shot that can't be read at update time must be reported, left byte for byte as it was, and
    ''' must not stop the other SELECTED shot from being renamed.
    ''' </summary>
    <Fact>
    Public Sub ChangeWellNameAndUWIReportsADamagedShotAndLeavesItAsItWas()
        Dim files As List(Of String) = ShotFiles.MakeFolder(ShotFiles.NewFolder())
        Using d As New DialogDriver(AddressOf RenameTheWell)
            Dim main As dxfrmStartup = OpenMain(files)
            SetSelected(main, 0, 2)
            ' The grid's well name is captured before the damage, to show later that the grid is
            ' not changed for the damaged shot.
            Dim wellName As String = CStr(Cell(main, 0, "WELL NAME"))
            ' Shot 0 is damaged after the folder is read: one flipped byte fails its CRC.
            Dim good() As Byte = IO.File.ReadAllBytes(files(0))
            ' The clone keeps good intact, so the file can be restored before closing.
            Dim bad() As Byte = CType(good.Clone(), Byte())
            ' Inverts every bit of the byte at offset 500. The existing comment relies on this
            ' changing the file's CRC check.
            bad(500) = CByte(bad(500) Xor &HFF)
            IO.File.WriteAllBytes(files(0), bad)
            PressLink(main.nbiChangeWellNameAndUWI)
            ' The report names the damaged file and has a title ending in " - Problem opening data
            ' file!".
            Assert.Contains(d.Seen, Function(t) t.Contains(IO.Path.GetFileName(files(0))) AndAlso t.EndsWith(" - Problem opening data file!"))
            ' The damaged shot is reported as unreadable, not as a failed write.
            Assert.DoesNotContain("Update failed!", d.Seen)
            ' Byte-for-byte equality shows the job never rewrote the damaged file.
            Assert.Equal(bad, IO.File.ReadAllBytes(files(0)))
            Assert.Equal(wellName, CStr(Cell(main, 0, "WELL NAME")))
            ' The sound SELECTED shot is still renamed.
            Assert.Equal("RENAMED WELL", ReadShot(files(2)).ShotHeader.Well.Name.Trim())
            Assert.Empty(d.Errors)
            ' Sound again, so that saving SELECTED on the way out does not stop at it.
            IO.File.WriteAllBytes(files(0), good)
            CloseMain(main)
        End Using
    End Sub

    ' ---- 40: Adjust Shot Dates-Times (Combined) ----

    <Fact>
    Public Sub AdjustDatesTimesShiftsHeaderTimeAndRenamesFile()
        ' Shot 1 is shifted by 1 day, 2 hours and 30 minutes with renaming on, and the test
        ' follows it through the grid, the disk and a folder refresh.
        Dim files As List(Of String) = ShotFiles.MakeFolder(ShotFiles.NewFolder())
        ' The folder path ends in a separator, so a bare file name can be appended to it.
        Dim folder As String = IO.Path.GetDirectoryName(files(0)) & IO.Path.DirectorySeparatorChar
        Using d As New DialogDriver(Sub(f)
                                        If TypeOf f Is dxfrmAdjustDatesTimes Then
                                            Dim a As dxfrmAdjustDatesTimes = CType(f, dxfrmAdjustDatesTimes)
                                            a.seditDays.Value = 1
                                            a.seditHours.Value = 2
                                            a.seditMinutes.Value = 30
                                            ' Ticking ceditChangeFileNames makes the job move each
                                            ' file to a name built from its new time.
                                            a.ceditChangeFileNames.Checked = True
                                            DialogDriver.Press(f, "Go!")
                                        Else
                                            Answer(f)
                                        End If
                                    End Sub)
            Dim main As dxfrmStartup = OpenMain(files)
            SetSelected(main, 1)
            ' The row index is taken before the job runs: after the rename the file name no longer
            ' contains "14_00_00", so RowOf would find no row.
            Dim row As Integer = RowOf(main, 1)
            PressLink(main.nbiAdjustShotDateTimes)
            ' Shot 1 was taken at 2024-03-01 14:00. Adding 1 day, 2 h and 30 min gives 2024-03-02
            ' 16:30.
            Dim shifted As New DateTime(2024, 3, 2, 16, 30, 0)
            ' The new name is the well prefix, then " - yyyy-MMM-dd [HH_mm_ss]", then a lower-case
            ' ".nrt". Under an English culture this gives "... - 2024-Mar-02 [16_30_00].nrt".
            Dim newName As String = "100_01-02-003-04W5_00" & String.Format(" - {0:yyyy-MMM-dd} [{1:HH_mm_ss}]", shifted, shifted) & ".nrt"
            Assert.Equal(shifted, CDate(main.GridView1.GetRowCellValue(row, "DATE - TIME")))
            Assert.Equal(newName, CStr(main.GridView1.GetRowCellValue(row, "FILE NAME")))
            ' The old path must be gone, so the file was moved rather than copied.
            Assert.False(IO.File.Exists(files(1)))
            ' The header inside the renamed file carries the shifted time.
            Assert.Equal(shifted, ReadShot(folder & newName).ShotHeader.Time.DateTime)
            ' The shots that are not SELECTED keep their time and name.
            Assert.Equal(New DateTime(2024, 3, 1, 8, 0, 0), ReadShot(files(0)).ShotHeader.Time.DateTime)
            ' The renamed (.nrt) shot is still found when the folder is read again.
            PressLink(main.nbiRefreshCurrentFolder)
            ' Three rows after the refresh means the renamed file was neither lost nor read twice.
            Assert.Equal(3, main.GridView1.DataRowCount)
            Assert.Contains(Enumerable.Range(0, 3), Function(r) CStr(main.GridView1.GetRowCellValue(r, "FILE NAME")) = newName AndAlso CDate(main.GridView1.GetRowCellValue(r, "DATE - TIME")) = shifted)
            Assert.Empty(d.Errors)
            CloseMain(main)
        End Using
    End Sub

    ''' <summary>Shifts the selected shots forward by one day, renaming their files or not; answers the rest.</summary>
    Private Function ShiftADay(ByVal rename As Boolean) As Action(Of Form)
        ' The returned handler captures rename, so one helper serves both the renaming and the
        ' non-renaming tests.
        Return Sub(f)
                   If TypeOf f Is dxfrmAdjustDatesTimes Then
                       CType(f, dxfrmAdjustDatesTimes).seditDays.Value = 1
                       ' rename decides whether the job also moves each file to a name built from
                       ' its new time.
                       CType(f, dxfrmAdjustDatesTimes).ceditChangeFileNames.Checked = rename
                       DialogDriver.Press(f, "Go!")
                   ElseIf f.Text = "Update/Save SELECTED Settings" Then
                       ' On closing, SELECTED can't be saved into a damaged file either.
                       DialogDriver.Press(f, "Ignore")
                   Else
                       Answer(f)
                   End If
               End Sub
    End Function

    ''' <summary>
    ''' Sorting by DATE - TIME makes every edited row move in the view during the job. One day added
    ''' to each file, exactly once, shows that no row was skipped or visited twice.
    ''' </summary>
    <Fact>
    Public Sub AdjustDatesTimesOnATimeSortedGridShiftsEachShotOnceAndKeepsTheSort()
        Dim files As List(Of String) = ShotFiles.MakeFolder(ShotFiles.NewFolder())
        Using d As New DialogDriver(ShiftADay(False))
            Dim main As dxfrmStartup = OpenMain(files)
            ' The sort is set before any edit, so the job runs on a grid that reorders as it
            ' writes.
            main.GridView1.Columns("DATE - TIME").SortOrder = DevExpress.Data.ColumnSortOrder.Ascending
            ' All three shots are ticked, so every row of the sorted view is edited.
            SetSelected(main, 0, 1, 2)
            PressLink(main.nbiAdjustShotDateTimes)
            For i As Integer = 0 To 2
                ' Each shot started at 2024-03-01 08:00, 14:00 or 20:00 (8 + 6i hours). One day
                ' later gives 2024-03-02 at the same hours.
                Assert.Equal(New DateTime(2024, 3, 2, 8 + 6 * i, 0, 0), ReadShot(files(i)).ShotHeader.Time.DateTime)
                ' View row i is read directly: sorted ascending, row i is shot i, and with
                ' renaming off RowOf would give the same row.
                Assert.Equal(New DateTime(2024, 3, 2, 8 + 6 * i, 0, 0), CDate(main.GridView1.GetRowCellValue(i, "DATE - TIME")))
            Next
            ' The job must leave the user's sort in place.
            Assert.Equal(DevExpress.Data.ColumnSortOrder.Ascending, main.GridView1.Columns("DATE - TIME").SortOrder)
            Assert.Empty(d.Errors)
            ' Unsorted again, so that the layout saved on closing leaves the other tests' grid as it was.
            main.GridView1.ClearSorting()
            CloseMain(main)
        End Using
    End Sub

    <Fact>
    Public Sub AdjustDatesTimesLeavesADamagedFileUnwrittenAndSaysSo()
        Dim files As List(Of String) = ShotFiles.MakeFolder(ShotFiles.NewFolder())
        ' The damaged file is not restored before closing. Saving SELECTED on exit meets it again,
        ' and ShiftADay answers that box with Ignore.
        Using d As New DialogDriver(ShiftADay(False))
            Dim main As dxfrmStartup = OpenMain(files)
            SetSelected(main, 1)
            ' Damaged on disk after the folder was read: one flipped byte fails the CRC.
            Dim damaged() As Byte = IO.File.ReadAllBytes(files(1))
            ' Inverting the byte at offset 2000 damages shot 1 after the folder was read, as the
            ' existing comment says.
            damaged(2000) = damaged(2000) Xor CByte(&HFF)
            IO.File.WriteAllBytes(files(1), damaged)
            PressLink(main.nbiAdjustShotDateTimes)
            ' The damaged file's bytes are unchanged, so the job wrote nothing to it.
            Assert.Equal(damaged, IO.File.ReadAllBytes(files(1)))
            Assert.Contains(d.Seen, Function(t) t.EndsWith(" - Problem opening data file!"))
            ' The grid still shows the original 2024-03-01 14:00, so a failed read leaves the row
            ' unedited.
            Assert.Equal(New DateTime(2024, 3, 1, 14, 0, 0), CDate(Cell(main, 1, "DATE - TIME")))
            Assert.Empty(d.Errors)
            CloseMain(main)
        End Using
    End Sub

    <Fact>
    Public Sub AdjustDatesTimesReportsAFailedRenameAndShowsTheMainWindowAgain()
        Dim files As List(Of String) = ShotFiles.MakeFolder(ShotFiles.NewFolder())
        ' This is shot 1's time plus the one day that ShiftADay adds.
        Dim shifted As New DateTime(2024, 3, 2, 14, 0, 0)
        ' A folder already has the new name of shot 1, so its file can't be moved there.
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(files(1)) & IO.Path.DirectorySeparatorChar & "100_01-02-003-04W5_00" & String.Format(" - {0:yyyy-MMM-dd} [{1:HH_mm_ss}]", shifted, shifted) & ".nrt")
        Using d As New DialogDriver(ShiftADay(True))
            Dim main As dxfrmStartup = OpenMain(files)
            SetSelected(main, 1)
            PressLink(main.nbiAdjustShotDateTimes)
            ' The failed move is reported with a "Rename failed!" box.
            Assert.Contains("Rename failed!", d.Seen)
            ' After the failure the main window is shown again and no progress window is left
            ' open.
            Assert.True(main.Visible)
            Assert.False(Application.OpenForms.OfType(Of dxfrmProgress)().Any())
            ' The DataTable behind the view is reached through any data row, to read the column
            ' flags.
            Dim table As DataTable = main.GridView1.GetDataRow(0).Table
            ' After the failed job the date and file-name columns are still read-only.
            Assert.True(table.Columns("DATE - TIME").ReadOnly)
            Assert.True(table.Columns("FILE NAME").ReadOnly)
            ' The shot keeps its old name and its new time.
            Assert.Equal(shifted, ReadShot(files(1)).ShotHeader.Time.DateTime)
            Assert.Empty(d.Errors)
            CloseMain(main)
        End Using
    End Sub

    ' ---- 41: Copy PRESSURE value(s) to MEP column (Row Selections) ----

    <Fact>
    Public Sub CopyGaugePressureToManualPressureAddsOffset()
        Dim files As List(Of String) = ShotFiles.MakeFolder(ShotFiles.NewFolder())
        Using d As New DialogDriver(Sub(f)
                                        If TypeOf f Is dxfrmAddOffset Then
                                            ' An offset of -2.5 is typed into the offset dialog
                                            ' before Continue is pressed.
                                            CType(f, dxfrmAddOffset).seditOffsetValue.EditValue = -2.5
                                            DialogDriver.Press(f, "Continue")
                                        Else
                                            Answer(f)
                                        End If
                                    End Sub)
            Dim main As dxfrmStartup = OpenMain(files)
            ' Highlighting, not SELECTED, chooses the shots for this row-selection job.
            Highlight(main, 0, 2)
            PressLink(main.nbiCopyGaugePressureToMEP)
            For Each i As Integer In {0, 2}
                ' The expected value comes from the grid's gauge column. For example, a gauge of
                ' 500 kPag gives 497.5 in both the grid and the file.
                Dim gauge As Double = CDbl(Cell(main, i, "PRESSURE (kPag)"))
                ' The comparison is made to 6 decimal places.
                Assert.Equal(gauge - 2.5, CDbl(Cell(main, i, "MANUALLY ENTERED PRESSURE")), 6)
                Assert.Equal(gauge - 2.5, ReadShot(files(i)).AnalysisInfo.ManuallyEnteredPressure, 6)
            Next
            ' Shot 1 was not highlighted, so its manual pressure stays at 0.
            Assert.Equal(0.0, ReadShot(files(1)).AnalysisInfo.ManuallyEnteredPressure)
            ' The copy asks for confirmation; Answer presses Yes because the title starts with
            ' "Confirm".
            Assert.Contains("Confirm Copy", d.Seen)
            Assert.Empty(d.Errors)
            CloseMain(main)
        End Using
    End Sub

    ' ---- 42: Copy FCC value(s) to MEC column (Row Selections) ----

    <Fact>
    Public Sub CopyFixedCalliperCountToManualCount()
        Dim files As List(Of String) = ShotFiles.MakeFolder(ShotFiles.NewFolder())
        Using d As New DialogDriver(AddressOf Answer)
            Dim main As dxfrmStartup = OpenMain(files)
            Highlight(main, 1)
            PressLink(main.nbiCopyFCCtoMEC)
            Dim fcc As Double = CDbl(Cell(main, 1, "FIXED CALLIPER COUNT"))
            ' A positive count is needed, or copying it could not be told apart from the default
            ' of zero.
            Assert.True(fcc > 0)
            Assert.Equal(fcc, CDbl(Cell(main, 1, "MANUALLY ENTERED COUNT")))
            Assert.Equal(fcc, ReadShot(files(1)).AnalysisInfo.ManuallyEnteredCount)
            ' Shot 0 was not highlighted and keeps a manual count of 0.
            Assert.Equal(0.0, ReadShot(files(0)).AnalysisInfo.ManuallyEnteredCount)
            Assert.Empty(d.Errors)
            CloseMain(main)
        End Using
    End Sub

    ' ---- 43: Erase Marks and Counts (Row Selections) ----

    <Fact>
    Public Sub EraseMarksAndCountsClearsChosenColumnsInFiles()
        Dim files As List(Of String) = ShotFiles.MakeFolder(ShotFiles.NewFolder())
        Using d As New DialogDriver(Sub(f)
                                        If TypeOf f Is dxfrmEraseColumnContents Then
                                            ' Only the fluid-kick column is ticked; the start of
                                            ' data is left unticked.
                                            CType(f, dxfrmEraseColumnContents).ceditFluidKick.Checked = True
                                            DialogDriver.Press(f, "OK")
                                        Else
                                            Answer(f)
                                        End If
                                    End Sub)
            Dim main As dxfrmStartup = OpenMain(files)
            Highlight(main, 0)
            PressLink(main.nbiEraseMarksAndCounts)
            Dim s As ShotFileInfo_type = ReadShot(files(0))
            Assert.Equal(0, s.AnalysisInfo.FluidKick)
            ' The return time is cleared along with the kick it is measured to.
            Assert.Equal(0.0, s.AnalysisInfo.ReturnTime)
            ' The start of data is not chosen and stays.
            Assert.Equal(ShotFiles.Marks(4.0)(0), s.AnalysisInfo.DataStart)
            Assert.Equal(0, CInt(Cell(main, 0, "FLUID KICK")))
            ' Shot 1 was not highlighted and keeps its original kick.
            Assert.Equal(ShotFiles.Marks(4.1)(1), ReadShot(files(1)).AnalysisInfo.FluidKick)
            ' The erase asked through a "Please Confirm" box, which Answer answers Yes.
            Assert.Contains("Please Confirm", d.Seen)
            Assert.Empty(d.Errors)
            CloseMain(main)
        End Using
    End Sub

    ' ---- 36: Pressure Comp. for Temp (Interactive) ----

    <Fact>
    Public Sub PressureCompensationWritesSmoothedPressurePlusOffset()
        Dim files As List(Of String) = ShotFiles.MakeFolder(ShotFiles.NewFolder())
        ' The fit order is set in the program's settings before the dialog opens, so the smoothing
        ' is a straight-line fit.
        Global.GARLAVIO.My.Settings.PressureSmoothing_FitOrder = 1
        ' Abort is a marker: if the handler never reaches "All", the check for None fails.
        Dim afterAll As DialogResult = DialogResult.Abort
        Using d As New DialogDriver(Sub(f)
                                        If TypeOf f Is dxfrmWhichPressure Then
                                            ' The gauge column is chosen as the pressure to
                                            ' smooth.
                                            CType(f, dxfrmWhichPressure).rgPressureType.EditValue = "PRESSURE (kPag)"
                                            DialogDriver.Press(f, "OK")
                                        ElseIf TypeOf f Is dxfrmPressureSmoothing Then
                                            Dim p As dxfrmPressureSmoothing = CType(f, dxfrmPressureSmoothing)
                                            ' Every shot starts as a waypoint: All only refits, and the dialog stays open.
                                            DialogDriver.Press(f, "All")
                                            ' The result is read right after "All". None means the
                                            ' dialog was not closed.
                                            afterAll = p.DialogResult
                                            p.ceditLinearOffset.Checked = True
                                            p.seditLinearOffset.EditValue = 10.0
                                            ' Update applies the offset before Save writes the
                                            ' shots.
                                            DialogDriver.Press(f, "Update")
                                            DialogDriver.Press(f, "Save")
                                        Else
                                            Answer(f)
                                        End If
                                    End Sub)
            Dim main As dxfrmStartup = OpenMain(files)
            SetSelected(main, 0, 1, 2)
            PressLink(main.nbiSmoothPressures)
            Assert.Equal(DialogResult.None, afterAll)
            ' The gauge pressures 500, 501, 502 kPag lie on a line, so the fit keeps them; the offset is added.
            For i As Integer = 0 To 2
                ' Pressures 500, 501 and 502 plus the offset of 10 give 510 + i for shot i,
                ' checked to 2 decimal places.
                Assert.Equal(510.0 + i, ReadShot(files(i)).AnalysisInfo.ManuallyEnteredPressure, 2)
                Assert.Equal(510.0 + i, CDbl(Cell(main, i, "MANUALLY ENTERED PRESSURE")), 2)
            Next
            Assert.Empty(d.Errors)
            CloseMain(main)
        End Using
    End Sub

    ' ---- 37: Comp. for Poor Acoustic Responses (Interactive) ----

    <Fact>
    Public Sub ReturnTimeCompensationMovesKickAndClearsCounts()
        Dim files As List(Of String) = ShotFiles.MakeFolder(ShotFiles.NewFolder())
        ' Shots 0 and 1 carry a rolling count; shot 2 has a start but no kick (a poor response).
        For i As Integer = 0 To 2
            Dim s As ShotFileInfo_type = ReadShot(files(i))
            ' A rolling count of 77 is seeded in every shot, so clearing it to 0 can be seen
            ' afterwards.
            s.AnalysisInfo.RollingCalliperCount = 77
            ' Shot 2 is given a start of data but no kick, so it needs its return time computed
            ' from the fit.
            If i = 2 Then s.AnalysisInfo.DataStart = ShotFiles.Marks(3.9)(0)
            WriteShot(s)
        Next
        ' A fit order of 1 makes the return-time fit a straight line through the waypoints.
        Global.GARLAVIO.My.Settings.ReturnTimeSmoothing_FitOrder = 1
        Dim afterAll As DialogResult = DialogResult.Abort
        Using d As New DialogDriver(Sub(f)
                                        If TypeOf f Is dxfrmReturnTimeSmoothing Then
                                            Dim r As dxfrmReturnTimeSmoothing = CType(f, dxfrmReturnTimeSmoothing)
                                            ' Every shot starts as a waypoint: All only refits, and the dialog stays open.
                                            DialogDriver.Press(f, "All")
                                            afterAll = r.DialogResult
                                            ' Waypoints are compensated as well, so shots 0 and 1
                                            ' are also rewritten: their counts are cleared and
                                            ' their notes replaced.
                                            r.ceditCompensateWaypointsAsWell.Checked = True
                                            r.ceditModifyShotNotes.Checked = True
                                            r.teditNotes.Text = "RT compensated"
                                            ' With "Replace" the notes become exactly the new
                                            ' text, which the trimmed comparison below relies on.
                                            r.rgNotePosition.EditValue = "Replace"
                                            DialogDriver.Press(f, "Save")
                                        Else
                                            Answer(f)
                                        End If
                                    End Sub)
            Dim main As dxfrmStartup = OpenMain(files)
            SetSelected(main, 0, 1, 2)
            PressLink(main.nbiSmoothReturnTimes)
            Assert.Equal(DialogResult.None, afterAll)
            ' The fit through 4.0 s (0 h) and 4.1 s (6 h) gives 4.2 s at 12 h for the shot without a kick.
            Dim expected() As Double = {4.0, 4.1, 4.2}
            For i As Integer = 0 To 2
                Dim s As ShotFileInfo_type = ReadShot(files(i))
                ' ds is the start-of-data sample each shot was made with.
                Dim ds As Integer = ShotFiles.Marks(rts(i))(0)
                ' The kick should lie about return time × Rate samples after ds. For 4.2 s that is
                ' ds + CInt(4.2 × Rate), with a tolerance of 3 samples below and 1 above.
                Assert.InRange(s.AnalysisInfo.FluidKick, ds + CInt(expected(i) * ShotFiles.Rate) - 3, ds + CInt(expected(i) * ShotFiles.Rate) + 1)
                Assert.Equal(expected(i), s.AnalysisInfo.ReturnTime, 2)
                Assert.Equal(0.0, s.AnalysisInfo.RollingCalliperCount)
                Assert.Equal("RT compensated", s.ShotHeader.DataHeader.Notes.Trim())
                ' The grid shows the same kick sample that was written to the file.
                Assert.Equal(s.AnalysisInfo.FluidKick, CInt(Cell(main, i, "FLUID KICK")))
                Assert.Equal(0.0, CDbl(Cell(main, i, "ROLLING CALLIPER COUNT")))
            Next
            Assert.Empty(d.Errors)
            CloseMain(main)
        End Using
    End Sub

    ' ---- 38: Confidence Level-Based Copy (Interactive) ----

    <Fact>
    Public Sub ConfidenceLevelBasedCopyCopiesCountsOfCheckedLevels()
        Dim files As List(Of String) = ShotFiles.MakeFolder(ShotFiles.NewFolder())
        Dim folder As String = IO.Path.GetDirectoryName(files(0)) & IO.Path.DirectorySeparatorChar
        ' The fourth shot's time, 2024-03-02 02:00, falls after 20:00 on 2024-03-01, so it is last
        ' in time order. Its extension is upper-case ".NRT".
        Dim fourth As String = folder & "100_01-02-003-04W5_00 - 2024-Mar-02 [02_00_00].NRT"
        ' It is written before the main window opens, so the folder is read with four shots.
        IO.File.WriteAllBytes(fourth, ShotFiles.MakeShot(New DateTime(2024, 3, 2, 2, 0, 0), 4.2, True, 50300))
        files.Add(fourth)
        ' Rolling counts 101..104, levels HIGH, LOW, HIGH, LOW in time order; every manual count 55.
        For i As Integer = 0 To 3
            Dim s As ShotFileInfo_type = ReadShot(files(i))
            s.AnalysisInfo.RollingCalliperCount = 101 + i
            s.AnalysisInfo.AutoDetectedDepthConfidenceLevel = If(i Mod 2 = 0, "HIGH", "LOW")
            s.AnalysisInfo.ManuallyEnteredCount = 55
            WriteShot(s)
        Next
        ' The labels of the level list are gathered from inside the handler, to check them after
        ' the job.
        Dim items As New List(Of String)
        Using d As New DialogDriver(Sub(f)
                                        If TypeOf f Is dxfrmConfidenceLevelBasedCopy Then
                                            Dim c As dxfrmConfidenceLevelBasedCopy = CType(f, dxfrmConfidenceLevelBasedCopy)
                                            ' Rolling counts (RCC) are copied. The first selected
                                            ' point is ticked and the last is not.
                                            c.rgCountType.EditValue = "RCC"
                                            c.ceditFirstSelectedPoint.Checked = True
                                            c.ceditLastSelectedPoint.Checked = False
                                            For Each it As DevExpress.XtraEditors.CheckedListBoxItem In c.clbcConfidenceLevels.Items
                                                items.Add(it.ToString())
                                                ' Every item labelled LOW is unticked, so only HIGH
                                                ' shots in the middle get their count.
                                                If it.ToString().StartsWith("LOW") Then it.CheckState = CheckState.Unchecked
                                            Next
                                            DialogDriver.Press(f, "OK")
                                        Else
                                            Answer(f)
                                        End If
                                    End Sub)
            Dim main As dxfrmStartup = OpenMain(files)
            ' All rows are ticked directly, because SetSelected only covers the three hand-made
            ' shots.
            For r As Integer = 0 To main.GridView1.DataRowCount - 1
                main.GridView1.GetDataRow(r).Item("SELECTED") = True
            Next
            PressLink(main.nbiConfidenceBasedCopy)
            ' Each label gives the level and how many selected shots carry it: two HIGH and two
            ' LOW.
            Assert.Contains("HIGH [2]", items)
            Assert.Contains("LOW [2]", items)
            ' First shot (ticked): its count; middle HIGH: its count; middle LOW (unticked): 0; last (unticked): 0.
            Dim expected() As Double = {101, 0, 103, 0}
            For i As Integer = 0 To 3
                ' Unticked shots get 0 in place of their seeded 55, so the copy overwrites the
                ' count rather than skipping those shots.
                Assert.Equal(expected(i), ReadShot(files(i)).AnalysisInfo.ManuallyEnteredCount)
            Next
            ' The grid's value for shot 2 matches the count written to its file.
            Assert.Equal(103.0, CDbl(Cell(main, 2, "MANUALLY ENTERED COUNT")))
            Assert.Empty(d.Errors)
            CloseMain(main)
        End Using
    End Sub

    ' ---- 35: Mark Fluid Kicks (Interactive) ----

    ''' <summary>Clicks a chart at a pixel, as Windows Forms does on a mouse click.</summary>
    Private Sub ClickChart(ByVal chart As ChartFX.WinForms.Chart, ByVal x As Integer, ByVal y As Integer)
        ' Calls the protected Control.OnMouseClick through reflection, with one left click at (x,
        ' y). The chart handles it as a click without real mouse input.
        GetType(Control).GetMethod("OnMouseClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(chart, New Object() {New MouseEventArgs(MouseButtons.Left, 1, x, y, 0)})
    End Sub

    <Fact>
    Public Sub MarkKicksInteractivelySavesTheClickedKick()
        Dim files As List(Of String) = ShotFiles.MakeFolder(ShotFiles.NewFolder())
        ' Both values start at -1, which can't be a valid row or kick, so the assertions fail if
        ' the handler never ran.
        Dim newKick As Integer = -1
        Dim shownTag As Integer = -1
        Using d As New DialogDriver(Sub(f)
                                        If TypeOf f Is dxfrmBatchKicks Then
                                            Dim k As dxfrmBatchKicks = CType(f, dxfrmBatchKicks)
                                            k.beiMarkingType.EditValue = "Kicks"
                                            ' If the chart's Tag is not a data row of the batch
                                            ' grid, stepping forward and back leaves the chart
                                            ' tagged with a data row.
                                            If Not k.GridViewBatch.IsDataRow(CInt(k.cfxStripChart.Tag)) Then
                                                k.bbiMoveNext.PerformClick()
                                                k.bbiMovePrevious.PerformClick()
                                            End If
                                            shownTag = CInt(k.cfxStripChart.Tag)
                                            Dim vmin, vmax As Double
                                            k.cfxStripChart.AxisX.GetScrollView(vmin, vmax)
                                            ' The click lands 30% of the way across the visible
                                            ' x-range, away from either edge.
                                            Dim px As Integer = k.cfxStripChart.AxisX.ValueToPixel(vmin + 0.3 * (vmax - vmin))
                                            ClickChart(k.cfxStripChart, px, k.cfxStripChart.Height \ 2)
                                            Dim row As DataRow = k.GridViewBatch.GetDataRow(shownTag)
                                            Assert.True(CBool(row("MODIFIED")))
                                            newKick = CInt(row("FLUID KICK"))
                                            ' The new kick, in samples, must lie inside the
                                            ' visible range, taking the axis as seconds scaled by
                                            ' Rate.
                                            Assert.InRange(newKick, CInt(vmin * ShotFiles.Rate), CInt(vmax * ShotFiles.Rate))
                                            ' The next shot is only viewed, not clicked, before
                                            ' the result is accepted.
                                            k.bbiMoveNext.PerformClick()
                                            k.bbiAccept.PerformClick()
                                        Else
                                            Answer(f)
                                        End If
                                    End Sub)
            Dim main As dxfrmStartup = OpenMain(files)
            SetSelected(main, 0, 1)
            PressLink(main.nbiMarkKicks)
            Assert.Empty(d.Errors)
            ' The first shot in time is shown first: its kick is the clicked one, its counts cleared.
            Assert.Equal(0, shownTag)
            Dim m() As Integer = ShotFiles.Marks(4.0)
            ' The clicked kick must differ from the original, or the test could not tell a save
            ' from no change.
            Assert.NotEqual(m(1), newKick)
            Dim s As ShotFileInfo_type = ReadShot(files(0))
            Assert.Equal(newKick, s.AnalysisInfo.FluidKick)
            Assert.Equal(m(0), s.AnalysisInfo.DataStart)
            ' The return time is derived from the new kick: (kick − start) / Rate, checked to 2
            ' decimal places.
            Assert.Equal((newKick - m(0)) / ShotFiles.Rate, s.AnalysisInfo.ReturnTime, 2)
            Assert.Equal(newKick, CInt(Cell(main, 0, "FLUID KICK")))
            ' Moving the kick clears the fixed calliper count in the grid.
            Assert.Equal(0.0, CDbl(Cell(main, 0, "FIXED CALLIPER COUNT")))
            ' The shot that was only viewed keeps its marks.
            Assert.Equal(ShotFiles.Marks(4.1)(1), ReadShot(files(1)).AnalysisInfo.FluidKick)
            CloseMain(main)
        End Using
    End Sub

    ' ---- Rules and error paths ----

    Private Function Snapshot(ByVal files As List(Of String)) As List(Of Byte())
        ' Reads every file's bytes in the order of files, so two snapshots can be compared list to
        ' list.
        Return files.Select(Function(p) IO.File.ReadAllBytes(p)).ToList()
    End Function

    <Fact>
    Public Sub BatchJobsWithNoShotSelectedWarnAndWriteNothing()
        Dim files As List(Of String) = ShotFiles.MakeFolder(ShotFiles.NewFolder())
        Dim before As List(Of Byte()) = Snapshot(files)
        Using d As New DialogDriver(AddressOf Answer)
            Dim main As dxfrmStartup = OpenMain(files)
            ' No shot listed clears SELECTED on every row.
            SetSelected(main)
            PressLink(main.nbiChangeWellNameAndUWI)
            PressLink(main.nbiAdjustShotDateTimes)
            PressLink(main.nbiConfidenceBasedCopy)
            PressLink(main.nbiMarkKicks)
            ' Each job shows a warning whose title is the job's own name.
            Assert.Contains("Change Well Names and UWI", d.Seen)
            Assert.Contains("Adjust Shot Dates-Times", d.Seen)
            Assert.Contains("Confidence Level-Based Copy", d.Seen)
            Assert.Contains("Mark Fluid Kicks", d.Seen)
            ' None of the jobs' own windows opened past the warning.
            Assert.DoesNotContain(d.Seen, Function(t) t.StartsWith("Confidence Level-Based Copy - ") OrElse t.EndsWith(" - Mark Fluid Kicks"))
            ' Every file is byte-for-byte as it was before the jobs ran.
            Assert.Equal(before, Snapshot(files))
            Assert.Equal("TEST WELL 1", CStr(Cell(main, 0, "WELL NAME")).Trim())
            Assert.Empty(d.Errors)
            CloseMain(main)
        End Using
    End Sub

    <Fact>
    Public Sub CompensationsNeedThreeSelectedShots()
        Dim files As List(Of String) = ShotFiles.MakeFolder(ShotFiles.NewFolder())
        Dim before As List(Of Byte()) = Snapshot(files)
        Using d As New DialogDriver(AddressOf Answer)
            Dim main As dxfrmStartup = OpenMain(files)
            SetSelected(main, 0, 1)
            PressLink(main.nbiSmoothPressures)
            PressLink(main.nbiSmoothReturnTimes)
            ' The pressure job asks which pressure to use before it warns; Answer presses OK
            ' there.
            Assert.Contains("Which Pressure?", d.Seen)
            Assert.Contains("Pressure Compensation for Temperature", d.Seen)
            Assert.Contains("Poor Acoustic Response Compensation", d.Seen)
            ' No return-time window appears at all.
            Assert.DoesNotContain(d.Seen, Function(t) t.StartsWith("Return Time"))
            Assert.False(Application.OpenForms.OfType(Of dxfrmPressureSmoothing)().Any())
            Assert.Equal(before, Snapshot(files))
            Assert.Empty(d.Errors)
            CloseMain(main)
        End Using
    End Sub

    <Fact>
    Public Sub RowSelectionEditsAreEnabledOnlyWhileRowsAreHighlighted()
        Dim files As List(Of String) = ShotFiles.MakeFolder(ShotFiles.NewFolder())
        Using d As New DialogDriver(AddressOf Answer)
            Dim main As dxfrmStartup = OpenMain(files)
            Dim items() As DevExpress.XtraNavBar.NavBarItem = {main.nbiCopyGaugePressureToMEP, main.nbiCopyFCCtoMEC, main.nbiEraseMarksAndCounts}
            ' With no group change and nothing highlighted, the three row-selection links start
            ' disabled.
            Assert.All(items, Sub(it) Assert.False(it.Enabled))
            main.nbcMain.ActiveGroup = main.nbgSelections
            Application.DoEvents()
            ' Entering the Row Selections group turns on multi-row selection in the grid.
            Assert.True(main.GridView1.OptionsSelection.MultiSelect)
            ' The links stay disabled until a row is highlighted.
            Assert.All(items, Sub(it) Assert.False(it.Enabled))
            Highlight(main, 1)
            Assert.All(items, Sub(it) Assert.True(it.Enabled))
            main.GridView1.ClearSelection()
            Application.DoEvents()
            ' Clearing the highlight disables them again.
            Assert.All(items, Sub(it) Assert.False(it.Enabled))
            Assert.Empty(d.Errors)
            CloseMain(main)
        End Using
    End Sub

    <Fact>
    Public Sub RowSelectionEditsAreDisabledAfterLeavingAndReenteringTheGroup()
        Dim files As List(Of String) = ShotFiles.MakeFolder(ShotFiles.NewFolder())
        Using d As New DialogDriver(AddressOf Answer)
            Dim main As dxfrmStartup = OpenMain(files)
            Dim items() As DevExpress.XtraNavBar.NavBarItem = {main.nbiCopyGaugePressureToMEP, main.nbiCopyFCCtoMEC, main.nbiEraseMarksAndCounts}
            Highlight(main, 1)
            Assert.All(items, Sub(it) Assert.True(it.Enabled))
            ' Switching to Batch Processing and back must drop the highlighted rows and disable
            ' the links.
            main.nbcMain.ActiveGroup = main.nbgBatchProcessing
            Application.DoEvents()
            main.nbcMain.ActiveGroup = main.nbgSelections
            Application.DoEvents()
            ' The highlighted rows were dropped on leaving: nothing to edit until rows are highlighted again.
            Assert.Equal(0, main.GridView1.SelectedRowsCount)
            Assert.All(items, Sub(it) Assert.False(it.Enabled))
            Assert.Empty(d.Errors)
            CloseMain(main)
        End Using
    End Sub

    <Fact>
    Public Sub CancelledOrRefusedEditsWriteNothing()
        Dim files As List(Of String) = ShotFiles.MakeFolder(ShotFiles.NewFolder())
        Dim before As List(Of Byte()) = Snapshot(files)
        ' These start at the values the assertions reject, so each check fails unless its branch
        ' ran and recorded the expected state.
        Dim goEnabled As Boolean = True
        Dim warned As Boolean = False
        Dim eraseForm As Form = Nothing
        Using d As New DialogDriver(Sub(f)
                                        If TypeOf f Is dxfrmAddOffset Then
                                            ' Cancel on the offset ends the pressure copy before
                                            ' its confirm.
                                            DialogDriver.Press(f, "Cancel")
                                        ElseIf TypeOf f Is dxfrmEraseColumnContents Then
                                            ' OK with no column ticked warns and keeps the dialog open (pressed later: the warning is modal).
                                            eraseForm = f
                                            ' The press is deferred because the warning it raises
                                            ' is modal: pressing OK directly would block this
                                            ' handler until the warning closes.
                                            f.BeginInvoke(New Action(Sub() DialogDriver.Press(f, "OK")))
                                        ElseIf f.Text = "Erase Column Contents" Then
                                            DialogDriver.Press(f, "OK")
                                            ' The erase dialog is still visible while its warning
                                            ' is shown, so the dialog stayed open after OK.
                                            warned = eraseForm.Visible
                                            ' Cancel is deferred to the dialog's own message loop,
                                            ' after the warning has closed.
                                            eraseForm.BeginInvoke(New Action(Sub() DialogDriver.Press(eraseForm, "Cancel")))
                                        ElseIf TypeOf f Is dxfrmAdjustDatesTimes Then
                                            ' Twenty years back falls before the first allowed date: Go! is refused.
                                            Dim a As dxfrmAdjustDatesTimes = CType(f, dxfrmAdjustDatesTimes)
                                            a.rgAdjustmentDirection.EditValue = "Backward"
                                            a.seditYears.Value = 20
                                            DialogDriver.Press(f, "Go!")
                                            ' Go! counts as refused only if the dialog is still
                                            ' open and its OK button is disabled.
                                            goEnabled = a.sbtnOK.Enabled OrElse Not a.Visible
                                            DialogDriver.Press(f, "Cancel")
                                        ElseIf TypeOf f Is dxfrmBatchKicks Then
                                            Dim k As dxfrmBatchKicks = CType(f, dxfrmBatchKicks)
                                            Dim vmin, vmax As Double
                                            k.cfxStripChart.AxisX.GetScrollView(vmin, vmax)
                                            ClickChart(k.cfxStripChart, k.cfxStripChart.AxisX.ValueToPixel(vmin + 0.3 * (vmax - vmin)), k.cfxStripChart.Height \ 2)
                                            ' Cancel is deferred, so the click's change has been
                                            ' made before the marking window is cancelled.
                                            k.BeginInvoke(New Action(Sub() k.bbiCancel.PerformClick()))
                                        ElseIf f.Text = "Mark Fluid Kicks" OrElse f.Text = "Please Confirm" Then
                                            ' These titles are matched before the Answer fallback:
                                            ' the "Mark Fluid Kicks" box gets Yes, and the erase
                                            ' confirm, "Please Confirm", gets No.
                                            DialogDriver.Press(f, If(f.Text = "Please Confirm", "No", "Yes"))
                                        ElseIf f.Text = "Confirm Copy" Then
                                            ' Refusing the count copy here stops Answer from
                                            ' pressing Yes for it.
                                            DialogDriver.Press(f, "No")
                                        Else
                                            Answer(f)
                                        End If
                                    End Sub)
            Dim main As dxfrmStartup = OpenMain(files)
            SetSelected(main, 0, 1)
            ' Shots 0 and 1 are both ticked and highlighted, so the SELECTED jobs and the
            ' row-selection jobs both have shots to work on.
            Highlight(main, 0, 1)
            PressLink(main.nbiCopyGaugePressureToMEP)
            PressLink(main.nbiCopyFCCtoMEC)
            PressLink(main.nbiEraseMarksAndCounts)
            PressLink(main.nbiAdjustShotDateTimes)
            PressLink(main.nbiMarkKicks)
            ' Cancel on the offset stops before the confirm; only the count copy asks (and is refused).
            Assert.Contains("Add Offset?", d.Seen)
            ' Exactly one "Confirm Copy" shows that only the count copy asked, because the
            ' pressure copy ended at the offset dialog.
            Assert.Equal(1, d.Seen.Where(Function(t) t = "Confirm Copy").Count())
            Assert.Contains("Erase Column Contents", d.Seen)
            Assert.True(warned)
            Assert.False(goEnabled)
            Assert.Contains("Mark Fluid Kicks", d.Seen)
            ' All the cancelled or refused jobs together left every file unchanged.
            Assert.Equal(before, Snapshot(files))
            Assert.Equal(0.0, CDbl(Cell(main, 0, "MANUALLY ENTERED PRESSURE")))
            ' Shot 0's kick in the grid is still the original, so the cancelled marking did not
            ' reach the grid.
            Assert.Equal(ShotFiles.Marks(4.0)(1), CInt(Cell(main, 0, "FLUID KICK")))
            Assert.Empty(d.Errors)
            CloseMain(main)
        End Using
    End Sub

End Class
