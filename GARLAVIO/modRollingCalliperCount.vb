' Reads an acoustic shot file, turns its samples into three processed traces, plots them, and
' writes an edited rolling calliper count back to the file and to the startup grid.
' ViewRollingCallipers drives the work. It parses the file chosen in the grid and loads its stored
' analysis values into a dxfrmRollingCount dialog. When the dialog returns OK, it copies the
' results into the grid row and rewrites the file. GetCountingTraces fills the SignalTrace arrays
' that PlotRollingCalliperChart reads, so it has to run first. CalculateRollingCalliperCount turns
' a sample range into a collar count using ten-collar spacing marks.
Imports System.IO

Module modRollingCalliperCount
    ''' <summary>
    ''' One ten-collar spacing mark. CalculateRollingCalliperCount treats StartTenCollarSpacing and
    ''' EndTenCollarSpacing as sample positions, and the span between them as the length of ten
    ''' collars. StartAtSeconds and EndAtSeconds are not read in this module.
    ''' </summary>
    Friend Structure SpacingsArrayStructure
        Dim UniqueID As Integer
        Dim StartTenCollarSpacing As Integer
        Dim EndTenCollarSpacing As Integer
        Dim StartAtSeconds As Double
        Dim EndAtSeconds As Double
    End Structure
    ''' <summary>
    ''' Groups one filter's number, name and description with its scores. SmartShotCount,
    ''' SpacingCoverage, AverageHits, SpreadUniformity and ConfidenceLevel match the smart-shot grid
    ''' columns that ViewRollingCallipers writes.
    ''' </summary>
    Friend Structure FilterComparisonStructure
        Dim FilterNumber As Short
        Dim FilterName As String
        Dim Description As String
        Dim ConfidenceNumber As Double
        Dim SpacingCoverage As Double
        Dim AverageHits As Double
        Dim SpreadUniformity As Double
        Dim ConfidenceLevel As String
        Dim SmartShotCount As Double
    End Structure

    ''' <summary>
    ''' Plots samples DataStart through FluidKick of the auto-averaged, collar-filtered and
    ''' peaks-only traces as series 0, 1 and 2, then rebuilds the titles. Any runtime error jumps to
    ''' PlotterError and returns False, and the chart may be left partly updated. A Nothing title
    ''' string also lands there, because .Length throws on it.
    ''' </summary>
    Friend Function PlotRollingCalliperChart(ByVal thisChart As ChartFX.WinForms.Chart, ByVal SignalTrace As modViewSignals.structAcousticSignal, ByVal strMainTitle As String, ByVal strSubTitle As String, ByVal strSubSubTitle As String, ByVal ShotSampleRate As Single) As Boolean
        Dim i As Integer
        Dim intPointsLength As Integer

        On Error GoTo PlotterError

        With thisChart
            ' Keeps at least one point when FluidKick is before DataStart. For example, DataStart
            ' 500 and FluidKick 400 give 1 point, not -99.
            intPointsLength = Math.Max(1, SignalTrace.FluidKick - SignalTrace.DataStart + 1)
            .Data.Series = 3
            .Data.Points = intPointsLength

            .AxisX.AutoScroll = True
            ' The visible window is 1.5 X units wide, in the units of the X values (sample index
            ' divided by ShotSampleRate).
            .AxisX.SetScrollView(0, 1.5)

            'synchronise start times so that all the charts show simultaneous graphs
            Dim Xi#, Xf#, count#
            ' Pads 0.25 on each side, with the left edge clamped to 0 and the right edge to 32.
            ' Example at rate 1000: DataStart 1000 and FluidKick 9000 give Xi 0.75 and Xf 9.25.
            Xi = Math.Max(0, SignalTrace.DataStart / ShotSampleRate - 0.25)
            Xf = Math.Min(32, SignalTrace.FluidKick / ShotSampleRate + 0.25)

            ' Widens the axis to a whole number of 1.5-wide scroll pages. In the example the width
            ' is 8.5 and 8.5 Mod 1.5 is 1.0, so count is Floor(5.67)+1 = 6 and Xf becomes 0.75+9 =
            ' 9.75.
            If (Xf - Xi) Mod 1.5 <> 0 Then
                'adjust the count
                count = Math.Floor((Xf - Xi) / 1.5) + 1
                Xf = Xi + count * 1.5
            End If

            .AxisX.Min = Xi
            .AxisX.Max = Xf

            ' Source index i maps to chart point i - DataStart. X uses i+1, so sample 0 would sit
            ' at 1/ShotSampleRate. All three series share the same X values, so their peaks line
            ' up vertically.
            For i = SignalTrace.DataStart To SignalTrace.DataStart + intPointsLength - 1
                'auto-averaged
                .Data.X(0, i - SignalTrace.DataStart) = (i + 1) / ShotSampleRate
                .Data.Y(0, i - SignalTrace.DataStart) = SignalTrace.AutoAveragedData(i)

                'collar filtered
                .Data.X(1, i - SignalTrace.DataStart) = (i + 1) / ShotSampleRate
                .Data.Y(1, i - SignalTrace.DataStart) = SignalTrace.CollarFilteredData(i)

                'peaks only
                .Data.X(2, i - SignalTrace.DataStart) = (i + 1) / ShotSampleRate
                .Data.Y(2, i - SignalTrace.DataStart) = SignalTrace.PeaksOnlyData(i)
            Next i

            ' Each call clears the old titles first. A title is added only when its string is
            ' non-empty, so blank subtitles take no space. Each one is docked at the top in bold.
            .Titles.Clear()
            Dim ChartTitle As ChartFX.WinForms.TitleDockable
            If strMainTitle.Length > 0 Then
                ChartTitle = New ChartFX.WinForms.TitleDockable
                ChartTitle.Text = strMainTitle
                .Titles.Add(ChartTitle)
                ChartTitle.Font = New System.Drawing.Font(ChartTitle.Font, System.Drawing.FontStyle.Bold)
                ChartTitle.Dock = ChartFX.WinForms.DockArea.Top
            End If

            Dim ChartSubTitle As ChartFX.WinForms.TitleDockable
            If strSubTitle.Length > 0 Then
                ChartSubTitle = New ChartFX.WinForms.TitleDockable
                ChartSubTitle.Text = strSubTitle
                .Titles.Add(ChartSubTitle)
                ChartSubTitle.Font = New System.Drawing.Font(ChartSubTitle.Font, System.Drawing.FontStyle.Bold)
                ChartSubTitle.Dock = ChartFX.WinForms.DockArea.Top
            End If

            Dim ChartSubSubTitle As ChartFX.WinForms.TitleDockable
            If strSubSubTitle.Length > 0 Then
                ChartSubSubTitle = New ChartFX.WinForms.TitleDockable
                ChartSubSubTitle.Text = strSubSubTitle
                .Titles.Add(ChartSubSubTitle)
                ChartSubSubTitle.Font = New System.Drawing.Font(ChartSubSubTitle.Font, System.Drawing.FontStyle.Bold)
                ChartSubSubTitle.Dock = ChartFX.WinForms.DockArea.Top
            End If
            ' The fixed range is twice the 32767 scale used in GetCountingTraces. A full-scale
            ' peak therefore reaches half the plot height, and charts of different shots stay
            ' comparable.
            .AxisY.Min = -65534
            .AxisY.Max = 65534
        End With
        Return True
