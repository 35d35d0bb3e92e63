''' <summary>
''' Runs batch operations over the shots ticked SELECTED in a grid. For each shot it rereads the
''' file, recomputes one group of analysis results, writes them into the grid row and rewrites the
''' whole file. Each public batch routine counts the selected rows, shows an abortable progress form
''' and unlocks the grid columns its worker writes. It then calls a private single-row worker for
''' each selected row and locks the columns again. Every worker follows one path: validate and parse
''' the file, compute, update the DataRow, copy SELECTED into IncludeShot, rebuild the file bytes
''' and overwrite the file, showing a warning instead of throwing when something fails. Because
''' every worker reparses from disk, a later step in the same pass sees what an earlier step just
''' saved, and the peak-based and SmartShot batches rely on this when they auto-detect missing
''' starts and kicks first.
''' </summary>
Module modBatchProcessing

    ''' <summary>
    ''' Groups start-detection, kick-detection and gas-property values with per-shot signal buffers.
    ''' The SK- and AG-suffixed fields mirror the parameters that DetectFluidKicksSK and
    ''' DetectFluidKicksAG take. The array fields start as Nothing and have to be sized before
    ''' anything is stored in them.
    ''' </summary>
    Friend Structure BatchOptionsStructure
        ''' <summary>
        ''' Fields declared with Dim inside a Structure are public, so any code that can see the
        ''' structure can read and write these directly.
        ''' </summary>
        Dim DetectDataStart As Boolean
        Dim strDetectionMethod As String
        Dim LoudestNoiseWindowSeconds As Double
        Dim FixedLocationSeconds As Double
        Dim DetectFluidKick As Boolean
        Dim strKickDetectionMethod As String
        ''' <summary>
        ''' The SK group from here down to strWorkBackTraceNameSK lines up with the IgnoreSeconds,
        ''' PercentOfMax and work-back parameters of the SK kick worker.
        ''' </summary>
        Dim IgnoreSecondsSK As Double
        Dim PercentOfMaxSK As Double
        Dim boolWorkBackToZeroSK As Boolean
        Dim strWorkBackTraceNameSK As String
        ''' <summary>
        ''' The AG group repeats the SK layout and adds PeakMultiple, SignificantPeakPercentAG and
        ''' LookAheadSecondsAG, which match the extra arguments of the autogained kick worker.
        ''' </summary>
        Dim IgnoreSecondsAG As Double
        Dim PercentOfMaxAG As Double
        Dim boolWorkBackToZeroAG As Boolean
        Dim strWorkBackTraceNameAG As String
        ''' <summary>
        ''' Short, like the PeakMultipleAG parameter it mirrors, so a value above 32,767 cannot be
        ''' held here.
        ''' </summary>
        Dim PeakMultiple As Short
        Dim SignificantPeakPercentAG As Double
        Dim LookAheadSecondsAG As Double
        Dim PerformAcousticVelocityCount As Boolean
        Dim AtmosphericPressure As Double
        Dim WellheadTemperature As Double
        Dim WellheadPressure As Double
        Dim TempGradientImperial As Double
        Dim GasSpecificGravity As Double
        Dim CriticalTemperature As Double
        Dim CriticalPressure As Double
        Dim TravelTime As Double
        ''' <summary>
        ''' Integer, like AnalysisInfo.DataStart, which the SmartShot code adds to other sample
        ''' offsets to form array indexes.
        ''' </summary>
        Dim DataStart As Integer
        Dim SamplingRate As Double
        ''' <summary>
        ''' Sized later to the signal-buffer length; TotalDataPoints records how many leading
        ''' entries hold real samples.
        ''' </summary>
        Dim DataPoints() As Double
        Dim AutoGained() As Double
        Dim TotalDataPoints As Integer
        Dim SKFilteredData() As Double
        ''' <summary>
        ''' Visual Basic structures cannot declare a parameterless Sub New, so this constructor
        ''' takes a flag. Only DetectDataStart is set; every other field keeps its default of 0,
        ''' False or Nothing.
        ''' </summary>
        Public Sub New(ByVal boolProcessStarts As Boolean)
            DetectDataStart = boolProcessStarts
        End Sub
    End Structure

    ''' <summary>
    ''' Re-detects the start of data for one shot file and saves it. The file is parsed and the raw
    ''' samples are massaged three ways by VisualizeData; DetermineStartOfData then picks the new
    ''' start, and return time and fixed calliper count are rebuilt from it while every later count
    ''' is reset. Only the grid row at SelectedRowHandle and the file at strCurrentFilePath change.
    ''' Nothing happens when the handle is not a data row or the view has no columns.
    ''' </summary>
    Private Sub MarkStart_SingleRow(ByRef GridView1 As DevExpress.XtraGrid.Views.Grid.GridView, _
                                   ByVal strCurrentFilePath As String, _
                                   ByVal SelectedRowHandle As Integer, _
                                   ByVal strDetectionMethod As String, _
                                   ByVal LoudestNoiseWindowSeconds As Double, _
                                   ByVal FixedLocationSeconds As Double, _
                                   ByVal IgnoreBeginningSeconds As Double)
        ' This first instance is replaced at the next assignment inside the If, so only a shot
        ' that passes the row check gets a filled structure.
        Dim ShotFileInfo As New GARLAVIO.ShotFileInfo_type
        ' strErrorMessage starts empty and is read after IsValidFileNRT; any text in it afterwards
        ' blocks parsing and becomes the warning shown to the user.
        Dim strErrorMessage As String = ""
        ' Holds the whole file as read, and later the rebuilt file that replaces it on disk.
        Dim newFileBytes() As Byte = Nothing
        ' And is the non-short-circuit operator, so both sides are always evaluated; both are
        ' plain property reads. A handle that is not a data row, such as a group row, skips the
        ' shot silently with no message.
        If GridView1.IsDataRow(SelectedRowHandle) = True And GridView1.Columns.Count > 0 Then
            ShotFileInfo = New GARLAVIO.ShotFileInfo_type
            ShotFileInfo.FileName = strCurrentFilePath
            ' The returned bytes are the whole file. Nothing, an empty array or a message each
            ' lead to one of the warning branches instead of parsing.
            newFileBytes = IsValidFileNRT(ShotFileInfo.FileName, strErrorMessage)
            If newFileBytes IsNot Nothing Then
                ' Both checks must pass. An empty array or any text in strErrorMessage goes to the
                ' Else warning, and no file is written.
                If newFileBytes.Length > 0 And strErrorMessage.Length = 0 Then
                    ' ParseFileBytes fills ShotFileInfo in place from the bytes, so DataSamples,
                    ' ShotHeader and the stored AnalysisInfo, including FluidKick and the
                    ' ten-collar spacings used below, all come from what is on disk now.
                    ParseFileBytes(newFileBytes, ShotFileInfo, True)
                    '###################################################################
                    '## get the variables required for this function...
                    Dim HoleSamplingRate As Single = Math.Round(Convert.ToSingle(ShotFileInfo.ShotHeader.SampleRate) / 1000, 3)
                    ' HoleSamplingRate, just above, is the header SampleRate over 1000 rounded to
                    ' three places, e.g. 2500 becomes 2.5. The same value feeds VisualizeData,
                    ' DetermineStartOfData and CalcReturnTime. DataSize is the real sample count.
                    Dim DataSize As Integer = ShotFileInfo.DataSamples.Length

                    ' Each buffer has cstMaximumSignalPoints + 1 slots, because a VB array bound
                    ' is the last index. Only the first DataSize slots are filled, so a shot with
                    ' more samples than that would raise IndexOutOfRangeException in the copy loop
                    ' below.
                    Dim AutoAveragedData(cstMaximumSignalPoints) As Double
                    Dim InAveragedData(cstMaximumSignalPoints) As Double
                    Dim StartOfDataData(cstMaximumSignalPoints) As Double
                    Dim InSignal(cstMaximumSignalPoints) As Double
                    ' Copies the samples into a Double buffer of the fixed size the processing
                    ' routines are called with; the tail past DataSize stays 0.
                    For i As Integer = 0 To DataSize - 1
                        InSignal(i) = ShotFileInfo.DataSamples(i)
                    Next
                    ' Each VisualizeData call reads InSignal and is given a fresh buffer, labelled
                    ' with a massage-method name from settings. The Raw Signal label goes with the
                    ' buffer named AutoAveragedData, and the Auto Averaged label goes with
                    ' InAveragedData.
                    VisualizeData(InSignal, AutoAveragedData, DataSize, "Raw Signal - " & My.Settings.DataMassageMethod_RawSignal, HoleSamplingRate, 0, "")
                    VisualizeData(InSignal, InAveragedData, DataSize, "Auto Averaged - " & My.Settings.DataMassageMethod_AutoAveraged, HoleSamplingRate, 0, "")
                    ' The last argument pair is 0 and an empty string in all three calls, so none
                    ' of these buffers is prepared relative to an existing start.
                    VisualizeData(InSignal, StartOfDataData, DataSize, "Start of Data - " & My.Settings.DataMassageMethod_StartOfData, HoleSamplingRate, 0, "")

                    ' The new start replaces the parsed one in AnalysisInfo. FluidKick is left as
                    ' read from the file, so the tests below compare the fresh start with the
                    ' stored kick.
                    ShotFileInfo.AnalysisInfo.DataStart = DetermineStartOfData(HoleSamplingRate, AutoAveragedData, StartOfDataData, DataSize)
                    ' Return time is computed only when the kick lies after the start. Otherwise,
                    ' including a file whose kick is still 0, it is stored as 0.0, which
                    ' PerformAVelCalc_SingleRow later turns into an acoustic velocity count of 0.
                    If ShotFileInfo.AnalysisInfo.FluidKick > ShotFileInfo.AnalysisInfo.DataStart Then
                        ShotFileInfo.AnalysisInfo.ReturnTime = CalcReturnTime(ShotFileInfo.AnalysisInfo.DataStart, ShotFileInfo.AnalysisInfo.FluidKick, HoleSamplingRate)
                    Else
                        ShotFileInfo.AnalysisInfo.ReturnTime = 0.0
                    End If

                    ' The fixed calliper count scales the start-to-kick width by ten collars per
                    ' stored spacing width. Equal spacings would divide by zero, so they give 0.0.
                    ' Example: start 500, kick 8500 and spacings 1000 and 1800 give 8000 / 800 *
                    ' 10 = 100.000.
                    If ShotFileInfo.AnalysisInfo.StartTenCollarSpacing <> ShotFileInfo.AnalysisInfo.EndTenCollarSpacing Then
                        ' Math.Abs makes the order of the two spacing ends irrelevant, and the
                        ' result is rounded to three decimals.
                        ShotFileInfo.AnalysisInfo.FixedCalliperCount = Math.Round(CDbl(ShotFileInfo.AnalysisInfo.FluidKick - ShotFileInfo.AnalysisInfo.DataStart) / CDbl(Math.Abs(ShotFileInfo.AnalysisInfo.EndTenCollarSpacing - ShotFileInfo.AnalysisInfo.StartTenCollarSpacing)) * 10, 3)
                    Else
                        ShotFileInfo.AnalysisInfo.FixedCalliperCount = 0.0
                    End If

                    ' Every other count depends on the start and kick, so they are cleared here
                    ' rather than left describing the old start. Both the grid and the rewritten
                    ' file receive these zeros.
                    ShotFileInfo.AnalysisInfo.AcousticVelocityCount = 0.0
                    ShotFileInfo.AnalysisInfo.RollingCalliperCount = 0.0
                    ShotFileInfo.AnalysisInfo.PeakBasedCount = 0.0
                    ShotFileInfo.AnalysisInfo.EventBasedJointCount = 0.0
                    ShotFileInfo.AnalysisInfo.AutoDetectedDepthCount = 0.0
                    ShotFileInfo.AnalysisInfo.AutoDetectedDepthSpacingCoverage = 0.0
                    ShotFileInfo.AnalysisInfo.AutoDetectedDepthAverageHits = 0.0
                    ShotFileInfo.AnalysisInfo.AutoDetectedDepthSpreadUniformity = 0.0
                    ' An empty string, not Nothing, so the CONFIDENCE LEVEL column receives blank
                    ' text.
                    ShotFileInfo.AnalysisInfo.AutoDetectedDepthConfidenceLevel = ""
                    ' ReDim to -1 makes an empty array, which the next line replaces with Nothing.
                    ' CreateBinaryFileBytesNRT is therefore handed Nothing for the points.
                    ReDim ShotFileInfo.CalliperPoints(-1)
                    ShotFileInfo.CalliperPoints = Nothing
                    ' Erase sets each local array to Nothing, so the forced GC.Collect can reclaim
                    ' these large buffers before the next shot in a batch is loaded.
                    Erase InSignal
                    Erase InAveragedData
                    Erase StartOfDataData
                    Erase AutoAveragedData
                    GC.Collect()
                    '## replace column values...
                    Dim tmpRow As System.Data.DataRow = GridView1.GetDataRow(SelectedRowHandle)
                    ' The row is written through its DataRow, so the calling batch must first set
                    ' these columns' ReadOnly to False, as DetectStarts and the auto-detect paths
                    ' of the peak-based and SmartShot batches do. Assigning to a read-only
                    ' DataColumn raises ReadOnlyException.
                    tmpRow.Item("START OF DATA") = ShotFileInfo.AnalysisInfo.DataStart
                    tmpRow.Item("RETURN TIME (seconds)") = ShotFileInfo.AnalysisInfo.ReturnTime
                    tmpRow.Item("FIXED CALLIPER COUNT") = ShotFileInfo.AnalysisInfo.FixedCalliperCount
                    tmpRow.Item("ACOUSTIC VELOCITY COUNT") = ShotFileInfo.AnalysisInfo.AcousticVelocityCount
                    tmpRow.Item("ROLLING CALLIPER COUNT") = ShotFileInfo.AnalysisInfo.RollingCalliperCount
                    tmpRow.Item("PEAK-BASED COUNT") = ShotFileInfo.AnalysisInfo.PeakBasedCount
                    tmpRow.Item("EVENT-BASED COUNT") = ShotFileInfo.AnalysisInfo.EventBasedJointCount
                    tmpRow.Item("SMART-SHOT COUNT") = ShotFileInfo.AnalysisInfo.AutoDetectedDepthCount
                    tmpRow.Item("SPACING COVERAGE (%)") = ShotFileInfo.AnalysisInfo.AutoDetectedDepthSpacingCoverage
                    tmpRow.Item("AVERAGE HITS (%)") = ShotFileInfo.AnalysisInfo.AutoDetectedDepthAverageHits
                    tmpRow.Item("SPREAD UNIFORMITY (%)") = ShotFileInfo.AnalysisInfo.AutoDetectedDepthSpreadUniformity
                    tmpRow.Item("CONFIDENCE LEVEL") = ShotFileInfo.AnalysisInfo.AutoDetectedDepthConfidenceLevel

                    '## make sure we don't lose the current "select" status of the row...
                    ShotFileInfo.AnalysisInfo.IncludeShot = tmpRow.Item("SELECTED")
                    '###################################################################
                ' Runs only for a parsed file. The shot file is replaced whole
                ' (append False). A failure shows a warning and returns normally, so a batch
                ' continues with the next shot.
                Try
                    '===================================================================
                    '## reconstruct the lst byte array to save to disk...
                    newFileBytes = CreateBinaryFileBytesNRT(ShotFileInfo.DeviceInfo, _
                                                               ShotFileInfo.Coefficients, _
                                                               ShotFileInfo.ShotHeader, _
                                                               ShotFileInfo.JustShotDataBytes, _
                                                               ShotFileInfo.DataSamples, _
                                                               True, _
                                                               ShotFileInfo.AnalysisInfo, _
                                                               True, _
                                                               ShotFileInfo.CalliperPoints)
                    '## try to create the updated *.LST file for this shot...
                    My.Computer.FileSystem.WriteAllBytes(ShotFileInfo.FileName, _
                                                         newFileBytes, _
                                                         False)
                Catch ex As Exception
                    ' Any exception from rebuilding or writing is turned into a message. The grid
                    ' row was updated before the save, so after a failure the row shows the new
                    ' values while the file keeps its previous contents.
                    strErrorMessage = String.Format("Unable to update file ({0})!", ShotFileInfo.FileName) & vbNewLine & vbNewLine & ex.Message
                    ' The modal box pauses the batch until it is dismissed; control then returns
                    ' to the caller's loop, which moves on to the next selected row.
                    DevExpress.XtraEditors.XtraMessageBox.Show(strErrorMessage, "Update failed!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End Try
                Else
                    ' Reached when the file bytes are empty or IsValidFileNRT set a message. The
                    ' title carries the file path, and neither the row nor the file changes.
                    DevExpress.XtraEditors.XtraMessageBox.Show(strErrorMessage, String.Format("{0} - Problem opening data file!", ShotFileInfo.FileName), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            Else
                ' Reached only when IsValidFileNRT returns Nothing; its reason is shown. Nothing
                ' in the grid or on disk changes for this shot.
                DevExpress.XtraEditors.XtraMessageBox.Show(strErrorMessage, String.Format("{0} - Problem opening data file!", ShotFileInfo.FileName), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Recomputes only the peak-based count of one shot. Inside a structAcousticSignal the stored
    ''' samples are rescaled, gained, band-pass filtered, smoothed and reduced to peaks, and then
    ''' CalcPeakBasedCount reads the whole structure. Start and kick come from the file as saved, so
    ''' any start or kick detection has to save first. The other stored counts and the calliper
    ''' points go back to disk unchanged, and the filter ID is recorded with the result.
    ''' </summary>
    Private Sub CalcPeakBasedCount_SingleRow(ByRef GridView1 As DevExpress.XtraGrid.Views.Grid.GridView, _
                                   ByVal strCurrentFilePath As String, _
                                   ByVal SelectedRowHandle As Integer, _
                                   ByVal boolAutoDetectStarts As Boolean, _
                                   ByVal boolAutoDetectKicks As Boolean, _
                                   ByVal strFIRFilterVectorID As String)
        ' Replaced inside the row check; only the second instance is filled by ParseFileBytes.
        Dim ShotFileInfo As New GARLAVIO.ShotFileInfo_type
        Dim strErrorMessage As String = ""
        Dim newFileBytes() As Byte = Nothing
        ' The same non-short-circuit row check as the other workers; a failing check writes
        ' nothing and shows nothing.
        If GridView1.IsDataRow(SelectedRowHandle) = True And GridView1.Columns.Count > 0 Then
            ShotFileInfo = New GARLAVIO.ShotFileInfo_type
            ShotFileInfo.FileName = strCurrentFilePath
            ' IsValidFileNRT supplies the whole file's bytes and any reason for rejection through
            ' strErrorMessage.
            newFileBytes = IsValidFileNRT(ShotFileInfo.FileName, strErrorMessage)
            If newFileBytes IsNot Nothing Then
                If newFileBytes.Length > 0 And strErrorMessage.Length = 0 Then
                    ' After parsing, AnalysisInfo holds the start and kick saved by any detection
                    ' step that ran earlier in this batch pass.
                    ParseFileBytes(newFileBytes, ShotFileInfo, True)
                    '###################################################################
                    '## get the variables required for this function...
                    Dim AcousticSignalInfo As New GARLAVIO.structAcousticSignal
                    Dim i As Integer = 0
                    Dim n As Short = 0

                    ' Start and kick are copied from the parsed file so that CalcPeakBasedCount
                    ' receives them inside the same structure as the signal buffers.
                    AcousticSignalInfo.DataStart = ShotFileInfo.AnalysisInfo.DataStart
                    AcousticSignalInfo.FluidKick = ShotFileInfo.AnalysisInfo.FluidKick
                    Dim j As Integer = 0

                    ' Each ReDim gives cstMaximumSignalPoints + 1 zeros. Every stage writes into
                    ' its own buffer, so the earlier stages are still intact when
                    ' CalcPeakBasedCount receives the structure.
                    ReDim AcousticSignalInfo.DataPoints(GARLAVIO.cstMaximumSignalPoints)
                    ReDim AcousticSignalInfo.AutoAveragedData(GARLAVIO.cstMaximumSignalPoints)                 '## *** NOTE *** the "AutoAveraged()" array ***makes up*** (or defines) the width (in time) of our data
                    ReDim AcousticSignalInfo.CollarFilteredData(GARLAVIO.cstMaximumSignalPoints)

                    ReDim AcousticSignalInfo.PeaksOnlyData(GARLAVIO.cstMaximumSignalPoints)
                    ReDim AcousticSignalInfo.StartFilteredData(GARLAVIO.cstMaximumSignalPoints)
                    ' TotalDataPoints is the true sample count. Every stage below is given this
                    ' count rather than the buffer size, and the copy fails with
                    ' IndexOutOfRangeException if it exceeds the buffers.
                    AcousticSignalInfo.TotalDataPoints = ShotFileInfo.DataSamples.Length
                    For i = 0 To AcousticSignalInfo.TotalDataPoints - 1
                        AcousticSignalInfo.DataPoints(i) = ShotFileInfo.DataSamples(i)
                    Next

                    ' ReScaleValues works in place on DataPoints. The same 32767 first argument is
                    ' passed to every later stage here and in the other workers.
                    ReScaleValues(32767, _
                                  AcousticSignalInfo.DataPoints, _
                                  AcousticSignalInfo.TotalDataPoints)


                    ' The gain is applied to a copy, so DataPoints keeps the rescaled but ungained
                    ' samples. Only the first TotalDataPoints values are copied, leaving the zero
                    ' tail untouched.
                    Array.Copy(AcousticSignalInfo.DataPoints, 0, AcousticSignalInfo.AutoAveragedData, 0, AcousticSignalInfo.TotalDataPoints)
                    ' RadioKnobGaining changes AutoAveragedData in place. The flag arguments are
                    ' identical in CalcSmartShotCount_SingleRow and DetectFluidKickAG_SingleRow,
                    ' so all three paths gain the signal the same way.
                    RadioKnobGaining(32767, _
                                     AcousticSignalInfo.AutoAveragedData, _
                                     AcousticSignalInfo.TotalDataPoints, True, True, 0, False, False, False)

                    '## bandpass filtering should be the only step in the process to change the total width (in time) of the data...
                    ApplyBandPassFilter(AcousticSignalInfo.AutoAveragedData, AcousticSignalInfo.CollarFilteredData, 32767, strFIRFilterVectorID)

                    ' The rolling average smooths the filtered buffer in place before peaks are
                    ' taken. AutoAveragedData is not smoothed on this path, although the SmartShot
                    ' path does smooth it.
                    RollingAverage(32767, AcousticSignalInfo.CollarFilteredData, AcousticSignalInfo.TotalDataPoints)

                    ' Peaks are extracted from the smoothed CollarFilteredData into PeaksOnlyData,
                    ' with the same False flag the SmartShot path uses.
                    MakePeaksOnlyData(AcousticSignalInfo.CollarFilteredData, _
                                      AcousticSignalInfo.PeaksOnlyData, _
                                      AcousticSignalInfo.TotalDataPoints, False)
                    '###################################################################
                    ShotFileInfo.AnalysisInfo.FilterName = strFIRFilterVectorID
                    ' Rounded to three decimals. FilterName was set just above, so the saved file
                    ' records which filter vector produced this count.
                    ShotFileInfo.AnalysisInfo.PeakBasedCount = Math.Round(CalcPeakBasedCount(AcousticSignalInfo), 3)

                    '## replace column values...
                    Dim tmpRow As System.Data.DataRow = GridView1.GetDataRow(SelectedRowHandle)
                    ' Only this column changes, so PerformPeakBasedCounts must have unlocked
                    ' PEAK-BASED COUNT. The rest of AnalysisInfo is written back to disk as
                    ' parsed.
                    tmpRow.Item("PEAK-BASED COUNT") = ShotFileInfo.AnalysisInfo.PeakBasedCount
                    '## make sure we don't lose the current "select" status of the row...
                    ShotFileInfo.AnalysisInfo.IncludeShot = tmpRow.Item("SELECTED")
                    '###################################################################
                Try
                    '===================================================================
                    '## reconstruct the lst byte array to save to disk...
                    newFileBytes = CreateBinaryFileBytesNRT(ShotFileInfo.DeviceInfo, _
                                                               ShotFileInfo.Coefficients, _
                                                               ShotFileInfo.ShotHeader, _
                                                               ShotFileInfo.JustShotDataBytes, _
                                                               ShotFileInfo.DataSamples, _
                                                               True, _
                                                               ShotFileInfo.AnalysisInfo, _
                                                               True, _
                                                               ShotFileInfo.CalliperPoints)
                    '## try to create the updated *.LST file for this shot...
                    My.Computer.FileSystem.WriteAllBytes(ShotFileInfo.FileName, _
                                                         newFileBytes, _
                                                         False)
                Catch ex As Exception
                    ' A failed rebuild or write only produces this message. The grid row has
                    ' already received the new count, while the file keeps what it had.
                    strErrorMessage = String.Format("Unable to update file ({0})!", ShotFileInfo.FileName) & vbNewLine & vbNewLine & ex.Message
                    ' After the box is dismissed the method returns normally, so the batch loop
                    ' goes on to the next shot.
                    DevExpress.XtraEditors.XtraMessageBox.Show(strErrorMessage, "Update failed!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End Try
                Else
                    ' The file opened but was empty or IsValidFileNRT set a message; nothing is
                    ' computed or saved.
                    DevExpress.XtraEditors.XtraMessageBox.Show(strErrorMessage, String.Format("{0} - Problem opening data file!", ShotFileInfo.FileName), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            Else
                ' IsValidFileNRT returned Nothing; the message it set is shown, and the row and
                ' file stay as they were.
                DevExpress.XtraEditors.XtraMessageBox.Show(strErrorMessage, String.Format("{0} - Problem opening data file!", ShotFileInfo.FileName), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Batch entry for peak-based counts. For each SELECTED row it first repairs a missing start
    ''' (START OF DATA of 0 or less) or kick (FLUID KICK not after the start) when the matching flag
    ''' is set, using detection settings from My.Settings, and then computes the peak-based count.
    ''' Each step saves the shot file before the next one reparses it, so the count uses any freshly
    ''' detected start and kick. The run ends early, after the current shot, when the progress
    ''' form's abort flag is set.
    ''' </summary>
    Friend Sub PerformPeakBasedCounts(ByVal f As dxfrmStartup, _
                            ByRef data As System.Data.DataTable, _
                            ByRef GridView1 As DevExpress.XtraGrid.Views.Grid.GridView, _
                            ByVal strCurrentFolderPath As String, _
                            ByVal boolAutoDetectStarts As Boolean, _
                            ByVal boolAutoDetectKicks As Boolean, _
                             ByVal strFIRFilterVectorID As String)

        ' One index serves both passes. Row handles 0 to DataRowCount - 1 are the view's data rows
        ' in display order, so rows hidden by a filter are never visited.
        Dim i As Integer
        Dim tmpRow As System.Data.DataRow

        ' The progress form is created only when at least one row is selected.
        Dim pp As dxfrmProgress

        '## count how many rows are "checked" as selected...
        Dim intCheckedCount As UShort = 0
        ' The first pass only counts selected rows to size the progress bar; no file is opened
        ' here.
        For i = 0 To GridView1.DataRowCount - 1
            If GridView1.IsDataRow(i) Then
                tmpRow = GridView1.GetDataRow(i)
                ' The same SELECTED test gates the second pass, so both passes agree on the count
                ' unless the grid changes in between.
                If tmpRow.Item("SELECTED") = True Then
                    ' A UShort counter, so more than 65,535 selected rows would raise an
                    ' OverflowException, since VB checks integer overflow by default.
                    intCheckedCount = intCheckedCount + 1
                End If
            End If
        Next i

        '## if no rows were "checked"...tell the user, and exit...
        If intCheckedCount = 0 Then
            ' With no row selected, nothing is unlocked, shown or written.
            DevExpress.XtraEditors.XtraMessageBox.Show("There are no Shots that are SELECTED!", "Mark Starts-of-Data", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' The form is shown modelessly, owned by f. The loop keeps running on the UI thread, and
        ' only the DoEvents calls let the form repaint and register the Abort button.
        pp = New dxfrmProgress
        pp.sbtnAbort.Visible = True
        ' The wait image and the visible Abort button are set before Show, so the form appears
        ' complete.
        pp.picWait.Image = My.Resources.wormcogs

        '## let the user know what we're doing...
        pp.lcProgressMessage.Text = "Calculating Peak-Based Count(s)..."
        pp.lcSubMessage.Text = ""
        pp.pbcShowProgress.Properties.Minimum = 0
        ' Maximum is the selected count and Position is later set to the number of shots finished,
        ' so the bar fills exactly when every selected shot is done.
        pp.pbcShowProgress.Properties.Maximum = intCheckedCount
        pp.pbcShowProgress.Position = 0
        ' DoEvents before and after Show flushes pending paint messages, so the form is drawn
        ' before the first, possibly long, shot starts.
        Application.DoEvents()
        pp.Show(f)
        pp.Refresh()
        Application.DoEvents()

        ' Elapsed seconds are shown as ElapsedMilliseconds divided by 1000 with integer division,
        ' so 2,999 ms shows as 2.
        Dim sw1 As Stopwatch = New Stopwatch
        sw1.Reset()
        sw1.Start()

        '## set the relevant columns to "we can write" status...
        data.Columns.Item("START OF DATA").ReadOnly = False
        ' FLUID KICK is unlocked here, unlike in DetectStarts, because the kick-detection workers
        ' may run inside this loop and they write it.
        data.Columns.Item("FLUID KICK").ReadOnly = False
        data.Columns.Item("RETURN TIME (seconds)").ReadOnly = False
        data.Columns.Item("FIXED CALLIPER COUNT").ReadOnly = False
        data.Columns.Item("ACOUSTIC VELOCITY COUNT").ReadOnly = False
        data.Columns.Item("ROLLING CALLIPER COUNT").ReadOnly = False
        ' PEAK-BASED COUNT is written twice per row when detection runs: cleared by the detector,
        ' then filled by the count worker.
        data.Columns.Item("PEAK-BASED COUNT").ReadOnly = False
        data.Columns.Item("EVENT-BASED COUNT").ReadOnly = False
        data.Columns.Item("SMART-SHOT COUNT").ReadOnly = False
        data.Columns.Item("SPACING COVERAGE (%)").ReadOnly = False
        data.Columns.Item("AVERAGE HITS (%)").ReadOnly = False
        data.Columns.Item("SPREAD UNIFORMITY (%)").ReadOnly = False
        data.Columns.Item("CONFIDENCE LEVEL").ReadOnly = False

        ' Counts shots handled so far. It is shown before the increment, so the first shot reads 0
        ' of N while it runs and 1 of N once it is finished.
        Dim intUpdateCount As UShort = 0
        For i = 0 To GridView1.DataRowCount - 1
            If GridView1.IsDataRow(i) Then
                tmpRow = GridView1.GetDataRow(i)
                ' Rows are visited in view order, and each selected row is finished completely,
                ' detection then count, before the next one starts.
                If tmpRow.Item("SELECTED") = True Then

                    '## auto-detect all starts-of-data and fluid-kicks that are <= 0, if the calling form told us to do that...
                    If CBool(tmpRow.Item("START OF DATA") <= 0.0) Or CBool(tmpRow.Item("FLUID KICK") <= tmpRow.Item("START OF DATA")) Then
                        ' The outer test above admits a row when either value is missing; this
                        ' inner test repeats the start check and also needs the caller's flag.
                        ' Example: start 0 and kick 3000 with auto-starts off enters the outer
                        ' block but runs neither detector, because 3000 <= 0 is false, so the
                        ' count uses the stored values.
                        If CBool(tmpRow.Item("START OF DATA") <= 0.0) And boolAutoDetectStarts = True Then
                            '## let the user know what we're doing...
                            pp.lcProgressMessage.Text = String.Format("Auto-Detecting [START-OF-DATA]: {0}... {1:###,##0} of {2:###,##0}", tmpRow.Item("DATE - TIME"), intUpdateCount, intCheckedCount)
                            ' The label shows shots already done, so it lags the current shot by
                            ' one.
                            pp.lcSubMessage.Text = String.Format("Elapsed time: {0:###,##0} second(s)", sw1.ElapsedMilliseconds \ 1000)
                            ' The start-detection settings are read from My.Settings at this point
                            ' for each row, not taken from the caller.
                            Dim DetectionMethod As String = My.Settings.StartDetect_DetectionMethod
                            Dim StartWindow As Double = My.Settings.StartDetect_StartWindow
                            Dim FixedLocation As Double = My.Settings.StartDetect_FixedLocation
                            Dim IgnoreBeginning As Double = My.Settings.StartDetect_IgnoreAfterBeginning
                            ' The file path is the folder path joined directly to FILE NAME with
                            ' no separator added, so strCurrentFolderPath must already end in one.
                            ' MarkStart_SingleRow updates this same DataRow, so the kick test
                            ' below reads the new start.
                            MarkStart_SingleRow(GridView1, _
                                                strCurrentFolderPath & tmpRow.Item("FILE NAME"), _
                                                i, DetectionMethod, StartWindow, FixedLocation, IgnoreBeginning)
                        End If
                        ' Evaluated after any start detection. A row that had start 0 and kick 0
                        ' might get start 1200 from MarkStart_SingleRow, and then 0 <= 1200 sends
                        ' it to kick detection as well.
                        If CBool(tmpRow.Item("FLUID KICK") <= tmpRow.Item("START OF DATA")) And boolAutoDetectKicks = True Then
                            '## let the user know what we're doing...
                            pp.lcProgressMessage.Text = String.Format("Auto-Detecting [FLUID-KICK]: {0}... {1:###,##0} of {2:###,##0}", tmpRow.Item("DATE - TIME"), intUpdateCount, intCheckedCount)
                            ' Same elapsed-seconds display as the other progress updates,
                            ' refreshed before the possibly slow kick search.
                            pp.lcSubMessage.Text = String.Format("Elapsed time: {0:###,##0} second(s)", sw1.ElapsedMilliseconds \ 1000)
                            Dim KickDetect_DetectionMethod As String = My.Settings.KickDetect_DetectionMethod
                            ' Only SKFILTER and AUTOGAINED are handled. Any other setting value
                            ' runs no kick detection, and the row goes straight on to the count
                            ' with its stored kick.
                            Select Case KickDetect_DetectionMethod
                                Case "SKFILTER"
                                    ' The SK branch gathers eleven settings and passes them in the
                                    ' order DetectFluidKickSK_SingleRow declares. The repeat flag
                                    ' comes from KickDetect_CheckForRepeats, a setting without the
                                    ' SK suffix.
                                    Dim IgnoreSecondsAfterStartSK As Double = My.Settings.KickDetect_IgnoreAfterStartSK
                                    Dim BoundarySecondsAfterStartSK As Double = My.Settings.KickDetect_BoundaryAfterStartSK
                                    Dim PercentOfMaxSK As Double = My.Settings.KickDetect_PercentOfMaxSK
                                    Dim boolWorkBackwardsSK As Boolean = My.Settings.KickDetect_WorkBackwardsSK
                                    Dim strZeroCrossingTypeSK As String = My.Settings.KickDetect_ZeroCrossingTypeSK
                                    Dim ZeroLineElevationPercentageSK As Single = My.Settings.KickDetect_ZeroLineElevationPercentageSK
                                    Dim MaxSignalToleranceSK As Single = My.Settings.KickDetect_MaxSignalToleranceSK
                                    Dim boolCheckForRepeatsSK As Boolean = My.Settings.KickDetect_CheckForRepeats
                                    Dim RepeatSearchRadiusSecondsSK As Double = My.Settings.KickDetect_RepeatSearchRadiusSecondsSK
                                    Dim RepeatSensitivitySK As Double = My.Settings.KickDetect_RepeatSensitivitySK
                                    Dim LookAheadSecondsSK As Double = My.Settings.KickDetect_LookAheadSK
                                    ' The worker rewrites FLUID KICK, return time and the fixed
                                    ' calliper count, and zeroes every other count, including the
                                    ' peak-based count that is recalculated right after.
                                    DetectFluidKickSK_SingleRow(GridView1, strCurrentFolderPath & tmpRow.Item("FILE NAME"), _
                                                              i, _
                                                              IgnoreSecondsAfterStartSK, _
                                                              BoundarySecondsAfterStartSK, _
                                                              PercentOfMaxSK, _
                                                              boolWorkBackwardsSK, _
                                                              strZeroCrossingTypeSK, _
                                                              ZeroLineElevationPercentageSK, _
                                                              MaxSignalToleranceSK, _
                                                              boolCheckForRepeatsSK, _
                                                              RepeatSearchRadiusSecondsSK, _
                                                              RepeatSensitivitySK, LookAheadSecondsSK)

                                ' The AG branch reads eight settings. PeakMultipleAG comes from
                                ' KickDetect_MultipleAG and the percent from
                                ' KickDetect_PercentofMaxAG, spelled as the settings are.
                                Case "AUTOGAINED"
                                    Dim IgnoreSecondsAfterStartAG As Double = My.Settings.KickDetect_IgnoreAfterStartAG
                                    Dim BoundarySecondsAfterStartAG As Double = My.Settings.KickDetect_BoundaryAfterStartAG
                                    Dim PercentOfMaxAG As Double = My.Settings.KickDetect_PercentofMaxAG
                                    Dim boolWorkBackwardsAG As Boolean = My.Settings.KickDetect_WorkBackwardsAG
                                    Dim strZeroCrossingTypeAG As String = My.Settings.KickDetect_ZeroCrossingTypeAG
                                    Dim PeakMultipleAG As Short = My.Settings.KickDetect_MultipleAG
                                    Dim SignificantPeakPercentAG As Double = My.Settings.KickDetect_SignificantPeakPercentAG
                                    Dim LookAheadSecondsAG As Double = My.Settings.KickDetect_LookAheadAG
                                    ' Same contract as the SK worker: kick, return time and fixed
                                    ' count are rewritten, later counts are cleared, and the file
                                    ' is saved before the count step rereads it.
                                    DetectFluidKickAG_SingleRow(GridView1, strCurrentFolderPath & tmpRow.Item("FILE NAME"), _
                                                                i, _
                                                                IgnoreSecondsAfterStartAG, _
                                                                BoundarySecondsAfterStartAG, _
                                                                PercentOfMaxAG, _
                                                                boolWorkBackwardsAG, _
                                                                strZeroCrossingTypeAG, _
                                                                PeakMultipleAG, _
                                                                SignificantPeakPercentAG, _
                                                                LookAheadSecondsAG)

                            End Select
                        End If
                    End If

                    '## let the user know what we're doing...
                    pp.lcProgressMessage.Text = String.Format("Calculating [PEAK-BASED COUNT]: {0}... {1:###,##0} of {2:###,##0}", tmpRow.Item("DATE - TIME"), intUpdateCount, intCheckedCount)
                    ' Refreshes the elapsed time before the count, which is usually the longest
                    ' step per shot.
                    pp.lcSubMessage.Text = String.Format("Elapsed time: {0:###,##0} second(s)", sw1.ElapsedMilliseconds \ 1000)
                    ' Runs for every selected row, whether or not detection ran, and rereads the
                    ' file that any detector above has just saved.
                    CalcPeakBasedCount_SingleRow(GridView1, strCurrentFolderPath & tmpRow.Item("FILE NAME"), _
                                               i, _
                                               boolAutoDetectStarts, _
                                               boolAutoDetectKicks, _
                                               strFIRFilterVectorID)
                    '## update our progress counter...
                    intUpdateCount = intUpdateCount + 1

                    '## let the user know what we're done...
                    pp.lcProgressMessage.Text = String.Format("Processing [PEAK-BASED COUNT]: {0}... {1:###,##0} of {2:###,##0}", tmpRow.Item("DATE - TIME"), intUpdateCount, intCheckedCount)
                    ' After the increment the label shows this shot as done, e.g. 3 of 10 after
                    ' the third.
                    pp.lcSubMessage.Text = String.Format("Elapsed time: {0:###,##0} second(s)", sw1.ElapsedMilliseconds \ 1000)
                    ' Position tracks finished shots, matching the Maximum set to the selected
                    ' count.
                    pp.pbcShowProgress.Position = intUpdateCount
                    ' DoEvents is what lets a click on Abort be processed, so the flag below
                    ' reflects clicks made while the last shot was running.
                    Application.DoEvents()
                    ' Abort is checked only between shots. The loop leaves after the current shot
                    ' has been saved, so finished shots keep their new values and the remaining
                    ' rows are untouched.
                    If pp.boolAbort = True Then
                        Exit For
                    End If
                End If
            End If
        Next i

        '## make all columns "read only" again...
        data.Columns.Item("START OF DATA").ReadOnly = True
        ' The columns are locked again after the loop, including after an abort, because Exit For
        ' falls through to here.
        data.Columns.Item("FLUID KICK").ReadOnly = True
        data.Columns.Item("RETURN TIME (seconds)").ReadOnly = True
        data.Columns.Item("FIXED CALLIPER COUNT").ReadOnly = True
        data.Columns.Item("ACOUSTIC VELOCITY COUNT").ReadOnly = True
        data.Columns.Item("ROLLING CALLIPER COUNT").ReadOnly = True
        data.Columns.Item("PEAK-BASED COUNT").ReadOnly = True
        data.Columns.Item("EVENT-BASED COUNT").ReadOnly = True
        data.Columns.Item("SMART-SHOT COUNT").ReadOnly = True
        data.Columns.Item("SPACING COVERAGE (%)").ReadOnly = True
        data.Columns.Item("AVERAGE HITS (%)").ReadOnly = True
        data.Columns.Item("SPREAD UNIFORMITY (%)").ReadOnly = True
        ' After this point no batch code can write these columns until another batch routine
        ' unlocks them.
        data.Columns.Item("CONFIDENCE LEVEL").ReadOnly = True

        ' The stopwatch is only for the progress label; stopping it has no effect on the results.
        sw1.Stop()
        sw1 = Nothing
        '## clean up...
        pp.Close()
        ' The progress form is closed and disposed on each run; a new one is created on the next
        ' call.
        pp.Dispose()
        ' Forces a collection to reclaim the per-shot buffers the workers allocated during the
        ' run.
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Batch start-of-data detection with caller-supplied parameters. Every SELECTED row goes to
    ''' MarkStart_SingleRow, which rewrites the start, return time and fixed calliper count and
    ''' clears the later counts. Exactly the columns that worker writes are unlocked; FLUID KICK
    ''' stays locked because it is not touched.
    ''' </summary>
    Friend Sub DetectStarts(ByVal f As dxfrmStartup, _
                            ByRef data As System.Data.DataTable, _
                            ByRef GridView1 As DevExpress.XtraGrid.Views.Grid.GridView, _
                            ByVal strCurrentFolderPath As String, _
                            ByVal strDetectionMethod As String, _
                            ByVal LoudestNoiseWindowSeconds As Double, _
                            ByVal FixedLocationSeconds As Double, _
                            ByVal IgnoreBeginningSeconds As Double)

        ' As in the other batches, i doubles as the view row handle passed to the worker.
        Dim i As Integer
        Dim tmpRow As System.Data.DataRow

        Dim pp As dxfrmProgress

        '## count how many rows are "checked" as selected...
        Dim intCheckedCount As UShort = 0
        ' The first pass counts selected rows only to size the progress bar and to decide whether
        ' to run at all.
        For i = 0 To GridView1.DataRowCount - 1
            If GridView1.IsDataRow(i) Then
                tmpRow = GridView1.GetDataRow(i)
                If tmpRow.Item("SELECTED") = True Then
                    ' UShort, so more than 65,535 selected rows would overflow.
                    intCheckedCount = intCheckedCount + 1
                End If
            End If
        Next i

        '## if no rows were "checked"...tell the user, and exit...
        If intCheckedCount = 0 Then
            ' The method returns before any column is unlocked when no row is selected.
            DevExpress.XtraEditors.XtraMessageBox.Show("There are no Shots that are SELECTED!", "Mark Starts-of-Data", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' The form is shown modeless and owned by f, so the loop below runs on the UI thread and
        ' depends on DoEvents to keep the form alive.
        pp = New dxfrmProgress
        pp.sbtnAbort.Visible = True
        pp.picWait.Image = My.Resources.wormcogs

        '## let the user know what we're doing...
        pp.lcProgressMessage.Text = "Marking Starts-of-Data..."
        pp.lcSubMessage.Text = ""
        pp.pbcShowProgress.Properties.Minimum = 0
        ' The bar's maximum is the selected count, and each finished shot moves it by one.
        pp.pbcShowProgress.Properties.Maximum = intCheckedCount
        pp.pbcShowProgress.Position = 0
        Application.DoEvents()
        ' Shown after the labels and bar are set, so the first paint is already correct.
        pp.Show(f)
        pp.Refresh()
        Application.DoEvents()

        ' Only drives the elapsed-time label.
        Dim sw1 As Stopwatch = New Stopwatch
        sw1.Reset()
        sw1.Start()

        '## set the relevant columns to "we can write" status...
        data.Columns.Item("START OF DATA").ReadOnly = False
        ' FLUID KICK is absent from this list because MarkStart_SingleRow never writes it.
        data.Columns.Item("RETURN TIME (seconds)").ReadOnly = False
        data.Columns.Item("FIXED CALLIPER COUNT").ReadOnly = False
        data.Columns.Item("ACOUSTIC VELOCITY COUNT").ReadOnly = False
        data.Columns.Item("ROLLING CALLIPER COUNT").ReadOnly = False
        data.Columns.Item("PEAK-BASED COUNT").ReadOnly = False
        data.Columns.Item("EVENT-BASED COUNT").ReadOnly = False
        data.Columns.Item("SMART-SHOT COUNT").ReadOnly = False
        data.Columns.Item("SPACING COVERAGE (%)").ReadOnly = False
        data.Columns.Item("AVERAGE HITS (%)").ReadOnly = False
        data.Columns.Item("SPREAD UNIFORMITY (%)").ReadOnly = False
        data.Columns.Item("CONFIDENCE LEVEL").ReadOnly = False

        ' Unlike the peak-based batch, nothing updates the label before a shot starts; it changes
        ' only after each shot finishes.
        Dim intUpdateCount As UShort = 0
        For i = 0 To GridView1.DataRowCount - 1
            If GridView1.IsDataRow(i) Then
                tmpRow = GridView1.GetDataRow(i)
                ' Every selected row is redone, including rows whose start is already set, since
                ' no existing value is checked here.
                If tmpRow.Item("SELECTED") = True Then
                    '## let the user know what we're doing...
                    MarkStart_SingleRow(GridView1, strCurrentFolderPath & tmpRow.Item("FILE NAME"), _
                                        i, strDetectionMethod, LoudestNoiseWindowSeconds, FixedLocationSeconds, IgnoreBeginningSeconds)
                    '## update our progress counter...
                    intUpdateCount = intUpdateCount + 1

                    '## let the user know what we're done...
                    pp.lcProgressMessage.Text = String.Format("Processing [STARTS]: {0}... {1:###,##0} of {2:###,##0}", tmpRow.Item("DATE - TIME"), intUpdateCount, intCheckedCount)
                    ' Shows the finished count and the DATE - TIME of the shot just done, e.g. 3
                    ' of 10 after the third.
                    pp.lcSubMessage.Text = String.Format("Elapsed time: {0:###,##0} second(s)", sw1.ElapsedMilliseconds \ 1000)
                    ' Position equals the number of shots finished.
                    pp.pbcShowProgress.Position = intUpdateCount
                    ' Processes pending input, including a click on Abort, between shots.
                    Application.DoEvents()
                    ' The loop exits after the current shot has been saved; earlier shots keep
                    ' their new starts.
                    If pp.boolAbort = True Then
                        Exit For
                    End If
                End If
            End If
        Next i

        '## make all columns "read only" again...
        data.Columns.Item("START OF DATA").ReadOnly = True
        ' Re-locking mirrors the unlock list exactly and also runs after an abort.
        data.Columns.Item("RETURN TIME (seconds)").ReadOnly = True
        data.Columns.Item("FIXED CALLIPER COUNT").ReadOnly = True
        data.Columns.Item("ACOUSTIC VELOCITY COUNT").ReadOnly = True
        data.Columns.Item("ROLLING CALLIPER COUNT").ReadOnly = True
        data.Columns.Item("PEAK-BASED COUNT").ReadOnly = True
        data.Columns.Item("EVENT-BASED COUNT").ReadOnly = True
        data.Columns.Item("SMART-SHOT COUNT").ReadOnly = True
        data.Columns.Item("SPACING COVERAGE (%)").ReadOnly = True
        data.Columns.Item("AVERAGE HITS (%)").ReadOnly = True
        data.Columns.Item("SPREAD UNIFORMITY (%)").ReadOnly = True
        data.Columns.Item("CONFIDENCE LEVEL").ReadOnly = True

        ' Stopping the stopwatch does not affect the results.
        sw1.Stop()
        sw1 = Nothing
        '## clean up...
        pp.Close()
        ' The form is released here and a fresh one is built on each call.
        pp.Dispose()
        ' Forces a collection to reclaim the per-shot buffers allocated during the run.
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Batch fluid-kick detection by the SK filter with caller-supplied parameters. Every SELECTED
    ''' row goes to DetectFluidKickSK_SingleRow, which measures the kick from the start stored in
    ''' the file, rebuilds return time and the fixed count, and clears the later counts. The start
    ''' is never changed here, so starts should be marked and saved first.
    ''' </summary>
    Friend Sub DetectFluidKicksSK(ByVal f As dxfrmStartup, _
                            ByRef data As System.Data.DataTable, _
                            ByRef GridView1 As DevExpress.XtraGrid.Views.Grid.GridView, _
                            ByVal strCurrentFolderPath As String, _
                            ByVal IgnoreSecondsAfterStartSK As Double, _
                            ByVal BoundarySecondsAfterStartSK As Double, _
                            ByVal PercentOfMaxSK As Double, _
                            ByVal boolWorkBackwardsSK As Boolean, _
                            ByVal strZeroCrossingTypeSK As String, _
                            ByVal ZeroLineElevationPercentageSK As Single, _
                            ByVal MaxSignalToleranceSK As Single, _
                            ByVal boolCheckForRepeatsSK As Boolean, _
                            ByVal RepeatSearchRadiusSecondsSK As Double, _
                            ByVal RepeatSensitivitySK As Double, _
                            ByVal LookAheadSecondsSK As Double)

        ' i is both the loop index and the row handle passed to the worker.
        Dim i As Integer
        Dim tmpRow As System.Data.DataRow

        Dim pp As dxfrmProgress

        '## count how many rows are "checked" as selected...
        Dim intCheckedCount As UShort = 0
        ' First pass: only counts selected rows for the progress bar and the early exit.
        For i = 0 To GridView1.DataRowCount - 1
            If GridView1.IsDataRow(i) Then
                tmpRow = GridView1.GetDataRow(i)
                If tmpRow.Item("SELECTED") = True Then
                    ' UShort counter; more than 65,535 selected rows would overflow.
                    intCheckedCount = intCheckedCount + 1
                End If
            End If
        Next i

        '## if no rows were "checked"...tell the user, and exit...
        If intCheckedCount = 0 Then
            ' Titled for kick detection; returns before anything is unlocked.
            DevExpress.XtraEditors.XtraMessageBox.Show("There are no Shots that are SELECTED!", "Detect and Mark Fluid Kicks", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' The Abort button and wait image are set before the form is shown.
        pp = New dxfrmProgress
        pp.sbtnAbort.Visible = True
        pp.picWait.Image = My.Resources.wormcogs

        '## let the user know what we're doing...
        pp.lcProgressMessage.Text = "Detecting Fluid Kicks..."
        pp.lcSubMessage.Text = ""
        pp.pbcShowProgress.Properties.Minimum = 0
        ' The bar ends at the selected count.
        pp.pbcShowProgress.Properties.Maximum = intCheckedCount
        pp.pbcShowProgress.Position = 0
        Application.DoEvents()
        ' Modeless and owned by f, so the caller's form stays behind it while the loop runs.
        pp.Show(f)
        pp.Refresh()
        Application.DoEvents()

        ' Only used for the elapsed-seconds label.
        Dim sw1 As Stopwatch = New Stopwatch
        sw1.Reset()
        sw1.Start()

        '## set the relevant columns to "we can write" status...
        data.Columns.Item("FLUID KICK").ReadOnly = False
        ' FLUID KICK (unlocked just above) and the columns derived from it are writable for the
        ' run. START OF DATA stays locked because the SK worker only reads the stored start.
        data.Columns.Item("RETURN TIME (seconds)").ReadOnly = False
        data.Columns.Item("FIXED CALLIPER COUNT").ReadOnly = False
        data.Columns.Item("ACOUSTIC VELOCITY COUNT").ReadOnly = False
        data.Columns.Item("ROLLING CALLIPER COUNT").ReadOnly = False
        data.Columns.Item("PEAK-BASED COUNT").ReadOnly = False
        data.Columns.Item("EVENT-BASED COUNT").ReadOnly = False
        data.Columns.Item("SMART-SHOT COUNT").ReadOnly = False
        data.Columns.Item("SPACING COVERAGE (%)").ReadOnly = False
        data.Columns.Item("AVERAGE HITS (%)").ReadOnly = False
        data.Columns.Item("SPREAD UNIFORMITY (%)").ReadOnly = False
        data.Columns.Item("CONFIDENCE LEVEL").ReadOnly = False

        ' Finished-shot counter for the labels and the bar.
        Dim intUpdateCount As UShort = 0
        For i = 0 To GridView1.DataRowCount - 1
            If GridView1.IsDataRow(i) Then
                tmpRow = GridView1.GetDataRow(i)
                If tmpRow.Item("SELECTED") = True Then
                    ' Every selected row is re-detected, even one that already has a kick. The
                    ' worker reads the start from the file, so a start edited elsewhere has to be
                    ' saved before this runs.
                    DetectFluidKickSK_SingleRow(GridView1, strCurrentFolderPath & tmpRow.Item("FILE NAME"), _
                                                i, _
                                                IgnoreSecondsAfterStartSK, _
                                                BoundarySecondsAfterStartSK, _
                                                PercentOfMaxSK, _
                                                boolWorkBackwardsSK, _
                                                strZeroCrossingTypeSK, _
                                                ZeroLineElevationPercentageSK, _
                                                MaxSignalToleranceSK, _
                                                boolCheckForRepeatsSK, _
                                                RepeatSearchRadiusSecondsSK, _
                                                RepeatSensitivitySK, _
                                                LookAheadSecondsSK)

                    '## update our progress counter...
                    intUpdateCount = intUpdateCount + 1

                    '## let the user know what we're done...
                    pp.lcProgressMessage.Text = String.Format("Processing [FLUID KICKS]: {0}... {1:###,##0} of {2:###,##0}", tmpRow.Item("DATE - TIME"), intUpdateCount, intCheckedCount)
                    ' Integer division by 1000 truncates the elapsed time to whole seconds.
                    pp.lcSubMessage.Text = String.Format("Elapsed time: {0:###,##0} second(s)", sw1.ElapsedMilliseconds \ 1000)
                    ' Each finished shot moves the bar by one.
                    pp.pbcShowProgress.Position = intUpdateCount
                    ' DoEvents lets a click on Abort reach the form before the flag is tested.
                    Application.DoEvents()
                    ' Stops between shots; shots already processed stay saved.
                    If pp.boolAbort = True Then
                        Exit For
                    End If
                End If
            End If
        Next i

        '## make all columns "read only" again...
        data.Columns.Item("FLUID KICK").ReadOnly = True
        ' Locks the same columns that were unlocked, whether the loop finished or was aborted.
        data.Columns.Item("RETURN TIME (seconds)").ReadOnly = True
        data.Columns.Item("FIXED CALLIPER COUNT").ReadOnly = True
        data.Columns.Item("ACOUSTIC VELOCITY COUNT").ReadOnly = True
        data.Columns.Item("ROLLING CALLIPER COUNT").ReadOnly = True
        data.Columns.Item("PEAK-BASED COUNT").ReadOnly = True
        data.Columns.Item("EVENT-BASED COUNT").ReadOnly = True
        data.Columns.Item("SMART-SHOT COUNT").ReadOnly = True
        data.Columns.Item("SPACING COVERAGE (%)").ReadOnly = True
        data.Columns.Item("AVERAGE HITS (%)").ReadOnly = True
        data.Columns.Item("SPREAD UNIFORMITY (%)").ReadOnly = True
        data.Columns.Item("CONFIDENCE LEVEL").ReadOnly = True

        ' The stopwatch is discarded along with the run.
        sw1.Stop()
        sw1 = Nothing
        '## clean up...
        pp.Close()
        ' Disposed here; nothing keeps a reference to the form after this method.
        pp.Dispose()
        ' Reclaims the large per-shot buffers the worker allocated.
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Re-detects one shot's fluid kick by the SK filter. The samples are massaged three ways, the
    ''' third with the stored start passed to VisualizeData, and DetermineFluidKickViaSKFilter picks
    ''' the kick from those buffers and the eleven tuning arguments. Return time and fixed calliper
    ''' count are rebuilt from the stored start and the new kick, every later count is cleared, and
    ''' both the row and the file are rewritten.
    ''' </summary>
    Private Sub DetectFluidKickSK_SingleRow(ByRef GridView1 As DevExpress.XtraGrid.Views.Grid.GridView, _
                                   ByVal strCurrentFilePath As String, _
                                   ByVal SelectedRowHandle As Integer, _
                                   ByVal IgnoreSecondsAfterStartSK As Double, _
                                   ByVal BoundarySecondsAfterStartSK As Double, _
                                   ByVal PercentOfMaxSK As Double, _
                                   ByVal boolWorkBackwardsSK As Boolean, _
                                   ByVal strZeroCrossingTypeSK As String, _
                                   ByVal ZeroLineElevationPercentageSK As Single, _
                                   ByVal MaxSignalToleranceSK As Single, _
                                   ByVal boolCheckForRepeatsSK As Boolean, _
                                   ByVal RepeatSearchRadiusSecondsSK As Double, _
                                   ByVal RepeatSensitivitySK As Double, _
                                   ByVal LookAheadSecondsSK As Double)
        ' Replaced inside the row check before use.
        Dim ShotFileInfo As New GARLAVIO.ShotFileInfo_type
        Dim strErrorMessage As String = ""
        Dim newFileBytes() As Byte = Nothing
        ' A non-data handle or a view without columns leaves this shot untouched and silent.
        If GridView1.IsDataRow(SelectedRowHandle) = True And GridView1.Columns.Count > 0 Then
            ShotFileInfo = New GARLAVIO.ShotFileInfo_type
            ShotFileInfo.FileName = strCurrentFilePath
            ' Returns the file's bytes and any rejection reason through strErrorMessage.
            newFileBytes = IsValidFileNRT(ShotFileInfo.FileName, strErrorMessage)
            If newFileBytes IsNot Nothing Then
                ' An empty file or a non-empty message leads to the warning in the Else branch,
                ' and nothing is saved.
                If newFileBytes.Length > 0 And strErrorMessage.Length = 0 Then
                    ' After parsing, AnalysisInfo.DataStart is whatever was last saved, and it
                    ' anchors the kick search below.
                    ParseFileBytes(newFileBytes, ShotFileInfo, True)
                    '###################################################################
                    '## get the variables required for this function...
                    Dim HoleSamplingRate As Single = Math.Round(Convert.ToSingle(ShotFileInfo.ShotHeader.SampleRate) / 1000, 3)
                    ' HoleSamplingRate, just above, is the header rate over 1000 rounded to three
                    ' places, e.g. 2500 becomes 2.5. DataSize is the real sample count and must
                    ' not exceed the buffer size below.
                    Dim DataSize As Integer = ShotFileInfo.DataSamples.Length

                    ' cstMaximumSignalPoints + 1 slots each; only the first DataSize are filled,
                    ' and a longer shot raises IndexOutOfRangeException in the copy loop.
                    Dim AutoAveragedData(cstMaximumSignalPoints) As Double
                    Dim InAveragedData(cstMaximumSignalPoints) As Double
                    Dim FluidKickData(cstMaximumSignalPoints) As Double
                    Dim InSignal(cstMaximumSignalPoints) As Double
                    ' Copies the samples into the Double buffer the massaging routines read; the
                    ' tail stays 0.
                    For i As Integer = 0 To DataSize - 1
                        InSignal(i) = ShotFileInfo.DataSamples(i)
                    Next
                    ' The first two calls pass 0 where the third passes the stored DataStart, so
                    ' only FluidKickData is prepared relative to the start.
                    VisualizeData(InSignal, AutoAveragedData, DataSize, "Raw Signal - " & My.Settings.DataMassageMethod_RawSignal, HoleSamplingRate, 0, "")
                    VisualizeData(InSignal, InAveragedData, DataSize, "Auto Averaged - " & My.Settings.DataMassageMethod_AutoAveraged, HoleSamplingRate, 0, "")
                    ' The labels come from the DataMassageMethod settings, so changing those
                    ' settings changes how each buffer is prepared.
                    VisualizeData(InSignal, FluidKickData, DataSize, "Fluid Kick - " & My.Settings.DataMassageMethod_FluidKick, HoleSamplingRate, _
                                  ShotFileInfo.AnalysisInfo.DataStart, "")

                    ' The stored start and HoleSamplingRate go in with the seconds-based settings,
                    ' and the three massaged buffers are passed in different positions of the
                    ' list. The result replaces FluidKick in AnalysisInfo.
                    ShotFileInfo.AnalysisInfo.FluidKick = DetermineFluidKickViaSKFilter(FluidKickData, _
                                                                                        ShotFileInfo.AnalysisInfo.DataStart, _
                                                                                        HoleSamplingRate, _
                                                                                        IgnoreSecondsAfterStartSK, _
                                                                                        BoundarySecondsAfterStartSK, _
                                                                                        PercentOfMaxSK, _
                                                                                        boolWorkBackwardsSK, _
                                                                                        strZeroCrossingTypeSK, _
                                                                                        AutoAveragedData, _
                                                                                        InAveragedData, _
                                                                                        DataSize, _
                                                                                        ZeroLineElevationPercentageSK, _
                                                                                        MaxSignalToleranceSK, _
                                                                                        boolCheckForRepeatsSK, _
                                                                                        RepeatSearchRadiusSecondsSK, _
                                                                                        RepeatSensitivitySK, LookAheadSecondsSK)

                    ' A kick that is not after the start, for example a search result of 0, leaves
                    ' return time at 0.0, and that later makes the acoustic velocity count 0.
                    If ShotFileInfo.AnalysisInfo.FluidKick > ShotFileInfo.AnalysisInfo.DataStart Then
                        ShotFileInfo.AnalysisInfo.ReturnTime = CalcReturnTime(ShotFileInfo.AnalysisInfo.DataStart, ShotFileInfo.AnalysisInfo.FluidKick, HoleSamplingRate)
                    Else
                        ShotFileInfo.AnalysisInfo.ReturnTime = 0.0
                    End If

                    ' Rebuilt with the new kick. Example: start 400, new kick 6400 and stored
                    ' spacings 2000 and 2600 give 6000 / 600 * 10 = 100.000. Equal spacings give
                    ' 0.0 instead of dividing by zero.
                    If ShotFileInfo.AnalysisInfo.StartTenCollarSpacing <> ShotFileInfo.AnalysisInfo.EndTenCollarSpacing Then
                        ShotFileInfo.AnalysisInfo.FixedCalliperCount = Math.Round(CDbl(ShotFileInfo.AnalysisInfo.FluidKick - ShotFileInfo.AnalysisInfo.DataStart) / CDbl(Math.Abs(ShotFileInfo.AnalysisInfo.EndTenCollarSpacing - ShotFileInfo.AnalysisInfo.StartTenCollarSpacing)) * 10, 3)
                    Else
                        ShotFileInfo.AnalysisInfo.FixedCalliperCount = 0.0
                    End If

                    ' All counts derived from the kick are zeroed, so no value computed against
                    ' the old kick survives in the grid or the file.
                    ShotFileInfo.AnalysisInfo.AcousticVelocityCount = 0.0
                    ShotFileInfo.AnalysisInfo.RollingCalliperCount = 0.0
                    ShotFileInfo.AnalysisInfo.PeakBasedCount = 0.0
                    ShotFileInfo.AnalysisInfo.EventBasedJointCount = 0.0
                    ShotFileInfo.AnalysisInfo.AutoDetectedDepthCount = 0.0
                    ShotFileInfo.AnalysisInfo.AutoDetectedDepthSpacingCoverage = 0.0
                    ShotFileInfo.AnalysisInfo.AutoDetectedDepthAverageHits = 0.0
                    ShotFileInfo.AnalysisInfo.AutoDetectedDepthSpreadUniformity = 0.0
                    ' A blank confidence text, matching the other cleared SmartShot results.
                    ShotFileInfo.AnalysisInfo.AutoDetectedDepthConfidenceLevel = ""
                    ' The ReDim and the assignment after it leave CalliperPoints as Nothing for
                    ' the rewrite.
                    ReDim ShotFileInfo.CalliperPoints(-1)
                    ShotFileInfo.CalliperPoints = Nothing
                    ' The four buffers are released before the forced collection so their memory
                    ' can be reclaimed before the next shot.
                    Erase InSignal
                    Erase InAveragedData
                    Erase FluidKickData
                    Erase AutoAveragedData
                    GC.Collect()
                    '## replace column values...
                    Dim tmpRow As System.Data.DataRow = GridView1.GetDataRow(SelectedRowHandle)
                    ' FLUID KICK heads these writes instead of START OF DATA, and both kick
                    ' batches and the auto-detect paths unlock it first.
                    tmpRow.Item("FLUID KICK") = ShotFileInfo.AnalysisInfo.FluidKick
                    tmpRow.Item("RETURN TIME (seconds)") = ShotFileInfo.AnalysisInfo.ReturnTime
                    tmpRow.Item("FIXED CALLIPER COUNT") = ShotFileInfo.AnalysisInfo.FixedCalliperCount
                    tmpRow.Item("ACOUSTIC VELOCITY COUNT") = ShotFileInfo.AnalysisInfo.AcousticVelocityCount
                    tmpRow.Item("ROLLING CALLIPER COUNT") = ShotFileInfo.AnalysisInfo.RollingCalliperCount
                    tmpRow.Item("PEAK-BASED COUNT") = ShotFileInfo.AnalysisInfo.PeakBasedCount
                    tmpRow.Item("EVENT-BASED COUNT") = ShotFileInfo.AnalysisInfo.EventBasedJointCount
                    tmpRow.Item("SMART-SHOT COUNT") = ShotFileInfo.AnalysisInfo.AutoDetectedDepthCount
                    tmpRow.Item("SPACING COVERAGE (%)") = ShotFileInfo.AnalysisInfo.AutoDetectedDepthSpacingCoverage
                    tmpRow.Item("AVERAGE HITS (%)") = ShotFileInfo.AnalysisInfo.AutoDetectedDepthAverageHits
                    tmpRow.Item("SPREAD UNIFORMITY (%)") = ShotFileInfo.AnalysisInfo.AutoDetectedDepthSpreadUniformity
                    ' The twelve writes mirror the AnalysisInfo values just set, so grid and file
                    ' agree if the save succeeds.
                    tmpRow.Item("CONFIDENCE LEVEL") = ShotFileInfo.AnalysisInfo.AutoDetectedDepthConfidenceLevel

                    '## make sure we don't lose the current "select" status of the row...
                    ShotFileInfo.AnalysisInfo.IncludeShot = tmpRow.Item("SELECTED")
                    '###################################################################
                Try
                    '===================================================================
                    '## reconstruct the lst byte array to save to disk...
                    newFileBytes = CreateBinaryFileBytesNRT(ShotFileInfo.DeviceInfo, _
                                                               ShotFileInfo.Coefficients, _
                                                               ShotFileInfo.ShotHeader, _
                                                               ShotFileInfo.JustShotDataBytes, _
                                                               ShotFileInfo.DataSamples, _
                                                               True, _
                                                               ShotFileInfo.AnalysisInfo, _
                                                               True, _
                                                               ShotFileInfo.CalliperPoints)
                    '## try to create the updated *.LST file for this shot...
                    My.Computer.FileSystem.WriteAllBytes(ShotFileInfo.FileName, _
                                                         newFileBytes, _
                                                         False)
                Catch ex As Exception
                    ' Any exception from rebuilding or writing ends here. The grid already shows
                    ' the new kick, while the file keeps its earlier contents.
                    strErrorMessage = String.Format("Unable to update file ({0})!", ShotFileInfo.FileName) & vbNewLine & vbNewLine & ex.Message
                    ' Returns normally after the box, so the caller's loop continues.
                    DevExpress.XtraEditors.XtraMessageBox.Show(strErrorMessage, "Update failed!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End Try
                Else
                    ' Empty bytes or a set message: the shot is skipped with a warning naming its
                    ' file.
                    DevExpress.XtraEditors.XtraMessageBox.Show(strErrorMessage, String.Format("{0} - Problem opening data file!", ShotFileInfo.FileName), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            Else
                ' IsValidFileNRT returned Nothing; no computation or write takes place.
                DevExpress.XtraEditors.XtraMessageBox.Show(strErrorMessage, String.Format("{0} - Problem opening data file!", ShotFileInfo.FileName), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Batch fluid-kick detection from autogained data with caller-supplied parameters. Every
    ''' SELECTED row goes to DetectFluidKickAG_SingleRow, which rebuilds the kick, return time and
    ''' fixed count and clears the later counts. The unlocked columns are the same as for the SK
    ''' batch, since both workers write the same set.
    ''' </summary>
    Friend Sub DetectFluidKicksAG(ByVal f As dxfrmStartup, _
                            ByRef data As System.Data.DataTable, _
                            ByRef GridView1 As DevExpress.XtraGrid.Views.Grid.GridView, _
                            ByVal strCurrentFolderPath As String, _
                            ByVal IgnoreSecondsAfterStartAG As Double, _
                            ByVal BoundarySecondsAfterStartAG As Double, _
                            ByVal PercentOfMaxAG As Double, _
                            ByVal boolWorkBackwardsAG As Boolean, _
                            ByVal strZeroCrossingTypeAG As String, _
                            ByVal PeakMultipleAG As Short, _
                            ByVal SignificantPeakPercentAG As Double, _
                            ByVal LookAheadSecondsAG As Double)

        ' i serves as both the loop index and the row handle.
        Dim i As Integer
        Dim tmpRow As System.Data.DataRow

        Dim pp As dxfrmProgress

        '## count how many rows are "checked" as selected...
        Dim intCheckedCount As UShort = 0
        ' Only counts selected rows; nothing is read from disk in this pass.
        For i = 0 To GridView1.DataRowCount - 1
            If GridView1.IsDataRow(i) Then
                tmpRow = GridView1.GetDataRow(i)
                If tmpRow.Item("SELECTED") = True Then
                    ' UShort; over 65,535 selected rows would overflow.
                    intCheckedCount = intCheckedCount + 1
                End If
            End If
        Next i

        '## if no rows were "checked"...tell the user, and exit...
        If intCheckedCount = 0 Then
            ' Returns with nothing unlocked or written when no row is selected.
            DevExpress.XtraEditors.XtraMessageBox.Show("There are no Shots that are SELECTED!", "Detect and Mark Fluid Kicks", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' Created only once there is work to do.
        pp = New dxfrmProgress
        pp.sbtnAbort.Visible = True
        pp.picWait.Image = My.Resources.wormcogs

        '## let the user know what we're doing...
        pp.lcProgressMessage.Text = "Detecting Fluid Kicks..."
        pp.lcSubMessage.Text = ""
        pp.pbcShowProgress.Properties.Minimum = 0
        ' The bar runs from 0 to the selected count.
        pp.pbcShowProgress.Properties.Maximum = intCheckedCount
        pp.pbcShowProgress.Position = 0
        Application.DoEvents()
        ' Shown modeless over f; DoEvents before and after makes sure it is painted before the
        ' first shot.
        pp.Show(f)
        pp.Refresh()
        Application.DoEvents()

        ' Only feeds the elapsed-time label.
        Dim sw1 As Stopwatch = New Stopwatch
        sw1.Reset()
        sw1.Start()

        '## set the relevant columns to "we can write" status...
        data.Columns.Item("FLUID KICK").ReadOnly = False
        ' FLUID KICK, unlocked just above, and the values derived from it are writable; START OF
        ' DATA stays locked.
        data.Columns.Item("RETURN TIME (seconds)").ReadOnly = False
        data.Columns.Item("FIXED CALLIPER COUNT").ReadOnly = False
        data.Columns.Item("ACOUSTIC VELOCITY COUNT").ReadOnly = False
        data.Columns.Item("ROLLING CALLIPER COUNT").ReadOnly = False
        data.Columns.Item("PEAK-BASED COUNT").ReadOnly = False
        data.Columns.Item("EVENT-BASED COUNT").ReadOnly = False
        data.Columns.Item("SMART-SHOT COUNT").ReadOnly = False
        data.Columns.Item("SPACING COVERAGE (%)").ReadOnly = False
        data.Columns.Item("AVERAGE HITS (%)").ReadOnly = False
        data.Columns.Item("SPREAD UNIFORMITY (%)").ReadOnly = False
        data.Columns.Item("CONFIDENCE LEVEL").ReadOnly = False

        ' Counts finished shots for the labels and the bar.
        Dim intUpdateCount As UShort = 0
        For i = 0 To GridView1.DataRowCount - 1
            If GridView1.IsDataRow(i) Then
                tmpRow = GridView1.GetDataRow(i)
                If tmpRow.Item("SELECTED") = True Then
                    ' Every selected row is re-detected; the worker anchors the search on the
                    ' start saved in the file.
                    DetectFluidKickAG_SingleRow(GridView1, strCurrentFolderPath & tmpRow.Item("FILE NAME"), _
                                                i, _
                                                IgnoreSecondsAfterStartAG, _
                                                BoundarySecondsAfterStartAG, _
                                                PercentOfMaxAG, _
                                                boolWorkBackwardsAG, _
                                                strZeroCrossingTypeAG, _
                                                PeakMultipleAG, _
                                                SignificantPeakPercentAG, _
                                                LookAheadSecondsAG)

                    '## update our progress counter...
                    intUpdateCount = intUpdateCount + 1

                    '## let the user know what we're done...
                    pp.lcProgressMessage.Text = String.Format("Processing [FLUID KICKS]: {0}... {1:###,##0} of {2:###,##0}", tmpRow.Item("DATE - TIME"), intUpdateCount, intCheckedCount)
                    ' Elapsed time is truncated to whole seconds by integer division.
                    pp.lcSubMessage.Text = String.Format("Elapsed time: {0:###,##0} second(s)", sw1.ElapsedMilliseconds \ 1000)
                    ' The bar advances by one per finished shot.
                    pp.pbcShowProgress.Position = intUpdateCount
                    ' Lets the Abort click be processed before the check.
                    Application.DoEvents()
                    ' Exits between shots; completed shots remain saved.
                    If pp.boolAbort = True Then
                        Exit For
                    End If
                End If
            End If
        Next i

        '## make all columns "read only" again...
        data.Columns.Item("FLUID KICK").ReadOnly = True
        ' Re-locks the same list, also after an abort.
        data.Columns.Item("RETURN TIME (seconds)").ReadOnly = True
        data.Columns.Item("FIXED CALLIPER COUNT").ReadOnly = True
        data.Columns.Item("ACOUSTIC VELOCITY COUNT").ReadOnly = True
        data.Columns.Item("ROLLING CALLIPER COUNT").ReadOnly = True
        data.Columns.Item("PEAK-BASED COUNT").ReadOnly = True
        data.Columns.Item("EVENT-BASED COUNT").ReadOnly = True
        data.Columns.Item("SMART-SHOT COUNT").ReadOnly = True
        data.Columns.Item("SPACING COVERAGE (%)").ReadOnly = True
        data.Columns.Item("AVERAGE HITS (%)").ReadOnly = True
        data.Columns.Item("SPREAD UNIFORMITY (%)").ReadOnly = True
        data.Columns.Item("CONFIDENCE LEVEL").ReadOnly = True

        ' Stopwatch discarded with the run.
        sw1.Stop()
        sw1 = Nothing
        '## clean up...
        pp.Close()
        ' Disposed here; a new form is made on the next call.
        pp.Dispose()
        ' Reclaims the per-shot buffers.
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Re-detects one shot's kick from autogained data. The samples are rescaled in place, a copy
    ''' is gained, and DetermineFluidKickViaAutogainedData chooses the kick from both arrays, the
    ''' stored start and the eight tuning arguments. The downstream values are rebuilt or cleared
    ''' exactly as in the SK worker, but the buffers simply go out of scope without Erase or
    ''' GC.Collect.
    ''' </summary>
    Private Sub DetectFluidKickAG_SingleRow(ByRef GridView1 As DevExpress.XtraGrid.Views.Grid.GridView, _
                                   ByVal strCurrentFilePath As String, _
                                   ByVal SelectedRowHandle As Integer, _
                                   ByVal IgnoreSecondsAfterStartAG As Double, _
                                   ByVal BoundarySecondsAfterStartAG As Double, _
                                   ByVal PercentOfMaxAG As Double, _
                                   ByVal boolWorkBackwardsAG As Boolean, _
                                   ByVal strZeroCrossingTypeAG As String, _
                                   ByVal PeakMultipleAG As Short, _
                                   ByVal SignificantPeakPercentAG As Double, _
                                   ByVal LookAheadSecondsAG As Double)
        ' Replaced inside the row check before use.
        Dim ShotFileInfo As New GARLAVIO.ShotFileInfo_type
        Dim strErrorMessage As String = ""
        Dim newFileBytes() As Byte = Nothing
        ' A non-data handle or an empty column set skips the shot with no message.
        If GridView1.IsDataRow(SelectedRowHandle) = True And GridView1.Columns.Count > 0 Then
            ShotFileInfo = New GARLAVIO.ShotFileInfo_type
            ShotFileInfo.FileName = strCurrentFilePath
            ' The bytes come back with any rejection reason in strErrorMessage.
            newFileBytes = IsValidFileNRT(ShotFileInfo.FileName, strErrorMessage)
            If newFileBytes IsNot Nothing Then
                ' Both an empty array and a non-empty message send the shot to the warning branch.
                If newFileBytes.Length > 0 And strErrorMessage.Length = 0 Then
                    ' Parsing supplies the stored DataStart that the kick search below uses.
                    ParseFileBytes(newFileBytes, ShotFileInfo, True)
                    '###################################################################
                    '## get the variables required for this function...
                    Dim HoleSamplingRate As Single = Math.Round(Convert.ToSingle(ShotFileInfo.ShotHeader.SampleRate) / 1000, 3)
                    ' HoleSamplingRate, just above, is the header rate over 1000 to three places.
                    ' DataSize is the true sample count and must fit in the buffers below.
                    Dim DataSize As Integer = ShotFileInfo.DataSamples.Length

                    ' cstMaximumSignalPoints + 1 slots each; a longer shot raises
                    ' IndexOutOfRangeException in the copy loop.
                    Dim InSignal(cstMaximumSignalPoints) As Double
                    Dim InAutoGained(cstMaximumSignalPoints) As Double

                    Dim i As Integer
                    ' Copies samples into the Double buffer; the unused tail stays 0.
                    For i = 0 To DataSize - 1
                        InSignal(i) = ShotFileInfo.DataSamples(i)
                    Next

                    ' InSignal is rescaled in place and is then handed to the kick search as the
                    ' ungained reference, so it no longer holds the raw sample values.
                    ReScaleValues(32767, _
                                  InSignal, _
                                  DataSize)

                    ' Copying before gaining keeps InSignal ungained; both arrays go to the
                    ' search.
                    Array.Copy(InSignal, 0, InAutoGained, 0, DataSize)
                    ' The same RadioKnobGaining arguments as the peak-based and SmartShot paths,
                    ' so all three gain the signal identically.
                    RadioKnobGaining(32767, _
                                     InAutoGained, _
                                     DataSize, True, True, 0, False, False, False)

                    ' The stored start and HoleSamplingRate accompany the seconds-based settings.
                    ' InSignal and InAutoGained are passed side by side with DataSize, so only
                    ' their first DataSize entries hold signal.
                    ShotFileInfo.AnalysisInfo.FluidKick = DetermineFluidKickViaAutogainedData(ShotFileInfo.AnalysisInfo.DataStart, _
                                                                                              HoleSamplingRate, _
                                                                                              IgnoreSecondsAfterStartAG, _
                                                                                              BoundarySecondsAfterStartAG, _
                                                                                              PercentOfMaxAG, _
                                                                                              boolWorkBackwardsAG, _
                                                                                              strZeroCrossingTypeAG, _
                                                                                              InSignal, _
                                                                                              InAutoGained, _
                                                                                              DataSize, PeakMultipleAG, SignificantPeakPercentAG, LookAheadSecondsAG)

                    ' A kick that is not after the start gives a return time of 0.0, which
                    ' PerformAVelCalc_SingleRow later turns into a count of 0.
                    If ShotFileInfo.AnalysisInfo.FluidKick > ShotFileInfo.AnalysisInfo.DataStart Then
                        ShotFileInfo.AnalysisInfo.ReturnTime = CalcReturnTime(ShotFileInfo.AnalysisInfo.DataStart, ShotFileInfo.AnalysisInfo.FluidKick, HoleSamplingRate)
                    Else
                        ShotFileInfo.AnalysisInfo.ReturnTime = 0.0
                    End If

                    ' The same fixed-count rule as the other workers. Equal stored spacings give
                    ' 0.0; otherwise it is the start-to-kick width over the spacing width, times
                    ' ten, to three places.
                    If ShotFileInfo.AnalysisInfo.StartTenCollarSpacing <> ShotFileInfo.AnalysisInfo.EndTenCollarSpacing Then
                        ShotFileInfo.AnalysisInfo.FixedCalliperCount = Math.Round(CDbl(ShotFileInfo.AnalysisInfo.FluidKick - ShotFileInfo.AnalysisInfo.DataStart) / CDbl(Math.Abs(ShotFileInfo.AnalysisInfo.EndTenCollarSpacing - ShotFileInfo.AnalysisInfo.StartTenCollarSpacing)) * 10, 3)
                    Else
                        ShotFileInfo.AnalysisInfo.FixedCalliperCount = 0.0
                    End If

                    ' Counts that depend on the kick are zeroed, so none computed against the old
                    ' kick remains.
                    ShotFileInfo.AnalysisInfo.AcousticVelocityCount = 0.0
                    ShotFileInfo.AnalysisInfo.RollingCalliperCount = 0.0
                    ShotFileInfo.AnalysisInfo.PeakBasedCount = 0.0
                    ShotFileInfo.AnalysisInfo.EventBasedJointCount = 0.0
                    ShotFileInfo.AnalysisInfo.AutoDetectedDepthCount = 0.0
                    ShotFileInfo.AnalysisInfo.AutoDetectedDepthSpacingCoverage = 0.0
                    ShotFileInfo.AnalysisInfo.AutoDetectedDepthAverageHits = 0.0
                    ShotFileInfo.AnalysisInfo.AutoDetectedDepthSpreadUniformity = 0.0
                    ShotFileInfo.AnalysisInfo.AutoDetectedDepthConfidenceLevel = ""
                    ' As in the other workers, CalliperPoints ends up Nothing when the file is
                    ' rebuilt.
                    ReDim ShotFileInfo.CalliperPoints(-1)
                    ShotFileInfo.CalliperPoints = Nothing
                    '## replace column values...
                    Dim tmpRow As System.Data.DataRow = GridView1.GetDataRow(SelectedRowHandle)
                    ' These writes need FLUID KICK and its dependent columns unlocked by the
                    ' caller; assigning a read-only column raises ReadOnlyException.
                    tmpRow.Item("FLUID KICK") = ShotFileInfo.AnalysisInfo.FluidKick
                    tmpRow.Item("RETURN TIME (seconds)") = ShotFileInfo.AnalysisInfo.ReturnTime
                    tmpRow.Item("FIXED CALLIPER COUNT") = ShotFileInfo.AnalysisInfo.FixedCalliperCount
                    tmpRow.Item("ACOUSTIC VELOCITY COUNT") = ShotFileInfo.AnalysisInfo.AcousticVelocityCount
                    tmpRow.Item("ROLLING CALLIPER COUNT") = ShotFileInfo.AnalysisInfo.RollingCalliperCount
                    tmpRow.Item("PEAK-BASED COUNT") = ShotFileInfo.AnalysisInfo.PeakBasedCount
                    tmpRow.Item("EVENT-BASED COUNT") = ShotFileInfo.AnalysisInfo.EventBasedJointCount
                    tmpRow.Item("SMART-SHOT COUNT") = ShotFileInfo.AnalysisInfo.AutoDetectedDepthCount
                    tmpRow.Item("SPACING COVERAGE (%)") = ShotFileInfo.AnalysisInfo.AutoDetectedDepthSpacingCoverage
                    tmpRow.Item("AVERAGE HITS (%)") = ShotFileInfo.AnalysisInfo.AutoDetectedDepthAverageHits
                    tmpRow.Item("SPREAD UNIFORMITY (%)") = ShotFileInfo.AnalysisInfo.AutoDetectedDepthSpreadUniformity
                    tmpRow.Item("CONFIDENCE LEVEL") = ShotFileInfo.AnalysisInfo.AutoDetectedDepthConfidenceLevel
                    '## make sure we don't lose the current "select" status of the row...
                    ShotFileInfo.AnalysisInfo.IncludeShot = tmpRow.Item("SELECTED")
                    '###################################################################
                Try
                    '===================================================================
                    '## reconstruct the lst byte array to save to disk...
                    newFileBytes = CreateBinaryFileBytesNRT(ShotFileInfo.DeviceInfo, _
                                                               ShotFileInfo.Coefficients, _
                                                               ShotFileInfo.ShotHeader, _
                                                               ShotFileInfo.JustShotDataBytes, _
                                                               ShotFileInfo.DataSamples, _
                                                               True, _
                                                               ShotFileInfo.AnalysisInfo, _
                                                               True, _
                                                               ShotFileInfo.CalliperPoints)
                    '## try to create the updated *.LST file for this shot...
                    My.Computer.FileSystem.WriteAllBytes(ShotFileInfo.FileName, _
                                                         newFileBytes, _
                                                         False)
                Catch ex As Exception
                    ' A failure in rebuilding or writing is reported here. The grid row already
                    ' holds the new kick, while the file does not.
                    strErrorMessage = String.Format("Unable to update file ({0})!", ShotFileInfo.FileName) & vbNewLine & vbNewLine & ex.Message
                    ' Returns normally after the box, so the batch carries on.
                    DevExpress.XtraEditors.XtraMessageBox.Show(strErrorMessage, "Update failed!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End Try
                Else
                    ' Empty bytes or a reported problem: the shot is skipped with a warning.
                    DevExpress.XtraEditors.XtraMessageBox.Show(strErrorMessage, String.Format("{0} - Problem opening data file!", ShotFileInfo.FileName), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            Else
                ' IsValidFileNRT returned Nothing; the grid and file are unchanged.
                DevExpress.XtraEditors.XtraMessageBox.Show(strErrorMessage, String.Format("{0} - Problem opening data file!", ShotFileInfo.FileName), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Batch acoustic velocity counts. Each SELECTED row goes to PerformAVelCalc_SingleRow with the
    ''' same gas, temperature and joint-length inputs, and only ACOUSTIC VELOCITY COUNT is unlocked
    ''' because it is the one column the worker writes. The result depends on return times already
    ''' stored in the files by start and kick detection.
    ''' </summary>
    Friend Sub PerformAVelCalcs(ByVal f As dxfrmStartup, _
                            ByRef data As System.Data.DataTable, _
                            ByRef GridView1 As DevExpress.XtraGrid.Views.Grid.GridView, _
                            ByVal strCurrentFolderPath As String, _
                            ByVal AtmosphericPressure As Double, _
                            ByVal TempGradientImperial As Double, _
                            ByVal GasSpecificGravity As Double, _
                            ByVal CriticalTemperature As Double, _
                            ByVal CriticalPressure As Double, _
                            ByVal AverageJointLength As Double, _
                            ByVal WellheadTemperature As Double, _
                            ByVal ManuallyEnteredPressureOverride As Boolean)

        ' i doubles as the row handle passed to the worker.
        Dim i As Integer
        Dim tmpRow As System.Data.DataRow

        Dim pp As dxfrmProgress

        '## count how many rows are "checked" as selected...
        Dim intCheckedCount As UShort = 0
        ' Counts selected rows for the bar and the early exit; no file is read here.
        For i = 0 To GridView1.DataRowCount - 1
            If GridView1.IsDataRow(i) Then
                tmpRow = GridView1.GetDataRow(i)
                If tmpRow.Item("SELECTED") = True Then
                    ' UShort; over 65,535 selected rows would overflow.
                    intCheckedCount = intCheckedCount + 1
                End If
            End If
        Next i

        '## if no rows were "checked"...tell the user, and exit...
        If intCheckedCount = 0 Then
            ' Returns before unlocking anything when nothing is selected.
            DevExpress.XtraEditors.XtraMessageBox.Show("There are no Shots that are SELECTED!", "Acoustic Velocity Count Calculations", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' Progress form with a visible Abort button, created only when there is work.
        pp = New dxfrmProgress
        pp.sbtnAbort.Visible = True
        pp.picWait.Image = My.Resources.wormcogs

        '## let the user know what we're doing...
        pp.lcProgressMessage.Text = "Performing Acoustic Velocity Count Calculations..."
        pp.lcSubMessage.Text = ""
        pp.pbcShowProgress.Properties.Minimum = 0
        ' The bar ends at the selected count.
        pp.pbcShowProgress.Properties.Maximum = intCheckedCount
        pp.pbcShowProgress.Position = 0
        Application.DoEvents()
        ' Modeless and owned by f; DoEvents around Show lets it paint before the first shot.
        pp.Show(f)
        pp.Refresh()
        Application.DoEvents()

        ' Drives only the elapsed-time label.
        Dim sw1 As Stopwatch = New Stopwatch
        sw1.Reset()
        sw1.Start()

        '## set the relevant columns to "we can write" status...
        data.Columns.Item("ACOUSTIC VELOCITY COUNT").ReadOnly = False

        ' Counts finished shots.
        Dim intUpdateCount As UShort = 0
        For i = 0 To GridView1.DataRowCount - 1
            If GridView1.IsDataRow(i) Then
                tmpRow = GridView1.GetDataRow(i)
                If tmpRow.Item("SELECTED") = True Then
                    ' Every selected shot whose file opens gets this column overwritten; a shot
                    ' without a positive stored return time gets 0.0 rather than keeping its old
                    ' value.
                    PerformAVelCalc_SingleRow(GridView1, strCurrentFolderPath & tmpRow.Item("FILE NAME"), _
                                              i, _
                                              AtmosphericPressure, _
                                              TempGradientImperial, _
                                              GasSpecificGravity, _
                                              CriticalTemperature, _
                                              CriticalPressure, _
                                              AverageJointLength, _
                                              WellheadTemperature, _
                                              ManuallyEnteredPressureOverride)

                    '## update our progress counter...
                    intUpdateCount = intUpdateCount + 1

                    '## let the user know what we're done...
                    pp.lcProgressMessage.Text = String.Format("Processing [Acoustic Velocity Counts]: {0}... {1:###,##0} of {2:###,##0}", tmpRow.Item("DATE - TIME"), intUpdateCount, intCheckedCount)
                    ' Truncated whole seconds via integer division.
                    pp.lcSubMessage.Text = String.Format("Elapsed time: {0:###,##0} second(s)", sw1.ElapsedMilliseconds \ 1000)
                    ' Advances the bar by one per finished shot.
                    pp.pbcShowProgress.Position = intUpdateCount
                    ' Processes an Abort click before the check below.
                    Application.DoEvents()
                    ' Exits between shots; already finished shots stay saved.
                    If pp.boolAbort = True Then
                        Exit For
                    End If
                End If
            End If
        Next i

        '## make all columns "read only" again...
        data.Columns.Item("ACOUSTIC VELOCITY COUNT").ReadOnly = True

        ' The stopwatch has no effect on results.
        sw1.Stop()
        sw1 = Nothing
        '## clean up...
        pp.Close()
        ' Disposed here; each call creates its own form.
        pp.Dispose()
        ' Forces a collection after the run.
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Computes one shot's acoustic velocity count from its stored return time. It picks a
    ''' pressure, halves the return time, asks MainCalcAVel for a height and divides that height by
    ''' AverageJointLength. Only the count changes; start, kick and the other stored counts are
    ''' written back as read.
    ''' </summary>
    Private Sub PerformAVelCalc_SingleRow(ByRef GridView1 As DevExpress.XtraGrid.Views.Grid.GridView, _
                                  ByVal strCurrentFilePath As String, _
                                  ByVal SelectedRowHandle As Integer, _
                                      ByVal AtmosphericPressure As Double, _
                                      ByVal TempGradientImperial As Double, _
                                      ByVal GasSpecificGravity As Double, _
                                      ByVal CriticalTemperature As Double, _
                                      ByVal CriticalPressure As Double, _
                                      ByVal AverageJointLength As Double, _
                                      ByVal WellheadTemperature As Double, _
                                      ByVal ManuallyEnteredPressureOverride As Boolean)
        ' Replaced inside the row check before use.
        Dim ShotFileInfo As New GARLAVIO.ShotFileInfo_type
        Dim strErrorMessage As String = ""
        Dim newFileBytes() As Byte = Nothing
        ' A non-data handle or an empty column set skips the shot silently.
        If GridView1.IsDataRow(SelectedRowHandle) = True And GridView1.Columns.Count > 0 Then
            ShotFileInfo = New GARLAVIO.ShotFileInfo_type
            ShotFileInfo.FileName = strCurrentFilePath
            ' The file's bytes come back with any rejection reason in strErrorMessage.
            newFileBytes = IsValidFileNRT(ShotFileInfo.FileName, strErrorMessage)
            If newFileBytes IsNot Nothing Then
                ' Empty bytes or a message lead to the warning branch, and no count is computed.
                If newFileBytes.Length > 0 And strErrorMessage.Length = 0 Then
                    ' Parsing supplies ReturnTime, Pressure and ManuallyEnteredPressure for the
                    ' calculation below.
                    ParseFileBytes(newFileBytes, ShotFileInfo, True)
                    '###################################################################
                    '## get the variables required for this function...
                    Dim ReturnTime_milliseconds As Double
                    ' FinalPressure is rounded to two places, whichever source wins.
                    Dim FinalPressure As Double

                    ' With the override on, a positive manually entered pressure wins, and 0 or
                    ' less falls back to the recorded Pressure. Example: manual 0 and recorded
                    ' 152.347 give 152.35. With the override off, the recorded value is always
                    ' used.
                    If ManuallyEnteredPressureOverride Then
                        If ShotFileInfo.AnalysisInfo.ManuallyEnteredPressure > 0.0 Then
                            FinalPressure = Math.Round(ShotFileInfo.AnalysisInfo.ManuallyEnteredPressure, 2)
                        Else
                            FinalPressure = Math.Round(ShotFileInfo.Pressure, 2)
                        End If
                    Else
                        FinalPressure = Math.Round(ShotFileInfo.Pressure, 2)
                    End If

                    ' Half of the stored ReturnTime is what MainCalcAVel receives. The detectors
                    ' store 0.0 whenever the kick is not after the start, and that fails the
                    ' positive test below.
                    ReturnTime_milliseconds = ShotFileInfo.AnalysisInfo.ReturnTime / 2.0
                    If ReturnTime_milliseconds > 0 Then
                        ' MainCalcAVel receives the caller's atmospheric and gas inputs, the
                        ' chosen pressure and the halved return time, in its declared order.
                        Dim Height_feet As Single = MainCalcAVel(AtmosphericPressure, _
                                                               WellheadTemperature, _
                                                               FinalPressure, _
                                                               TempGradientImperial, _
                                                               GasSpecificGravity, _
                                                               CriticalPressure, _
                                                               CriticalTemperature, _
                                                               ReturnTime_milliseconds)
                        ' MainCalcAVel signals an invalid result with -999.0. Select Case compares
                        ' the Single height exactly, so only that value maps to 0.0. Otherwise,
                        ' for example, a height of 3,000 and a joint length of 30 give 100.0000,
                        ' rounded to four places.
                        Select Case Height_feet
                            Case -999.0                 '## INVALID!
                                ShotFileInfo.AnalysisInfo.AcousticVelocityCount = 0.0
                            Case Else
                                ShotFileInfo.AnalysisInfo.AcousticVelocityCount = Math.Round(CDbl(Height_feet / CDbl(AverageJointLength)), 4)
                        End Select
                    Else
                        ' No positive return time means no calculation; the count is stored as
                        ' 0.0.
                        ShotFileInfo.AnalysisInfo.AcousticVelocityCount = 0.0
                    End If


                    '## replace column values...
                    Dim tmpRow As System.Data.DataRow = GridView1.GetDataRow(SelectedRowHandle)
                    ' This is the only column written, matching the single column PerformAVelCalcs
                    ' unlocks.
                    tmpRow.Item("ACOUSTIC VELOCITY COUNT") = ShotFileInfo.AnalysisInfo.AcousticVelocityCount
                    '## make sure we don't lose the current "select" status of the row...
                    ShotFileInfo.AnalysisInfo.IncludeShot = tmpRow.Item("SELECTED")
                    '###################################################################
                Try
                    '===================================================================
                    '## reconstruct the lst byte array to save to disk...
                    newFileBytes = CreateBinaryFileBytesNRT(ShotFileInfo.DeviceInfo, _
                                                               ShotFileInfo.Coefficients, _
                                                               ShotFileInfo.ShotHeader, _
                                                               ShotFileInfo.JustShotDataBytes, _
                                                               ShotFileInfo.DataSamples, _
                                                               True, _
                                                               ShotFileInfo.AnalysisInfo, _
                                                               True, _
                                                               ShotFileInfo.CalliperPoints)
                    '## try to create the updated *.LST file for this shot...
                    My.Computer.FileSystem.WriteAllBytes(ShotFileInfo.FileName, _
                                                         newFileBytes, _
                                                         False)
                Catch ex As Exception
                    ' Rebuild or write failures end here. The grid already holds the new count,
                    ' while the file keeps its earlier contents.
                    strErrorMessage = String.Format("Unable to update file ({0})!", ShotFileInfo.FileName) & vbNewLine & vbNewLine & ex.Message
                    ' Returns normally after the box, so the batch continues.
                    DevExpress.XtraEditors.XtraMessageBox.Show(strErrorMessage, "Update failed!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End Try
                Else
                    ' The file was empty or rejected; nothing is computed or saved.
                    DevExpress.XtraEditors.XtraMessageBox.Show(strErrorMessage, String.Format("{0} - Problem opening data file!", ShotFileInfo.FileName), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            Else
                ' IsValidFileNRT returned Nothing; the grid and file stay as they were.
                DevExpress.XtraEditors.XtraMessageBox.Show(strErrorMessage, String.Format("{0} - Problem opening data file!", ShotFileInfo.FileName), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Stamps one UWI and one well name on every SELECTED shot, both in the file header and in the
    ''' grid, through ChangeWellNamesAndUWI_SingleRow. Only U.W.I. and WELL NAME are unlocked, and
    ''' no analysis values are recomputed.
    ''' </summary>
    Friend Sub ChangeWellNamesAndUWI(ByVal f As dxfrmStartup, _
                            ByRef data As System.Data.DataTable, _
                            ByRef GridView1 As DevExpress.XtraGrid.Views.Grid.GridView, _
                            ByVal strCurrentFolderPath As String, _
                            ByVal strUWI As String, _
                            ByVal strWellName As String)

        ' i doubles as the row handle.
        Dim i As Integer
        Dim tmpRow As System.Data.DataRow

        Dim pp As dxfrmProgress

        '## count how many rows are "checked" as selected...
        Dim intCheckedCount As UShort = 0
        ' Counts selected rows; the same values are applied to each of them later.
        For i = 0 To GridView1.DataRowCount - 1
            If GridView1.IsDataRow(i) Then
                tmpRow = GridView1.GetDataRow(i)
                If tmpRow.Item("SELECTED") = True Then
                    ' UShort; over 65,535 selected rows would overflow.
                    intCheckedCount = intCheckedCount + 1
                End If
            End If
        Next i

        '## if no rows were "checked"...tell the user, and exit...
        If intCheckedCount = 0 Then
            ' Returns with no change when nothing is selected.
            DevExpress.XtraEditors.XtraMessageBox.Show("There are no Shots that are SELECTED!", "Change Well Names and UWI", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' Progress form with Abort, created only when rows are selected.
        pp = New dxfrmProgress
        pp.sbtnAbort.Visible = True
        pp.picWait.Image = My.Resources.wormcogs

        '## let the user know what we're doing...
        pp.lcProgressMessage.Text = "Changing Well Names and UWI..."
        pp.lcSubMessage.Text = ""
        pp.pbcShowProgress.Properties.Minimum = 0
        ' The bar ends at the selected count.
        pp.pbcShowProgress.Properties.Maximum = intCheckedCount
        pp.pbcShowProgress.Position = 0
        Application.DoEvents()
        ' Shown modeless over f; DoEvents lets it paint before work starts.
        pp.Show(f)
        pp.Refresh()
        Application.DoEvents()

        ' Feeds only the elapsed-time label.
        Dim sw1 As Stopwatch = New Stopwatch
        sw1.Reset()
        sw1.Start()

        '## set the relevant columns to "we can write" status...
        data.Columns.Item("U.W.I.").ReadOnly = False
        ' Both columns are unlocked together because the worker writes both for each row.
        data.Columns.Item("WELL NAME").ReadOnly = False

        ' Counts finished shots.
        Dim intUpdateCount As UShort = 0
        For i = 0 To GridView1.DataRowCount - 1
            If GridView1.IsDataRow(i) Then
                tmpRow = GridView1.GetDataRow(i)
                If tmpRow.Item("SELECTED") = True Then
                    ' The same strUWI and strWellName go to every selected row, so the selected
                    ' shots end up sharing one identity.
                    ChangeWellNamesAndUWI_SingleRow(GridView1, strCurrentFolderPath & tmpRow.Item("FILE NAME"), _
                                              i, strUWI, strWellName)

                    '## update our progress counter...
                    intUpdateCount = intUpdateCount + 1

                    '## let the user know what we're done...
                    pp.lcProgressMessage.Text = String.Format("Processing [Well Names and UWI]: {0}... {1:###,##0} of {2:###,##0}", tmpRow.Item("DATE - TIME"), intUpdateCount, intCheckedCount)
                    ' Elapsed time in whole seconds, truncated.
                    pp.lcSubMessage.Text = String.Format("Elapsed time: {0:###,##0} second(s)", sw1.ElapsedMilliseconds \ 1000)
                    ' One step per finished shot.
                    pp.pbcShowProgress.Position = intUpdateCount
                    ' Lets the Abort click through before the test.
                    Application.DoEvents()
                    ' Stops between shots; shots already renamed keep the new values.
                    If pp.boolAbort = True Then
                        Exit For
                    End If
                End If
            End If
        Next i

        '## make all columns "read only" again...
        data.Columns.Item("U.W.I.").ReadOnly = True
        ' Both columns are locked again, also after an abort.
        data.Columns.Item("WELL NAME").ReadOnly = True

        ' Stopwatch discarded.
        sw1.Stop()
        sw1 = Nothing
        '## clean up...
        pp.Close()
        ' Form disposed; a fresh one is made on the next call.
        pp.Dispose()
        ' Forces a collection after the run.
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Overwrites one shot's header UWI and name with the given strings, mirrors them into the grid
    ''' row and rewrites the file. Samples, analysis values and calliper points parsed from the file
    ''' are saved back as read.
    ''' </summary>
    Private Sub ChangeWellNamesAndUWI_SingleRow(ByRef GridView1 As DevExpress.XtraGrid.Views.Grid.GridView, _
                                  ByVal strCurrentFilePath As String, _
                                  ByVal SelectedRowHandle As Integer, _
                                  ByVal strUWI As String, _
                                  ByVal strWellName As String)
        ' Replaced inside the row check before use.
        Dim ShotFileInfo As New GARLAVIO.ShotFileInfo_type
        Dim strErrorMessage As String = ""
        Dim newFileBytes() As Byte = Nothing
        ' A non-data handle or an empty column set leaves this shot unchanged and silent.
        If GridView1.IsDataRow(SelectedRowHandle) = True And GridView1.Columns.Count > 0 Then
            ShotFileInfo = New GARLAVIO.ShotFileInfo_type
            ShotFileInfo.FileName = strCurrentFilePath
            ' Supplies the file's bytes and any rejection reason.
            newFileBytes = IsValidFileNRT(ShotFileInfo.FileName, strErrorMessage)
            If newFileBytes IsNot Nothing Then
                ' An empty file or a message skips the rename with a warning.
                If newFileBytes.Length > 0 And strErrorMessage.Length = 0 Then
                    ' The parsed header is edited in place and then serialised again below.
                    ParseFileBytes(newFileBytes, ShotFileInfo, True)
                    '###################################################################
                    '## replace the header info...
                    ShotFileInfo.ShotHeader.Well.UWI = strUWI
                    ' The header fields are set before the file is rebuilt, so
                    ' CreateBinaryFileBytesNRT serialises the new names. Empty strings are written
                    ' exactly as given.
                    ShotFileInfo.ShotHeader.Well.Name = strWellName
                    '## replace column values...
                    Dim tmpRow As System.Data.DataRow = GridView1.GetDataRow(SelectedRowHandle)
                    ' These two column values are what PerformSmartShotCounts later reads for each
                    ' row and passes to the SmartShot velocity lookups.
                    tmpRow.Item("U.W.I.") = strUWI
                    tmpRow.Item("WELL NAME") = strWellName
                    '## make sure we don't lose the current "select" status of the row...
                    ShotFileInfo.AnalysisInfo.IncludeShot = tmpRow.Item("SELECTED")
                    '###################################################################
                Try
                    '===================================================================
                    '## reconstruct the lst byte array to save to disk...
                    newFileBytes = CreateBinaryFileBytesNRT(ShotFileInfo.DeviceInfo, _
                                                               ShotFileInfo.Coefficients, _
                                                               ShotFileInfo.ShotHeader, _
                                                               ShotFileInfo.JustShotDataBytes, _
                                                               ShotFileInfo.DataSamples, _
                                                               True, _
                                                               ShotFileInfo.AnalysisInfo, _
                                                               True, _
                                                               ShotFileInfo.CalliperPoints)
                    '## try to create the updated *.LST file for this shot...
                    My.Computer.FileSystem.WriteAllBytes(ShotFileInfo.FileName, _
                                                         newFileBytes, _
                                                         False)
                Catch ex As Exception
                    ' A failed rebuild or write lands here. The grid already shows the new names,
                    ' while the file does not.
                    strErrorMessage = String.Format("Unable to update file ({0})!", ShotFileInfo.FileName) & vbNewLine & vbNewLine & ex.Message
                    ' Returns normally, so the batch continues.
                    DevExpress.XtraEditors.XtraMessageBox.Show(strErrorMessage, "Update failed!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End Try
                Else
                    ' Empty or rejected file; no rename is saved.
                    DevExpress.XtraEditors.XtraMessageBox.Show(strErrorMessage, String.Format("{0} - Problem opening data file!", ShotFileInfo.FileName), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            Else
                ' IsValidFileNRT returned Nothing; nothing changes.
                DevExpress.XtraEditors.XtraMessageBox.Show(strErrorMessage, String.Format("{0} - Problem opening data file!", ShotFileInfo.FileName), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Computes one shot's SmartShot count. The samples are conditioned as for the peak-based
    ''' count, then a base ten-collar spacing is sought by trying each configured method in turn,
    ''' and from it FindTenCollarSpacing walks forward collecting spacings until it finds no more.
    ''' CalculateRollingCalliperCount turns the spacings into a count, which is kept only if the
    ''' implied average acoustic velocity passes the overall limits. Otherwise, or when the
    ''' start-to-kick window is too short or no base qualifies, a fallback count and a fixed
    ''' confidence text are stored.
    ''' </summary>
    Private Sub CalcSmartShotCount_SingleRow(ByRef GridView1 As DevExpress.XtraGrid.Views.Grid.GridView, _
                                 ByVal strCurrentFilePath As String, _
                                 ByVal SelectedRowHandle As Integer, _
                                 ByVal boolAutoDetectStarts As Boolean, _
                                 ByVal boolAutoDetectKicks As Boolean, _
                                 ByVal strFIRFilterVectorID As String, _
                                     ByVal FlipForward_NumPeaks As Short, _
                                     ByVal ForceSnap As Boolean, _
                                     ByVal EnsureTenCollars As Boolean, _
                                     ByVal RollBackToTenCollars As Boolean, _
                                     ByVal MoveForwardToTenCollars As Boolean, _
                                     ByVal EnforceRollingTolerance As Boolean, _
                                     ByVal RollingTolerance_Percentage As Single, _
                                     ByVal EnsureMinimumHits As Boolean, _
                                     ByVal MinimumHitsRequired As Short, _
                                     ByVal Hit_Tolerance_Joints As Single, _
                                     ByVal Ensure_Equally_Sized_Collars As Boolean, _
                                     ByVal Equally_Sized_Collar_Tolerance_Percentage As Single, _
                 ByVal InitialSpacing_EnforceAbsoluteAcousticVelocityLimits As Boolean, _
            ByVal InitialSpacing_EnforceAverageAcousticVelocityLimits As Boolean, _
            ByVal InitialSpacing_MinAbsoluteAcousticVelocityLimits As Single, _
            ByVal InitialSpacing_MaxAbsoluteAcousticVelocityLimits As Single, _
            ByVal InitialSpacing_AverageAcousticVelocityVariancePercentage As Single, _
                                     ByVal strUWI As String, _
                                     ByVal strWellName As String, _
         ByVal Overall_EnforceAbsoluteAcousticVelocityLimits As Boolean, _
            ByVal Overall_EnforceAverageAcousticVelocityLimits As Boolean, _
            ByVal Overall_MinAbsoluteAcousticVelocityLimits As Single, _
            ByVal Overall_MaxAbsoluteAcousticVelocityLimits As Single, _
            ByVal Overall_AverageAcousticVelocityVariancePercentage As Single, ByVal BaseSpacingOptions_FixedAcousticVelocity As Double)

        ' Replaced inside the row check before use.
        Dim ShotFileInfo As New GARLAVIO.ShotFileInfo_type
        Dim strErrorMessage As String = ""
        Dim newFileBytes() As Byte = Nothing
        ' A non-data handle or an empty column set skips the shot with no message.
        If GridView1.IsDataRow(SelectedRowHandle) = True And GridView1.Columns.Count > 0 Then
            ShotFileInfo = New GARLAVIO.ShotFileInfo_type
            ShotFileInfo.FileName = strCurrentFilePath
            ' Supplies the bytes and any rejection reason for the checks below.
            newFileBytes = IsValidFileNRT(ShotFileInfo.FileName, strErrorMessage)
            If newFileBytes IsNot Nothing Then
                ' An empty file or a message routes the shot to the warning branch.
                If newFileBytes.Length > 0 And strErrorMessage.Length = 0 Then
                    ' Parsing supplies the start, kick and return time that every stage below
                    ' relies on.
                    ParseFileBytes(newFileBytes, ShotFileInfo, True)
                    '###################################################################
                    '## get the variables required for this function...
                    Dim AcousticSignalInfo As New GARLAVIO.structAcousticSignal
                    Dim i As Integer = 0
                    Dim n As Short = 0

                    ' Start and kick come from the file, so an auto-detection run just before this
                    ' call in PerformSmartShotCounts is already reflected here.
                    AcousticSignalInfo.DataStart = ShotFileInfo.AnalysisInfo.DataStart
                    AcousticSignalInfo.FluidKick = ShotFileInfo.AnalysisInfo.FluidKick
                    Dim j As Integer = 0

                    ' Each buffer gets cstMaximumSignalPoints + 1 zeros; StartFilteredData is
                    ' sized the same way as the others.
                    ReDim AcousticSignalInfo.DataPoints(GARLAVIO.cstMaximumSignalPoints)
                    ReDim AcousticSignalInfo.AutoAveragedData(GARLAVIO.cstMaximumSignalPoints)                 '## *** NOTE *** the "AutoAveraged()" array ***makes up*** (or defines) the width (in time) of our data
                    ReDim AcousticSignalInfo.CollarFilteredData(GARLAVIO.cstMaximumSignalPoints)

                    ReDim AcousticSignalInfo.PeaksOnlyData(GARLAVIO.cstMaximumSignalPoints)
                    ReDim AcousticSignalInfo.StartFilteredData(GARLAVIO.cstMaximumSignalPoints)
                    ' True sample count; every stage is given this rather than the buffer size,
                    ' and a shot larger than the buffers fails in the copy loop.
                    AcousticSignalInfo.TotalDataPoints = ShotFileInfo.DataSamples.Length
                    For i = 0 To AcousticSignalInfo.TotalDataPoints - 1
                        AcousticSignalInfo.DataPoints(i) = ShotFileInfo.DataSamples(i)
                    Next

                    ' Rescaled in place with the same first argument as the peak-based path.
                    ReScaleValues(32767, _
                                  AcousticSignalInfo.DataPoints, _
                                  AcousticSignalInfo.TotalDataPoints)


                    ' Gaining works on a copy, so DataPoints stays rescaled but ungained.
                    Array.Copy(AcousticSignalInfo.DataPoints, 0, AcousticSignalInfo.AutoAveragedData, 0, AcousticSignalInfo.TotalDataPoints)
                    ' The gain flags are the same as in the peak-based and autogained kick paths.
                    RadioKnobGaining(32767, _
                                     AcousticSignalInfo.AutoAveragedData, _
                                     AcousticSignalInfo.TotalDataPoints, True, True, 0, False, False, False)

                    '## bandpass filtering should be the only step in the process to change the total width (in time) of the data...
                    ApplyBandPassFilter(AcousticSignalInfo.AutoAveragedData, AcousticSignalInfo.CollarFilteredData, 32767, strFIRFilterVectorID)

                    ' Smooths the filtered buffer in place, as the peak-based path does.
                    RollingAverage(32767, AcousticSignalInfo.CollarFilteredData, AcousticSignalInfo.TotalDataPoints)

                    ' Unlike the peak-based path, AutoAveragedData is smoothed too. This happens
                    ' after the band-pass filter has read it, so the filter still sees the gained
                    ' but unsmoothed signal.
                    RollingAverage(32767, AcousticSignalInfo.AutoAveragedData, AcousticSignalInfo.TotalDataPoints)

                    ' Peaks come from the smoothed filtered buffer, exactly as in the peak-based
                    ' path, so GetPeakBasedCount in the fallbacks sees comparable data.
                    MakePeaksOnlyData(AcousticSignalInfo.CollarFilteredData, _
                                      AcousticSignalInfo.PeaksOnlyData, _
                                      AcousticSignalInfo.TotalDataPoints, False)

                    '###################################################################
                    '## NEW SmartShot Methodology...
                    Dim SpacingsCount As Integer = 0
                    ' SpacingsArray stays unallocated, with SpacingsCount at 0, unless a base
                    ' spacing is found; the calliper-point step at the end keys off SpacingsCount.
                    Dim SpacingsArray() As modRollingCalliperCount.SpacingsArrayStructure
                    Dim intStartStartIndex As Integer = 0
                    Dim intStartEndIndex As Integer = 0
                    ' boolRunBaseSpacingSearch carries the outcome through three stages: the
                    ' window-length check, the base-spacing search and the velocity limits. False
                    ' at any stage yields the fallback values.
                    Dim boolRunBaseSpacingSearch As Boolean = True

                    ' intWindowStartIndex receives the width that GetIntervalWidth reports between
                    ' DataStart and FluidKick, and that width is what the next test compares.
                    Dim intWindowStartIndex As Integer = modADDCount.GetIntervalWidth(AcousticSignalInfo.DataStart, _
                                                                                   AcousticSignalInfo.FluidKick, _
                                                                                   AcousticSignalInfo)
                    ' The minimum is the header rate over 1000, unrounded here, times
                    ' SmartShotCount_MinimumIntervalSeconds, rounded to whole samples. A rate of
                    ' 2000 with a setting of 3 gives 6, so a width of 5 fails. Math.Round rounds
                    ' halves to even, so 2.5 becomes 2.
                    If intWindowStartIndex < Convert.ToInt32(Math.Round(Convert.ToSingle(ShotFileInfo.ShotHeader.SampleRate) / 1000 _
                            * My.Settings.SmartShotCount_MinimumIntervalSeconds, 0)) Then
                        ' Setting False here also skips the base-spacing search below, so
                        ' SpacingsCount stays 0 and no calliper points are saved for this shot.
                        boolRunBaseSpacingSearch = False

                        '## okay, this guy basically does NOT qualify to perform a SmartShot count!
                        Select Case My.Settings.SmartShotCount_LessThanMinimumMethod
                            ' A setting of Peak-Based Count substitutes GetPeakBasedCount's result
                            ' rounded to three places; any other setting value stores 0.0.
                            Case "Peak-Based Count"
                                '## set the count to the peak-based count...
                                ShotFileInfo.AnalysisInfo.AutoDetectedDepthCount = Math.Round(modADDCount.GetPeakBasedCount(AcousticSignalInfo), 3)
                            Case Else
                                '## 2011-May, when existing UNCALCULATED wells are brought in, they get a SmartShot count of 0.0!
                                ShotFileInfo.AnalysisInfo.AutoDetectedDepthCount = 0.0
                        End Select
                        ' Coverage, hits and uniformity are zeroed. The confidence text comes from
                        ' SmartShotCount_LessThanMinimumText, which keeps this case apart from the
                        ' FAILED text used after a search.
                        ShotFileInfo.AnalysisInfo.AutoDetectedDepthSpacingCoverage = 0.0      '## set any remaining information to 0.0...
                        ShotFileInfo.AnalysisInfo.AutoDetectedDepthAverageHits = 0.0          '## set any remaining information to 0.0...
                        ShotFileInfo.AnalysisInfo.AutoDetectedDepthSpreadUniformity = 0.0     '## set any remaining information to 0.0...
                        '## assign a certain confidence level...
                        ShotFileInfo.AnalysisInfo.AutoDetectedDepthConfidenceLevel = My.Settings.SmartShotCount_LessThanMinimumText
                        ReDim ShotFileInfo.CalliperPoints(-1)                                 '## empty the calliper points list...
                        ' Nothing at this point; the final calliper step leaves it Nothing too,
                        ' because SpacingsCount is still 0.
                        ShotFileInfo.CalliperPoints = Nothing
                    End If

                    ' Both velocity figures are looked up from the grid by UWI and well name, the
                    ' second also by the shot's time. They are computed even when the search is
                    ' skipped, and BasicAverageVelocity also feeds the initial-spacing check and
                    ' the overall average band.
                    Dim BasicAverageVelocity As Double = modADDCount.GetAverageAcousticVelocitySmartShot(GridView1, strUWI, strWellName)
                    ' The shot's header DateTime is the time passed to the lookup.
                    Dim NearestDataPointVelocity As Double = modADDCount.GetNearestDataPointVelocitySmartShot(GridView1, strUWI, strWellName, ShotFileInfo.ShotHeader.Time.DateTime)

                    ' The same three-place rounding as the other workers. The searches receive
                    ' this value, and it converts the ignore seconds to samples.
                    Dim dblSamplingRate As Double = Math.Round(Convert.ToSingle(ShotFileInfo.ShotHeader.SampleRate) / 1000, 3)                   '## samples / millisecond

                    ' A width in samples from GetBaseSpacing; 0 or less means that method found
                    ' nothing and the next one is tried.
                    Dim BaseSpacingCount As Integer = 0
                    Dim TenCollarStartSpacing As Integer = 0                    '## these values are set initially (and maybe only) to 10-collar spacings!
                    Dim TenCollarEndSpacing As Integer = 0

                    '## find our starting 10-collar spacing...
                    If boolRunBaseSpacingSearch Then
                        ' A valid base found by the loop below is the only thing that sets the
                        ' flag back to True.
                        boolRunBaseSpacingSearch = False            '## now assume that there is ***NO*** starting base found!!!

                        ' Records whether any method produced a valid base; it alone decides the
                        ' FAILED fallback after the loop.
                        Dim IsValidStartSpacing As Boolean = False

                        '## set the BASIC OPTIONS (maybe this will include the ability to flip between these at some point)...
                        Dim BaseSpacingFindMethods_strArray() As String = Split(My.Settings.SmartShotCount_BaseSpacingOptions_MethodsList, "|")
                        ' When this test fails, IsValidStartSpacing stays False and the flag stays
                        ' False, so the shot gets no count from this block.
                        If BaseSpacingFindMethods_strArray IsNot Nothing Then

                            '## now perform everything we can to get the 10-collar spacing...
                            Dim k As Short
                            ' Methods are tried in the order listed in
                            ' SmartShotCount_BaseSpacingOptions_MethodsList, split on the pipe
                            ' character, and the first that yields a valid base wins. With a list
                            ' of A|B, B is tried only when A gives no width or no valid spacing.
                            For k = 0 To BaseSpacingFindMethods_strArray.Length - 1
                                ' Receives the method name, the conditioned signal, both grid
                                ' velocities, the fixed velocity from settings and the rate
                                ' narrowed to Single.
                                BaseSpacingCount = modADDCount.GetBaseSpacing(BaseSpacingFindMethods_strArray(k), _
                                                                               AcousticSignalInfo, _
                                                                               BasicAverageVelocity, _
                                                                               NearestDataPointVelocity, BaseSpacingOptions_FixedAcousticVelocity, CType(dblSamplingRate, Single))
                                ' The search window starts one sample past DataStart plus the
                                ' ignore seconds in samples and spans BaseSpacingCount samples.
                                ' Example: start 1000, rate 2.5 and ignore 2 s give 1000 + 5 + 1 =
                                ' 1006.
                                If BaseSpacingCount > 0 Then
                                    '## update our starting search window...
                                    intStartStartIndex = AcousticSignalInfo.DataStart + Convert.ToInt32(Math.Round(dblSamplingRate * My.Settings.SmartShotCount_InitialSpacingOptions_IgnoreStartSeconds, 0)) _
                                                                                         + 1            '## anything less than this point was already discounted as being able to contain ANY part of our BASE 10-collar spacing!
                                    ' The end index is inclusive, hence the -1: a width of 400
                                    ' starting at 1006 ends at 1405.
                                    intStartEndIndex = intStartStartIndex + BaseSpacingCount - 1
                                    '## search for a ten-collar spacing...
                                    IsValidStartSpacing = modADDCount.GetTenCollarInitialSpacing(AcousticSignalInfo, _
                                                                                            FlipForward_NumPeaks, ForceSnap, _
                                                                                            EnsureTenCollars, RollBackToTenCollars, _
                                                                                            MoveForwardToTenCollars, EnforceRollingTolerance, _
                                                                                            RollingTolerance_Percentage, _
                                                                                            EnsureMinimumHits, MinimumHitsRequired, _
                                                                                            Hit_Tolerance_Joints, _
                                                                                            Ensure_Equally_Sized_Collars, _
                                                                                            Equally_Sized_Collar_Tolerance_Percentage, _
                                                                                            intStartStartIndex, intStartEndIndex, _
                                                                                            TenCollarStartSpacing, TenCollarEndSpacing, dblSamplingRate, InitialSpacing_EnforceAbsoluteAcousticVelocityLimits, InitialSpacing_EnforceAverageAcousticVelocityLimits, InitialSpacing_MinAbsoluteAcousticVelocityLimits, InitialSpacing_MaxAbsoluteAcousticVelocityLimits, InitialSpacing_AverageAcousticVelocityVariancePercentage, BasicAverageVelocity)
                                    ' TenCollarStartSpacing and TenCollarEndSpacing, passed in
                                    ' with the window and the initial-spacing options, are what
                                    ' the spacing list below starts from once this returns True.
                                    If IsValidStartSpacing Then
                                        '## if we got a valid BASE 10-collar spacing, let's MOVE ON!
                                        boolRunBaseSpacingSearch = True
                                        ' Exit For keeps the first valid base; no later method can
                                        ' replace it.
                                        Exit For
                                    End If
                                End If
                            Next k              '## loops through each of the "BaseSpacingFindMethods_strArray()" values...
                            '## now let's look at what we may have found for the BASE 10-collar spacing...
                            If Not IsValidStartSpacing Then
                                '## okay, this guy basically does NOT qualify to perform a SmartShot count!
                                Select Case My.Settings.SmartShotCount_DefaultFailureMethod
                                    ' The same fallback rule as for a short window, but the
                                    ' confidence text set below is the fixed FAILED.
                                    Case "Peak-Based Count"
                                        '## set the count to the peak-based count...
                                        ShotFileInfo.AnalysisInfo.AutoDetectedDepthCount = Math.Round(modADDCount.GetPeakBasedCount(AcousticSignalInfo), 3)
                                    ' Any other failure-method setting stores 0.0.
                                    Case Else
                                        '## 2011-May, when existing UNCALCULATED wells are brought in, they get a SmartShot count of 0.0!
                                        ShotFileInfo.AnalysisInfo.AutoDetectedDepthCount = 0.0
                                End Select
                                ' The quality figures are zeroed so no value from an earlier run
                                ' of this shot remains.
                                ShotFileInfo.AnalysisInfo.AutoDetectedDepthSpacingCoverage = 0.0      '## set any remaining information to 0.0...
                                ShotFileInfo.AnalysisInfo.AutoDetectedDepthAverageHits = 0.0          '## set any remaining information to 0.0...
                                ShotFileInfo.AnalysisInfo.AutoDetectedDepthSpreadUniformity = 0.0     '## set any remaining information to 0.0...
                                '## assign a certain confidence level...
                                ShotFileInfo.AnalysisInfo.AutoDetectedDepthConfidenceLevel = "FAILED"
                                ' With SpacingsCount still 0, the final calliper step leaves the
                                ' points as Nothing.
                                ReDim ShotFileInfo.CalliperPoints(-1)                                 '## empty the calliper points list...
                                ShotFileInfo.CalliperPoints = Nothing
                            End If
                        End If
                    End If

                    '## if we found a valid starting point -- most likely using the "100-1000 process" --
                    '## then we'll kick off forward programming to get a valid roll count...
                    If boolRunBaseSpacingSearch Then
                        '## once we have our first pair of 10-collar spacing locations, then we can 
                        '## expand OUTWARD and dynamically locate all OTHER 10-collar spacing widths, and use *THOSE*
                        '## as "shrink" spacings when creating our calliper lists...
                        SpacingsCount = 1
                        ' The first entry holds the base spacing. StartAtSeconds and EndAtSeconds
                        ' divide the sample indexes by the rate rounded to three places and round
                        ' to four, e.g. 1006 / 2.5 = 402.4.
                        ReDim SpacingsArray(SpacingsCount - 1)
                        '## set the first known (initial) spacing...
                        With SpacingsArray(SpacingsCount - 1)
                            ' UniqueID is the 1-based position in the list.
                            .UniqueID = SpacingsCount
                            .StartTenCollarSpacing = TenCollarStartSpacing
                            .EndTenCollarSpacing = TenCollarEndSpacing
                            ' The rate is recomputed from the header here instead of using
                            ' dblSamplingRate, with the same rounding, so both give the same
                            ' divisor.
                            .StartAtSeconds = Math.Round((.StartTenCollarSpacing / Math.Round(Convert.ToSingle(ShotFileInfo.ShotHeader.SampleRate) / 1000, 3)), 4)
                            .EndAtSeconds = Math.Round((.EndTenCollarSpacing / Math.Round(Convert.ToSingle(ShotFileInfo.ShotHeader.SampleRate) / 1000, 3)), 4)
                        End With

                        ' The forward search starts from the base spacing's ends.
                        intStartStartIndex = TenCollarStartSpacing
                        intStartEndIndex = TenCollarEndSpacing
                        ' The loop ends only when FindTenCollarSpacing returns False; nothing else
                        ' here bounds the number of spacings. After each True,
                        ' TenCollarStartSpacing and TenCollarEndSpacing are appended and become
                        ' the next window.
                        Do While FindTenCollarSpacing(AcousticSignalInfo, _
                                      FlipForward_NumPeaks, ForceSnap, _
                                      EnsureTenCollars, RollBackToTenCollars, _
                                      MoveForwardToTenCollars, EnforceRollingTolerance, _
                                      RollingTolerance_Percentage, _
                                      EnsureMinimumHits, MinimumHitsRequired, _
                                      Hit_Tolerance_Joints, _
                                      Ensure_Equally_Sized_Collars, _
                                      Equally_Sized_Collar_Tolerance_Percentage, _
                                      intStartStartIndex _
                                      , intStartEndIndex, TenCollarStartSpacing, TenCollarEndSpacing, False)
                            ' UniqueID matches SpacingsCount after this increment, and ReDim
                            ' Preserve grows the array by one per spacing found.
                            SpacingsCount = SpacingsCount + 1
                            '## allocate memory...
                            ReDim Preserve SpacingsArray(SpacingsCount - 1)
                            '## initialize the new structure's memory location...
                            With SpacingsArray(SpacingsCount - 1)
                                ' Same fields and rounding as the first entry, so every spacing is
                                ' recorded both as sample indexes and as seconds.
                                .UniqueID = SpacingsCount
                                .StartTenCollarSpacing = TenCollarStartSpacing
                                .EndTenCollarSpacing = TenCollarEndSpacing
                                ' Seconds are derived from the same rounded rate as the base
                                ' entry, so the entries stay comparable.
                                .StartAtSeconds = Math.Round((.StartTenCollarSpacing / Math.Round(Convert.ToSingle(ShotFileInfo.ShotHeader.SampleRate) / 1000, 3)), 4)
                                .EndAtSeconds = Math.Round((.EndTenCollarSpacing / Math.Round(Convert.ToSingle(ShotFileInfo.ShotHeader.SampleRate) / 1000, 3)), 4)
                            End With

                            '## find the next roll sequence...
                            intStartStartIndex = TenCollarStartSpacing
                            ' The next search starts from the spacing just recorded, so the list
                            ' moves forward one spacing per pass.
                            intStartEndIndex = TenCollarEndSpacing
                        Loop
                        '##############################################################################################################

                        Dim SmartShotCount As Double = Math.Round(modRollingCalliperCount.CalculateRollingCalliperCount(AcousticSignalInfo.DataStart, _
                                                                                                                               AcousticSignalInfo.FluidKick, _
                                                                                                                               SpacingsArray, SpacingsCount), 3)

                        '## let us find out just what the OVERALL acoustic velocity count has been, so we can
                        '## use that information in the *NEXT* section (if we choose to)...
                        Dim AverageAcousticVelocity As Double = (SmartShotCount / (CDbl(modADDCount.GetIntervalWidth(AcousticSignalInfo.DataStart, AcousticSignalInfo.FluidKick, AcousticSignalInfo)) / Math.Round(Convert.ToSingle(ShotFileInfo.ShotHeader.SampleRate) / 1000, 3))) * 2

                        ' The average velocity (computed just above) is the count divided by the
                        ' window length in rate units, doubled. Example: count 100 over 8,000
                        ' samples at a rate of 2.5 gives 100 / 3,200 * 2 = 0.0625. With absolute
                        ' limits on, a value outside the configured minimum and maximum discards
                        ' this result.
                        If Overall_EnforceAbsoluteAcousticVelocityLimits = True Then
                            ' Or is the non-short-circuit operator; both comparisons are
                            ' evaluated, with the same outcome.
                            If (AverageAcousticVelocity < Overall_MinAbsoluteAcousticVelocityLimits) Or (AverageAcousticVelocity > Overall_MaxAbsoluteAcousticVelocityLimits) Then
                                '## if we have determined that the Average Acoustic Velocity amongst ALL of 
                                '## the subsequent collar identifications is greater than our Maximum
                                '## Acoustic Velocity, OR less than our Minimum Acoustic Velocity, then
                                '## this is NOT enough evidence to choose this particular set of collar
                                '## locations as being the ideal locations to use during our actual
                                '## processing!
                                boolRunBaseSpacingSearch = False
                            End If
                        End If
                        ' This is a band around the well's average from
                        ' GetAverageAcousticVelocitySmartShot; variance 20 around an average of
                        ' 0.1 gives 0.08 to 0.12. A zero or negative average skips the band.
                        If Overall_EnforceAverageAcousticVelocityLimits = True And BasicAverageVelocity > 0.0 Then
                            Dim tmpMin As Double = ((100.0 - Overall_AverageAcousticVelocityVariancePercentage) / 100.0) * BasicAverageVelocity
                            Dim tmpMax As Double = ((100.0 + Overall_AverageAcousticVelocityVariancePercentage) / 100.0) * BasicAverageVelocity
                            ' Falling outside the band rejects the result even when the absolute
                            ' limits passed.
                            If (AverageAcousticVelocity < tmpMin) Or (AverageAcousticVelocity > tmpMax) Then
                                boolRunBaseSpacingSearch = False
                            End If
                        End If

                        ' Accepted: the count is stored with three quality percentages computed
                        ' over the same start-to-kick window and spacing list. GetConfidenceLevel
                        ' grades them together with the stored ReturnTime.
                        If boolRunBaseSpacingSearch Then
                            ShotFileInfo.AnalysisInfo.AutoDetectedDepthCount = SmartShotCount
                            ShotFileInfo.AnalysisInfo.AutoDetectedDepthSpacingCoverage = modADDCount.GetSpacingCoveragePercentage(AcousticSignalInfo, AcousticSignalInfo.DataStart, AcousticSignalInfo.FluidKick, SpacingsArray, SpacingsCount)
                            ' AverageHits uses Hit_Tolerance_Joints, the same tolerance that was
                            ' passed to the spacing searches.
                            ShotFileInfo.AnalysisInfo.AutoDetectedDepthAverageHits = modADDCount.GetAverageHits(AcousticSignalInfo, AcousticSignalInfo.DataStart, AcousticSignalInfo.FluidKick, SpacingsArray, SpacingsCount, Hit_Tolerance_Joints)
                            ShotFileInfo.AnalysisInfo.AutoDetectedDepthSpreadUniformity = modADDCount.GetSpreadUniformity(AcousticSignalInfo, AcousticSignalInfo.DataStart, AcousticSignalInfo.FluidKick, SpacingsArray, SpacingsCount)
                            ' The three percentages were stored just above, so the confidence
                            ' level reads the values that are saved.
                            ShotFileInfo.AnalysisInfo.AutoDetectedDepthConfidenceLevel = modADDCount.GetConfidenceLevel(ShotFileInfo.AnalysisInfo.AutoDetectedDepthSpacingCoverage, ShotFileInfo.AnalysisInfo.AutoDetectedDepthAverageHits, ShotFileInfo.AnalysisInfo.AutoDetectedDepthSpreadUniformity, ShotFileInfo.AnalysisInfo.ReturnTime)
                        Else
                            '## okay, this guy basically does NOT qualify to perform a SmartShot count!
                            Select Case My.Settings.SmartShotCount_DefaultFailureMethod
                                ' Rejected by velocity: the same fallback as a base-spacing
                                ' failure, including the FAILED text.
                                Case "Peak-Based Count"
                                    '## set the count to the peak-based count...
                                    ShotFileInfo.AnalysisInfo.AutoDetectedDepthCount = Math.Round(modADDCount.GetPeakBasedCount(AcousticSignalInfo), 3)
                                Case Else
                                    '## 2011-May, when existing UNCALCULATED wells are brought in, they get a SmartShot count of 0.0!
                                    ShotFileInfo.AnalysisInfo.AutoDetectedDepthCount = 0.0
                            End Select
                            ' The quality figures are zeroed for a rejected result.
                            ShotFileInfo.AnalysisInfo.AutoDetectedDepthSpacingCoverage = 0.0      '## set any remaining information to 0.0...
                            ShotFileInfo.AnalysisInfo.AutoDetectedDepthAverageHits = 0.0          '## set any remaining information to 0.0...
                            ShotFileInfo.AnalysisInfo.AutoDetectedDepthSpreadUniformity = 0.0     '## set any remaining information to 0.0...
                            '## assign a certain confidence level...
                            ShotFileInfo.AnalysisInfo.AutoDetectedDepthConfidenceLevel = "FAILED"
                            ' The points are emptied here, but the step below rebuilds them
                            ' because SpacingsCount is above 0.
                            ReDim ShotFileInfo.CalliperPoints(-1)                                 '## empty the calliper points list...
                            ShotFileInfo.CalliperPoints = Nothing
                        End If
                    End If

                    ' SpacingsCount is 0 only when the forward search never started, after a short
                    ' window or with no valid base. Once the search started, the spacing pairs are
                    ' stored here whatever the velocity checks decided.
                    If SpacingsCount = 0 Then
                        ShotFileInfo.CalliperPoints = Nothing
                    Else
                        ' Counter and intPointIndex index the flattened pairs.
                        Dim Counter As Integer = SpacingsCount
                        Dim intPointIndex As Integer = 0

                        ' Two points per spacing, start then end: three spacings fill indexes 0 to
                        ' 5 as start1, end1, start2, end2, start3, end3.
                        ReDim ShotFileInfo.CalliperPoints(Counter * 2 - 1)                      '## ASSUMES that we'll ALWAYS have an even number of calliper points!
                        For i = 0 To SpacingsCount - 1
                            ' intPointIndex always equals i in this loop, so each pair lands at 2i
                            ' and 2i + 1.
                            ShotFileInfo.CalliperPoints(intPointIndex * 2) = SpacingsArray(i).StartTenCollarSpacing

                            ShotFileInfo.CalliperPoints(intPointIndex * 2 + 1) = SpacingsArray(i).EndTenCollarSpacing
                            ' Advances to the next pair slot.
                            intPointIndex = intPointIndex + 1
                        Next i

                        '#######################################################################################################################################
                    End If

                    '## replace column values...
                    Dim tmpRow As System.Data.DataRow = GridView1.GetDataRow(SelectedRowHandle)
                    ' Only the five SmartShot columns are written; start, kick, return time and
                    ' the other counts stay as stored.
                    tmpRow.Item("SMART-SHOT COUNT") = ShotFileInfo.AnalysisInfo.AutoDetectedDepthCount
                    tmpRow.Item("SPACING COVERAGE (%)") = ShotFileInfo.AnalysisInfo.AutoDetectedDepthSpacingCoverage
                    tmpRow.Item("AVERAGE HITS (%)") = ShotFileInfo.AnalysisInfo.AutoDetectedDepthAverageHits
                    tmpRow.Item("SPREAD UNIFORMITY (%)") = ShotFileInfo.AnalysisInfo.AutoDetectedDepthSpreadUniformity
                    ' Holds the graded level, the short-window text or FAILED, depending on the
                    ' path taken.
                    tmpRow.Item("CONFIDENCE LEVEL") = ShotFileInfo.AnalysisInfo.AutoDetectedDepthConfidenceLevel
                    '## make sure we don't lose the current "select" status of the row...
                    ShotFileInfo.AnalysisInfo.IncludeShot = tmpRow.Item("SELECTED")
                    '###################################################################
                '## make sure we store the name of the filter used to generate the FIXED results...
                ShotFileInfo.AnalysisInfo.FilterName = strFIRFilterVectorID
                ' FilterName is set just above, for a parsed file only. The file is replaced
                ' whole (append False); an error shows a warning and returns normally, so the
                ' batch carries on with the next shot.
                Try
                    '===================================================================
                    '## reconstruct the lst byte array to save to disk...
                    newFileBytes = CreateBinaryFileBytesNRT(ShotFileInfo.DeviceInfo, _
                                                               ShotFileInfo.Coefficients, _
                                                               ShotFileInfo.ShotHeader, _
                                                               ShotFileInfo.JustShotDataBytes, _
                                                               ShotFileInfo.DataSamples, _
                                                               True, _
                                                               ShotFileInfo.AnalysisInfo, _
                                                               True, _
                                                               ShotFileInfo.CalliperPoints)
                    '## try to create the updated *.LST file for this shot...
                    My.Computer.FileSystem.WriteAllBytes(ShotFileInfo.FileName, _
                                                         newFileBytes, _
                                                         False)
                Catch ex As Exception
                    ' Rebuild or write failures land here. The grid already holds the new
                    ' SmartShot values, while the file keeps its earlier contents.
                    strErrorMessage = String.Format("Unable to update file ({0})!", ShotFileInfo.FileName) & vbNewLine & vbNewLine & ex.Message
                    ' Returns normally, so the batch continues with the next shot.
                    DevExpress.XtraEditors.XtraMessageBox.Show(strErrorMessage, "Update failed!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End Try
                Else
                    ' An empty or rejected file: no count is computed or saved.
                    DevExpress.XtraEditors.XtraMessageBox.Show(strErrorMessage, String.Format("{0} - Problem opening data file!", ShotFileInfo.FileName), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            Else
                ' IsValidFileNRT returned Nothing; the grid and file are left unchanged.
                DevExpress.XtraEditors.XtraMessageBox.Show(strErrorMessage, String.Format("{0} - Problem opening data file!", ShotFileInfo.FileName), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End If
    End Sub

    ''' <summary>
    ''' A record pairing a shot's DateTime with an original and a smoothed pressure value; all three
    ''' fields are public.
    ''' </summary>
    Friend Structure PressureSmoothingStructure
        Dim ShotDateTime As DateTime
        Dim OriginalPressure As Double
        Dim SmoothedPressure As Double
    End Structure

    ''' <summary>
    ''' Batch SmartShot counts. For each SELECTED row it repairs a missing start or kick exactly as
    ''' PerformPeakBasedCounts does, then calls CalcSmartShotCount_SingleRow with the row's UWI and
    ''' well name and SmartShot settings read once before the loop. Every column a detector or the
    ''' SmartShot worker can write is unlocked for the run.
    ''' </summary>
    Friend Sub PerformSmartShotCounts(ByVal f As dxfrmStartup, _
                          ByRef data As System.Data.DataTable, _
                          ByRef GridView1 As DevExpress.XtraGrid.Views.Grid.GridView, _
                          ByVal strCurrentFolderPath As String, _
                          ByVal boolAutoDetectStarts As Boolean, _
                          ByVal boolAutoDetectKicks As Boolean, _
                           ByVal strFIRFilterVectorID As String)

        ' i doubles as the row handle passed to each worker.
        Dim i As Integer
        Dim tmpRow As System.Data.DataRow
        Dim pp As dxfrmProgress

        '## count how many rows are "checked" as selected...
        Dim intCheckedCount As UShort = 0
        ' Counts selected rows for the bar and the early exit.
        For i = 0 To GridView1.DataRowCount - 1
            If GridView1.IsDataRow(i) Then
                tmpRow = GridView1.GetDataRow(i)
                If tmpRow.Item("SELECTED") = True Then
                    ' UShort; over 65,535 selected rows would overflow.
                    intCheckedCount = intCheckedCount + 1
                End If
            End If
        Next i

        '## if no rows were "checked"...tell the user, and exit...
        If intCheckedCount = 0 Then
            ' Returns before anything is unlocked or read from settings when nothing is selected.
            DevExpress.XtraEditors.XtraMessageBox.Show("There are no Shots that are SELECTED!", "Mark Starts-of-Data", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' Progress form with Abort, created only when there is work.
        pp = New dxfrmProgress
        pp.sbtnAbort.Visible = True
        pp.picWait.Image = My.Resources.wormcogs

        '## let the user know what we're doing...
        pp.lcProgressMessage.Text = "Calculating SmartShot Count(s)..."
        pp.lcSubMessage.Text = ""
        pp.pbcShowProgress.Properties.Minimum = 0
        ' The bar ends at the selected count.
        pp.pbcShowProgress.Properties.Maximum = intCheckedCount
        pp.pbcShowProgress.Position = 0
        Application.DoEvents()
        ' Shown modeless over f; DoEvents around Show lets it paint first.
        pp.Show(f)
        pp.Refresh()
        Application.DoEvents()

        ' Feeds only the elapsed-time label.
        Dim sw1 As Stopwatch = New Stopwatch
        sw1.Reset()
        sw1.Start()

        '## set the relevant columns to "we can write" status...
        data.Columns.Item("START OF DATA").ReadOnly = False
        ' START OF DATA and FLUID KICK are both unlocked because either detector may run for a row
        ' before the count.
        data.Columns.Item("FLUID KICK").ReadOnly = False
        data.Columns.Item("RETURN TIME (seconds)").ReadOnly = False
        data.Columns.Item("FIXED CALLIPER COUNT").ReadOnly = False
        data.Columns.Item("ACOUSTIC VELOCITY COUNT").ReadOnly = False
        data.Columns.Item("ROLLING CALLIPER COUNT").ReadOnly = False
        data.Columns.Item("PEAK-BASED COUNT").ReadOnly = False
        data.Columns.Item("EVENT-BASED COUNT").ReadOnly = False
        data.Columns.Item("SMART-SHOT COUNT").ReadOnly = False
        data.Columns.Item("SPACING COVERAGE (%)").ReadOnly = False
        data.Columns.Item("AVERAGE HITS (%)").ReadOnly = False
        data.Columns.Item("SPREAD UNIFORMITY (%)").ReadOnly = False
        data.Columns.Item("CONFIDENCE LEVEL").ReadOnly = False

        '## configure our default Initial Spacing Options...
        Dim FlipForward_NumPeaks As Short = My.Settings.SmartShotCount_PostInitial_FlipForward_NumPeaks
        Dim ForceSnap As Boolean = My.Settings.SmartShotCount_PostInitial_ForceSnap
        Dim EnsureTenCollars As Boolean = My.Settings.SmartShotCount_PostInitial_EnsureTenCollars
        Dim RollBackToTenCollars As Boolean = My.Settings.SmartShotCount_PostInitial_RollBackToTenCollars
        Dim MoveForwardToTenCollars As Boolean = My.Settings.SmartShotCount_PostInitial_MoveForwardToTenCollars
        Dim EnforceRollingTolerance As Boolean = My.Settings.SmartShotCount_PostInitial_EnforceRollingTolerance
        Dim RollingTolerance_Percentage As Single = My.Settings.SmartShotCount_PostInitial_RollingTolerance_Percentage
        Dim EnsureMinimumHits As Boolean = My.Settings.SmartShotCount_PostInitial_EnsureMinimumHits
        Dim MinimumHitsRequired As Short = My.Settings.SmartShotCount_PostInitial_MinimumHitsRequired
        Dim Hit_Tolerance_Joints As Single = My.Settings.SmartShotCount_PostInitial_Hit_Tolerance_Joints
        Dim Ensure_Equally_Sized_Collars As Boolean = My.Settings.SmartShotCount_PostInitial_Ensure_Equally_Sized_Collars
        Dim Equally_Sized_Collar_Tolerance_Percentage As Single = My.Settings.SmartShotCount_PostInitial_Equally_Sized_Collar_Tolerance_Percentage
        ' These five go to GetTenCollarInitialSpacing for the base-spacing check only.
        Dim InitialSpacing_EnforceAbsoluteAcousticVelocityLimits As Boolean = My.Settings.SmartShotCount_InitialSpacingOptions_EnforceAbsoluteAcousticVelocityLimits
        Dim InitialSpacing_EnforceAverageAcousticVelocityLimits As Boolean = My.Settings.SmartShotCount_InitialSpacingOptions_EnforceAverageAcousticVelocityLimits
        Dim InitialSpacing_MinAbsoluteAcousticVelocityLimits As Single = My.Settings.SmartShotCount_InitialSpacingOptions_MinAbsoluteAcousticVelocityLimits
        Dim InitialSpacing_MaxAbsoluteAcousticVelocityLimits As Single = My.Settings.SmartShotCount_InitialSpacingOptions_MaxAbsoluteAcousticVelocityLimits
        Dim InitialSpacing_AverageAcousticVelocityVariancePercentage As Single = My.Settings.SmartShotCount_InitialSpacingOptions_AverageAcousticVelocityVariancePercentage
        ' These five gate the final result in the worker after all spacings are found.
        Dim Overall_EnforceAbsoluteAcousticVelocityLimits As Boolean = My.Settings.SmartShotCount_EnforceAbsoluteAcousticVelocityLimits
        Dim Overall_EnforceAverageAcousticVelocityLimits As Boolean = My.Settings.SmartShotCount_EnforceAverageAcousticVelocityLimits
        Dim Overall_MinAbsoluteAcousticVelocityLimits As Single = My.Settings.SmartShotCount_MinAbsoluteAcousticVelocityLimits
        Dim Overall_MaxAbsoluteAcousticVelocityLimits As Single = My.Settings.SmartShotCount_MaxAbsoluteAcousticVelocityLimits
        Dim Overall_AverageAcousticVelocityVariancePercentage As Single = My.Settings.SmartShotCount_AverageAcousticVelocityVariancePercentage
        ' The fixed velocity is passed to GetBaseSpacing for every base-spacing method tried.
        Dim BaseSpacingOptions_FixedAcousticVelocity As Double = My.Settings.SmartShotCount_BaseSpacingOptions_FixedAcousticVelocity

        ' Counts finished shots; shown before the increment, so it reads 0 of N during the first
        ' shot.
        Dim intUpdateCount As UShort = 0
        For i = 0 To GridView1.DataRowCount - 1
            If GridView1.IsDataRow(i) Then
                tmpRow = GridView1.GetDataRow(i)
                ' Each selected row is finished completely, detection then count, before the next
                ' one starts.
                If tmpRow.Item("SELECTED") = True Then

                    '## auto-detect all starts-of-data and fluid-kicks that are <= 0, if the calling form told us to do that...
                    If CBool(tmpRow.Item("START OF DATA") <= 0.0) Or CBool(tmpRow.Item("FLUID KICK") <= tmpRow.Item("START OF DATA")) Then
                        ' Start detection uses the StartDetect settings as read at this moment,
                        ' and the DataRow then holds the new start for the kick test that follows.
                        If CBool(tmpRow.Item("START OF DATA") <= 0.0) And boolAutoDetectStarts = True Then
                            '## let the user know what we're doing...
                            pp.lcProgressMessage.Text = String.Format("Auto-Detecting [START-OF-DATA]: {0}... {1:###,##0} of {2:###,##0}", tmpRow.Item("DATE - TIME"), intUpdateCount, intCheckedCount)
                            ' Elapsed seconds are truncated by integer division.
                            pp.lcSubMessage.Text = String.Format("Elapsed time: {0:###,##0} second(s)", sw1.ElapsedMilliseconds \ 1000)
                            Dim DetectionMethod As String = My.Settings.StartDetect_DetectionMethod
                            Dim StartWindow As Double = My.Settings.StartDetect_StartWindow
                            Dim FixedLocation As Double = My.Settings.StartDetect_FixedLocation
                            Dim IgnoreBeginning As Double = My.Settings.StartDetect_IgnoreAfterBeginning
                            ' The folder path and FILE NAME are joined with no separator, so the
                            ' folder path must end in one.
                            MarkStart_SingleRow(GridView1, _
                                                strCurrentFolderPath & tmpRow.Item("FILE NAME"), _
                                                i, DetectionMethod, StartWindow, FixedLocation, IgnoreBeginning)
                        End If
                        ' This test reads the row after any start update, so a start just found
                        ' can trigger kick detection too.
                        If CBool(tmpRow.Item("FLUID KICK") <= tmpRow.Item("START OF DATA")) And boolAutoDetectKicks = True Then
                            '## let the user know what we're doing...
                            pp.lcProgressMessage.Text = String.Format("Auto-Detecting [FLUID-KICK]: {0}... {1:###,##0} of {2:###,##0}", tmpRow.Item("DATE - TIME"), intUpdateCount, intCheckedCount)
                            ' Refreshed before the kick search, which can take a while.
                            pp.lcSubMessage.Text = String.Format("Elapsed time: {0:###,##0} second(s)", sw1.ElapsedMilliseconds \ 1000)
                            Dim KickDetect_DetectionMethod As String = My.Settings.KickDetect_DetectionMethod
                            ' Only SKFILTER and AUTOGAINED run a detector; any other value leaves
                            ' the kick as stored.
                            Select Case KickDetect_DetectionMethod
                                Case "SKFILTER"
                                    ' The same eleven SK settings as in PerformPeakBasedCounts,
                                    ' read per row.
                                    Dim KickDetect_IgnoreAfterStartSK As Double = My.Settings.KickDetect_IgnoreAfterStartSK
                                    Dim KickDetect_BoundaryAfterStartSK As Double = My.Settings.KickDetect_BoundaryAfterStartSK
                                    Dim KickDetect_PercentOfMaxSK As Double = My.Settings.KickDetect_PercentOfMaxSK
                                    Dim KickDetect_WorkBackwardsSK As Boolean = My.Settings.KickDetect_WorkBackwardsSK
                                    Dim KickDetect_ZeroCrossingTypeSK As String = My.Settings.KickDetect_ZeroCrossingTypeSK
                                    Dim KickDetect_ZeroLineElevationPercentageSK As Single = My.Settings.KickDetect_ZeroLineElevationPercentageSK
                                    Dim KickDetect_MaxSignalToleranceSK As Single = My.Settings.KickDetect_MaxSignalToleranceSK
                                    Dim KickDetect_CheckForRepeats As Boolean = My.Settings.KickDetect_CheckForRepeats
                                    Dim KickDetect_RepeatSearchRadiusSeconds As Double = My.Settings.KickDetect_RepeatSearchRadiusSecondsSK
                                    Dim KickDetect_RepeatSensitivity As Double = My.Settings.KickDetect_RepeatSensitivitySK
                                    Dim KickDetect_LookAheadSeconds As Double = My.Settings.KickDetect_LookAheadSK
                                    ' Rewrites the kick and its dependants and clears the
                                    ' SmartShot columns before the count recomputes them.
                                    DetectFluidKickSK_SingleRow(GridView1, strCurrentFolderPath & tmpRow.Item("FILE NAME"), _
                                                              i, _
                                                              KickDetect_IgnoreAfterStartSK, _
                                                              KickDetect_BoundaryAfterStartSK, _
                                                              KickDetect_PercentOfMaxSK, _
                                                              KickDetect_WorkBackwardsSK, _
                                                              KickDetect_ZeroCrossingTypeSK, _
                                                              KickDetect_ZeroLineElevationPercentageSK, _
                                                              KickDetect_MaxSignalToleranceSK, KickDetect_CheckForRepeats, KickDetect_RepeatSearchRadiusSeconds, KickDetect_RepeatSensitivity, KickDetect_LookAheadSeconds)

                                ' The same eight AG settings as in PerformPeakBasedCounts.
                                Case "AUTOGAINED"
                                    Dim KickDetect_IgnoreAfterStartAG As Double = My.Settings.KickDetect_IgnoreAfterStartAG
                                    Dim KickDetect_BoundaryAfterStartAG As Double = My.Settings.KickDetect_BoundaryAfterStartAG
                                    Dim KickDetect_PercentOfMaxAG As Double = My.Settings.KickDetect_PercentofMaxAG
                                    Dim KickDetect_WorkBackwardsAG As Boolean = My.Settings.KickDetect_WorkBackwardsAG
                                    Dim KickDetect_ZeroCrossingTypeAG As String = My.Settings.KickDetect_ZeroCrossingTypeAG
                                    Dim KickDetect_PeakMultipleAG As Short = My.Settings.KickDetect_MultipleAG
                                    Dim KickDetect_SignificantPeakPercentAG As Double = My.Settings.KickDetect_SignificantPeakPercentAG
                                    Dim KickDetect_LookAheadSecondsAG As Double = My.Settings.KickDetect_LookAheadAG
                                    ' Same contract as the SK worker; the file is saved before the
                                    ' SmartShot worker rereads it.
                                    DetectFluidKickAG_SingleRow(GridView1, strCurrentFolderPath & tmpRow.Item("FILE NAME"), _
                                                                i, _
                                                                KickDetect_IgnoreAfterStartAG, _
                                                                KickDetect_BoundaryAfterStartAG, _
                                                                KickDetect_PercentOfMaxAG, _
                                                                KickDetect_WorkBackwardsAG, _
                                                                KickDetect_ZeroCrossingTypeAG, KickDetect_PeakMultipleAG, KickDetect_SignificantPeakPercentAG, KickDetect_LookAheadSecondsAG)

                            End Select
                        End If
                    End If

                    '## let the user know what we're doing...
                    pp.lcProgressMessage.Text = String.Format("Calculating [SMART-SHOT COUNT]: {0}... {1:###,##0} of {2:###,##0}", tmpRow.Item("DATE - TIME"), intUpdateCount, intCheckedCount)
                    ' Elapsed time before the SmartShot step.
                    pp.lcSubMessage.Text = String.Format("Elapsed time: {0:###,##0} second(s)", sw1.ElapsedMilliseconds \ 1000)

                    ' UWI and well name come from this row, so the velocity lookups inside the
                    ' worker use this row's identifiers. The conversion to String fails if the
                    ' cell holds DBNull.
                    Dim strUWI As String = tmpRow.Item("U.W.I.")
                    Dim strWellName As String = tmpRow.Item("WELL NAME")
                    ' Runs for every selected row, reading the file as saved by any detector
                    ' above.
                    CalcSmartShotCount_SingleRow(GridView1, strCurrentFolderPath & tmpRow.Item("FILE NAME"), _
                                               i, _
                                               boolAutoDetectStarts, _
                                               boolAutoDetectKicks, _
                                               strFIRFilterVectorID, _
                                               FlipForward_NumPeaks, _
                                               ForceSnap, _
                                               EnsureTenCollars, _
                                               RollBackToTenCollars, _
                                               MoveForwardToTenCollars, _
                                               EnforceRollingTolerance, _
                                               RollingTolerance_Percentage, _
                                               EnsureMinimumHits, _
                                               MinimumHitsRequired, _
                                               Hit_Tolerance_Joints, _
                                               Ensure_Equally_Sized_Collars, _
                                               Equally_Sized_Collar_Tolerance_Percentage, _
                                               InitialSpacing_EnforceAbsoluteAcousticVelocityLimits, _
                                               InitialSpacing_EnforceAverageAcousticVelocityLimits, _
                                               InitialSpacing_MinAbsoluteAcousticVelocityLimits, _
                                               InitialSpacing_MaxAbsoluteAcousticVelocityLimits, _
                                               InitialSpacing_AverageAcousticVelocityVariancePercentage, _
                                               strUWI, _
                                               strWellName, Overall_EnforceAbsoluteAcousticVelocityLimits, Overall_EnforceAverageAcousticVelocityLimits, Overall_MinAbsoluteAcousticVelocityLimits, Overall_MaxAbsoluteAcousticVelocityLimits, Overall_AverageAcousticVelocityVariancePercentage, BaseSpacingOptions_FixedAcousticVelocity)

                    '## update our progress counter...
                    intUpdateCount = intUpdateCount + 1

                    '## let the user know what we're done...
                    pp.lcProgressMessage.Text = String.Format("Processing [SMART-SHOT COUNT]: {0}... {1:###,##0} of {2:###,##0}", tmpRow.Item("DATE - TIME"), intUpdateCount, intCheckedCount)
                    ' Elapsed time in whole seconds after the shot.
                    pp.lcSubMessage.Text = String.Format("Elapsed time: {0:###,##0} second(s)", sw1.ElapsedMilliseconds \ 1000)
                    ' One step per finished shot.
                    pp.pbcShowProgress.Position = intUpdateCount
                    ' Lets an Abort click through before the test.
                    Application.DoEvents()
                    ' Stops between shots; finished shots stay saved.
                    If pp.boolAbort = True Then
                        Exit For
                    End If
                End If
            End If
        Next i

        '## make all columns "read only" again...
        data.Columns.Item("START OF DATA").ReadOnly = True
        ' Re-locks the same list, also after an abort.
        data.Columns.Item("FLUID KICK").ReadOnly = True
        data.Columns.Item("RETURN TIME (seconds)").ReadOnly = True
        data.Columns.Item("FIXED CALLIPER COUNT").ReadOnly = True
        data.Columns.Item("ACOUSTIC VELOCITY COUNT").ReadOnly = True
        data.Columns.Item("ROLLING CALLIPER COUNT").ReadOnly = True
        data.Columns.Item("PEAK-BASED COUNT").ReadOnly = True
        data.Columns.Item("EVENT-BASED COUNT").ReadOnly = True
        data.Columns.Item("SMART-SHOT COUNT").ReadOnly = True
        data.Columns.Item("SPACING COVERAGE (%)").ReadOnly = True
        data.Columns.Item("AVERAGE HITS (%)").ReadOnly = True
        data.Columns.Item("SPREAD UNIFORMITY (%)").ReadOnly = True
        data.Columns.Item("CONFIDENCE LEVEL").ReadOnly = True

        ' Stopwatch discarded.
        sw1.Stop()
        sw1 = Nothing
        '## clean up...
        pp.Close()
        ' Form disposed; the next call creates a new one.
        pp.Dispose()
        ' Forces a collection after the run.
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Copies a chosen count into the column named by sourceColumn for the SELECTED shots, steered
    ''' by confidence level. A first pass finds the earliest and latest selected shots by DATE -
    ''' TIME and tallies confidence levels for the options form. After OK, the first and last shots
    ''' follow their own checkboxes, and every shot between follows the checked state of its level,
    ''' getting the chosen count or ZERO. CopyColumnValues_SingleRow does the per-row work while the
    ''' main form is hidden and the grid update is suspended.
    ''' </summary>
    Friend Sub ConfidenceLevelBasedCopy(ByVal f As dxfrmStartup, _
                                      ByRef data As System.Data.DataTable, _
                                      ByRef GridView1 As DevExpress.XtraGrid.Views.Grid.GridView, _
                                      ByVal strCurrentFolderPath As String, _
                                      ByVal frmOptions As dxfrmConfidenceLevelBasedCopy)

        '## count how many rows are "checked" as selected...
        Dim intCheckedCount As UShort = 0

        ' Tracked by time, not by grid order. The first selected row seeds both ends, and later
        ' rows replace them only when strictly earlier or later, so on equal times the row met
        ' first keeps the slot.
        Dim FirstSelectedDateTime As Date
        ' Starts at 0 but is always overwritten by the first selected row before use, since the
        ' method exits when none is selected.
        Dim FirstSelectedRowHandle As Integer = 0
        Dim FirstSelectedConfidenceLevel As String = ""

        Dim LastSelectedDateTime As Date
        Dim LastSelectedRowHandle As Integer = 0
        Dim LastSelectedConfidenceLevel As String = ""

        ' Two rows by N columns: row 0 holds a level's text and row 1 its count as a string. ReDim
        ' Preserve can only grow the last dimension, which is why levels run along the second
        ' index.
        Dim ConfidenceLevels(,) As String = New String(1, 0) {}     '## 2-dimensional (Confidence Level/Count)

        ' One pass serves three purposes: counting, finding the time extremes and tallying levels.
        For i As Integer = 0 To GridView1.DataRowCount - 1
            If GridView1.IsDataRow(i) Then
                Dim tmpRow As System.Data.DataRow = GridView1.GetDataRow(i)
                If tmpRow.Item("SELECTED") = True Then
                    intCheckedCount = intCheckedCount + 1
                    ' The first selected row seeds every tracker at once.
                    If intCheckedCount = 1 Then
                        FirstSelectedDateTime = tmpRow.Item("DATE - TIME")
                        FirstSelectedRowHandle = i
                        FirstSelectedConfidenceLevel = tmpRow.Item("CONFIDENCE LEVEL")
                        LastSelectedDateTime = tmpRow.Item("DATE - TIME")
                        LastSelectedRowHandle = i
                        LastSelectedConfidenceLevel = tmpRow.Item("CONFIDENCE LEVEL")
                        ' The first selected row seeds slot 0 with count 1 even if its level is
                        ' blank; later rows with a blank level are not tallied. Example: levels
                        ' HIGH, LOW, HIGH give HIGH [2] and LOW [1].
                        ConfidenceLevels(0, 0) = tmpRow.Item("CONFIDENCE LEVEL")
                        ConfidenceLevels(1, 0) = "1"
                    Else
                        ' Strictly earlier only, so a later row with the same time does not take
                        ' over.
                        If tmpRow.Item("DATE - TIME") < FirstSelectedDateTime Then
                            '## if the current row is OLDER (i.e. it happened EARLIER),
                            '## update our variables accordingly...
                            FirstSelectedDateTime = tmpRow.Item("DATE - TIME")
                            FirstSelectedRowHandle = i
                            FirstSelectedConfidenceLevel = tmpRow.Item("CONFIDENCE LEVEL")
                        End If
                        ' Strictly later only; an equal time keeps the earlier-seen row as last.
                        If tmpRow.Item("DATE - TIME") > LastSelectedDateTime Then
                            LastSelectedDateTime = tmpRow.Item("DATE - TIME")
                            LastSelectedRowHandle = i
                            LastSelectedConfidenceLevel = tmpRow.Item("CONFIDENCE LEVEL")
                        End If
                        '## we can also tabulate our "confidence level" count here as well -- at the same time -- instead
                        '## of making a second pass through the rows at some later point...
                        If tmpRow.Item("CONFIDENCE LEVEL").length > 0 Then
                            ' A linear search over the levels seen so far. A match bumps the
                            ' stored count, and a new level appends a column with count 1.
                            Dim boolFound As Boolean = False
                            ' UBnd is the number of tallied levels: upper bound plus one.
                            Dim UBnd As Short = ConfidenceLevels.GetUpperBound(1) + 1
                            For j As Short = 0 To UBnd - 1
                                ' Compared as text, so levels that differ only in case or spacing
                                ' are tallied separately.
                                If tmpRow.Item("CONFIDENCE LEVEL") = ConfidenceLevels(0, j) Then
                                    '## update our known confidence level's count...
                                    boolFound = True
                                    ' Counts are stored as strings, so each bump parses, adds one
                                    ' and formats back: 2 becomes 3.
                                    ConfidenceLevels(1, j) = String.Format("{0}", Convert.ToInt16(Val(ConfidenceLevels(1, j))) + 1)
                                    Exit For
                                End If
                            Next j
                            ' No existing level matched, so the array grows by one column.
                            If Not boolFound Then
                                UBnd = UBnd + 1
                                ' Preserve keeps every earlier label and count while the second
                                ' dimension grows.
                                ReDim Preserve ConfidenceLevels(1, UBnd - 1)
                                ConfidenceLevels(0, UBnd - 1) = tmpRow.Item("CONFIDENCE LEVEL")
                                ConfidenceLevels(1, UBnd - 1) = "1"
                            End If
                        End If
                    End If
                End If
            End If
        Next i

        '## if no rows were "checked"...tell the user, and exit...
        If intCheckedCount < 1 Then
            ' For an unsigned counter, less than 1 means exactly 0.
            DevExpress.XtraEditors.XtraMessageBox.Show("Please SELECT at least a single Shot!", "Confidence Level-Based Copy", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        '## load up our confidence level listbox options...
        frmOptions.clbcConfidenceLevels.Items.Clear()
        ' Blank or Nothing levels, such as a blank first row, are left out of the list. Every
        ' listed level starts checked and is labelled like HIGH [2].
        For i As Short = 0 To ConfidenceLevels.GetUpperBound(1)
            If ConfidenceLevels(0, i) IsNot Nothing Then
                If ConfidenceLevels(0, i).Length > 0 Then
                    frmOptions.clbcConfidenceLevels.Items.Add(String.Format("{0} [{1}]", ConfidenceLevels(0, i), ConfidenceLevels(1, i)), True)
                End If
            End If
        Next i

        ' Both labels use the yyyy-MMM-dd HH:mm:ss pattern with the anchor shot's level in
        ' brackets.
        frmOptions.lcFirstSelectedPoint.Text = String.Format("{0:yyyy-MMM-dd  HH:mm:ss}    [{1}]", FirstSelectedDateTime, FirstSelectedConfidenceLevel)
        frmOptions.lcLastSelectedPoint.Text = String.Format("{0:yyyy-MMM-dd  HH:mm:ss}    [{1}]", LastSelectedDateTime, LastSelectedConfidenceLevel)

        ' Anything but OK, including closing the dialog, returns before any column is unlocked or
        ' any row is touched.
        Dim dr As DialogResult = frmOptions.ShowDialog(f)
        If dr <> DialogResult.OK Then
            Exit Sub
        End If

        '## we don't over-write the File Name info... so no file list movement...
        f.Visible = False
        ' Hiding f and calling BeginDataUpdate stop the grid redrawing for each row; both are
        ' undone after the loop, even after an abort.
        GridView1.BeginDataUpdate()

        '## display a working form...
        Dim pp As dxfrmProgress = New dxfrmProgress
        ' Progress form with Abort, shown only after the dialog is accepted.
        pp.sbtnAbort.Visible = True
        pp.picWait.Image = My.Resources.wormcogs

        '## let the user know what we're doing...
        pp.lcProgressMessage.Text = "Copying value(s)..."
        pp.lcSubMessage.Text = ""
        pp.pbcShowProgress.Properties.Minimum = 0
        ' The bar ends at the selected count, which includes the first and last shots.
        pp.pbcShowProgress.Properties.Maximum = intCheckedCount
        pp.pbcShowProgress.Position = 0
        Application.DoEvents()
        ' Shown modeless with f, which is hidden at this point, as owner.
        pp.Show(f)
        pp.Refresh()
        Application.DoEvents()

        ' Only drives the elapsed-time label.
        Dim sw1 As Stopwatch = New Stopwatch
        sw1.Reset()
        sw1.Start()

        ' sourceColumn is the only column unlocked in this routine. SMColumn is passed for shots
        ' that qualify and the literal ZERO for the rest.
        Dim sourceColumn As String = "MANUALLY ENTERED COUNT"
        Dim SMColumn As String = "SMART-SHOT COUNT"
        ' SMART-SHOT COUNT is used unless the dialog's count type is RCC, which selects ROLLING
        ' CALLIPER COUNT.
        If frmOptions.rgCountType.EditValue = "RCC" Then
            SMColumn = "ROLLING CALLIPER COUNT"
        End If
        '## set the relevant columns to "we can write" status...
        data.Columns(sourceColumn).ReadOnly = False

        ' Counts finished shots for the labels and the bar.
        Dim intUpdateCount As UShort = 0
        For i As Integer = 0 To GridView1.DataRowCount - 1
            If GridView1.IsDataRow(i) Then
                Dim tmpRow As System.Data.DataRow = GridView1.GetDataRow(i)
                If tmpRow.Item("SELECTED") = True Then
                    ' Select Case tests FirstSelectedRowHandle before LastSelectedRowHandle, so
                    ' when only one shot is selected the first-point checkbox alone decides.
                    Select Case i
                        Case FirstSelectedRowHandle
                            '## this is the FIRST selected Shot...
                            If frmOptions.ceditFirstSelectedPoint.Checked = True Then
                                ' Checked first point: the chosen count column is passed.
                                CopyColumnValues_SingleRow(GridView1, strCurrentFolderPath & tmpRow.Item("FILE NAME"), _
                                                  i, _
                                                  SMColumn, _
                                                  sourceColumn, False, 0.0)
                            Else
                                ' Unchecked first point: ZERO is passed in place of the count
                                ' column.
                                CopyColumnValues_SingleRow(GridView1, strCurrentFolderPath & tmpRow.Item("FILE NAME"), _
                                  i, _
                                  "ZERO", _
                                  sourceColumn, False, 0.0)
                            End If
                        ' The latest-dated selected shot, handled by its own checkbox regardless
                        ' of its level.
                        Case LastSelectedRowHandle
                            '## this is the LAST selected Shot...
                            If frmOptions.ceditLastSelectedPoint.Checked = True Then
                                ' Checked last point: the chosen count column is passed.
                                CopyColumnValues_SingleRow(GridView1, strCurrentFolderPath & tmpRow.Item("FILE NAME"), _
                                                  i, _
                                                  SMColumn, _
                                                  sourceColumn, False, 0.0)
                            Else
                                ' Unchecked last point: ZERO is passed.
                                CopyColumnValues_SingleRow(GridView1, strCurrentFolderPath & tmpRow.Item("FILE NAME"), _
                                  i, _
                                  "ZERO", _
                                  sourceColumn, False, 0.0)
                            End If
                        ' Every other selected shot is decided by its confidence level alone.
                        Case Else
                            '## this is all Shots BETWEEN the FIRST and LAST...
                            '## check our conditions here as well...
                            Dim boolThisConfidenceLevelOK As Boolean = False
                            ' Each list item is split at the opening bracket and trimmed to
                            ' recover its level, so HIGH [2] gives HIGH. The first matching item
                            ' decides, and if it is unchecked the search stops with the flag still
                            ' False.
                            For r As Short = 0 To frmOptions.clbcConfidenceLevels.Items.Count - 1
                                Dim parts() As String = frmOptions.clbcConfidenceLevels.Items(r).ToString.Split("[")
                                If parts IsNot Nothing Then
                                    If parts(0).Trim = tmpRow.Item("CONFIDENCE LEVEL") Then
                                        '## we found the match -- now check the current "select" status...
                                        If frmOptions.clbcConfidenceLevels.Items(r).CheckState <> CheckState.Checked Then
                                            Exit For
                                        End If
                                        ' A checked matching level qualifies the shot for the
                                        ' count column.
                                        boolThisConfidenceLevelOK = True
                                        Exit For
                                    End If
                                End If
                            Next r
                            ' A level with no list entry, such as a blank one, also stays False
                            ' and gets ZERO.
                            If boolThisConfidenceLevelOK Then
                                CopyColumnValues_SingleRow(GridView1, strCurrentFolderPath & tmpRow.Item("FILE NAME"), _
                                                  i, SMColumn, _
                                                  sourceColumn, False, 0.0)
                            Else
                                CopyColumnValues_SingleRow(GridView1, strCurrentFolderPath & tmpRow.Item("FILE NAME"), _
                                                  i, "ZERO", _
                                                  sourceColumn, False, 0.0)
                            End If
                    End Select

                    '## update our progress counter...
                    intUpdateCount = intUpdateCount + 1

                    '## let the user know what we're done...
                    pp.lcProgressMessage.Text = String.Format("Processing [copying value(s)]: {0}... {1:###,##0} of {2:###,##0}", tmpRow.Item("DATE - TIME"), intUpdateCount, intCheckedCount)
                    ' Elapsed time in whole seconds.
                    pp.lcSubMessage.Text = String.Format("Elapsed time: {0:###,##0} second(s)", sw1.ElapsedMilliseconds \ 1000)
                    ' One step per finished shot.
                    pp.pbcShowProgress.Position = intUpdateCount
                    ' Lets an Abort click be processed.
                    Application.DoEvents()
                    ' Stops between shots; the grid update is still ended and f shown again below.
                    If pp.boolAbort = True Then
                        Exit For
                    End If
                End If
            End If
        Next i
        '## make all columns "read only" again...
        data.Columns(sourceColumn).ReadOnly = True

        ' The stopwatch is discarded.
        sw1.Stop()
        sw1 = Nothing
        '## clean up...
        pp.Close()
        ' The form is disposed before the grid is released.
        pp.Dispose()
        GC.Collect()
        ' EndDataUpdate lets the grid redraw with the copied values.
        GridView1.EndDataUpdate()

        ' f is shown again last, after the grid has been refreshed.
        f.Visible = True
    End Sub

End Module
