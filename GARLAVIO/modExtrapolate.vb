' Curve-fits joint counts across a time-ordered run of selected shots and writes the fitted counts
' back to the grid and to each shot's data file. CurveFitCounts gathers the selected grid rows
' into a structCurveFit array sorted by date and checks that the first and last shots are
' calibration shots. It then has CalculateJoints fill in a fitted count and an acoustic velocity
' for every element. The user reviews the result in a curve-fit dialog, and on acceptance
' CurveFitCount_SingleRow rewrites each chosen shot file and grid cell. The grid layout is saved
' to a memory stream before the sort and restored on every exit after that point, because the row
' handles stored in the array only match the sorted view.
Imports System.IO
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid

Module modExtrapolate
    ''' <summary>
    ''' One element per selected shot, in ascending shot time. GridRow is the grid row handle taken
    ''' while the view is sorted by DATE - TIME, so it only maps back to the right row until the
    ''' saved layout is restored.
    ''' </summary>
    Friend Structure structCurveFit
        Dim GridRow As Integer
        Dim ShotDateTime As Date
        Dim CurrentValue As Double
        ''' <summary>
        ''' Filled by CalculateJoints: it keeps CurrentValue at calibration shots and takes
        ''' interpolated values between them.
        ''' </summary>
        Dim CurveFitValue As Double
        ''' <summary>
        ''' Never set in this module; CurveFitCounts writes it to the file instead of CurveFitValue
        ''' when smoothing is turned on in settings.
        ''' </summary>
        Dim SmoothedValue As Double
        ''' <summary>
        ''' Serves as the x axis of the interpolation; a shot counts as a calibration point only
        ''' when both this and CurrentValue are above zero.
        ''' </summary>
        Dim ReturnTime As Double
        Dim AcousticVelocity As Double
    End Structure

    ''' <summary>
    ''' Works in place on the array. Shots before the first calibration point get zero, each gap
    ''' between two calibration points is filled by a straight line through them in return time, and
    ''' acoustic velocity is then derived from every fitted count.
    ''' </summary>
    Friend Sub CalculateJoints(ByRef PointsArray() As structCurveFit)
        Dim i, j, strt As Integer
        Dim blnFound, blnMultiplierValid As Boolean
        Dim a, CurveFitMultiplier As Double
        Dim ub As Integer

        strt = 0
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        '           CALCULATE THE JOINTS
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        ub = PointsArray.Length - 1

        ' Zeroes the fit for each shot before the first one with a positive return time and count.
        ' j is left on that shot, or at ub + 1 when there is none, which skips the Do loop
        ' entirely.
        For j = 0 To ub
            Select Case True
                Case PointsArray(j).ReturnTime > 0.0 And PointsArray(j).CurrentValue > 0.0
                    Exit For
                Case Else
                    PointsArray(j).CurveFitValue = 0.0
            End Select
        Next

        ' Each pass starts with j on a calibration shot, fills the shots up to the next
        ' calibration shot, then jumps j to it.
        Do Until j > ub
            Select Case True
                ' Reached when the previous pass jumped to the final shot; the last shot keeps its
                ' own count.
                Case j = ub
                    '   THIS SHOT BE THE LAST SHOT OF THE JOB
                    strt = ub
                    If PointsArray(j).CurrentValue > 0.0 Then
                        PointsArray(j).CurveFitValue = PointsArray(j).CurrentValue
                    Else
                        PointsArray(j).CurveFitValue = 0.0
                    End If
                    Exit Do

                ' With only two shots left there is nothing to interpolate between, so both keep
                ' their own counts, or zero.
                Case j = ub - 1
                    '   STRIP THIS SHOT TOO!!
                    strt = ub
                    For i = j To ub
                        Select Case True
                            Case PointsArray(i).CurrentValue > 0.0
                                PointsArray(i).CurveFitValue = PointsArray(i).CurrentValue
                            Case Else
                                PointsArray(i).CurveFitValue = 0.0
                        End Select
                    Next i
                    Exit Do

                Case Else
                    blnFound = False
                    ' Looks ahead for the next shot with a positive return time and count; strt
                    ' marks the far end of the segment.
                    For i = j + 1 To ub
                        If PointsArray(i).ReturnTime > 0.0 And PointsArray(i).CurrentValue > 0.0 Then
                            '   THIS IS THE NEXT VALID SHOT FOR CURVE FIT PURPOSES
                            strt = i
                            blnFound = True
                            Exit For
                        End If
                    Next i

                    Select Case True
                        Case Not blnFound
                            For i = j To ub
                                Select Case True
                                    Case PointsArray(i).CurrentValue > 0.0
                                        PointsArray(i).CurveFitValue = PointsArray(i).CurrentValue
                                    Case Else
                                        PointsArray(i).CurveFitValue = 0.0
                                End Select
                                Exit Do
                            Next i
                        Case Else
                            ' Builds the line through the (ReturnTime, CurrentValue) points of
                            ' shots j and strt: the slope is the change in count per second of
                            ' return time, and a is the intercept. Example: j at 2.0 s with 100
                            ' joints and strt at 3.0 s with 150 give a slope of 50 and a = 0, so a
                            ' shot between them at 2.4 s gets 120.
                            If PointsArray(strt).ReturnTime - PointsArray(j).ReturnTime <> 0.0 Then
                                blnMultiplierValid = True
                                CurveFitMultiplier = ((PointsArray(strt).CurrentValue - PointsArray(j).CurrentValue) / (PointsArray(strt).ReturnTime - PointsArray(j).ReturnTime))
                                a = (PointsArray(j).CurrentValue - (PointsArray(j).ReturnTime * CurveFitMultiplier))
                            Else
                                ' Two calibration shots with the same return time give no slope,
                                ' so the shots between them copy shot j's count.
                                blnMultiplierValid = False
                            End If
                            PointsArray(j).CurveFitValue = PointsArray(j).CurrentValue
                            ' Only the shots strictly between j and strt are set here; strt itself
                            ' is handled on the next pass, once j becomes strt.
                            For i = j + 1 To strt - 1
                                If blnMultiplierValid Then
                                    PointsArray(i).CurveFitValue = Math.Round(CurveFitMultiplier * PointsArray(i).ReturnTime + a, 3)
                                Else
                                    PointsArray(i).CurveFitValue = PointsArray(j).CurrentValue
                                End If
                            Next
                            j = strt
                    End Select
            End Select
        Loop

        ''''''''''''''''''''''''''''''''''''''''''''''''''
        '               LAST OF THE JOINTS
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        '           NOW CALCULATE AV... 
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        '   GOTTA CALCULATE AV (TO DO THIS WE NEED TO KNOW WALL THICKNESS AND DIAMETER)
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        For i = 0 To ub
            ' Velocity is the fitted count over the one-way time, which is half the round-trip
            ' return time. Example: 120 over 2.4 s gives 120 / 1.2 = 100. Shots with zero return
            ' time get zero.
            Select Case PointsArray(i).ReturnTime
                Case Is <> 0.0
                    PointsArray(i).AcousticVelocity = PointsArray(i).CurveFitValue / (PointsArray(i).ReturnTime / 2.0)
                Case Else
                    PointsArray(i).AcousticVelocity = 0.0
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Driven from the startup form. It validates the selection, asks which joint-count column to
    ''' fit, runs the fit and shows it for review. It then writes the accepted values row by row
    ''' under a progress form that can abort between rows.
    ''' </summary>
    Friend Sub CurveFitCounts(ByVal f As dxfrmStartup, ByRef data As DataTable, ByRef GridView1 As DevExpress.XtraGrid.Views.Grid.GridView, ByVal strCurrentFolderPath As String)
        Dim row As DataRow
        Dim PointsArray() As structCurveFit
        Dim myCurveFit As dxfrmCurveFit
        Dim rs As DialogResult
        Dim intShotCount, intCount As UInt16
        Dim DateTimeStart As Date
        Dim memoryStream As MemoryStream
        Dim strUWI, strWellName As String
        Dim stopWatch As Stopwatch
        Dim formProgress As dxfrmProgress
        intShotCount = 0
        DateTimeStart = Now
        ' The first pass only counts the selected rows and finds the earliest DATE - TIME among
        ' them; the count sizes the array and the earliest time is handed to the curve-fit dialog.
        For i As Integer = 0 To GridView1.DataRowCount - 1
            If GridView1.IsDataRow(i) Then
                Dim rowGrid As DataRow = GridView1.GetDataRow(i)
                If rowGrid("SELECTED") = True Then
                    intShotCount += 1
                    If intShotCount = 1 Then
                        DateTimeStart = rowGrid("DATE - TIME")
                    Else
                        If rowGrid("DATE - TIME") < DateTimeStart Then
                            DateTimeStart = rowGrid("DATE - TIME")
                        End If
                    End If
                End If
            End If
        Next

        If intShotCount < 3 Then
            XtraMessageBox.Show("Please SELECT at least 3 Shots to be curve-fitted!", "Curve-fit Joint Counts", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' The chosen option's text, uppercased, is used as the grid column name to read and write;
        ' CurveFitCount_SingleRow matches it against the same uppercase names.
        Dim formCountType As New dxfrmWhichJointCount
        rs = formCountType.ShowDialog(f)
        Dim strJointCountType As String = formCountType.rgJointCountType.EditValue.ToString.ToUpper

        formCountType.Close()
        formCountType.Dispose()
        GC.Collect()
        If rs = DialogResult.Cancel Then
            Exit Sub
        End If

        ' The current layout is saved before sorting so it can be put back on every exit path
        ' below. The position is rewound so RestoreLayout reads it from the start.
        memoryStream = New MemoryStream
        f.GridControl1.MainView.SaveLayoutToStream(memoryStream)
        memoryStream.Position = 0

        ' Sorting ascending by shot time makes the second pass fill the array in time order, which
        ' CalculateJoints relies on to interpolate between neighbouring shots.
        GridView1.BeginDataUpdate()
        Try
            GridView1.ClearSorting()
            GridView1.Columns("DATE - TIME").SortOrder = DevExpress.Data.ColumnSortOrder.Ascending
        Finally
            GridView1.EndDataUpdate()
            GridView1.RefreshData()
        End Try

        ReDim PointsArray(0 To (intShotCount - 1))
        intCount = 0
        ' The second pass walks the same selection, and sorting does not change which rows are
        ' selected, so intCount stays within the array sized from the first pass.
        For i As Integer = 0 To GridView1.DataRowCount - 1
            If GridView1.IsDataRow(i) Then
                Dim rowGrid As DataRow = GridView1.GetDataRow(i)
                If rowGrid("SELECTED") = True Then
                    With PointsArray(intCount)
                        .GridRow = i
                        .ShotDateTime = rowGrid("DATE - TIME")
                        .CurrentValue = rowGrid(strJointCountType)
                        .ReturnTime = rowGrid("RETURN TIME (seconds)")
                    End With
                    intCount += 1
                End If
            End If
        Next

        ' The earliest shot must have a nonzero count and return time to anchor the fit; otherwise
        ' the layout is restored and nothing is changed.
        If PointsArray(0).CurrentValue = 0.0 Or PointsArray(0).ReturnTime = 0.0 Then
            XtraMessageBox.Show(String.Format("The shot at [{0:yyyy-MMM-dd  HH:mm:ss}] needs to be a calibration shot!", PointsArray(0).ShotDateTime), "Curve-fit Joint Counts", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            RestoreLayout(f, memoryStream)
            memoryStream.Dispose()
            GC.Collect()
            Exit Sub
        End If

        ' The latest shot is checked the same way, so the last segment has a far end.
        With PointsArray(intShotCount - 1)
            If .CurrentValue = 0.0 Or .ReturnTime = 0.0 Then
                XtraMessageBox.Show(String.Format("The shot at [{0:yyyy-MMM-dd  HH:mm:ss}] needs to be a calibration shot!", .ShotDateTime), "Curve-fit Joint Counts", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                RestoreLayout(f, memoryStream)
                memoryStream.Dispose()
                GC.Collect()
                Exit Sub
            End If
        End With

        '''''''''''''''''''''''''''''''''''''''''
        '   CALCULATE JOINT COUNTS AND
        '   ASSIGN EACH TO EACH ARRAY ELEMENT
        '''''''''''''''''''''''''''''''''''''''''
        CalculateJoints(PointsArray)

        ' Well identity is read from the earliest shot's row and passed to the dialog.
        row = GridView1.GetDataRow(PointsArray(0).GridRow)
        strUWI = row("U.W.I.")
        strWellName = row("WELL NAME")
        myCurveFit = New dxfrmCurveFit(f, GridView1, data, DateTimeStart, intShotCount, strJointCountType, strUWI, strWellName)
        myCurveFit.InitValues(PointsArray)
        myCurveFit.UpdatePlot()
        myCurveFit.ceditViewSeries1.Text = myCurveFit.cfxGraph.Series(0).Text
        myCurveFit.ceditViewSeries2.Text = myCurveFit.cfxGraph.Series(1).Text
        myCurveFit.ceditViewSeries3.Text = myCurveFit.cfxGraph.Series(2).Text
        myCurveFit.ceditViewSeries4.Text = myCurveFit.cfxGraph.Series(3).Text
        rs = myCurveFit.ShowDialog(f)
        ' Only an accepted dialog copies its values back into the array; a cancel restores the
        ' layout and leaves the grid and the files untouched.
        If rs <> DialogResult.Cancel Then
            myCurveFit.CopyValuesBack(PointsArray)
        End If
        myCurveFit.Close()
        myCurveFit.Dispose()
        GC.Collect()
        If rs = DialogResult.Cancel Then
            RestoreLayout(f, memoryStream)
            memoryStream.Dispose()
            GC.Collect()
            Exit Sub
        End If

        formProgress = New dxfrmProgress
        formProgress.sbtnAbort.Visible = True
        formProgress.picWait.Image = My.Resources.wormcogs
        formProgress.lcProgressMessage.Text = "Curve-fitting joint counts..."
        formProgress.lcSubMessage.Text = ""
        formProgress.pbcShowProgress.Properties.Minimum = 0
        formProgress.pbcShowProgress.Properties.Maximum = intShotCount
        formProgress.pbcShowProgress.Position = 0

        Application.DoEvents()
        formProgress.Show(f)
        formProgress.Refresh()
        Application.DoEvents()
        stopWatch = New Stopwatch
        With stopWatch
            .Reset()
            .Start()
        End With

        ' The column is made writable only for this loop, so CurveFitCount_SingleRow can store the
        ' new count, and is then set back to read-only.
        data.Columns(strJointCountType).ReadOnly = False
        For i As Integer = 0 To PointsArray.Length - 1
            Dim rw As DataRow = GridView1.GetDataRow(PointsArray(i).GridRow)
            ' With smoothing on, every shot is rewritten with its smoothed value; otherwise only
            ' shots whose fitted count differs from their current count are written.
            If My.Settings.CurveFit_SmoothValues Then
                CurveFitCount_SingleRow(GridView1, strCurrentFolderPath & rw("FILE NAME"), PointsArray(i).GridRow, strJointCountType, PointsArray(i).SmoothedValue)
            Else
                If PointsArray(i).CurrentValue <> PointsArray(i).CurveFitValue Then
                    CurveFitCount_SingleRow(GridView1, strCurrentFolderPath & rw("FILE NAME"), PointsArray(i).GridRow, strJointCountType, PointsArray(i).CurveFitValue)
                End If
            End If

            formProgress.lcProgressMessage.Text = String.Format("Processing: {0}... {1:###,##0} of {2:###,##0}", rw("DATE - TIME"), i + 1, intShotCount)
            formProgress.lcSubMessage.Text = String.Format("Elapsed time: {0:###,##0} second(s)", stopWatch.ElapsedMilliseconds \ 1000)
            formProgress.pbcShowProgress.Position = i + 1

            ' DoEvents lets the progress form handle its abort button; an abort stops after the
            ' current row and leaves the earlier rows written.
            Application.DoEvents()
            If formProgress.boolAbort Then
                Exit For
            End If
        Next
        data.Columns(strJointCountType).ReadOnly = True

        stopWatch.Stop()
        stopWatch = Nothing

        ' The layout is restored only after all writes, because the stored GridRow handles refer
        ' to the sorted view.
        RestoreLayout(f, memoryStream)
        memoryStream.Dispose()
        formProgress.Close()
        formProgress.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Reads from the stream's current position, so callers pass a stream rewound to zero; each
    ''' exit path in CurveFitCounts calls this at most once.
    ''' </summary>
    Private Sub RestoreLayout(ByVal f As dxfrmStartup, ByVal stream As MemoryStream)
        f.GridControl1.ForceInitialize()        ' *** YOU HAVE TO "INITIALIZE" THE GRIDCONTROL FIRST, OTHERWISE THE *** "CHECKBOX"
        f.GridControl1.MainView.RestoreLayoutFromStream(stream)
    End Sub
    
    ''' <summary>
    ''' Rewrites one shot file with a new joint count. The file is read and parsed, the field
    ''' matching the column name is set, the grid cell is updated, and the file is rebuilt and
    ''' overwritten in full.
    ''' </summary>
    Private Sub CurveFitCount_SingleRow(ByRef GridView1 As GridView, ByVal strCurrentFilePath As String, ByVal SelectedRowHandle As Integer, ByVal strJointCountType As String, ByVal CurveFitValue As Double)
        If GridView1.IsDataRow(SelectedRowHandle) = True And GridView1.Columns.Count > 0 Then
            '###################################################################
            Dim ShotFileInfo As New modAnalysisInfo.ShotFileInfo_type
            With ShotFileInfo
                .FileName = strCurrentFilePath
            End With
            '###################################################################
            Dim bytes As Byte()
            Dim strReturned As String = ""
            Const boolUpdateAnalysisLength As Boolean = True
            Const boolAutoAnalysis As Boolean = True
            ' Returns the file's bytes and puts a message in strReturned when there is a problem;
            ' only a non-empty byte array with no message is treated as readable.
            bytes = modShotFile.IsValidFileNRT(ShotFileInfo.FileName, strReturned)
            If bytes IsNot Nothing Then
                If bytes.Length > 0 And strReturned.Length = 0 Then
                    ' 4.   READ IN BINARY FILE INFORMATION
                    modShotFile.ParseFileBytes(bytes, ShotFileInfo, boolAutoAnalysis)
                    ' A column name not listed here leaves the file's analysis values as they
                    ' were, though the grid cell below is still updated.
                    Select Case strJointCountType
                        Case "FIXED CALLIPER COUNT"
                            ShotFileInfo.AnalysisInfo.FixedCalliperCount = CurveFitValue
                        Case "ACOUSTIC VELOCITY COUNT"
                            ShotFileInfo.AnalysisInfo.AcousticVelocityCount = CurveFitValue
                        Case "ROLLING CALLIPER COUNT"
                            ShotFileInfo.AnalysisInfo.RollingCalliperCount = CurveFitValue
                        Case "MANUALLY ENTERED COUNT"
                            ShotFileInfo.AnalysisInfo.ManuallyEnteredCount = CurveFitValue
                        Case "PEAK-BASED COUNT"
                            ShotFileInfo.AnalysisInfo.PeakBasedCount = CurveFitValue
                        Case "EVENT-BASED COUNT"
                            ShotFileInfo.AnalysisInfo.EventBasedJointCount = CurveFitValue
                        Case "SMART-SHOT COUNT"
                            ShotFileInfo.AnalysisInfo.AutoDetectedDepthCount = CurveFitValue
                    End Select

                    ' The grid cell is changed before the file is written, so if the write below
                    ' fails, the grid shows the new count while the file keeps the old one.
                    Dim rw As DataRow = GridView1.GetDataRow(SelectedRowHandle)
                    rw(strJointCountType) = CurveFitValue
                    ' The file's include flag follows the row's SELECTED value, which is True for
                    ' every row passed in from CurveFitCounts.
                    ShotFileInfo.AnalysisInfo.IncludeShot = rw("SELECTED")
                Else
                    XtraMessageBox.Show(strReturned, String.Format("{0} - Problem opening data file!", ShotFileInfo.FileName), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If

                Try
                    ' The whole file is rebuilt from its parsed parts and written over the
                    ' original rather than appended to. Any failure is shown in a message, and the
                    ' loop in CurveFitCounts carries on with the next row.
                    bytes = modBinaryFunctions.CreateBinaryFileBytesNRT(ShotFileInfo.DeviceInfo, ShotFileInfo.Coefficients, ShotFileInfo.ShotHeader, ShotFileInfo.JustShotDataBytes, ShotFileInfo.DataSamples, boolUpdateAnalysisLength, ShotFileInfo.AnalysisInfo, boolAutoAnalysis, ShotFileInfo.CalliperPoints)
                    My.Computer.FileSystem.WriteAllBytes(ShotFileInfo.FileName, bytes, False)
                Catch ex As Exception
                    strReturned = String.Format("Unable to update file ({0})!", ShotFileInfo.FileName) & vbNewLine & vbNewLine & ex.Message
                    XtraMessageBox.Show(strReturned, "Update failed!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End Try
            Else
                XtraMessageBox.Show(strReturned, String.Format("{0} - Problem opening data file!", ShotFileInfo.FileName), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
        End If
    End Sub

End Module