' Reached only through On Error. Execution never falls into it, because the normal path returns
' True first.
PlotterError:
        Return False
    End Function

    ''' <summary>
    ''' Builds the processed traces in SignalTrace from the raw samples, in this order: copy,
    ''' rescale, auto-gain, band-pass, smooth, peaks only. It returns True on success. On any error
    ''' it puts Err.Description in strErrorMessage and returns False, since the handler ends without
    ''' a Return.
    ''' </summary>
    Friend Function GetCountingTraces(ByVal DataSamples() As Integer, ByVal ShotSampleRate As Single, ByRef SignalTrace As modViewSignals.structAcousticSignal, ByRef strErrorMessage As String, pf As dxfrmProgress) As Boolean
        Dim i As Integer, ii As Integer

        On Error GoTo UnExpectedError
        strErrorMessage = ""
        Dim sintCurrentFilterNumber As Short = 0

        i = 0
        ii = 0

        'put things in scale [-32767 TO 32767]
        ReDim SignalTrace.DataPoints(modViewSignals.cstMaximumSignalPoints)
        ' Each trace array is reallocated with upper bound cstMaximumSignalPoints, which discards
        ' earlier contents. If DataSamples has more elements than that, the copy loop throws and
        ' the function ends in UnExpectedError.
        ReDim SignalTrace.AutoAveragedData(modViewSignals.cstMaximumSignalPoints)
        ReDim SignalTrace.CollarFilteredData(modViewSignals.cstMaximumSignalPoints)
        ReDim SignalTrace.PeaksOnlyData(modViewSignals.cstMaximumSignalPoints)
        ReDim SignalTrace.StartFilteredData(modViewSignals.cstMaximumSignalPoints)

        ' Each stage updates the progress form and calls DoEvents, so the label repaints during
        ' the long array passes. pf must not be Nothing.
        pf.lcProgressMessage.Text = String.Format("Preparing data...examining data samples")
        pf.pbcShowProgress.Position = 0
        Application.DoEvents()

        ' Every later step works only on the first TotalDataPoints entries. The tails of the
        ' arrays stay zero.
        SignalTrace.TotalDataPoints = DataSamples.Length

        ' Load the data traces and rescale for peak at start
        For i = 0 To SignalTrace.TotalDataPoints - 1
            SignalTrace.DataPoints(i) = DataSamples(i)
        Next

        pf.lcProgressMessage.Text = String.Format("Preparing data...re-scaling values")
        pf.Refresh()
        Application.DoEvents()

        ' Rescales in place so the largest value becomes 32767.
        modViewSignals.ReScaleValues(32767, SignalTrace.DataPoints, SignalTrace.TotalDataPoints)

        pf.lcProgressMessage.Text = String.Format("Preparing data...auto-averaging values")
        pf.Refresh()
        Application.DoEvents()

        ' Copies before gaining so DataPoints keeps the rescaled raw trace, while AutoAveragedData
        ' is gained in place.
        Array.Copy(SignalTrace.DataPoints, 0, SignalTrace.AutoAveragedData, 0, SignalTrace.TotalDataPoints)
        modViewSignals.RadioKnobGaining(32767, SignalTrace.AutoAveragedData, SignalTrace.TotalDataPoints, True, True, 0, False, False, False)

        pf.lcProgressMessage.Text = String.Format("Preparing data...collar filtered values")
        pf.Refresh()
        Application.DoEvents()
        ' The band-pass filter reads AutoAveragedData and writes CollarFilteredData, using
        ' SignalTrace.FilterName. The filter name must be set before this call, as
        ' ViewRollingCallipers does from the file's stored analysis.
        modViewSignals.ApplyBandPassFilter(SignalTrace.AutoAveragedData, SignalTrace.CollarFilteredData, 32767, SignalTrace.FilterName)
        pf.lcProgressMessage.Text = String.Format("Preparing data...rolling averages")
        pf.Refresh()
        Application.DoEvents()
        ' Smoothing runs after filtering, so the filter sees the unsmoothed auto-averaged data.
        ' Both displayed traces are then smoothed the same way.
        modViewSignals.RollingAverage(32767, SignalTrace.CollarFilteredData, SignalTrace.TotalDataPoints)
        modViewSignals.RollingAverage(32767, SignalTrace.AutoAveragedData, SignalTrace.TotalDataPoints)

        pf.lcProgressMessage.Text = String.Format("Preparing peaks only data")
        pf.Refresh()
        Application.DoEvents()
        ' Peaks-only data comes from the smoothed collar-filtered trace, so it must follow the
        ' rolling average.
        modViewSignals.MakePeaksOnlyData(SignalTrace.CollarFilteredData, SignalTrace.PeaksOnlyData, SignalTrace.TotalDataPoints, False)

        Return True
