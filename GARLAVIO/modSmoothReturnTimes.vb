' Lets the user smooth the return times of at least three selected shots and writes the result
' back to both the grid and each shot's file on disk. DoReturnTimeSmoothing tallies the selection,
' sorts the grid by date, copies each selected row into an array of structReturnTimeSmoothing and
' hands that array to a dialog for editing. After the dialog closes with anything other than
' Cancel, it turns each smoothed return time into a fluid kick and calls
' DoReturnTimeSmoothing_SingleRow once per shot to rewrite the file and grid row. RestoreLayout
' puts back the grid layout saved before the sort, whether the user cancels or not.
Imports System.ComponentModel
Imports System.Data
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid

Module modSmoothReturnTimes

    ''' <summary>
    ''' One element per selected shot, in ascending date order. It is filled from the grid, edited
    ''' by the smoothing dialog, then read by the update loop.
    ''' </summary>
    Friend Structure structReturnTimeSmoothing
        ''' <summary>
        ''' Row handle in the grid after it has been sorted by date. It is used later to find the
        ''' row and file again.
        ''' </summary>
        Dim GridRow As Integer
        Dim ShotDateTime As Date
        ''' <summary>
        ''' DataStart and FluidKick are sample positions: a fluid kick is rebuilt as the return time
        ''' in seconds times SampleRate, plus DataStart minus 1.
        ''' </summary>
        Dim DataStart As Integer
        Dim FluidKick As Integer
        ''' <summary>
        ''' Both ReturnTime and CurrentValue start out holding the row's original return time.
        ''' </summary>
        Dim ReturnTime As Double
        Dim SampleRate As Double
        Dim CurrentValue As Double
        ''' <summary>
        ''' Not filled in this module. The update loop reads whatever CopyValuesBack leaves here.
        ''' </summary>
        Dim SmoothedValue As Double
        ''' <summary>
        ''' Every shot starts as True. Without the "compensate waypoints" option, only shots whose
        ''' flag is False are rewritten.
        ''' </summary>
        Dim WayPoint As Boolean
    End Structure

    ''' <summary>
    ''' Needs at least 3 selected rows, and exits with a message otherwise. The grid layout is saved
    ''' before the date sort and restored on both the Cancel path and the normal path.
    ''' </summary>
    Friend Sub DoReturnTimeSmoothing(ByVal f As dxfrmStartup, ByRef data As DataTable,
                                     ByRef GridView1 As GridView, ByVal strCurrentFolderPath As String)
        Dim dblMinReturnTime As Double = 0
        Dim dblMaxReturnTime As Double = 0
        'Return Time Smoothing form
        Dim frmRTS As dxfrmReturnTimeSmoothing
        Dim dataReturnTimeSmoothing() As structReturnTimeSmoothing

        Dim intRow As Integer
        Dim dr As DataRow
        Dim intShotsSelected As UShort = 0
        ' Replaced by the first selected row's date, so the value of Now is never kept when at
        ' least one shot is selected.
        Dim ShotDateTimeFirst As DateTime = Now

        'If data is selected then we need to evaluate if compensation needs to be done
        'If compensation is going to be done, data needs to be sorted by Date-Time, as the values will likely change.
        Dim intShotsRoughlyCompensated As UShort = 0
        Dim intShotsFinelyCompensated As UShort = 0
        Dim intShotsUncompensated As UShort = 0
        ' First pass over the visible rows. It counts the selected shots and finds the earliest
        ' shot date, which is passed to the dialog.
        For intRow = 0 To GridView1.DataRowCount - 1
            If GridView1.IsDataRow(intRow) Then
                dr = GridView1.GetDataRow(intRow)
                If dr("SELECTED") = True Then
                    intShotsSelected += 1
                    If dr("RETURN TIME (seconds)") = 0 Then
                        intShotsRoughlyCompensated += 1
                    ElseIf dr("RETURN TIME (seconds)") > 0 Then
                        intShotsFinelyCompensated += 1
                    Else
                        intShotsUncompensated += 1
                    End If

                    'Compute Min and Max Return Times
                    If intShotsSelected = 1 Then
                        dblMinReturnTime = dr("RETURN TIME (seconds)")
                        dblMaxReturnTime = dr("RETURN TIME (seconds)")
                    Else
                        If dr("RETURN TIME (seconds)") < dblMinReturnTime Then
                            dblMinReturnTime = dr("RETURN TIME (seconds)")
                        End If

                        If dr("RETURN TIME (seconds)") > dblMaxReturnTime Then
                            dblMaxReturnTime = dr("RETURN TIME (seconds)")
                        End If
                    End If

                    'Get first date
                    If intShotsSelected = 1 Then
                        ' The earliest date is found by comparison, because the grid has not been
                        ' sorted by date yet at this point.
                        ShotDateTimeFirst = dr("DATE - TIME")
                    ElseIf dr("DATE - TIME") < ShotDateTimeFirst Then
                        ShotDateTimeFirst = dr("DATE - TIME")
                    End If
                End If
            End If
        Next

        'If fewer than 3 Shots are selected, we exit this Sub
        If intShotsSelected < 3 Then
            XtraMessageBox.Show("Please SELECT at least 3 Shots to be compensated!", _
                    "Poor Acoustic Response Compensation", _
                    MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        'Save original layout so it can later be restored
        Dim OriginalLayout As System.IO.MemoryStream = New System.IO.MemoryStream()
        ' Position is reset to 0 so that RestoreLayoutFromStream later reads the saved layout from
        ' its start.
        f.GridControl1.MainView.SaveLayoutToStream(OriginalLayout)
        OriginalLayout.Position = 0

        'Sort data table by DATE - TIME to make it easier to capture next and previous
        'raw return time values in sequential order.
        GridView1.BeginDataUpdate()
        Try
            ' Clearing the sort first makes DATE - TIME the only sort key. The row handles
            ' captured below therefore follow date order, which the smoothing dialog relies on for
            ' previous and next values.
            GridView1.ClearSorting()
            GridView1.Columns("DATE - TIME").SortOrder = DevExpress.Data.ColumnSortOrder.Ascending
        Finally
            GridView1.EndDataUpdate()
            GridView1.RefreshData()
        End Try

        'Create an array to hold data from the selected files
        ReDim dataReturnTimeSmoothing(intShotsSelected - 1)

        'Populate the structure that holds the return time compensation info
        Dim CurrentRow As UShort = 0
        ' Second pass, run after the sort. CurrentRow fills the array in date order, and intRow is
        ' kept as the handle for later lookups.
        For intRow = 0 To GridView1.DataRowCount - 1
            If GridView1.IsDataRow(intRow) Then
                dr = GridView1.GetDataRow(intRow)
                If dr("SELECTED") = True Then
                    With dataReturnTimeSmoothing(CurrentRow)
                        .GridRow = intRow
                        .ShotDateTime = dr("DATE - TIME")
                        .CurrentValue = dr("RETURN TIME (seconds)")
                        .DataStart = dr("START OF DATA")
                        .FluidKick = dr("FLUID KICK")
                        .ReturnTime = dr("RETURN TIME (seconds)")
                        .SampleRate = dr("SAMPLE RATE")
                        .WayPoint = True
                    End With
                    CurrentRow += 1
                End If
            End If
        Next

        ' The identity columns are read from the first shot in date order and passed to the
        ' dialog.
        Dim drSample As DataRow = GridView1.GetDataRow(dataReturnTimeSmoothing(0).GridRow)
        Dim strUWI As String = drSample("U.W.I.")
        Dim strWellName As String = drSample("WELL NAME")

        'Create and show the Return Time Smoothing form
        frmRTS = New dxfrmReturnTimeSmoothing(f, GridView1, data, ShotDateTimeFirst, intShotsSelected, strUWI, strWellName)

        frmRTS.InitValues(dataReturnTimeSmoothing)
        frmRTS.UpdatePlot()
        ' Shown modally, so the code below runs only once the user closes the form.
        Dim d As Windows.Forms.DialogResult = frmRTS.ShowDialog(f)

        ' The option values are read before Close and Dispose, because the controls are not usable
        ' once the form is disposed.
        Dim boolCompensateWaypointsAsWell As Boolean = frmRTS.ceditCompensateWaypointsAsWell.Checked
        Dim boolModifyShotNotes As Boolean = frmRTS.ceditModifyShotNotes.Checked
        Dim strNotes As String = frmRTS.teditNotes.Text
        Dim strNotePosition As String = frmRTS.rgNotePosition.EditValue.ToString

        ' The edited values are copied back only when the user did not cancel. On Cancel the array
        ' is thrown away and the file is left untouched.
        If d <> Windows.Forms.DialogResult.Cancel Then
            frmRTS.CopyValuesBack(dataReturnTimeSmoothing)
        End If
        frmRTS.Close()
        frmRTS.Dispose()
        GC.Collect()

        If d = Windows.Forms.DialogResult.Cancel Then
            ' On Cancel the date sort is undone by reloading the saved layout, and the sub exits
            ' before any column is unlocked or any file is written.
            RestoreLayout(f, OriginalLayout)
            OriginalLayout.Dispose()
            GC.Collect()
            Exit Sub
        End If

        'Create and show our progress form
        Dim fProgress As New dxfrmProgress
        fProgress.sbtnAbort.Visible = True
        fProgress.picWait.Image = My.Resources.wormcogs
        fProgress.lcProgressMessage.Text = "Smoothing Return Time data..."
        fProgress.lcSubMessage.Text = ""
        fProgress.pbcShowProgress.Properties.Minimum = 0
        ' The maximum equals the number of selected shots, and the loop sets Position to the
        ' 1-based count of shots processed so far.
        fProgress.pbcShowProgress.Properties.Maximum = intShotsSelected
        fProgress.pbcShowProgress.Position = 0
        Application.DoEvents()
        fProgress.Show(f)

        'Give Windows a chance to display our progress box before resuming this code
        fProgress.Refresh()
        Application.DoEvents()

        'Update shot files with the smoothed return times
        Dim tElapsedTime As Stopwatch = New Stopwatch
        With tElapsedTime
            .Reset()
            .Start()
        End With

        ' These columns are unlocked so that DoReturnTimeSmoothing_SingleRow can write into the
        ' DataRow. They are locked again after the loop, even when the user aborts.
        data.Columns("FLUID KICK").ReadOnly = False
        data.Columns("RETURN TIME (seconds)").ReadOnly = False
        data.Columns("FIXED CALLIPER COUNT").ReadOnly = False
        data.Columns("ACOUSTIC VELOCITY COUNT").ReadOnly = False
        data.Columns("ROLLING CALLIPER COUNT").ReadOnly = False
        data.Columns("PEAK-BASED COUNT").ReadOnly = False
        data.Columns("EVENT-BASED COUNT").ReadOnly = False
        data.Columns("SMART-SHOT COUNT").ReadOnly = False
        data.Columns("SPACING COVERAGE (%)").ReadOnly = False
        data.Columns("AVERAGE HITS (%)").ReadOnly = False
        data.Columns("SPREAD UNIFORMITY (%)").ReadOnly = False
        data.Columns("CONFIDENCE LEVEL").ReadOnly = False
        data.Columns("NOTES").ReadOnly = False

        ' Only non-date columns are written inside this loop, so the date-sorted order that
        ' GridRow indexes stays the same throughout.
        For intRow = 0 To dataReturnTimeSmoothing.Length - 1

            dr = GridView1.GetDataRow(dataReturnTimeSmoothing(intRow).GridRow)
            If boolCompensateWaypointsAsWell = True Then
                ' Worked example: with SmoothedValue 2.5 s, SampleRate 1000 and DataStart 100,
                ' Convert.ToInt32(2500) + 100 - 1 gives 2599. Math.Max keeps the result at 0 or
                ' above. Convert.ToInt32 rounds to the nearest whole number, with ties going to
                ' the even number.
                dataReturnTimeSmoothing(intRow).FluidKick = _
                                Math.Max(Convert.ToInt32(dataReturnTimeSmoothing(intRow).SmoothedValue * dataReturnTimeSmoothing(intRow).SampleRate) + _
                                         dataReturnTimeSmoothing(intRow).DataStart - 1, 0)

                'Modify the file info in the GridView and updates it in the actual file on the disk
                DoReturnTimeSmoothing_SingleRow(GridView1, strCurrentFolderPath & dr("FILE NAME"), dataReturnTimeSmoothing(intRow).GridRow,
                                                dataReturnTimeSmoothing(intRow).FluidKick, dataReturnTimeSmoothing(intRow).SampleRate,
                                                boolModifyShotNotes, strNotes, strNotePosition)
            Else
                ' When waypoints are excluded, shots still flagged as WayPoint keep their existing
                ' fluid kick and file unchanged.
                If dataReturnTimeSmoothing(intRow).WayPoint = False Then
                    dataReturnTimeSmoothing(intRow).FluidKick = _
                                    Math.Max(Convert.ToInt32(dataReturnTimeSmoothing(intRow).SmoothedValue * dataReturnTimeSmoothing(intRow).SampleRate) + _
                                             dataReturnTimeSmoothing(intRow).DataStart - 1, 0)

                    'Modify the file info in the GridView and updates it in the actual file on the disk
                    DoReturnTimeSmoothing_SingleRow(GridView1, strCurrentFolderPath & dr("FILE NAME"), dataReturnTimeSmoothing(intRow).GridRow,
                                                    dataReturnTimeSmoothing(intRow).FluidKick, dataReturnTimeSmoothing(intRow).SampleRate,
                                                    boolModifyShotNotes, strNotes, strNotePosition)
                End If

            End If

            ' Shows the 1-based position out of the selected total, for example "2 of 5" on the
            ' second pass.
            fProgress.lcProgressMessage.Text = String.Format("Processing: {0}... {1:###,##0} of {2:###,##0}", _
                    dr("DATE - TIME"), intRow + 1, intShotsSelected)
            fProgress.lcSubMessage.Text = String.Format("Elapsed time: {0:###,##0} second(s)", tElapsedTime.ElapsedMilliseconds \ 1000)
            fProgress.pbcShowProgress.Position = intRow + 1
            ' DoEvents lets the Abort button run and set boolAbort. Shots already written stay
            ' written when the loop exits early.
            Application.DoEvents()

            If fProgress.boolAbort = True Then Exit For
        Next

        data.Columns("FLUID KICK").ReadOnly = True
        data.Columns("RETURN TIME (seconds)").ReadOnly = True
        data.Columns("FIXED CALLIPER COUNT").ReadOnly = True
        data.Columns("ACOUSTIC VELOCITY COUNT").ReadOnly = True
        data.Columns("ROLLING CALLIPER COUNT").ReadOnly = True
        data.Columns("PEAK-BASED COUNT").ReadOnly = True
        data.Columns("EVENT-BASED COUNT").ReadOnly = True
        data.Columns("SMART-SHOT COUNT").ReadOnly = True
        data.Columns("SPACING COVERAGE (%)").ReadOnly = True
        data.Columns("AVERAGE HITS (%)").ReadOnly = True
        data.Columns("SPREAD UNIFORMITY (%)").ReadOnly = True
        data.Columns("CONFIDENCE LEVEL").ReadOnly = True
        data.Columns("NOTES").ReadOnly = True

        With tElapsedTime
            .Stop()
        End With

        'Restore layout to what it was originally before we smoothed and compensated values
        RestoreLayout(f, OriginalLayout)
        OriginalLayout.Dispose()

        'Close our progress form 
        fProgress.Close()
        fProgress.Dispose()
        GC.Collect()

    End Sub

    ''' <summary>
    ''' Reads one shot file, puts in the new fluid kick and the optional notes, works out the return
    ''' time and fixed calliper count again, and zeroes the other counts. It then updates the grid
    ''' row and rewrites the whole file. Problems are reported in message boxes rather than thrown
    ''' to the caller.
    ''' </summary>
    Private Sub DoReturnTimeSmoothing_SingleRow(ByRef GridView1 As GridView, ByVal strCurrentFilePath As String, ByVal SelectedRowHandle As Integer,
                                                ByVal NewFluidKick As Integer, ByVal ShotSampleRate As Double, ByVal boolModifyShotNotes As Boolean,
                                                ByVal strShotNotes As String, ByVal strShotNotePosition As String)
        Dim FileInfoOriginal As ShotFileInfo_type
        Dim OriginalBytes() As Byte

        Dim ErrorMessage As String
        Dim dr As DataRow

        ' An invalid handle or a grid with no columns makes the sub return without touching the
        ' file.
        If GridView1.IsDataRow(SelectedRowHandle) = False Then Exit Sub
        If GridView1.Columns.Count = 0 Then Exit Sub

        With FileInfoOriginal
            'Read the binary file in to the array
            ErrorMessage = ""
            .FileName = strCurrentFilePath

            OriginalBytes = IsValidFileNRT(.FileName, ErrorMessage)

            If OriginalBytes IsNot Nothing Then
                ' Processing goes ahead only when the read returned bytes and left ErrorMessage
                ' empty. Any other result takes the "Problem opening data file" path.
                If OriginalBytes.Length > 0 And ErrorMessage.Length = 0 Then
                    'Read Shot Header info
                    ParseFileBytes(OriginalBytes, FileInfoOriginal, True)
                    If boolModifyShotNotes = True Then
                        ' "Replace" overwrites the notes, "Insert" puts the new text in front and
                        ' any other value adds it at the end. Every result is cut to 100
                        ' characters by Left.
                        Select Case strShotNotePosition
                            Case "Replace"
                                .ShotHeader.DataHeader.Notes = Left(strShotNotes, 100)
                            Case "Insert"
                                If .ShotHeader.DataHeader.Notes.Trim.Length = 0 Then
                                    .ShotHeader.DataHeader.Notes = Left(strShotNotes, 100)
                                Else
                                    ' On insert, the new text decides the separator. If it already
                                    ' ends in a period, only two spaces are added, otherwise ".  "
                                    ' is used. For example, "Smoothed" in front of "Pump off"
                                    ' gives "Smoothed.  Pump off".
                                    If strShotNotes.Trim.EndsWith(".") Then
                                        .ShotHeader.DataHeader.Notes = Left(strShotNotes & "  " & .ShotHeader.DataHeader.Notes, 100)
                                    Else
                                        .ShotHeader.DataHeader.Notes = Left(strShotNotes & ".  " & .ShotHeader.DataHeader.Notes, 100)
                                    End If
                                End If
                            Case Else
                                If .ShotHeader.DataHeader.Notes.Trim.Length = 0 Then
                                    .ShotHeader.DataHeader.Notes = Left(strShotNotes, 100)
                                Else
                                    ' On append, the existing notes decide the separator. "Pump
                                    ' off" followed by "Smoothed" gives "Pump off.  Smoothed".
                                    If .ShotHeader.DataHeader.Notes.Trim.EndsWith(".") Then
                                        .ShotHeader.DataHeader.Notes = Left(.ShotHeader.DataHeader.Notes & "  " & strShotNotes, 100)
                                    Else
                                        .ShotHeader.DataHeader.Notes = Left(.ShotHeader.DataHeader.Notes & ".  " & strShotNotes, 100)
                                    End If
                                End If
                        End Select
                    End If
                    .AnalysisInfo.FluidKick = NewFluidKick
                    ' The return time is computed only when the kick lies after the data start. A
                    ' kick at or before DataStart stores 0.
                    If .AnalysisInfo.FluidKick > .AnalysisInfo.DataStart Then
                        .AnalysisInfo.ReturnTime = CalcReturnTime(.AnalysisInfo.DataStart, .AnalysisInfo.FluidKick, ShotSampleRate)
                    Else
                        .AnalysisInfo.ReturnTime = 0
                    End If
                    ' Equal spacing markers would give a zero divisor, so the count is set to 0 in
                    ' that case. Worked example: a kick of 2599, DataStart 100 and markers 500 and
                    ' 700 give (2499 / 200) * 10 = 124.95, rounded to 3 decimals. Math.Abs makes
                    ' the order of the two markers irrelevant.
                    If .AnalysisInfo.StartTenCollarSpacing <> .AnalysisInfo.EndTenCollarSpacing Then
                        .AnalysisInfo.FixedCalliperCount = Math.Round(((.AnalysisInfo.FluidKick - .AnalysisInfo.DataStart) / Math.Abs(.AnalysisInfo.EndTenCollarSpacing - .AnalysisInfo.StartTenCollarSpacing)) * 10, 3)
                    Else
                        .AnalysisInfo.FixedCalliperCount = 0
                    End If
                    ' Every other depth count and quality figure is reset and the calliper points
                    ' are dropped. After this, the file and the grid carry only the newly computed
                    ' fixed calliper count.
                    .AnalysisInfo.AcousticVelocityCount = 0
                    .AnalysisInfo.RollingCalliperCount = 0
                    .AnalysisInfo.PeakBasedCount = 0
                    .AnalysisInfo.EventBasedJointCount = 0
                    .AnalysisInfo.AutoDetectedDepthCount = 0
                    .AnalysisInfo.AutoDetectedDepthSpacingCoverage = 0
                    .AnalysisInfo.AutoDetectedDepthAverageHits = 0
                    .AnalysisInfo.AutoDetectedDepthSpreadUniformity = 0
                    .AnalysisInfo.AutoDetectedDepthConfidenceLevel = ""
                    ReDim .CalliperPoints(-1)
                    .CalliperPoints = Nothing

                    ' The grid row is updated before the file is written. If the write fails, the
                    ' row still shows the new values.
                    dr = GridView1.GetDataRow(SelectedRowHandle)
                    dr("FLUID KICK") = .AnalysisInfo.FluidKick
                    dr("RETURN TIME (seconds)") = .AnalysisInfo.ReturnTime
                    dr("FIXED CALLIPER COUNT") = .AnalysisInfo.FixedCalliperCount
                    dr("ACOUSTIC VELOCITY COUNT") = .AnalysisInfo.AcousticVelocityCount
                    dr("ROLLING CALLIPER COUNT") = .AnalysisInfo.RollingCalliperCount
                    dr("PEAK-BASED COUNT") = .AnalysisInfo.PeakBasedCount
                    dr("EVENT-BASED COUNT") = .AnalysisInfo.EventBasedJointCount
                    dr("SMART-SHOT COUNT") = .AnalysisInfo.AutoDetectedDepthCount
                    dr("SPACING COVERAGE (%)") = .AnalysisInfo.AutoDetectedDepthSpacingCoverage
                    dr("AVERAGE HITS (%)") = .AnalysisInfo.AutoDetectedDepthAverageHits
                    dr("SPREAD UNIFORMITY (%)") = .AnalysisInfo.AutoDetectedDepthSpreadUniformity
                    dr("CONFIDENCE LEVEL") = .AnalysisInfo.AutoDetectedDepthConfidenceLevel
                    dr("NOTES") = .ShotHeader.DataHeader.Notes

                    ' The file's include flag follows the grid's SELECTED value, which is always
                    ' True for the rows this module passes in.
                    .AnalysisInfo.IncludeShot = dr("SELECTED")

                Try
                    ' The whole file image is built again from the parsed parts with the changed
                    ' header and analysis info. WriteAllBytes with append set to False then
                    ' replaces the file's contents.
                    OriginalBytes = CreateBinaryFileBytesNRT(.DeviceInfo, .Coefficients, .ShotHeader, .JustShotDataBytes, .DataSamples, True, .AnalysisInfo,
                                                        True, .CalliperPoints)
                    My.Computer.FileSystem.WriteAllBytes(.FileName, OriginalBytes, False)
                Catch ex As Exception
                    ' A failed write is reported with the file name and the exception text, and
                    ' processing moves on to the next shot.
                    ErrorMessage = String.Format("Unable to update file ({0})!", .FileName) & vbCrLf & vbCrLf & ex.Message
                    XtraMessageBox.Show(ErrorMessage, "Update failed!",
                                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End Try
                Else
                    XtraMessageBox.Show(ErrorMessage, String.Format("{0} - Problem opening data file!", .FileName),
                                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If

            Else
                XtraMessageBox.Show(ErrorMessage, String.Format("{0} - Problem opening data file!", .FileName),
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End With

    End Sub

    Private Sub RestoreLayout(ByVal f As dxfrmStartup, ByVal stream As System.IO.MemoryStream)
        With f
            ' ForceInitialize makes sure the grid control is initialised before the saved layout,
            ' including its sort, is applied back to the main view.
            .GridControl1.ForceInitialize()
            .GridControl1.MainView.RestoreLayoutFromStream(stream)
        End With
    End Sub

End Module
