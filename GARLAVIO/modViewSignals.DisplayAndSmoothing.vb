' Opens the shot file behind the focused grid row in a modal viewer, then writes accepted edits
' back to both the file and the grid's DataTable. It also provides signal routines that change a
' Double trace in place over its first TotalDataPoints samples. DisplaySelectedShot parses the
' file into a ShotFileInfo, copies its analysis values into the viewer's SignalTrace, and on OK
' copies them back, rewrites the file and refocuses the matching row. BackgroundNoiseReduction
' takes a working copy through CopyTraceData and then runs optional stages in a fixed order. The
' string overload of FlatLineSignal turns named references into indices and hands off to the
' integer overload.
Option Explicit On
Option Infer Off

Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid

Partial Module modViewSignals


#Region "   Public Display Routines "

    ''' <summary>
    ''' Returns the viewer's DialogResult, or Cancel when nothing could be shown. The grid row, the
    ''' file on disk and the DataTable row are only updated when the viewer closes with OK.
    ''' </summary>
    Friend Function DisplaySelectedShot(ByRef GridView1 As GridView, _
                                        ByVal StartupForm As GARLAVIO.dxfrmStartup, ByVal data As DataTable) As System.Windows.Forms.DialogResult

        Dim DialogResult As System.Windows.Forms.DialogResult
        DialogResult = System.Windows.Forms.DialogResult.Cancel

        ' The focused handle must be a real data row; group rows and the new-item row return
        ' Cancel before any file access.
        If Not GridView1.IsDataRow(GridView1.FocusedRowHandle) Then Return System.Windows.Forms.DialogResult.Cancel
        If GridView1.Columns.Count = 0 Then Return System.Windows.Forms.DialogResult.Cancel

        Dim RowHandle As Integer = GridView1.FocusedRowHandle

        Dim ShotFileInfo As New modAnalysisInfo.ShotFileInfo_type
        ShotFileInfo = New modAnalysisInfo.ShotFileInfo_type

        Dim CurrentFileName As String = ""
        ' The bare file name is kept so the refocus loop at the end can match it against the
        ' grid's "FILE NAME" column.
        CurrentFileName = CStr(GridView1.GetFocusedRowCellValue(GridView1.Columns("FILE NAME")))
        ' The folder label text and the grid's file name are joined with no separator inserted
        ' between them.
        ShotFileInfo.FileName = CStr(StartupForm.lcCurrentFolderPath.Text & GridView1.GetFocusedRowCellValue(GridView1.Columns("FILE NAME")))

        Dim ShotFileBytes() As Byte
        Dim ErrMsg As String = ""
        ' A usable file needs both a non-empty byte array and an empty ErrMsg; either failing test
        ' falls through to the message box below.
        ShotFileBytes = modShotFile.IsValidFileNRT(ShotFileInfo.FileName, ErrMsg)

        If Not ShotFileBytes Is Nothing Then
            If ShotFileBytes.Length > 0 And ErrMsg.Length = 0 Then
                ShotFileInfo.Created = My.Computer.FileSystem.GetFileInfo(ShotFileInfo.FileName).CreationTime
                ShotFileInfo.LastModified = My.Computer.FileSystem.GetFileInfo(ShotFileInfo.FileName).LastWriteTime
                ShotFileInfo.LastAccessed = My.Computer.FileSystem.GetFileInfo(ShotFileInfo.FileName).LastAccessTime
                ShotFileInfo.FileLength = CInt(My.Computer.FileSystem.GetFileInfo(ShotFileInfo.FileName).Length)
                ' The header, samples, calliper points and analysis fields read below all come
                ' from this parse.
                modShotFile.ParseFileBytes(ShotFileBytes, ShotFileInfo, True)

                ' From here the startup form is hidden. It is shown again in the Finally block at
                ' the end of this branch, so an exception thrown before then does not leave it hidden.
                StartupForm.Hide()

                ' Both forms are declared outside the Try so the Finally block can dispose
                ' whichever of them was actually created.
                Dim frmProgress As GARLAVIO.dxfrmProgress = Nothing
                Dim frmViewShot As dxfrmViewShot = Nothing
                Try
                frmProgress = New GARLAVIO.dxfrmProgress
                frmProgress.lcProgressMessage.Text = "Loading Shot Information..."
                frmProgress.lcSubMessage.Text = ""
                frmProgress.pbcShowProgress.Visible = False
                ' DoEvents and Refresh run around Show so the progress form paints before the long
                ' DisplayShotSignal call blocks the UI thread.
                Application.DoEvents()
                frmProgress.Refresh()
                frmProgress.Show(StartupForm)
                frmProgress.Refresh()
                Application.DoEvents()

                ' The header sample rate is divided by 1000 here without rounding, while
                ' ShotSampleRate below receives the rounded value.
                frmViewShot = New dxfrmViewShot(
                    ShotFileInfo.CalliperPoints,
                    Convert.ToSingle(ShotFileInfo.ShotHeader.SampleRate) / 1000.0F, StartupForm)
                frmViewShot.strWellName = String.Format("{0}", ShotFileInfo.ShotHeader.Well.Name)
                frmViewShot.strUWI = String.Format("{0}", ShotFileInfo.ShotHeader.Well.UWI)
                frmViewShot.strShotDateTime = String.Format("{0:yyyy-MMM-dd  HH:mm:ss}", ShotFileInfo.ShotHeader.Time.DateTime)
                frmViewShot.strPressure = String.Format("{0:###,##0.0} kPag", ShotFileInfo.Pressure)
                frmViewShot.strNotes = String.Format("{0}", ShotFileInfo.ShotHeader.DataHeader.Notes)

                ' Rounded to three decimals, so a header SampleRate of 12345 gives 12.345.
                frmViewShot.ShotSampleRate = CSng(System.Math.Round(Convert.ToSingle(ShotFileInfo.ShotHeader.SampleRate) / 1000.0F, 3))
                ' Every analysis value is loaded into SignalTrace before DisplayShotSignal runs,
                ' so the signal is first drawn with the stored markers and counts.
                frmViewShot.SignalTrace.DataStart = ShotFileInfo.AnalysisInfo.DataStart
                frmViewShot.SignalTrace.FluidKick = ShotFileInfo.AnalysisInfo.FluidKick
                frmViewShot.SignalTrace.ReturnTime = ShotFileInfo.AnalysisInfo.ReturnTime
                frmViewShot.SignalTrace.StartTenCollarSpacing = ShotFileInfo.AnalysisInfo.StartTenCollarSpacing
                frmViewShot.SignalTrace.EndTenCollarSpacing = ShotFileInfo.AnalysisInfo.EndTenCollarSpacing
                frmViewShot.SignalTrace.FixedCalliperCount = ShotFileInfo.AnalysisInfo.FixedCalliperCount
                frmViewShot.SignalTrace.AcousticVelocityCount = ShotFileInfo.AnalysisInfo.AcousticVelocityCount
                frmViewShot.SignalTrace.RollingCalliperCount = ShotFileInfo.AnalysisInfo.RollingCalliperCount
                frmViewShot.SignalTrace.Pressure = ShotFileInfo.Pressure
                frmViewShot.SignalTrace.ManuallyEnteredPressure = ShotFileInfo.AnalysisInfo.ManuallyEnteredPressure
                frmViewShot.SignalTrace.Temperature = ShotFileInfo.Temperature
                frmViewShot.SignalTrace.PeakBasedCount = ShotFileInfo.AnalysisInfo.PeakBasedCount
                frmViewShot.SignalTrace.EventLocation = ShotFileInfo.AnalysisInfo.EventLocation
                frmViewShot.SignalTrace.EventName = ShotFileInfo.AnalysisInfo.EventName
                frmViewShot.SignalTrace.EventDepth = ShotFileInfo.AnalysisInfo.EventDepth
                frmViewShot.SignalTrace.EventJointCount = ShotFileInfo.AnalysisInfo.EventJointCount
                frmViewShot.SignalTrace.EventBasedJointCount = ShotFileInfo.AnalysisInfo.EventBasedJointCount
                frmViewShot.SignalTrace.AutoDetectedDepthCount = ShotFileInfo.AnalysisInfo.AutoDetectedDepthCount
                frmViewShot.SignalTrace.AutoDetectedDepthSpacingCoverage = ShotFileInfo.AnalysisInfo.AutoDetectedDepthSpacingCoverage
                frmViewShot.SignalTrace.AutoDetectedDepthAverageHits = ShotFileInfo.AnalysisInfo.AutoDetectedDepthAverageHits
                frmViewShot.SignalTrace.AutoDetectedDepthSpreadUniformity = ShotFileInfo.AnalysisInfo.AutoDetectedDepthSpreadUniformity
                frmViewShot.SignalTrace.AutoDetectedDepthConfidenceLevel = ShotFileInfo.AnalysisInfo.AutoDetectedDepthConfidenceLevel
                frmViewShot.SignalTrace.FilterName = ShotFileInfo.AnalysisInfo.FilterName

                frmViewShot.DisplayShotSignal(ShotFileInfo.DataSamples, frmProgress, ShotFileInfo.ShotHeader)

                ' The saved zoom is applied only after the signal is displayed, so it acts on the
                ' loaded trace.
                frmViewShot.ztbcZoomFactor.Value = CInt(My.Settings.ViewShot_ZoomFactor)

                ' The progress form is closed before the modal dialog opens so it does not stay on
                ' screen behind the viewer.
                frmProgress.Close()
                frmProgress.Dispose()
                GC.Collect()
                Application.DoEvents()

                DialogResult = frmViewShot.ShowDialog()

                ' Any result other than OK discards the viewer's edits, and neither the file nor
                ' the grid is touched.
                If DialogResult = System.Windows.Forms.DialogResult.OK Then
                    ShotFileInfo.AnalysisInfo.DataStart = frmViewShot.SignalTrace.DataStart
                    ShotFileInfo.AnalysisInfo.FluidKick = frmViewShot.SignalTrace.FluidKick

                    ' Return time is kept to four decimals and the counts below to three, so
                    ' 12.34567 is stored as 12.346. The same rounded values go to both the grid
                    ' and the file.
                    ShotFileInfo.AnalysisInfo.ReturnTime = System.Math.Round(frmViewShot.SignalTrace.ReturnTime, 4)
                    ShotFileInfo.AnalysisInfo.StartTenCollarSpacing = frmViewShot.SignalTrace.StartTenCollarSpacing
                    ShotFileInfo.AnalysisInfo.EndTenCollarSpacing = frmViewShot.SignalTrace.EndTenCollarSpacing

                    ShotFileInfo.AnalysisInfo.FixedCalliperCount = System.Math.Round(frmViewShot.SignalTrace.FixedCalliperCount, 3)
                    ShotFileInfo.AnalysisInfo.AcousticVelocityCount = System.Math.Round(frmViewShot.SignalTrace.AcousticVelocityCount, 3)
                    ShotFileInfo.AnalysisInfo.RollingCalliperCount = System.Math.Round(frmViewShot.SignalTrace.RollingCalliperCount, 3)
                    ShotFileInfo.AnalysisInfo.PeakBasedCount = System.Math.Round(frmViewShot.SignalTrace.PeakBasedCount, 3)

                    ShotFileInfo.AnalysisInfo.EventLocation = frmViewShot.SignalTrace.EventLocation
                    ShotFileInfo.AnalysisInfo.EventName = frmViewShot.SignalTrace.EventName
                    ShotFileInfo.AnalysisInfo.EventDepth = frmViewShot.SignalTrace.EventDepth
                    ShotFileInfo.AnalysisInfo.EventJointCount = System.Math.Round(frmViewShot.SignalTrace.EventJointCount, 3)
                    ShotFileInfo.AnalysisInfo.EventBasedJointCount = System.Math.Round(frmViewShot.SignalTrace.EventBasedJointCount, 3)

                    ShotFileInfo.AnalysisInfo.AutoDetectedDepthCount = System.Math.Round(frmViewShot.SignalTrace.AutoDetectedDepthCount, 3)
                    ShotFileInfo.AnalysisInfo.AutoDetectedDepthSpacingCoverage = frmViewShot.SignalTrace.AutoDetectedDepthSpacingCoverage
                    ShotFileInfo.AnalysisInfo.AutoDetectedDepthAverageHits = frmViewShot.SignalTrace.AutoDetectedDepthAverageHits
                    ShotFileInfo.AnalysisInfo.AutoDetectedDepthSpreadUniformity = frmViewShot.SignalTrace.AutoDetectedDepthSpreadUniformity
                    ShotFileInfo.AnalysisInfo.AutoDetectedDepthConfidenceLevel = frmViewShot.SignalTrace.AutoDetectedDepthConfidenceLevel

                    ' This test runs after the rounding, so a count of 0.0004 becomes 0 and counts
                    ' as zero. When both counts are zero, no calliper points are passed to the
                    ' file writer.
                    If ShotFileInfo.AnalysisInfo.AutoDetectedDepthCount = 0 And _
                       ShotFileInfo.AnalysisInfo.RollingCalliperCount = 0 _
                    Then
                        ShotFileInfo.CalliperPoints = New Integer(-1) {}
                        ShotFileInfo.CalliperPoints = Nothing
                    End If

                    ' FilterName is saved to the file only; no grid column receives it.
                    ShotFileInfo.AnalysisInfo.FilterName = frmViewShot.SignalTrace.FilterName

                    ' The row handle captured before the dialog is checked again, because the grid
                    ' may no longer hold a data row there after the modal session.
                    If GridView1.IsDataRow(RowHandle) Then
                        ' These DataTable columns are read-only, so each is unlocked only long
                        ' enough to write the edited values and then locked again. A new column
                        ' added to the write list also needs an entry in both lists.
                        data.Columns("START OF DATA").ReadOnly = False
                        data.Columns("FLUID KICK").ReadOnly = False
                        data.Columns("RETURN TIME (seconds)").ReadOnly = False
                        data.Columns("TEN COLLAR SPACING START").ReadOnly = False
                        data.Columns("TEN COLLAR SPACING END").ReadOnly = False
                        data.Columns("FIXED CALLIPER COUNT").ReadOnly = False
                        data.Columns("ACOUSTIC VELOCITY COUNT").ReadOnly = False
                        data.Columns("ROLLING CALLIPER COUNT").ReadOnly = False
                        data.Columns("PEAK-BASED COUNT").ReadOnly = False
                        data.Columns("EVENT LOCATION").ReadOnly = False
                        data.Columns("EVENT NAME").ReadOnly = False
                        data.Columns("EVENT DEPTH (m)").ReadOnly = False
                        data.Columns("EVENT JOINT COUNT").ReadOnly = False
                        data.Columns("EVENT-BASED COUNT").ReadOnly = False
                        data.Columns("SMART-SHOT COUNT").ReadOnly = False
                        data.Columns("SPACING COVERAGE (%)").ReadOnly = False
                        data.Columns("AVERAGE HITS (%)").ReadOnly = False
                        data.Columns("SPREAD UNIFORMITY (%)").ReadOnly = False
                        data.Columns("CONFIDENCE LEVEL").ReadOnly = False


                        Dim drFocusedData As DataRow = GridView1.GetDataRow(RowHandle)

                        drFocusedData("START OF DATA") = ShotFileInfo.AnalysisInfo.DataStart
                        drFocusedData("FLUID KICK") = ShotFileInfo.AnalysisInfo.FluidKick
                        drFocusedData("RETURN TIME (seconds)") = ShotFileInfo.AnalysisInfo.ReturnTime
                        drFocusedData("TEN COLLAR SPACING START") = ShotFileInfo.AnalysisInfo.StartTenCollarSpacing
                        drFocusedData("TEN COLLAR SPACING END") = ShotFileInfo.AnalysisInfo.EndTenCollarSpacing
                        drFocusedData("FIXED CALLIPER COUNT") = ShotFileInfo.AnalysisInfo.FixedCalliperCount
                        drFocusedData("ACOUSTIC VELOCITY COUNT") = ShotFileInfo.AnalysisInfo.AcousticVelocityCount
                        drFocusedData("ROLLING CALLIPER COUNT") = ShotFileInfo.AnalysisInfo.RollingCalliperCount
                        drFocusedData("PEAK-BASED COUNT") = ShotFileInfo.AnalysisInfo.PeakBasedCount
                        drFocusedData("EVENT LOCATION") = ShotFileInfo.AnalysisInfo.EventLocation
                        drFocusedData("EVENT NAME") = ShotFileInfo.AnalysisInfo.EventName
                        drFocusedData("EVENT DEPTH (m)") = ShotFileInfo.AnalysisInfo.EventDepth
                        drFocusedData("EVENT JOINT COUNT") = ShotFileInfo.AnalysisInfo.EventJointCount
                        drFocusedData("EVENT-BASED COUNT") = ShotFileInfo.AnalysisInfo.EventBasedJointCount
                        drFocusedData("SMART-SHOT COUNT") = ShotFileInfo.AnalysisInfo.AutoDetectedDepthCount
                        drFocusedData("SPACING COVERAGE (%)") = ShotFileInfo.AnalysisInfo.AutoDetectedDepthSpacingCoverage
                        drFocusedData("AVERAGE HITS (%)") = ShotFileInfo.AnalysisInfo.AutoDetectedDepthAverageHits
                        drFocusedData("SPREAD UNIFORMITY (%)") = ShotFileInfo.AnalysisInfo.AutoDetectedDepthSpreadUniformity
                        drFocusedData("CONFIDENCE LEVEL") = ShotFileInfo.AnalysisInfo.AutoDetectedDepthConfidenceLevel

                        data.Columns("START OF DATA").ReadOnly = True
                        data.Columns("FLUID KICK").ReadOnly = True
                        data.Columns("RETURN TIME (seconds)").ReadOnly = True
                        data.Columns("TEN COLLAR SPACING START").ReadOnly = True
                        data.Columns("TEN COLLAR SPACING END").ReadOnly = True
                        data.Columns("FIXED CALLIPER COUNT").ReadOnly = True
                        data.Columns("ACOUSTIC VELOCITY COUNT").ReadOnly = True
                        data.Columns("ROLLING CALLIPER COUNT").ReadOnly = True
                        data.Columns("PEAK-BASED COUNT").ReadOnly = True
                        data.Columns("EVENT LOCATION").ReadOnly = True
                        data.Columns("EVENT NAME").ReadOnly = True
                        data.Columns("EVENT DEPTH (m)").ReadOnly = True
                        data.Columns("EVENT JOINT COUNT").ReadOnly = True
                        data.Columns("EVENT-BASED COUNT").ReadOnly = True
                        data.Columns("SMART-SHOT COUNT").ReadOnly = True
                        data.Columns("SPACING COVERAGE (%)").ReadOnly = True
                        data.Columns("AVERAGE HITS (%)").ReadOnly = True
                        data.Columns("SPREAD UNIFORMITY (%)").ReadOnly = True
                        data.Columns("CONFIDENCE LEVEL").ReadOnly = True

                        ' IncludeShot follows the row's "SELECTED" checkbox. If the row check
                        ' above fails, it keeps the value parsed from the file.
                        ShotFileInfo.AnalysisInfo.IncludeShot = CBool(drFocusedData("SELECTED"))
                    End If

                    ' The whole file is rebuilt from the parsed parts plus the edited AnalysisInfo
                    ' and calliper points, then overwrites the original because append is False.
                    Try
                        ShotFileBytes = modBinaryFunctions.CreateBinaryFileBytesNRT(
                            ShotFileInfo.DeviceInfo,
                            ShotFileInfo.Coefficients,
                            ShotFileInfo.ShotHeader,
                            ShotFileInfo.JustShotDataBytes,
                            ShotFileInfo.DataSamples,
                            True,
                            ShotFileInfo.AnalysisInfo,
                            True, ShotFileInfo.CalliperPoints)
                        My.Computer.FileSystem.WriteAllBytes(ShotFileInfo.FileName, ShotFileBytes, False)
                    Catch Ex As Exception
                        ' A write failure is reported but not rethrown, so the method still
                        ' returns OK and the grid keeps the new values even though the file does
                        ' not.
                        ErrMsg = String.Format("Unable to update file ({0})!", ShotFileInfo.FileName) _
                                & ControlChars.NewLine & ControlChars.NewLine _
                                & Ex.Message

                        XtraMessageBox.Show(
                            ErrMsg, "Update failed!",
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End Try


                    ' Refocuses the first row whose file name and date-time both match this shot.
                    ' Row handles 0 to DataRowCount-1 are the data rows in their current view
                    ' order.
                    For Index As Integer = 0 To GridView1.DataRowCount - 1
                        Dim drGrid As DataRow = GridView1.GetDataRow(Index)

                        ' strShotDateTime was formatted to whole seconds, so the parsed value
                        ' matches the grid's "DATE - TIME" only when that column also carries no
                        ' fractional seconds.
                        If drGrid("FILE NAME") = CurrentFileName _
                           And Convert.ToDateTime(frmViewShot.strShotDateTime) = drGrid("DATE - TIME") _
                        Then
                            GridView1.FocusedRowHandle = Index
                            Exit For
                        End If
                    Next
                End If

                Finally
                    ' This runs on every exit from the Try, including exceptions, so the viewer is
                    ' disposed and the hidden startup form is shown and brought to the front
                    ' again.
                    If frmProgress IsNot Nothing Then frmProgress.Dispose()
                    If frmViewShot IsNot Nothing Then
                        frmViewShot.Close()
                        frmViewShot.Dispose()
                    End If
                    GC.Collect()

                    StartupForm.Show()
                    StartupForm.Activate()
                    StartupForm.BringToFront()
                End Try
            Else
                ' The bytes were returned but were empty, or ErrMsg was set, so the validator's
                ' message is shown and Cancel is returned.
                XtraMessageBox.Show(
                    ErrMsg, "View Shot Data - Unable to Display!",
                    MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        Else
            XtraMessageBox.Show(
                ErrMsg, "View Shot Data - Unable to Display!",
                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

        ' Stays Cancel on every path where the viewer never opened.
        Return DialogResult
    End Function

#End Region

#Region "   Signal Doc Processing Methods - Smoothing, Flattening "

    ''' <summary>
    ''' Replaces each sample with a LOWESS estimate fitted over sample indices 0 to
    ''' TotalDataPoints-1, not over time. Any exception ends the sub silently, leaving TraceData as
    ''' it was at that moment.
    ''' </summary>
    Friend Sub PerformSmoothingLOWESS(ByRef TraceData() As Double,
                                   ByVal TotalDataPoints As Integer,
                                   ByVal SmoothingPercentage As Single,
                       Optional ByVal FitOrder As Short = 1,
                       Optional ByVal SigmaAtWindowEnd As Double = 1.7,
                       Optional ByVal MinWindowSizeFraction As Double = 0.0,
                       Optional ByVal MinWindowSizeRange As Double = 0.0,
                       Optional ByVal MinPointsToUseCount As Integer = 0,
                       Optional ByVal ForceEqualNumSourcePtsOnEachSise As Boolean = False)

        ' Fewer than three points leaves the trace unchanged.
        If TotalDataPoints < 3 Then Return

        Dim lowessTest As SRS1Regression.Lowess
        Try
            lowessTest = New SRS1Regression.Lowess
            lowessTest.SetPassword("YOUR_SRS1_LICENSE_PASSWORD")
            lowessTest.FitOrder = CInt(FitOrder)
            lowessTest.SigmaAtWindowEnd = SigmaAtWindowEnd
            lowessTest.MinWindowSizeFraction = MinWindowSizeFraction
            lowessTest.MinWindowSizeRange = MinWindowSizeRange
            ' The percentage becomes a fraction; for example, 5 passes 0.05, which over 2000
            ' points is 100 points.
            lowessTest.MinPointsToUseFraction = CDbl(((SmoothingPercentage / 100.0) _
                                                ))
            lowessTest.MinPointsToUseCount = MinPointsToUseCount
            lowessTest.ForceEqualNumSourcePtsOnEachSise = ForceEqualNumSourcePtsOnEachSise

            ' X and Y are separate arrays from TraceData, so writing estimates back into TraceData
            ' below does not alter the source data the fit uses.
            Dim X((TotalDataPoints - 1)) As Double
            Dim Y((TotalDataPoints - 1)) As Double
            Dim Index32 As Integer

            For Index32 = 0 To TotalDataPoints - 1
                X(Index32) = CDbl(Index32)
                Y(Index32) = TraceData(Index32)
            Next

            ' All source points are set before any estimate is read, so every output point is
            ' fitted from the unsmoothed input.
            lowessTest.SetSourceData(X, Y)

            For Index32 = 0 To TotalDataPoints - 1
                TraceData(Index32) = lowessTest.GetLowessEst(CDbl(Index32))
            Next Index32

            ' Releases the fitter and work arrays before forcing a collection, since both arrays
            ' are TotalDataPoints long.
            lowessTest = Nothing
            X = Nothing
            Y = Nothing
            GC.Collect()
        Catch

        End Try
    End Sub

    ''' <summary>
    ''' Copies CopyLength elements from SourceArray at StartIndex into DestinationArray at
    ''' CopyIndex. When any index or length is out of range, it returns without copying and without
    ''' raising an error.
    ''' </summary>
    Friend Sub CopyTraceData(ByVal SourceArray() As Double,
                          ByRef DestinationArray() As Double,
                          ByVal CopyLength As Integer,
                          Optional ByVal StartIndex As Integer = 0,
                          Optional ByVal CopyIndex As Integer = 0)

        Dim SourceLowerBound As Integer = SourceArray.GetLowerBound(0)
        Dim SourceUpperBound As Integer = SourceArray.GetUpperBound(0)
        Dim DestinationLowerBound As Integer = DestinationArray.GetLowerBound(0)
        Dim DestinationUpperBound As Integer = DestinationArray.GetUpperBound(0)

        ' Both start positions must lie inside their arrays; for example, a StartIndex of 10 in an
        ' array of bounds 0 to 9 returns at once.
        If StartIndex < SourceLowerBound _
            Or StartIndex > SourceUpperBound _
                Then Return
        If CopyIndex < DestinationLowerBound _
            Or CopyIndex > DestinationUpperBound _
                Then Return
        ' The whole run must fit, so with source bounds 0 to 9, StartIndex 8 and CopyLength 3 end
        ' at index 10 and nothing is copied. A CopyLength of 0 passes these checks and copies
        ' nothing.
        If StartIndex + CopyLength - 1 > SourceUpperBound Then Return
        If CopyIndex + CopyLength - 1 > DestinationUpperBound Then Return

        ' ConstrainedCopy either copies the whole range or leaves the destination unchanged if it
        ' throws.
        Array.ConstrainedCopy(SourceArray, StartIndex, DestinationArray, CopyIndex, CopyLength)
    End Sub

    ''' <summary>
    ''' Sets the inclusive index range StartReference to EndReference to zero after clamping both
    ''' ends into 0 to TotalDataPoints-1. Expects TotalDataPoints of at least 1.
    ''' </summary>
    Friend Sub FlatLineSignal(ByRef TraceData() As Double,
                              ByVal StartReference As Integer,
                              ByVal EndReference As Integer,
                              ByVal TotalDataPoints As Integer)


        ' Clamping lets out-of-range references still flatten the part that overlaps the trace;
        ' for example, Start -5 and End 10 with 8 points become 0 and 7, clearing all 8 samples.
        Dim StartIndex As Integer = Math.Min(Math.Max(0, StartReference), TotalDataPoints - 1)
        Dim EndIndex As Integer = Math.Min(Math.Max(0, EndReference), TotalDataPoints - 1)

        ' A reversed range after clamping is a no-op rather than an error.
        If EndIndex < StartIndex Then Return

        ' Array.Clear sets the Double elements to 0.0, and the count is inclusive of EndIndex.
        Array.Clear(TraceData, StartIndex, EndIndex - StartIndex + 1)
    End Sub

    ''' <summary>
    ''' Resolves each end from a named anchor plus an offset in seconds converted to samples. An
    ''' unrecognised anchor string leaves that end at index 0, the same as "FIRST-POINT".
    ''' </summary>
    Friend Sub FlatLineSignal(ByRef TraceData() As Double,
                        ByVal strStartReference As String, ByVal StartOffsetSeconds As Single,
                        ByVal strEndReference As String, ByVal EndOffsetSeconds As Single,
                        ByVal TotalDataPoints As Integer,
                        Optional ByVal SamplesPerSecond As Single = 488.281,
                        Optional ByVal StartOfData As Integer = 0)


        Dim StartIndex As Integer = 0
        Select Case strStartReference
            Case "START-OF-DATA"
                StartIndex = StartOfData
            Case "FIRST-POINT"
                StartIndex = 0
            Case "LAST-POINT"
                StartIndex = TotalDataPoints - 1
        End Select
        ' CInt rounds the product to the nearest whole sample, so an offset of 0.25 s at 1000
        ' samples per second adds 250.
        StartIndex = StartIndex + CInt(StartOffsetSeconds * SamplesPerSecond)


        Dim EndIndex As Integer = 0
        Select Case strEndReference
            Case "START-OF-DATA"
                EndIndex = StartOfData
            Case "FIRST-POINT"
                EndIndex = 0
            Case "LAST-POINT"
                EndIndex = TotalDataPoints - 1
        End Select
        ' For example, start "START-OF-DATA" with StartOfData 120 and offset 0, and end
        ' "LAST-POINT" with -0.5 s at 1000 samples per second over 5000 points, give 120 and 4999
        ' - 500 = 4499. Samples 120 to 4499 are then cleared.
        EndIndex = EndIndex + CInt(EndOffsetSeconds * SamplesPerSecond)

        ' Range clamping and reversed-range handling are left to the integer overload.
        FlatLineSignal(TraceData, StartIndex, EndIndex, TotalDataPoints)
    End Sub

    ''' <summary>
    ''' Runs the noise-reduction stages on TraceData in a fixed order, each one skipped when its
    ''' bool flag is False. The prefixed parameters, such as PSS_, RABN_ and RKG1_, belong only to
    ''' the stage with the matching flag.
    ''' </summary>
    Friend Sub BackgroundNoiseReduction(ByVal OriginalPoints() As Double,
                                        ByRef TraceData() As Double,
                                        ByVal TotalDataPoints As Integer,
                                        Optional ByVal boolPreserveSinusSignatures As Boolean = True,
                                        Optional ByVal PSS_VectorSize As Short = 512S,
                                        Optional ByVal PSS_AdvanceSize As Short = 256S,
                                        Optional ByVal PSS_boolEnforceMinimumValleyPercentage As Boolean = True,
                                        Optional ByVal PSS_MinimumPeakPercentage As Single = 90.0F,
                                        Optional ByVal PSS_MinimumValleyPercentage As Single = 50.0F,
                                        Optional ByVal boolReduceAverageBackgroundNoise As Boolean = True,
                                        Optional ByVal RABN_boolLevelAroundZeroLine As Boolean = False,
                                        Optional ByVal RABN_VectorSize As Short = 512S,
                                        Optional ByVal RABN_AdvanceSize As Short = 256S,
                                        Optional ByVal RABN_MinLevelPercentage As Single = 50.0F,
                                        Optional ByVal boolReduceSideLobesNoise As Boolean = True,
                                        Optional ByVal RSLN_boolLevelAroundZeroLine As Boolean = False,
                                        Optional ByVal RSLN_VectorSize As Short = 512S,
                                        Optional ByVal RSLN_AdvanceSize As Short = 256S,
                                        Optional ByVal RSLN_MinLevelPercentage As Single = 50.0F,
                                        Optional ByVal boolRadioKnobGaining1 As Boolean = True,
                                        Optional ByVal RKG1_ReScaleMax As Double = 32767,
                                        Optional ByVal RKG1_boolLevelAroundZeroLine As Boolean = False,
                                        Optional ByVal RKG1_boolRescale As Boolean = False,
                                        Optional ByVal RKG1_SearchStartIndex As Integer = 0,
                                        Optional ByVal RKG1_boolAdjustDataBeforeFirstMax As Boolean = False,
                                        Optional ByVal RKG1_boolCutoffAtZero As Boolean = False,
                                        Optional ByVal RKG1_boolExtrapolateGainBeyondSecondHalfMax As Boolean = False,
                                        Optional ByVal boolReduceNoiseAmplitudeFiltering As Boolean = True,
                                        Optional ByVal RNAF_boolLevelAroundZeroLine As Boolean = False,
                                        Optional ByVal RNAF_MinLevelPercentage As Single = 15.0,
                                        Optional ByVal boolRemoveStrandedHalfSinusoids As Boolean = True,
                                        Optional ByVal RSHS_boolUseMinimumThreshold As Boolean = True,
                                        Optional ByVal RSHS_MinimumThresholdPercentage As Single = 75.0F,
                                        Optional ByVal boolRemoveReverseSinusSignatures As Boolean = False,
                                        Optional ByVal boolTruncateTripleHeadedSinusSignatures As Boolean = False,
                                        Optional ByVal boolRestoreSinusoidHalves As Boolean = True,
                                        Optional ByVal RSH_boolUseOriginalPoints As Boolean = False,
                                        Optional ByVal boolRadioKnobGaining2 As Boolean = True,
                                        Optional ByVal RKG2_ReScaleMax As Double = 32767,
                                        Optional ByVal RKG2_boolLevelAroundZeroLine As Boolean = False,
                                        Optional ByVal RKG2_boolRescale As Boolean = False,
                                        Optional ByVal RKG2_SearchStartIndex As Integer = 0,
                                        Optional ByVal RKG2_boolAdjustDataBeforeFirstMax As Boolean = False,
                                        Optional ByVal RKG2_boolCutoffAtZero As Boolean = False,
                                        Optional ByVal RKG2_boolExtrapolateGainBeyondSecondHalfMax As Boolean = False)

        ' The copy has an upper bound of cstMaximumSignalPoints. If TotalDataPoints exceeds
        ' cstMaximumSignalPoints + 1, CopyTraceData returns without copying and TraceCopy stays
        ' all zeros.
        Dim TraceCopy(cstMaximumSignalPoints) As Double
        CopyTraceData(TraceData, TraceCopy, TotalDataPoints)
        ' From here on, TraceCopy is passed as a second array alongside TraceData to this call and
        ' to every later stage that takes it.
        MakePeaksAndValleysData(TraceCopy, TraceData, TotalDataPoints, True)

        ' Three stages run on TraceData alone: average background noise, side lobes and amplitude
        ' filtering. The stages before and after them also receive TraceCopy.
        If boolPreserveSinusSignatures Then PreserveSinusSignatures(TraceCopy, TraceData, TotalDataPoints,
            PSS_VectorSize,
            PSS_AdvanceSize,
            PSS_boolEnforceMinimumValleyPercentage,
            PSS_MinimumPeakPercentage,
            PSS_MinimumValleyPercentage)


        If boolReduceAverageBackgroundNoise Then ReduceAverageBackgroundNoise(TraceData, TotalDataPoints,
                                      RABN_boolLevelAroundZeroLine,
                                      RABN_VectorSize,
                                      RABN_AdvanceSize,
                                      RABN_MinLevelPercentage)


        If boolReduceSideLobesNoise Then ReduceSideLobesNoise(TraceData, TotalDataPoints,
                          RSLN_boolLevelAroundZeroLine,
                          RSLN_VectorSize,
                          RSLN_AdvanceSize,
                          RSLN_MinLevelPercentage)


        ' RadioKnobGaining runs twice with independent settings: this first pass comes after
        ' side-lobe reduction, and the second comes after the sinusoid clean-up stages.
        If boolRadioKnobGaining1 Then RadioKnobGaining(RKG1_ReScaleMax,
                      TraceData, TotalDataPoints,
                      RKG1_boolLevelAroundZeroLine,
                      RKG1_boolRescale,
                      RKG1_SearchStartIndex,
                      RKG1_boolAdjustDataBeforeFirstMax,
                      RKG1_boolCutoffAtZero,
                      RKG1_boolExtrapolateGainBeyondSecondHalfMax)


        If boolReduceNoiseAmplitudeFiltering Then ReduceNoiseAmplitudeFiltering(TraceData, TotalDataPoints,
                                    RNAF_boolLevelAroundZeroLine,
                                    RNAF_MinLevelPercentage)


        If boolRemoveStrandedHalfSinusoids Then RemoveStrandedHalfSinusoids(TraceCopy, TraceData, TotalDataPoints,
                    RSHS_boolUseMinimumThreshold,
                    RSHS_MinimumThresholdPercentage)


        If boolRemoveReverseSinusSignatures Then RemoveReverseSinusSignatures(TraceCopy, TraceData, TotalDataPoints)
        If boolTruncateTripleHeadedSinusSignatures Then TruncateTripleHeadedSignatures(TraceCopy, TraceData, TotalDataPoints)
        ' Only this stage receives OriginalPoints, together with a flag saying whether to use
        ' them.
        If boolRestoreSinusoidHalves Then RestoreSinusoidHalves(OriginalPoints, RSH_boolUseOriginalPoints, TraceCopy, TraceData, TotalDataPoints)


        ' This second gain pass is the last stage, so its settings decide the final amplitude of
        ' TraceData when it is enabled.
        If boolRadioKnobGaining2 Then RadioKnobGaining(RKG2_ReScaleMax,
                     TraceData, TotalDataPoints,
                     RKG2_boolLevelAroundZeroLine,
                     RKG2_boolRescale,
                     RKG2_SearchStartIndex,
                     RKG2_boolAdjustDataBeforeFirstMax,
                     RKG2_boolCutoffAtZero,
                     RKG2_boolExtrapolateGainBeyondSecondHalfMax)


        ' Only the first TotalDataPoints elements are zeroed before the copy is released and a
        ' collection is forced.
        Array.Clear(TraceCopy, 0, TotalDataPoints)
        TraceCopy = Nothing
        GC.Collect()
    End Sub

#End Region

End Module