UnExpectedError:
        strErrorMessage = Err.Description
    End Function

    ''' <summary>
    ''' Opens the rolling calliper dialog for the focused grid row's shot file. It returns Cancel
    ''' when no data row is focused, when the grid has no columns, or when the file fails
    ''' validation. Otherwise it returns the dialog's result, and OK also saves the results to the
    ''' grid and the file.
    ''' </summary>
    Friend Function ViewRollingCallipers(ByRef GridView1 As DevExpress.XtraGrid.Views.Grid.GridView, StartupForm As dxfrmStartup, data As DataTable, ByVal IsSmartShotFeatureEnabled As Boolean) As DialogResult
        Dim res As DialogResult = Windows.Forms.DialogResult.Cancel
        If GridView1.IsDataRow(GridView1.FocusedRowHandle) And GridView1.Columns.Count > 0 Then
            Dim RowHandle, i As Integer
            RowHandle = GridView1.FocusedRowHandle
            Dim ShotFileInfo As New modAnalysisInfo.ShotFileInfo_type
            Dim strFileName As String = ""
            Dim strErrorMessage As String
            Dim FileBytes() As Byte
            Dim frm As dxfrmRollingCount
            Dim ms As MemoryStream
            Dim r As DataRow

            ' The path is the folder label text joined directly to the file name, so the label
            ' text must already end with a separator.
            strFileName = CStr(GridView1.GetFocusedRowCellValue(GridView1.Columns("FILE NAME")))
            ShotFileInfo.FileName = StartupForm.lcCurrentFolderPath.Text & strFileName

            'now attempt to read the data file...if valid, then parse it
            strErrorMessage = ""
            ' Validation returns the file bytes. A Nothing result, empty bytes or any message text
            ' all lead to the error box.
            FileBytes = modShotFile.IsValidFileNRT(ShotFileInfo.FileName, strErrorMessage)
            If FileBytes IsNot Nothing Then
                If FileBytes.Length > 0 And strErrorMessage.Length = 0 Then
                    'now parse this valid shot file
                    ShotFileInfo.Created = My.Computer.FileSystem.GetFileInfo(ShotFileInfo.FileName).CreationTime
                    ShotFileInfo.LastModified = My.Computer.FileSystem.GetFileInfo(ShotFileInfo.FileName).LastWriteTime
                    ShotFileInfo.LastAccessed = My.Computer.FileSystem.GetFileInfo(ShotFileInfo.FileName).LastAccessTime
                    ShotFileInfo.FileLength = My.Computer.FileSystem.GetFileInfo(ShotFileInfo.FileName).Length
                    modShotFile.ParseFileBytes(FileBytes, ShotFileInfo, True)
                    ' The startup form is hidden until the dialog closes, then shown again near
                    ' the end.
                    StartupForm.Hide()

                    Dim pf = New dxfrmProgress
                    pf.lcProgressMessage.Text = "Loading Shot Information..."
                    pf.lcSubMessage.Text = ""
                    pf.pbcShowProgress.Visible = False
                    Application.DoEvents()
                    pf.Refresh()

                    pf.Show(StartupForm)

                    pf.Refresh()
                    Application.DoEvents()

                    ' Passes the sample rate divided by 1000 and rounded to 3 decimals. For
                    ' example, 44100 becomes 44.1. The stored calliper points are passed in to
                    ' seed the dialog.
                    frm = New dxfrmRollingCount(ShotFileInfo.CalliperPoints, CSng(Math.Round(System.Convert.ToSingle(ShotFileInfo.ShotHeader.SampleRate) / 1000, 3)), StartupForm.GridView1, StartupForm, data)
                    ' Automatic filter choice and automated count are tied to the smart-shot flag.
                    ' The three clone buttons are made visible here and may be disabled below.
                    frm.sbtnAutoChooseBestFilter.Enabled = IsSmartShotFeatureEnabled
                    frm.bbiAutomateCount.Enabled = IsSmartShotFeatureEnabled
                    frm.bbiClonePrevious.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
                    frm.bbiCloneNext.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
                    frm.bbiCloneOther.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
                    frm.ShotFileName = strFileName
                    frm.ShotFileFolder = StartupForm.lcCurrentFolderPath.Text
                    frm.strUWI = String.Format("{0}", ShotFileInfo.ShotHeader.Well.UWI)
                    frm.strWellName = String.Format("{0}", ShotFileInfo.ShotHeader.Well.Name)
                    frm.strShotDateTime = String.Format("{0:yyyy-MMM-dd  HH:mm:ss}", ShotFileInfo.ShotHeader.Time.DateTime)
                    frm.strPressure = String.Format("{0:###,##0.0} kPag", ShotFileInfo.Pressure)
                    frm.strNotes = String.Format("{0}", ShotFileInfo.ShotHeader.DataHeader.Notes)
                    ' Copies every stored analysis value into the form's trace before
                    ' DisplayCountingTraces. FilterName in particular must be in place before the
                    ' traces are built.
                    frm.SignalTrace.DataStart = ShotFileInfo.AnalysisInfo.DataStart
                    frm.SignalTrace.FluidKick = ShotFileInfo.AnalysisInfo.FluidKick
                    frm.SignalTrace.ReturnTime = ShotFileInfo.AnalysisInfo.ReturnTime
                    frm.SignalTrace.StartTenCollarSpacing = ShotFileInfo.AnalysisInfo.StartTenCollarSpacing
                    frm.SignalTrace.EndTenCollarSpacing = ShotFileInfo.AnalysisInfo.EndTenCollarSpacing
                    frm.SignalTrace.FixedCalliperCount = ShotFileInfo.AnalysisInfo.FixedCalliperCount
                    frm.SignalTrace.AcousticVelocityCount = ShotFileInfo.AnalysisInfo.AcousticVelocityCount
                    frm.SignalTrace.RollingCalliperCount = ShotFileInfo.AnalysisInfo.RollingCalliperCount
                    frm.SignalTrace.ManuallyEnteredCount = ShotFileInfo.AnalysisInfo.ManuallyEnteredCount
                    frm.SignalTrace.Pressure = ShotFileInfo.Pressure
                    frm.SignalTrace.ManuallyEnteredPressure = ShotFileInfo.AnalysisInfo.ManuallyEnteredPressure
                    frm.SignalTrace.Temperature = ShotFileInfo.Temperature
                    frm.SignalTrace.PeakBasedCount = ShotFileInfo.AnalysisInfo.PeakBasedCount
                    frm.SignalTrace.EventLocation = ShotFileInfo.AnalysisInfo.EventLocation
                    frm.SignalTrace.EventName = ShotFileInfo.AnalysisInfo.EventName
                    frm.SignalTrace.EventDepth = ShotFileInfo.AnalysisInfo.EventDepth
                    frm.SignalTrace.EventJointCount = ShotFileInfo.AnalysisInfo.EventJointCount
                    frm.SignalTrace.EventBasedJointCount = ShotFileInfo.AnalysisInfo.EventBasedJointCount
                    frm.SignalTrace.AutoDetectedDepthCount = ShotFileInfo.AnalysisInfo.AutoDetectedDepthCount
                    frm.SignalTrace.AutoDetectedDepthSpacingCoverage = ShotFileInfo.AnalysisInfo.AutoDetectedDepthSpacingCoverage
                    frm.SignalTrace.AutoDetectedDepthAverageHits = ShotFileInfo.AnalysisInfo.AutoDetectedDepthAverageHits
                    frm.SignalTrace.AutoDetectedDepthSpreadUniformity = ShotFileInfo.AnalysisInfo.AutoDetectedDepthSpreadUniformity
                    frm.SignalTrace.AutoDetectedDepthConfidenceLevel = ShotFileInfo.AnalysisInfo.AutoDetectedDepthConfidenceLevel
                    frm.SignalTrace.FilterName = ShotFileInfo.AnalysisInfo.FilterName
                    frm.DisplayCountingTraces(ShotFileInfo.DataSamples, pf, ShotFileInfo.ShotHeader)

                    ' Restores the user's last zoom from application settings.
                    frm.ztbcZoomFactor.Value = My.Settings.RollingCalliperCount_ZoomFactor

                    'SAVE THE GRID POSITION AND SORTING
                    ms = New MemoryStream
                    ' Saves the grid layout and rewinds the stream so RestoreLayout can read it
                    ' from the start after the dialog. The grid is then re-sorted by DATE - TIME
                    ' ascending, so the row indices found below run in shot-time order.
                    StartupForm.GridControl1.MainView.SaveLayoutToStream(ms)
                    ms.Position = 0

                    ' Try/Finally makes sure EndDataUpdate always pairs with BeginDataUpdate, even
                    ' if the DATE - TIME column lookup throws.
                    GridView1.BeginDataUpdate()
                    Try
                        GridView1.ClearSorting()
                        GridView1.Columns("DATE - TIME").SortOrder = DevExpress.Data.ColumnSortOrder.Ascending
                    Finally
                        GridView1.EndDataUpdate()
                        GridView1.RefreshData()
                    End Try

                    ' The shot's row is found by file name plus date-time. The date-time is parsed
                    ' back from the dialog's display string, so the grid value has to match it at
                    ' whole-second precision.
                    Dim FoundSelectedRow As Boolean = False
                    For i = 0 To GridView1.DataRowCount - 1
                        r = GridView1.GetDataRow(i)
                        If r("FILE NAME") = strFileName And System.Convert.ToDateTime(frm.strShotDateTime) = r("DATE - TIME") Then
                            frm.CurrentRow = i
                            FoundSelectedRow = True
                            Exit For
                        End If
                    Next
                    If FoundSelectedRow Then
                        'FIND A PREVIOUS CALLIPER COUNT
                        For i = frm.CurrentRow - 1 To 0 Step -1
                            r = GridView1.GetDataRow(i)
                            If r("ROLLING CALLIPER COUNT") > 0 Then
                                frm.PreviousRowRCC = i
                                Exit For
                            End If
                        Next
                        If frm.PreviousRowRCC < 0 Then frm.bbiClonePrevious.Enabled = False

                        'FIND THE NEXT ROLLING CALLIPER COUNT
                        For i = frm.CurrentRow + 1 To GridView1.DataRowCount - 1
                            r = GridView1.GetDataRow(i)
                            If r("ROLLING CALLIPER COUNT") > 0 Then
                                frm.NextRowRCC = i
                                Exit For
                            End If
                        Next
                        If frm.NextRowRCC < 0 Then frm.bbiCloneNext.Enabled = False
                        ' Clone Other stays enabled if either neighbour has a count.
                        If frm.PreviousRowRCC < 0 And frm.NextRowRCC < 0 Then frm.bbiCloneOther.Enabled = False
                    Else
                        ' If the shot's row is not found, no neighbour can be located, so all
                        ' cloning is disabled.
                        frm.bbiCloneNext.Enabled = False
                        frm.bbiClonePrevious.Enabled = False
                        frm.bbiCloneOther.Enabled = False
                    End If

                    ' The progress form is closed and disposed before the modal dialog opens, so
                    ' it cannot sit above the dialog.
                    pf.Close()
                    pf.Dispose()
                    GC.Collect()
                    Application.DoEvents()
                    res = frm.ShowDialog
                    ' The layout is restored whatever the result, which undoes the temporary date
                    ' sort. Focus then returns to the original row handle.
                    RestoreLayout(StartupForm, ms)
                    ms.Dispose()
                    GridView1.FocusedRowHandle = RowHandle

                    If res = Windows.Forms.DialogResult.OK Then

                        ' Counts are rounded to 3 decimals and the quality scores to 2 before they
                        ' go to the grid and the file.
                        ShotFileInfo.AnalysisInfo.RollingCalliperCount = Math.Round(frm.SignalTrace.RollingCalliperCount, 3)

                        ShotFileInfo.AnalysisInfo.AutoDetectedDepthCount = Math.Round(frm.SignalTrace.AutoDetectedDepthCount, 3)
                        ShotFileInfo.AnalysisInfo.AutoDetectedDepthSpacingCoverage = Math.Round(frm.SignalTrace.AutoDetectedDepthSpacingCoverage, 2)
                        ShotFileInfo.AnalysisInfo.AutoDetectedDepthAverageHits = Math.Round(frm.SignalTrace.AutoDetectedDepthAverageHits, 2)
                        ShotFileInfo.AnalysisInfo.AutoDetectedDepthSpreadUniformity = Math.Round(frm.SignalTrace.AutoDetectedDepthSpreadUniformity, 2)
                        ShotFileInfo.AnalysisInfo.AutoDetectedDepthConfidenceLevel = frm.SignalTrace.AutoDetectedDepthConfidenceLevel

                        'REFLECT THE CHANGE IN THE GRID
                        If GridView1.IsDataRow(RowHandle) Then
                            data.Columns("ROLLING CALLIPER COUNT").ReadOnly = False
                            data.Columns("SMART-SHOT COUNT").ReadOnly = False
                            data.Columns("SPACING COVERAGE (%)").ReadOnly = False
                            data.Columns("AVERAGE HITS (%)").ReadOnly = False
                            data.Columns("SPREAD UNIFORMITY (%)").ReadOnly = False
                            data.Columns("CONFIDENCE LEVEL").ReadOnly = False
                            Dim row = GridView1.GetDataRow(RowHandle)
                            row("ROLLING CALLIPER COUNT") = ShotFileInfo.AnalysisInfo.RollingCalliperCount
                            row("SMART-SHOT COUNT") = ShotFileInfo.AnalysisInfo.AutoDetectedDepthCount
                            row("SPACING COVERAGE (%)") = ShotFileInfo.AnalysisInfo.AutoDetectedDepthSpacingCoverage
                            row("AVERAGE HITS (%)") = ShotFileInfo.AnalysisInfo.AutoDetectedDepthAverageHits
                            row("SPREAD UNIFORMITY (%)") = ShotFileInfo.AnalysisInfo.AutoDetectedDepthSpreadUniformity
                            row("CONFIDENCE LEVEL") = ShotFileInfo.AnalysisInfo.AutoDetectedDepthConfidenceLevel

                            data.Columns("ROLLING CALLIPER COUNT").ReadOnly = True
                            data.Columns("SMART-SHOT COUNT").ReadOnly = True
                            data.Columns("SPACING COVERAGE (%)").ReadOnly = True
                            data.Columns("AVERAGE HITS (%)").ReadOnly = True
                            data.Columns("SPREAD UNIFORMITY (%)").ReadOnly = True
                            data.Columns("CONFIDENCE LEVEL").ReadOnly = True
                            ShotFileInfo.AnalysisInfo.IncludeShot = row("SELECTED")
                        End If

                        ' The dialog's spacing rows are flattened into start/end pairs. For
                        ' example, rows [100,900] and [1200,2000] become {100,900,1200,2000}. An
                        ' empty spacing grid stores Nothing.
                        If frm.GridViewSpacings.DataRowCount = 0 Then
                            ShotFileInfo.CalliperPoints = Nothing
                        Else
                            Dim intActualRows, intSets As Integer
                            intActualRows = frm.GridViewSpacings.DataRowCount
                            intSets = 0
                            ReDim ShotFileInfo.CalliperPoints(intActualRows * 2 - 1)
                            ' RowHandle is reused here as the spacing-grid handle. intSets
                            ' advances only for data rows, so pairs stay packed from index 0.
                            For RowHandle = 0 To frm.GridViewSpacings.DataRowCount - 1
                                If frm.GridViewSpacings.IsDataRow(RowHandle) Then
                                    r = frm.GridViewSpacings.GetDataRow(RowHandle)
                                    ShotFileInfo.CalliperPoints(intSets * 2) = r("START TEN COLLAR SPACING")
                                    ShotFileInfo.CalliperPoints(intSets * 2 + 1) = r("END TEN COLLAR SPACING")
                                    intSets += 1
                                End If
                            Next
                        End If
                        ShotFileInfo.AnalysisInfo.FilterName = frm.SignalTrace.FilterName
                        Try
                            ' Rebuilds the whole file from the parsed parts plus the updated
                            ' analysis and calliper points, then overwrites it. If this fails,
                            ' only a message is shown, and the grid row keeps its new values.
                            FileBytes = CreateBinaryFileBytesNRT(ShotFileInfo.DeviceInfo, ShotFileInfo.Coefficients, ShotFileInfo.ShotHeader, ShotFileInfo.JustShotDataBytes, ShotFileInfo.DataSamples, True, ShotFileInfo.AnalysisInfo, True, ShotFileInfo.CalliperPoints)
                            My.Computer.FileSystem.WriteAllBytes(ShotFileInfo.FileName, FileBytes, False)
                        Catch ex As Exception
                            strErrorMessage = String.Format("Unable to update file ({0})!", ShotFileInfo.FileName) & vbCrLf & vbCrLf & ex.Message
                            DevExpress.XtraEditors.XtraMessageBox.Show(strErrorMessage, "Update failed!", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Exclamation)
                        End Try
                        'FIND THE ROW OF THE FILE BEFER YOU LEAVE
                        For i = 0 To GridView1.DataRowCount - 1
                            r = GridView1.GetDataRow(i)
                            If r("FILE NAME") = strFileName And System.Convert.ToDateTime(frm.strShotDateTime) = r("DATE - TIME") Then
                                GridView1.FocusedRowHandle = i
                                Exit For
                            End If
                        Next
                    End If

                    ' The form is disposed only after its results have been read. The startup form
                    ' is then shown and brought to the front.
                    frm.Close()
                    frm.Dispose()
                    GC.Collect()
                    StartupForm.Show()
                    StartupForm.Activate()
                    StartupForm.BringToFront()
                Else
                    DevExpress.XtraEditors.XtraMessageBox.Show(strErrorMessage, "Perform Calliper Count - Unable to Display!", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Exclamation)
                End If
            Else
                DevExpress.XtraEditors.XtraMessageBox.Show(strErrorMessage, "Perform Calliper Count - Unable to Display!", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Exclamation)
            End If
        End If
        Return res
    End Function

    ''' <summary>
    ''' ForceInitialize makes sure the grid view exists before the layout is applied. The stream
    ''' must already be positioned at its start.
    ''' </summary>
    Private Sub RestoreLayout(f As dxfrmStartup, stream As MemoryStream)
        f.GridControl1.ForceInitialize()
        f.GridControl1.MainView.RestoreLayoutFromStream(stream)
    End Sub

    ''' <summary>
    ''' Adds up collars over StartPoint..EndPoint, walking the spacings in array order, so they must
    ''' be sorted by start. Spacing j covers samples from the running counter up to the next
    ''' spacing's start (capped at EndPoint). The last spacing covers up to EndPoint. Each stretch
    ''' counts length*10/(end-start). Example: range 0..3000 with spacings [100,1100] and
    ''' [1500,2300] gives 1500*10/1000 = 15, plus 1500*10/800 = 18.75, totalling 33.75.
    ''' </summary>
    Friend Function CalculateRollingCalliperCount(StartPoint As Integer, EndPoint As Integer, TempSpacingsArray() As SpacingsArrayStructure, TotalSpacings As Integer) As Double
        Dim i As Integer
        Dim SpacingEndPoint As Integer = 0
        Dim ThenCollarSpacing As Double = 0
        CalculateRollingCalliperCount = 0
        ' With no spacings the result is 0.
        If TotalSpacings < 1 Then Exit Function
        Dim SpacingCalliperCount As Double = 0
        Dim SpacingCounter As Integer = StartPoint
        SpacingEndPoint = 0
        ThenCollarSpacing = 0
        Dim j As Integer = 0

        For i = 0 To TotalSpacings - 1
            ' j advances in step with i, so the last iteration is the one that extends to
            ' EndPoint.
            If j = TotalSpacings - 1 Then
                SpacingEndPoint = EndPoint
            Else
                SpacingEndPoint = Math.Min(TempSpacingsArray(j + 1).StartTenCollarSpacing, EndPoint)
            End If
            ' A stretch adds nothing when the counter has already reached its end. That happens
            ' when the next spacing starts at or before StartPoint, or before the ground already
            ' covered.
            If SpacingCounter >= SpacingEndPoint Then
                ThenCollarSpacing = 0
            Else
                ' A spacing whose end is not after its start adds 0, which avoids division by zero
                ' or a negative count. Its sample stretch is still consumed and is not counted by
                ' any other spacing.
                If TempSpacingsArray(j).EndTenCollarSpacing <= TempSpacingsArray(j).StartTenCollarSpacing Then
                    ThenCollarSpacing = 0
                Else
                    ThenCollarSpacing = (System.Convert.ToDouble(SpacingEndPoint - SpacingCounter) * 10 / (TempSpacingsArray(j).EndTenCollarSpacing - TempSpacingsArray(j).StartTenCollarSpacing))
                End If

            End If
            SpacingCalliperCount += ThenCollarSpacing
            j = j + 1
            ' The counter only moves forward, so no sample is counted twice.
            SpacingCounter = Math.Max(SpacingCounter, SpacingEndPoint)
        Next
        CalculateRollingCalliperCount = SpacingCalliperCount

    End Function


End Module
