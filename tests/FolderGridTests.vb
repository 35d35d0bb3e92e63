Imports System.Drawing
Imports System.IO
Imports System.Windows.Forms
Imports DevExpress.XtraBars
Imports GARLAVIO

''' <summary>
''' Jobs A1-A9 of the main window: the data folder, the recent folders, the shot table's SELECTED
''' ticks and HOURS, the SELECTED flags in the files, the data-set summary, column formats and skins.
''' </summary>
Public Class FolderGridTests

    ' Opens the main window on a folder, as MyApplication does after the licence check, with the
    ' given list of recent folders.
    Private Shared Function Open(ByVal folder As String, ParamArray ByVal recent() As String) As dxfrmStartup
        ' The recent-folder list is seeded by writing the settings file before the window exists,
        ' one path per line joined with CRLF, so an empty ParamArray leaves the file empty.
        ' Backslashes in the returned settings folder path become forward slashes before the file
        ' name is appended.
        File.WriteAllText(DoesFolderExist("\Settings").Replace("\", "/") & "MRU_Data_Folders.stg", String.Join(vbCrLf, recent))
        ' These settings are written before dxfrmStartup is built and shown, because the start
        ' folder and the recent list that each test checks right after Open are taken from them.
        With Global.GARLAVIO.My.Settings
            ' Without a fixed folder the program starts on the most recent one.
            .FixedApplicationStartFolder = folder IsNot Nothing
            ' A Nothing folder is stored as an empty path. A trailing "/" is trimmed, so "/tmp/x/"
            ' is stored as "/tmp/x".
            .ApplicationStartFolderPath = If(folder, "").TrimEnd("/"c)
            ' Device communications are off, and so are the three automatic SELECTED saves.
            ' SELECTED flags then reach the files only when a test turns one of these on itself,
            ' or uses the save command.
            .OptionStartWithDeviceCommunications = False
            .UpdateSELECTED_Before_Folder_Change = False
            .UpdateSELECTED_Before_Refresh = False
            .UpdateSELECTED_Before_Exiting_Program = False
            ' With ConfirmExit on, each Quit brings up dxfrmConfirmExit, which every DialogDriver
            ' below answers with "Yes, Exit".
            .ConfirmExit = True
        End With
        Dim main As New dxfrmStartup()
        main.Show()
        ' DoEvents lets the window's start-up handlers run, so the grid and the recent list are
        ' filled before the caller asserts on them.
        Application.DoEvents()
        Return main
    End Function

    ' The folder as the program shows it ("/tmp/x\") for a path made by ShotFiles ("/tmp/x/").
    Private Shared Function Shown(ByVal folder As String) As String
        ' For example, "/tmp/x/" becomes "/tmp/x\". Repeated trailing slashes are all trimmed
        ' before the single backslash is added.
        Return folder.TrimEnd("/"c) & "\"
    End Function

    ' The row of the shot whose file name holds the given text.
    Private Shared Function RowOf(ByVal main As dxfrmStartup, ByVal part As String) As Integer
        Dim v = main.GridView1
        ' Contains gives a partial match, so a time text such as "08_00_00" finds the shot whose
        ' file name carries it. First throws when no row matches, which fails the test rather than
        ' returning a wrong row.
        Return Enumerable.Range(0, v.DataRowCount).First(Function(i) CStr(v.GetRowCellValue(i, "FILE NAME")).Contains(part))
    End Function

    Private Shared Function Names(ByVal main As dxfrmStartup) As List(Of String)
        Dim v = main.GridView1
        ' The names come back in the grid's current row order. The callers only test membership
        ' and count, so sorting does not affect them.
        Return Enumerable.Range(0, v.DataRowCount).Select(Function(i) CStr(v.GetRowCellValue(i, "FILE NAME"))).ToList()
    End Function

    Private Shared Function Hours(ByVal main As dxfrmStartup, ByVal part As String) As Double
        ' The row is found by file name, not by position, so these hour checks still hold after
        ' the grid is re-read or re-sorted.
        Return CDbl(main.GridView1.GetRowCellValue(RowOf(main, part), "HOURS"))
    End Function

    ' A shot file read back through the program's own reader.

    ' Ticks or unticks the SELECTED cell of a row, through the grid's own cell.
    Private Shared Sub Tick(ByVal main As dxfrmStartup, ByVal part As String, ByVal value As Boolean)
        ' The tick goes through the DataGridView inside the grid control rather than GridView1, so
        ' the program's own cell-change handling runs as it would for a user.
        Dim dgv As DataGridView = main.GridControl1.Controls.OfType(Of DataGridView)().First()
        ' Header text is trimmed so that padding around the column caption does not stop the
        ' match.
        Dim col As DataGridViewColumn = dgv.Columns.Cast(Of DataGridViewColumn)().First(Function(c) c.HeaderText.Trim() = "SELECTED")
        Dim r As Integer = RowOf(main, part)
        ' The cell is made current first, with events pumped, so the value is written into an
        ' entered cell as after a click.
        dgv.CurrentCell = dgv(col.Index, r)
        Application.DoEvents()
        dgv(col.Index, r).Value = value
        ' This second DoEvents lets the change handlers, such as the HOURS recalculation, finish
        ' before the caller reads the grid.
        Application.DoEvents()
    End Sub

    ' Clicks the visible link of a navigation bar that has this caption.
    Private Shared Sub ClickLink(ByVal main As dxfrmStartup, ByVal caption As String)
        Dim all As New List(Of Control)
        ' The lambda refers to walk itself. This works because walk is assigned before its first
        ' call, so the recursion reaches every nested control under the navigation bar.
        Dim walk As Action(Of Control) = Sub(c)
                                             all.Add(c)
                                             For Each child As Control In c.Controls : walk(child) : Next
                                         End Sub
        walk(main.nbcMain)
        ' Links are found as Button controls, and only visible, enabled ones count. The group
        ' holding a link must therefore be active first, which is why the tests set
        ' nbcMain.ActiveGroup before calling this.
        all.OfType(Of Button)().First(Function(b) b.Text = caption AndAlso b.Visible AndAlso b.Enabled).PerformClick()
        Application.DoEvents()
    End Sub

    Private Shared Sub Quit(ByVal main As dxfrmStartup)
        ' Closing goes through the exit confirmation enabled in Open. The caller's DialogDriver
        ' has to be alive to press "Yes, Exit".
        main.Close()
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub ChangeFolderSavesOldTicksLoadsNewShotsAndRecomputesHours()
        Dim oldFolder As String = ShotFiles.NewFolder()
        Dim oldShot As String = oldFolder & "old.NRT"
        ' The old folder holds a single shot, and its file starts with the SELECTED flag set, as
        ' the check after the cancelled browse shows.
        File.WriteAllBytes(oldShot, ShotFiles.MakeShot(New DateTime(2023, 5, 1, 10, 0, 0), 4.0, True, 50000))
        Dim folder As String = ShotFiles.NewFolder()
        ShotFiles.MakeFolder(folder)
        Dim main As dxfrmStartup = Open(oldFolder)
        Assert.Equal(1, main.GridView1.DataRowCount)
        ' The untick changes only the grid. The option turned on next makes a folder change write
        ' it into the file first.
        Tick(main, "old", False)
        Global.GARLAVIO.My.Settings.UpdateSELECTED_Before_Folder_Change = True

        ' Cancelled: nothing changes. (Mono shows the same dialog window each time, so each showing
        ' gets its own driver.)
        Using d As New DialogDriver(Sub(f) DialogDriver.Press(f, "Cancel"))
            ' The browser is cancelled, so the folder stays and nothing is written: the file flag
            ' is still set on the check below.
            main.bbiChangeFolderPath.PerformClick()
            Assert.Contains("Browse For Folder", d.Seen)
        End Using
        Assert.Equal(Shown(oldFolder), main.lcCurrentFolderPath.Text)
        Assert.True(ReadShot(oldShot).AnalysisInfo.IncludeShot)

        Using d As New DialogDriver(Sub(f)
                                        If TypeOf f Is dxfrmConfirmExit Then
                                            DialogDriver.Press(f, "Yes, Exit")
                                        ElseIf f.Text = "Browse For Folder" Then
                                            ' The folder browser is driven by pressing its
                                            ' buttons, not by walking its tree. The path is
                                            ' therefore put on the dialog component before OK,
                                            ' without its trailing slash.
                                            main.FolderBrowserDialog1.SelectedPath = folder.TrimEnd("/"c)
                                            DialogDriver.Press(f, "OK")
                                        End If
                                    End Sub)
            ' The navigation group is made active so that the "Change Folder Path..." link is
            ' visible and enabled for ClickLink.
            main.nbcMain.ActiveGroup = main.nbgNavigate
            ClickLink(main, "Change Folder Path...")
            Assert.Equal(Shown(folder), main.lcCurrentFolderPath.Text)
            ' The old folder's unticked shot was saved into its file before the change.
            Assert.False(ReadShot(oldShot).AnalysisInfo.IncludeShot)
            Assert.Equal(3, main.GridView1.DataRowCount)
            ' The new folder's shots are at 08:00, 14:00 and 20:00 on one day, and all are
            ' selected. HOURS counts from the earliest selected shot, giving 0, 6 and 12.
            Assert.Equal(0.0, Hours(main, "08_00_00"))
            Assert.Equal(6.0, Hours(main, "14_00_00"))
            Assert.Equal(12.0, Hours(main, "20_00_00"))
            Assert.Equal("Start DATE - TIME = 2024-Mar-01  08:00:00", main.bsiDeltaTimeBase.Caption)
            Dim mru = main.gcMRU_GridView
            ' The recent list started empty. Each opened folder is added, newest first, so the new
            ' folder is row 0 and the old one is row 1.
            Assert.Equal(2, mru.DataRowCount)
            Assert.Equal(Shown(folder), CStr(mru.GetRowCellValue(0, "RECENT FOLDER PATH")))
            Assert.Equal(Shown(oldFolder), CStr(mru.GetRowCellValue(1, "RECENT FOLDER PATH")))
            Quit(main)
            ' The driver records failures raised while handling dialogs. An empty list means every
            ' dialog was handled as expected.
            Assert.Empty(d.Errors)
        End Using
    End Sub

    <Fact>
    Public Sub StartFolderFallsBackToDataWhenTheChosenFolderIsGone()
        Dim folder As String = ShotFiles.NewFolder()
        ShotFiles.MakeFolder(folder)
        Dim gone As String = ShotFiles.NewFolder()
        Directory.Delete(gone)
        ' The fallback is the path returned for "\Data", compared as the exact text the program
        ' shows.
        Dim data As String = DoesFolderExist("\Data")
        Using d As New DialogDriver(Sub(f) DialogDriver.Press(f, If(TypeOf f Is dxfrmConfirmExit, "Yes, Exit", "OK")))
            ' A fixed start folder that no longer exists.
            Dim main As dxfrmStartup = Open(gone)
            ' The fixed start folder was deleted, so the program falls back to the data folder
            ' instead of the fixed path.
            Assert.Equal(data, main.lcCurrentFolderPath.Text)
            Quit(main)
            ' No fixed folder: the most recent folder, if it still exists.
            main = Open(Nothing, Shown(folder), Shown(gone))
            Assert.Equal(Shown(folder), main.lcCurrentFolderPath.Text)
            Assert.Equal(3, main.GridView1.DataRowCount)
            Quit(main)
            ' Here the first recent entry is gone. The program falls back to the data folder, not
            ' to the second entry, even though that entry exists.
            main = Open(Nothing, Shown(gone), Shown(folder))
            Assert.Equal(data, main.lcCurrentFolderPath.Text)
            Quit(main)
            Assert.Empty(d.Errors)
        End Using
    End Sub

    <Fact>
    Public Sub RecentFolderDoubleClickReopensItOrReportsItGone()
        Dim folder As String = ShotFiles.NewFolder()
        ShotFiles.MakeFolder(folder)
        Dim gone As String = ShotFiles.NewFolder()
        Directory.Delete(gone)
        Dim start As String = ShotFiles.NewFolder()
        ' The start folder is empty, and the two listed folders follow it in the recent list: one
        ' that exists and one that was deleted.
        Dim main As dxfrmStartup = Open(start, Shown(folder), Shown(gone))
        Dim mru = main.gcMRU_GridView
        Dim dgv As DataGridView = main.gcMRU.Controls.OfType(Of DataGridView)().First()
        ' The user double-clicks a row of the Recent Data Folders grid.
        Dim doubleClick As Action(Of String) = Sub(path)
                                                   ' The row handle is found by exact path text, so
                                                   ' callers must pass the Shown form that the list
                                                   ' holds.
                                                   Dim h As Integer = Enumerable.Range(0, mru.DataRowCount).First(Function(i) CStr(mru.GetRowCellValue(i, "RECENT FOLDER PATH")) = path)
                                                   mru.FocusedRowHandle = h
                                                   Dim r As Rectangle = dgv.GetCellDisplayRectangle(0, h, True)
                                                   ' The cursor is put over the middle of the row's
                                                   ' first cell, so the double-click lands on that row
                                                   ' as a real one would.
                                                   Cursor.Position = dgv.PointToScreen(New Point(r.X + r.Width \ 2, r.Y + r.Height \ 2))
                                                   Application.DoEvents()
                                                   ' OnDoubleClick is protected, so it is called
                                                   ' through reflection on the DataGridView, which
                                                   ' raises the same event a user's double-click does.
                                                   GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(dgv, New Object() {EventArgs.Empty})
                                                   Application.DoEvents()
                                               End Sub
        Using d As New DialogDriver(Sub(f) DialogDriver.Press(f, If(TypeOf f Is dxfrmConfirmExit, "Yes, Exit", "OK")))
            Assert.Equal(Shown(start), CStr(mru.GetRowCellValue(0, "RECENT FOLDER PATH")))
            ' The start folder holds no shot files, so the grid starts with no rows.
            Assert.Equal(0, main.GridView1.DataRowCount)
            doubleClick(Shown(folder))
            Assert.Equal(Shown(folder), main.lcCurrentFolderPath.Text)
            Assert.Equal(3, main.GridView1.DataRowCount)
            Assert.Equal(12.0, Hours(main, "20_00_00"))
            ' Reopening a listed folder moves it to the top of the recent list.
            Assert.Equal(Shown(folder), CStr(mru.GetRowCellValue(0, "RECENT FOLDER PATH")))

            ' A folder that no longer exists is reported and the current folder stays.
            doubleClick(Shown(gone))
            Assert.Contains("Folder does not exist!", d.Seen)
            ' After the "Folder does not exist!" message the folder and its three rows stay as
            ' they were.
            Assert.Equal(Shown(folder), main.lcCurrentFolderPath.Text)
            Assert.Equal(3, main.GridView1.DataRowCount)
            Quit(main)
            Assert.Empty(d.Errors)
        End Using
    End Sub

    <Fact>
    Public Sub RecentFolderListKeepsFiftyNamesTwoLevelsAndMovesTheCurrentOneUp()
        Dim folder As String = ShotFiles.NewFolder()
        Dim recent As New List(Of String)
        For i As Integer = 1 To 55
            ' This gives 55 paths from "C:\Data\Well01\" to "C:\Data\Well55\", more than the list
            ' keeps.
            recent.Add(String.Format("C:\Data\Well{0:00}\", i))
        Next
        ' The current folder is already listed, in other letter case.
        recent(4) = Shown(folder).ToUpper()
        Dim main As dxfrmStartup = Open(folder, recent.ToArray())
        Dim mru = main.gcMRU_GridView
        Using d As New DialogDriver(Sub(f) DialogDriver.Press(f, If(TypeOf f Is dxfrmConfirmExit, "Yes, Exit", "OK")))
            ' Worked count: the current folder goes first, and its upper-case copy is dropped.
            ' That leaves 54 others: Well01 to Well04, then Well06 to Well55. Only 49 of them fit
            ' under the cap of 50, so the list ends at Well50.
            Assert.Equal(50, mru.DataRowCount)
            Assert.Equal(Shown(folder), CStr(mru.GetRowCellValue(0, "RECENT FOLDER PATH")))
            Assert.Equal("C:\Data\Well01\", CStr(mru.GetRowCellValue(1, "RECENT FOLDER PATH")))
            ' FOLDER NAME keeps only the last two levels of the path, without the drive or the
            ' trailing backslash.
            Assert.Equal("Data\Well01", CStr(mru.GetRowCellValue(1, "FOLDER NAME")))
            Assert.Equal("C:\Data\Well50\", CStr(mru.GetRowCellValue(49, "RECENT FOLDER PATH")))
            ' Rows 1 to 49 are compared in upper case, so no copy of the current folder survives
            ' in any letter case.
            Assert.Equal(0, Enumerable.Range(1, 49).Count(Function(i) CStr(mru.GetRowCellValue(i, "RECENT FOLDER PATH")).ToUpper() = Shown(folder).ToUpper()))
            Quit(main)
            Assert.Empty(d.Errors)
        End Using
        ' The list is written back to the settings file on exit, capped at the same 50 entries
        ' with the current folder first.
        Dim saved() As String = File.ReadAllLines(DoesFolderExist("\Settings").Replace("\", "/") & "MRU_Data_Folders.stg")
        Assert.Equal(50, saved.Length)
        Assert.Equal(Shown(folder), saved(0))
    End Sub

    <Fact>
    Public Sub RefreshReadsNewShotsAndSkipsInvalidFilesAndSubfolders()
        Dim folder As String = ShotFiles.NewFolder()
        Dim files As List(Of String) = ShotFiles.MakeFolder(folder)
        Dim main As dxfrmStartup = Open(folder)
        Using d As New DialogDriver(Sub(f) DialogDriver.Press(f, If(TypeOf f Is dxfrmConfirmExit, "Yes, Exit", "OK")))
            Assert.Equal(3, main.GridView1.DataRowCount)
            ' Without "update SELECTED before refresh", an untick that was not saved is lost.
            Tick(main, "14_00_00", False)
            ' The lower-case ".nrt" extension is still listed after the refresh, so shot files are
            ' matched without regard to case.
            File.WriteAllBytes(folder & "new shot.nrt", ShotFiles.MakeShot(New DateTime(2024, 3, 2, 2, 0, 0), 4.2, True, 50300))
            ' This ten-byte file of zeros is too short to be a shot and must be skipped.
            File.WriteAllBytes(folder & "tiny.NRT", New Byte(9) {})
            Dim bad() As Byte = File.ReadAllBytes(files(0))
            ' One byte of a valid shot is inverted, so the file's own check no longer matches and
            ' the copy must be rejected.
            bad(500) = CByte(bad(500) Xor &HFF)
            File.WriteAllBytes(folder & "bad crc.NRT", bad)
            Directory.CreateDirectory(folder & "sub")
            ' A valid shot inside a subfolder is not read: only files directly in the data folder
            ' are listed.
            File.Copy(files(1), folder & "sub/inner.NRT")

            main.bbiRefreshFolderContents.PerformClick()
            Dim v = main.GridView1
            Dim listed As List(Of String) = Names(main)
            ' The three original shots plus the new one make four rows. The tiny, corrupted and
            ' nested files add none.
            Assert.Equal(4, listed.Count)
            Assert.Contains("new shot.nrt", listed)
            Assert.DoesNotContain(listed, Function(n) n.Contains("tiny") OrElse n.Contains("bad") OrElse n.Contains("inner"))
            Assert.True(CBool(v.GetRowCellValue(RowOf(main, "14_00_00"), "SELECTED")))
            Assert.Equal(503.0, CDbl(v.GetRowCellValue(RowOf(main, "new shot"), "PRESSURE (kPag)")), 2)
            ' The new shot is dated 18 hours after the folder's 08:00 shot, which stays the start
            ' because every shot is selected.
            Assert.Equal(18.0, Hours(main, "new shot"))
            ' Invalid files are skipped without a message.
            Assert.DoesNotContain(d.Seen, Function(t) t.Contains("Failed") OrElse t.Contains("Error"))
            Quit(main)
            Assert.Empty(d.Errors)
        End Using
    End Sub

    <Fact>
    Public Sub RefreshSavesTicksFirstWhenAskedAndStopsIfTheSaveIsCancelled()
        Dim folder As String = ShotFiles.NewFolder()
        Dim files As List(Of String) = ShotFiles.MakeFolder(folder)
        Dim main As dxfrmStartup = Open(folder)
        ' Turned on after Open, this makes each refresh first write the grid's SELECTED flags into
        ' the files.
        Global.GARLAVIO.My.Settings.UpdateSELECTED_Before_Refresh = True
        ' The dialog lambda reads answer each time a notes window appears, so changing it later
        ' changes the reply to the next save report.
        Dim answer As String = "Cancel"
        Using d As New DialogDriver(Sub(f)
                                        If TypeOf f Is dxfrmConfirmExit Then
                                            DialogDriver.Press(f, "Yes, Exit")
                                        ElseIf TypeOf f Is dxfrmShowNotes Then
                                            DialogDriver.Press(f, answer)
                                        End If
                                    End Sub)
            Tick(main, "08_00_00", False)
            ' Deleting a listed shot makes the pre-refresh save fail for that file. The new later
            ' shot shows whether the folder was re-read.
            File.Delete(files(1))
            File.WriteAllBytes(folder & "later.NRT", ShotFiles.MakeShot(New DateTime(2024, 3, 2, 8, 0, 0), 4.0, True, 50300))

            ' The save fails for the missing file and the user cancels: no refresh.
            main.bbiRefreshFolderContents.PerformClick()
            Assert.Contains("Update/Save SELECTED Settings", d.Seen)
            ' The untick was written to the first file even though the refresh was cancelled, so
            ' the save happens before the user is asked.
            Assert.False(ReadShot(files(0)).AnalysisInfo.IncludeShot)
            Assert.Equal(3, main.GridView1.DataRowCount)
            ' The grid was not re-read: the deleted shot is still listed and the new one is not.
            Assert.Contains(Names(main), Function(n) n.Contains("14_00_00"))
            Assert.DoesNotContain(Names(main), Function(n) n.Contains("later"))

            ' Ignored: the folder is read again, with the saved untick.
            answer = "Ignore"
            main.nbcMain.ActiveGroup = main.nbgNavigate
            ClickLink(main, "Refresh")
            ' The re-read folder holds the 08:00 and 20:00 shots and the later one; the 14:00 file
            ' is gone.
            Assert.Equal(3, main.GridView1.DataRowCount)
            Assert.False(CBool(main.GridView1.GetRowCellValue(RowOf(main, "08_00_00"), "SELECTED")))
            ' With the 08:00 shot unticked, the start moves to 20:00, and the later shot, dated 12
            ' hours after that, gets 12.
            Assert.Equal(0.0, Hours(main, "20_00_00"))
            Assert.Equal(12.0, Hours(main, "later"))
            Quit(main)
            Assert.Empty(d.Errors)
        End Using
    End Sub

    <Fact>
    Public Sub EraseRecentFolderListAsksThenEmptiesItAndTheSavedList()
        Dim folder As String = ShotFiles.NewFolder()
        Dim other As String = ShotFiles.NewFolder()
        Dim main As dxfrmStartup = Open(folder, Shown(other))
        ' The first Erase press is refused with "No", and the list keeps both rows: the current
        ' folder and the other one.
        Dim answer As String = "No"
        Using d As New DialogDriver(Sub(f)
                                        If TypeOf f Is dxfrmConfirmExit Then
                                            DialogDriver.Press(f, "Yes, Exit")
                                        ElseIf f.Text = "Erase List of Recent Data Folders..." Then
                                            DialogDriver.Press(f, answer)
                                        End If
                                    End Sub)
            Assert.Equal(2, main.gcMRU_GridView.DataRowCount)
            main.bbiEraseListMRU.PerformClick()
            Assert.Equal(2, main.gcMRU_GridView.DataRowCount)
            answer = "Yes"
            Application.DoEvents()
            main.bbiEraseListMRU.PerformClick()
            Assert.Equal(0, main.gcMRU_GridView.DataRowCount)
            ' The confirmation appears once for each press, whichever answer was given.
            Assert.Equal(2, d.Seen.FindAll(Function(t) t = "Erase List of Recent Data Folders...").Count)
            Quit(main)
            Assert.Empty(d.Errors)
        End Using
        ' After exit the saved list file is empty, so erasing the list also clears what is written
        ' on exit.
        Assert.Equal("", File.ReadAllText(DoesFolderExist("\Settings").Replace("\", "/") & "MRU_Data_Folders.stg"))
    End Sub

    <Fact>
    Public Sub SelectedTicksAndRowSelectionsRecomputeHours()
        Dim folder As String = ShotFiles.NewFolder()
        ShotFiles.MakeFolder(folder)
        Dim main As dxfrmStartup = Open(folder)
        Using d As New DialogDriver(Sub(f) DialogDriver.Press(f, If(TypeOf f Is dxfrmConfirmExit, "Yes, Exit", "OK")))
            ' Unticking the first shot moves the start to the second one.
            Tick(main, "08_00_00", False)
            ' Worked example: with 08:00 unticked, the earliest selected shot is 14:00. The shots
            ' then get 08-14 = -6, 0 and 20-14 = 6, so unselected rows still get an hour value.
            Assert.Equal(-6.0, Hours(main, "08_00_00"))
            Assert.Equal(0.0, Hours(main, "14_00_00"))
            Assert.Equal(6.0, Hours(main, "20_00_00"))
            Assert.Equal("Start DATE - TIME = 2024-Mar-01  14:00:00", main.bsiDeltaTimeBase.Caption)

            main.nbcMain.ActiveGroup = main.nbgSelections
            Application.DoEvents()
            ClickLink(main, "None")
            Assert.True(Enumerable.Range(0, 3).All(Function(i) Not CBool(main.GridView1.GetRowCellValue(i, "SELECTED"))))
            ' With no shot selected there is no start time, and the start caption is hidden rather
            ' than showing a stale value.
            Assert.Equal(BarItemVisibility.Never, main.bsiDeltaTimeBase.Visibility)
            ClickLink(main, "All")
            Assert.True(Enumerable.Range(0, 3).All(Function(i) CBool(main.GridView1.GetRowCellValue(i, "SELECTED"))))
            Assert.Equal(0.0, Hours(main, "08_00_00"))
            Assert.Equal(BarItemVisibility.Always, main.bsiDeltaTimeBase.Visibility)

            ' Highlight the first two shots: Un-SELECT them, then SELECT them again.
            main.GridView1.SelectRow(RowOf(main, "08_00_00"))
            main.GridView1.SelectRow(RowOf(main, "14_00_00"))
            Application.DoEvents()
            ClickLink(main, "Un-SELECT All Highlighted Rows")
            Assert.False(CBool(main.GridView1.GetRowCellValue(RowOf(main, "14_00_00"), "SELECTED")))
            Assert.True(CBool(main.GridView1.GetRowCellValue(RowOf(main, "20_00_00"), "SELECTED")))
            ' Only the 20:00 shot stays selected, so it becomes the start: 08:00 gets -12 and
            ' 20:00 gets 0.
            Assert.Equal(-12.0, Hours(main, "08_00_00"))
            Assert.Equal(0.0, Hours(main, "20_00_00"))
            ClickLink(main, "SELECT All Highlighted Rows")
            Assert.Equal(0.0, Hours(main, "08_00_00"))
            Assert.Equal(12.0, Hours(main, "20_00_00"))
            Quit(main)
            Assert.Empty(d.Errors)
        End Using
    End Sub

    <Fact>
    Public Sub SaveSelectedWritesIncludeShotIntoFilesAndReportsAMissingFile()
        Dim folder As String = ShotFiles.NewFolder()
        Dim files As List(Of String) = ShotFiles.MakeFolder(folder)
        ' The middle file's bytes are kept so the test can show that a file whose flag did not
        ' change is left byte for byte as it was.
        Dim middle() As Byte = File.ReadAllBytes(files(1))
        Dim main As dxfrmStartup = Open(folder)
        Dim notes As String = ""
        Using d As New DialogDriver(Sub(f)
                                        If TypeOf f Is dxfrmConfirmExit Then
                                            DialogDriver.Press(f, "Yes, Exit")
                                        ElseIf TypeOf f Is dxfrmShowNotes Then
                                            ' The notes text is read from the memo named
                                            ' meditNotes before pressing "Ignore", since the
                                            ' report is only in that window.
                                            notes = DialogDriver.Find(Of Control)(f, "meditNotes").Text
                                            DialogDriver.Press(f, "Ignore")
                                        End If
                                    End Sub)
            Tick(main, "08_00_00", False)
            ' The third shot has no analysis block: saving its flag writes a whole new one.
            Tick(main, "20_00_00", False)
            main.bbiUpdateSettingsSELECTED.PerformClick()
            Assert.False(ReadShot(files(0)).AnalysisInfo.IncludeShot)
            Assert.True(ReadShot(files(1)).AnalysisInfo.IncludeShot)
            Dim third As ShotFileInfo_type = ReadShot(files(2))
            Assert.False(third.AnalysisInfo.IncludeShot)
            Assert.Equal(502.0, third.Pressure, 2)
            Assert.Equal("100/01-02-003-04W5/00", third.ShotHeader.Well.UWI.Trim())
            ' A shot whose flag did not change is not rewritten.
            Assert.Equal(middle, File.ReadAllBytes(files(1)))
            ' notes is still empty, so a save in which every file is written leaves no notes text.
            Assert.Equal("", notes)

            ' A file gone since the folder was read is reported; the others are still written.
            File.Delete(files(1))
            ' The first shot is ticked again so this save has a change to write, while the middle
            ' file it also covers has been deleted.
            Tick(main, "08_00_00", True)
            main.nbcMain.ActiveGroup = main.nbgBatchProcessing
            ClickLink(main, "Update/Save SELECTED Settings")
            Assert.Contains("Update/Save SELECTED Settings", d.Seen)
            Assert.Contains("File does not exist!", notes)
            Assert.Contains(Path.GetFileName(files(1)), notes)
            ' The failure for the deleted file does not stop the first file from being written.
            Assert.True(ReadShot(files(0)).AnalysisInfo.IncludeShot)
            Quit(main)
            Assert.Empty(d.Errors)
        End Using
    End Sub

    <Fact>
    Public Sub AboutThisDataSetReportsTheShotsInTimeOrder()
        Dim folder As String = ShotFiles.NewFolder()
        Dim files As List(Of String) = ShotFiles.MakeFolder(folder)
        Dim main As dxfrmStartup = Open(folder)
        Dim report As String = ""
        Using d As New DialogDriver(Sub(f)
                                        If TypeOf f Is dxfrmConfirmExit Then
                                            DialogDriver.Press(f, "Yes, Exit")
                                        ElseIf TypeOf f Is dxfrmAboutDataSet Then
                                            report = DialogDriver.Find(Of Control)(f, "meditDataSetInfo").Text
                                            DialogDriver.Press(f, "OK")
                                        End If
                                    End Sub)
            ' The user's own sort (pressure, highest first) is put back after the report.
            main.GridView1.Columns("PRESSURE (kPag)").SortOrder = DevExpress.Data.ColumnSortOrder.Descending
            main.bbiAboutDataSet.PerformClick()
            Assert.Contains("TOTAL DATA ROWS = 3", report)
            Assert.Contains("U.W.I. = 100/01-02-003-04W5/00", report)
            Assert.Contains("WELL NAME = TEST WELL 1", report)
            Assert.Contains("BLUETOOTH ADDRESS =  0012345678AB", report)
            Assert.Contains("START SHOT DATE-TIME =   2024-Mar-01  08:00:00", report)
            Assert.Contains("END SHOT DATA-TIME =   2024-Mar-01  20:00:00", report)
            ' The range runs from the 08:00 shot to the 20:00 shot, 12 hours, shown with four
            ' decimals.
            Assert.Contains("TEST TIME RANGE (HOURS) = 12.0000", report)
            Assert.Contains("BATTERY VOLTAGE AT START OF TEST = 3.6000", report)
            Assert.Contains("AVERAGE TEMPERATURE (CELSIUS) = 20.0", report)
            Assert.Contains("PRESSURE AT START OF TEST (kPag) = 500.00", report)
            Assert.Contains("PRESSURE AT END OF TEST (kPag) = 502.00", report)
            ' The three shot pressures average 501.00 kPag, between the 500.00 start and the
            ' 502.00 end.
            Assert.Contains("AVERAGE PRESSURE (kPag) = 501.00", report)
            Assert.Contains("PRESSURE DIP COUNT = 0", report)
            Assert.Contains("PRESSURE RISE COUNT = 2", report)
            ' Two rises among three rows give 2 / 3 × 100 = 66.67 percent.
            Assert.Contains("PRESSURE RISE COUNT AS % OF DATA SET = 66.67", report)
            ' Row 0 again holds the highest pressure, so the descending sort is back in force
            ' after the report.
            Assert.Equal(502.0, CDbl(main.GridView1.GetRowCellValue(0, "PRESSURE (kPag)")), 2)
            ' Without dips the dip figures are 0, and with one shot left the rise range is too.
            Assert.Contains("MINIMUM PRESSURE DIP (kPag) = 0.00", report)
            Assert.Contains("PRESSURE DIP RANGE (kPa) = 0.00", report)
            File.Delete(files(1)) : File.Delete(files(2))
            ' After the refresh only the 08:00 shot remains, so the second report covers a single
            ' row.
            main.bbiRefreshFolderContents.PerformClick()
            main.bbiAboutDataSet.PerformClick()
            Assert.Contains("TOTAL DATA ROWS = 1", report)
            Assert.Contains("PRESSURE RISE RANGE (kPa) = 0.00", report)

            ' An empty folder gives only the no-rows message.
            For Each f As String In files : File.Delete(f) : Next
            main.bbiRefreshFolderContents.PerformClick()
            Assert.Equal(BarItemVisibility.Never, main.bsiDeltaTimeBase.Visibility)
            main.nbcMain.ActiveGroup = main.nbgNavigate
            ClickLink(main, "About this Data Set...")
            ' With no rows the report is exactly the single no-rows sentence, with none of the
            ' figures above.
            Assert.Equal("There are no rows in this data set.", report)
            Quit(main)
            Assert.Empty(d.Errors)
        End Using
    End Sub

    <Fact>
    Public Sub ColumnFormatChangesAreUndoneByRestoreDefaultsAndSavedOnExit()
        Dim layouts As String = DoesFolderExist("\Layouts").Replace("\", "/")
        ' The saved layout is removed so the window starts with no saved layout, which makes it
        ' write the default one.
        File.Delete(layouts & "StartUp_MainTable.xml")
        Dim folder As String = ShotFiles.NewFolder()
        ShotFiles.MakeFolder(folder)
        Dim main As dxfrmStartup = Open(folder)
        Using d As New DialogDriver(Sub(f)
                                        If TypeOf f Is dxfrmConfirmExit Then
                                            DialogDriver.Press(f, "Yes, Exit")
                                        Else
                                            DialogDriver.Press(f, If(f.Text = "Grid Layout - Restore Defaults", "Yes", "OK"))
                                        End If
                                    End Sub)
            ' With no saved layout the default one is written at start.
            Assert.True(File.Exists(layouts & "StartUp_MainTable_Default.xml"))
            Dim v = main.GridView1
            Dim col = v.Columns("PRESSURE (kPag)")
            Dim first As Integer = RowOf(main, "08_00_00")
            v.FocusedColumn = col
            Application.DoEvents()
            Assert.Equal(BarItemVisibility.Always, main.beiDecimals.Visibility)
            ' Focusing the pressure column shows the decimals editor with that column's current
            ' setting of 2.
            Assert.Equal(2, CInt(main.beiDecimals.EditValue))
            main.beiDecimals.EditValue = 4
            main.bciLeftJustified.PerformClick()
            ' Four decimals plus left alignment show as "500.0000" aligned Near. Trim removes any
            ' padding in the display text.
            Assert.Equal("500.0000", v.GetRowCellDisplayText(first, col).Trim())
            Assert.Equal(DevExpress.Utils.HorzAlignment.Near, col.AppearanceCell.TextOptions.HAlignment)

            main.bbiRestoreDefaults.PerformClick()
            ' The column is looked up again after the restore, not reused, so the checks read the
            ' column now in the grid.
            col = v.Columns("PRESSURE (kPag)")
            Assert.Contains("Grid Layout - Restore Defaults", d.Seen)
            ' The restore brings back two decimals and Far alignment from the default layout file.
            Assert.Equal("500.00", v.GetRowCellDisplayText(first, col).Trim())
            Assert.Equal(DevExpress.Utils.HorzAlignment.Far, col.AppearanceCell.TextOptions.HAlignment)

            ' Without the default layout file nothing is restored.
            File.Move(layouts & "StartUp_MainTable_Default.xml", layouts & "aside.xml")
            Try
                v.FocusedColumn = col
                main.beiDecimals.EditValue = 1
                main.bbiRestoreDefaults.PerformClick()
                Assert.Contains("Unable to load default table layout!", d.Seen)
                ' The failed restore leaves the one-decimal format, so the column still shows
                ' "500.0".
                Assert.Equal("500.0", v.GetRowCellDisplayText(first, col).Trim())
            Finally
                File.Move(layouts & "aside.xml", layouts & "StartUp_MainTable_Default.xml")
            End Try
            Quit(main)
            Assert.Empty(d.Errors)
        End Using
        ' The layout in force is saved on exit.
        Assert.Contains("###,###,##0.0}", File.ReadAllText(layouts & "StartUp_MainTable.xml"))
        File.Delete(layouts & "StartUp_MainTable.xml")
    End Sub

    ' Picks a colour in a Column Formatting editor and leaves it, as the user does (the editor's HiddenEditor).
    Private Shared Sub PickColour(ByVal main As dxfrmStartup, ByVal item As BarEditItem, ByVal c As Color)
        ' Setting EditValue alone does not apply the colour. The program acts when the editor is
        ' left, which is raised here by hand.
        item.EditValue = c
        ' The handler list for HiddenEditor is a non-public field of BarEditItem. It is read by
        ' reflection and called with the main window as sender.
        Dim raise = CType(GetType(BarEditItem).GetField("HiddenEditorEvent", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(item), ItemClickEventHandler)
        raise(main, New ItemClickEventArgs(item))
    End Sub

    <Fact>
    Public Sub ColumnColoursAreKeptOverQuitAndUndoneByRestoreDefaults()
        Dim layouts As String = DoesFolderExist("\Layouts").Replace("\", "/")
        File.Delete(layouts & "StartUp_MainTable.xml")
        Dim folder As String = ShotFiles.NewFolder()
        ShotFiles.MakeFolder(folder)
        Dim main As dxfrmStartup = Open(folder)
        Using d As New DialogDriver(Sub(f) DialogDriver.Press(f, If(TypeOf f Is dxfrmConfirmExit, "Yes, Exit", If(f.Text = "Grid Layout - Restore Defaults", "Yes", "OK"))))
            main.GridView1.FocusedColumn = main.GridView1.Columns("PRESSURE (kPag)")
            PickColour(main, main.beiFontForeColour, Color.Red)
            PickColour(main, main.beiBackColour1, Color.Yellow)
            Quit(main)
            ' Reopening reads the layout saved on quit, so the colours must come back from that
            ' file.
            main = Open(folder)
            Dim col = main.GridView1.Columns("PRESSURE (kPag)")
            Assert.Equal(Color.Red, col.AppearanceCell.ForeColor)
            ' The first back colour is checked on the column header's appearance, while the font
            ' colour is on the cells.
            Assert.Equal(Color.Yellow, col.AppearanceHeader.BackColor)
            main.bbiRestoreDefaults.PerformClick()
            col = main.GridView1.Columns("PRESSURE (kPag)")
            ' After Restore Defaults both colours are empty again, which means the grid's own
            ' colours are used.
            Assert.True(col.AppearanceCell.ForeColor.IsEmpty)
            Assert.True(col.AppearanceHeader.BackColor.IsEmpty)
            Quit(main)
            Assert.Empty(d.Errors)
        End Using
        File.Delete(layouts & "StartUp_MainTable.xml")
    End Sub

    <Fact>
    Public Sub ColumnFormatFromTheToolbarShowsInTheGridAtOnce()
        Dim folder As String = ShotFiles.NewFolder()
        ShotFiles.MakeFolder(folder)
        Dim main As dxfrmStartup = Open(folder)
        ' The font dialog (Mono's) answers with size 16.
        Using d As New DialogDriver(Sub(f)
                                        ' The font dialog is driven by choosing "16" in its first
                                        ' list box before OK.
                                        If f.Text = "Font" Then f.Controls.OfType(Of ListBox)().First().SelectedIndex = f.Controls.OfType(Of ListBox)().First().FindStringExact("16")
                                        DialogDriver.Press(f, If(TypeOf f Is dxfrmConfirmExit, "Yes, Exit", "OK"))
                                    End Sub)
            Dim v = main.GridView1
            v.FocusedColumn = v.Columns("PRESSURE (kPag)")
            Application.DoEvents()
            main.bciLeftJustified.PerformClick()
            main.beiDecimals.EditValue = 3
            main.bbiFont.PerformClick()
            PickColour(main, main.beiFontForeColour, Color.Red)
            PickColour(main, main.beiBackColour1, Color.Yellow)
            PickColour(main, main.beiBackColour2, Color.Blue)
            main.bliGradientType.ItemIndex = 1
            ' Setting ItemIndex alone does not apply the gradient. The non-public CloseUp handler
            ' list is invoked by reflection, as when the user closes the list.
            CType(GetType(BarListItem).GetField("CloseUpEvent", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(main.bliGradientType), EventHandler)(main, EventArgs.Empty)
            Application.DoEvents()

            ' What the display shows for the column, in a row that is not the focused (highlighted) one.
            Dim dgv As DataGridView = main.GridControl1.Controls.OfType(Of DataGridView)().First()
            Dim ci As Integer = dgv.Columns.Cast(Of DataGridViewColumn)().First(Function(c) c.HeaderText.Trim() = "PRESSURE (kPag)").Index
            ' A row other than the focused one is taken, because the focused row's highlight would
            ' cover the column's own colours.
            Dim r As Integer = If(v.FocusedRowHandle = 0, 1, 0)
            Dim cell As DataGridViewCell = dgv(ci, r)
            Assert.Equal(DataGridViewContentAlignment.MiddleLeft, cell.InheritedStyle.Alignment)
            Assert.Equal("500.000", CStr(cell.FormattedValue).Trim())
            Assert.Equal(Color.Red.ToArgb(), cell.InheritedStyle.ForeColor.ToArgb())
            ' The rows and the header panel grow to the font, so that its text is drawn.
            Assert.Equal(16.0F, cell.InheritedStyle.Font.Size)
            ' The row and header heights must exceed the 16-point font's height. Otherwise the
            ' text would be clipped and not drawn.
            Assert.True(dgv.Rows(r).Height > cell.InheritedStyle.Font.Height AndAlso dgv.ColumnHeadersHeight > cell.InheritedStyle.Font.Height)
            Dim rect As Rectangle = dgv.GetCellDisplayRectangle(ci, r, False)
            Using bmp As New Bitmap(dgv.Width, dgv.Height)
                dgv.DrawToBitmap(bmp, New Rectangle(0, 0, dgv.Width, dgv.Height))
                ' Vertical: yellow at the top of the cell, blue at its bottom.
                Dim top As Color = bmp.GetPixel(rect.Right - 3, rect.Top + 1), bottom As Color = bmp.GetPixel(rect.Right - 3, rect.Bottom - 3)
                ' A vertical gradient from the first back colour to the second gives yellow at the
                ' top of the cell (high red and green, low blue) and blue at the bottom.
                Assert.True(top.R > 200 AndAlso top.G > 200 AndAlso top.B < 100, top.ToString())
                Assert.True(bottom.B > 150 AndAlso bottom.R < 100, bottom.ToString())
            End Using

            ' A colour cleared goes back to the grid's own.
            PickColour(main, main.beiFontForeColour, Color.Empty)
            ' The cleared font colour falls back to the DataGridView's default cell colour, not to
            ' black or to the earlier red.
            Assert.Equal(dgv.DefaultCellStyle.ForeColor.ToArgb(), cell.InheritedStyle.ForeColor.ToArgb())
            Quit(main)
            Assert.Empty(d.Errors)
        End Using
    End Sub

    <Fact>
    Public Sub SkinChoiceIsAppliedSavedAndRestoredAtStart()
        Dim folder As String = ShotFiles.NewFolder()
        Dim main As dxfrmStartup = Open(folder)
        Using d As New DialogDriver(Sub(f) DialogDriver.Press(f, If(TypeOf f Is dxfrmConfirmExit, "Yes, Exit", "OK")))
            main.bbiBlue.PerformClick()
            Assert.Equal("Office 2007 Blue", DevExpress.LookAndFeel.UserLookAndFeel.Default.SkinName)
            Assert.Equal("Appearance: Blue", main.bsiMenuAppearance.Caption)
            ' The chosen skin's item is drawn with caption and glyph, which marks it as the
            ' current choice in the menu.
            Assert.Equal(BarItemPaintStyle.CaptionGlyph, main.bbiBlue.PaintStyle)
            Assert.Equal("Blue", Global.GARLAVIO.My.Settings.Appearance)
            main.bbiHalloween.PerformClick()
            Assert.Equal("Pumpkin", DevExpress.LookAndFeel.UserLookAndFeel.Default.SkinName)
            ' Choosing another skin puts the previous item back to caption only, so at most one
            ' item is marked.
            Assert.Equal(BarItemPaintStyle.Caption, main.bbiBlue.PaintStyle)
            Quit(main)

            ' The saved choice is applied when the main window next opens.
            Global.GARLAVIO.My.Settings.Appearance = "Christmas"
            main = Open(folder)
            Assert.Equal("Xmas 2008 Blue", DevExpress.LookAndFeel.UserLookAndFeel.Default.SkinName)
            Assert.Equal("Appearance: Christmas", main.bsiMenuAppearance.Caption)
            Quit(main)
            Assert.Empty(d.Errors)
        End Using
    End Sub

End Class
