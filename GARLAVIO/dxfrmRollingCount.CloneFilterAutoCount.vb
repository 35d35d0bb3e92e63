' Lets the user work with a shot's rolling calliper count from the strip chart. Double-clicking
' the chart reports the count up to the clicked time, and a track bar zooms the Y axis and
' recentres the X view. Spacings can be cloned from another shot's calliper datafile or found by
' an automated count, and the collar display filter can be swapped. CloneSpacings fills
' SpacingsArray and TotalSpacings, then calls PopulateGrid and UpdateChartSections in that order.
' Both count calculations read the spacings back out of the GridViewSpacings rows, not from
' SpacingsArray. A filter change rebuilds SignalTrace's derived arrays and replots before markers
' and sections are redrawn, and the automated count does that rebuild first whenever the chosen
' filter differs.
Imports ChartFX
Imports ChartFX.WinForms
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class dxfrmRollingCount
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Form Methods"
#Region "Strip Chart Methods"
    ''' <summary>
    ''' Reports the rolling calliper count from the start of data up to the double-clicked time,
    ''' marking that time on the chart while the report is open.
    ''' </summary>
    Private Sub cfxStripChart_MouseDoubleClick(ByVal sender As Object, ByVal e As ChartFX.WinForms.HitTestEventArgs) Handles cfxStripChart.MouseDoubleClick
        ' Only the hit types listed here by number react; a double-click on any other part of the
        ' chart does nothing.
        Select Case e.HitType
            Case CType(2, HitType), CType(3, HitType), CType(4, HitType), CType(5, HitType), _
            CType(6, HitType), CType(7, HitType), CType(9, HitType), CType(15, HitType)

                Dim dblSeconds As Double
                ' The X axis is in seconds, so multiplying by ShotSampleRate gives a sample index:
                ' at 1000 samples per second, a click at 2.5 s gives sample 2500. Convert.ToInt32
                ' rounds to the nearest integer, and halves go to the even neighbour.
                dblSeconds = cfxStripChart.AxisX.PixelToValue(e.X)
                Dim intDataPoint As Int32 = Convert.ToInt32(dblSeconds * ShotSampleRate)

                ' Clicks before DataStart or after FluidKick are ignored, so a count is only
                ' reported inside the counted interval.
                If intDataPoint >= SignalTrace.DataStart And intDataPoint <= SignalTrace.FluidKick Then
                    ' Create the array
                    Dim RCCSpacings(Me.TotalSpacings - 1) As modRollingCalliperCount.SpacingsArrayStructure
                    Dim intRows As Int32 = Me.GridViewSpacings.DataRowCount
                    Dim iSpacing As Int32 = 0

                    ' Populate the array
                    For i As Int32 = 0 To intRows - 1
                        ' iSpacing advances only on data rows, so grid group rows leave no gaps in
                        ' the array.
                        If Me.GridViewSpacings.IsDataRow(i) = True Then
                            Dim drDataRow As DataRow = Me.GridViewSpacings.GetDataRow(i)
                            ' The column names must match the grid's data table exactly, and a
                            ' DBNull cell makes CInt or CDbl throw.
                            RCCSpacings(iSpacing).UniqueID = CInt(drDataRow("UNIQUE ID"))
                            RCCSpacings(iSpacing).StartTenCollarSpacing = CInt(drDataRow("START TEN COLLAR SPACING"))
                            RCCSpacings(iSpacing).EndTenCollarSpacing = CInt(drDataRow("END TEN COLLAR SPACING"))
                            RCCSpacings(iSpacing).StartAtSeconds = CDbl(drDataRow("START SPACING (seconds)"))
                            RCCSpacings(iSpacing).EndAtSeconds = CDbl(drDataRow("END SPACING (seconds)"))

                            iSpacing += 1
                        End If
                    Next i

                    ' Calculate the RCC
                    Dim dblCount As Double = modRollingCalliperCount.CalculateRollingCalliperCount(SignalTrace.DataStart, intDataPoint, RCCSpacings, Me.TotalSpacings)

                    ' Create a text string to report on.
                    Dim strMessage As String
                    ' The {0:0.0###} format shows one to four decimals: 2.5 prints as 2.5 and
                    ' 2.123456 prints as 2.1235.
                    strMessage = String.Format("Time = {0:0.0###} second(s).", dblSeconds) & vbNewLine & vbNewLine
                    ' The count is shown rounded to one decimal, although the calculation itself
                    ' is not rounded.
                    strMessage &= String.Format("Rolling Calliper Count = {0:0.0} collar(s) (calculated).", dblCount) & vbNewLine & vbNewLine

                    ' Show the custom grid line for this result.
                    Dim myLine As New CustomGridLine
                    ' The line sits at the clicked time in seconds, the same units as the X axis.
                    With myLine
                        .Text = "Current Point"
                        .Value = dblSeconds
                        .Width = 2
                        .Color = Drawing.Color.DarkGreen
                        .TextColor = Color.Chocolate
                    End With
                    ' The line is added before the modal message box so it stays visible while the
                    ' box is open, and it is only removed after the box is dismissed.
                    Me.cfxStripChart.AxisX.CustomGridLines.Add(myLine)
                    DevExpress.XtraEditors.XtraMessageBox.Show(strMessage, "Perform Rolling Calliper Count - Current Point Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

                    ' Remove any "Current Point" gridlines
                    For MyValue As Int32 = 0 To cfxStripChart.AxisX.CustomGridLines.Count - 1
                        ' Exit For stops after the first match, so the loop never reads past the
                        ' shrunken collection. Each double-click removes its own line once the box
                        ' closes, so normally only one such line exists.
                        If cfxStripChart.AxisX.CustomGridLines(MyValue).Text = "Current Point" Then
                            cfxStripChart.AxisX.CustomGridLines.RemoveAt(MyValue)
                            Exit For
                        End If
                    Next MyValue
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Opens the highlight colour dialog and redraws the chart sections only when the user
    ''' confirms.
    ''' </summary>
    Private Sub sbtnHighlightColours_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnHighlightColours.Click
        Dim objHighlightForm As New dxfrmHighlightColours
        Dim dr As DialogResult
        ' ShowDialog returns the result before the form is closed and disposed, so dr stays usable
        ' afterwards.
        dr = objHighlightForm.ShowDialog(Me)
        objHighlightForm.Close()
        objHighlightForm.Dispose()

        If dr = Windows.Forms.DialogResult.OK Then
            Me.UpdateChartSections()
        End If

        ' Focus goes back to this form whether the dialog was confirmed or cancelled.
        Me.Activate()
        Me.BringToFront()
    End Sub


    Private Sub ztbcZoomFactor_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ztbcZoomFactor.EditValueChanged
        ' Zooming is skipped for a zero factor, and also when the Y axis spans less than one unit.
        If Me.ztbcZoomFactor.Value > 0 And (Me.cfxStripChart.AxisY.Max - Me.cfxStripChart.AxisY.Min) >= 1 Then
            With Me.cfxStripChart
                Dim dblVisualX1 As Double, dblVisualX2 As Double, dblScrollPoint As Double
                Dim dblOldSpan As Double = .AxisY.Max - .AxisY.Min

                ' A factor of 1 turns zoom off, which restores the full Y range rather than
                ' zooming to a span equal to it.
                If Me.ztbcZoomFactor.Value = 1 Then
                    Me.cfxStripChart.AxisY.ZoomOff()
                Else
                    With Me.cfxStripChart
                        ' The zoom keeps the centre of the Y range and divides the half-span by
                        ' the factor. For example, Min -100, Max 100 and factor 4 give a centre of
                        ' 0 and a half-width of 25, so the view becomes -25..25.
                        Dim dblSpan As Double = .AxisY.Max - .AxisY.Min
                        'Zoom preserving suggested minimum/maximum span
                        .AxisY.Zoom(.AxisY.Min + dblSpan / 2 - dblSpan / 2 / Me.ztbcZoomFactor.Value, _
                                       .AxisY.Min + dblSpan / 2 + dblSpan / 2 / Me.ztbcZoomFactor.Value)
                        ' The Y axis is forced visible after zooming.
                        .AxisY.Visible = True
                    End With
                End If
                ' The label rounds the factor to a whole number.
                Me.lcZoomFactor.Text = String.Format("{0:0} x", Me.ztbcZoomFactor.Value)

                'align x-axis to same position 
                .AxisX.GetScrollView(dblVisualX1, dblVisualX2)
                ' The X view is centred on the middle of the current ten-collar spacing.
                ' StartTenSeconds 4.0 and EndTenSeconds 6.0 give 5.0, and an old view width of 2.0
                ' then gives X1 = 4.0 and X2 = 5.5.
                dblScrollPoint = Me.StartTenSeconds + (EndTenSeconds - StartTenSeconds) / 2.0
                ' If centring would start the view before zero, it is pinned to 0..1.5 instead.
                If dblScrollPoint - ((dblVisualX2 - dblVisualX1) / 2.0) < 0.0 Then
                    dblVisualX1 = 0.0
                    dblVisualX2 = dblVisualX1 + 1.5
                Else
                    dblVisualX1 = dblScrollPoint - ((dblVisualX2 - dblVisualX1) / 2.0)
                    ' Both branches set the view width to 1.5 seconds, whatever width was read
                    ' from the chart.
                    dblVisualX2 = dblVisualX1 + 1.5
                End If
                .AxisX.SetScrollView(dblVisualX1, dblVisualX2)
            End With
        End If
    End Sub


#End Region


#Region "Clone Methods"
    ''' <summary>
    ''' Replaces the current spacings with those stored in the calliper datafile of another shot's
    ''' grid row. It optionally snaps each end to a nearby signal peak, then refreshes the grid,
    ''' chart sections, navigation buttons and markers.
    ''' </summary>
    Private Sub CloneSpacings(ByVal FromGridRow As Int32)
        'This Sub clones the calliper spacings in the calliper datafile
        'of the chosen grid row.
        If Me.gridView.IsDataRow(FromGridRow) = True Then
            ' Only rows that pass IsDataRow are used; for any other index the whole method does
            ' nothing.
            Dim drShotRow As DataRow = Me.gridView.GetDataRow(FromGridRow)
            Dim strFileName As String = CStr(drShotRow("FILE NAME"))
            ' The folder and file name are joined by plain concatenation, so ShotFileFolder must
            ' already end with a path separator.
            Dim strFullFileName As String = Me.ShotFileFolder & strFileName

            ' Get the index data from the file
            Dim intSpacingsArray() As Int32 = modShotFile.GetCalliperSpacings(strFullFileName)

            ' A file with no spacings leaves TotalSpacings at zero, but PopulateGrid and the chart
            ' refresh still run.
            If intSpacingsArray Is Nothing Then
                Me.TotalSpacings = 0
            Else ' intSpacingsArray Is Something
                ' The file holds start and end sample indexes in pairs. Integer division drops an
                ' unpaired last value, so 7 values give 3 spacings.
                Me.TotalSpacings = intSpacingsArray.Length \ 2
                If Me.TotalSpacings > 0 Then
                    ' Grow the array to accomodate the total number of spacings we have
                    ReDim SpacingsArray(0 To Me.TotalSpacings - 1)
                    ' The ReDim above has no Preserve, so earlier spacings are discarded before
                    ' this loop fills the new array.
                    For i As Int32 = 0 To Me.TotalSpacings - 1
                        With SpacingsArray(i)
                            ' Snapping uses this shot's SignalTrace, so the cloned bounds move to
                            ' peaks in the current signal, not in the source shot.
                            If Me.ceditSnapToPeaks.Checked = True Then
                                ' StartTen, EndTen and TenCollarSpacing are form fields used as
                                ' working values here. After the loop they hold the last spacing's
                                ' bounds as read from the file, before snapping.
                                Me.StartTen = intSpacingsArray(i * 2)
                                Me.EndTen = intSpacingsArray(i * 2 + 1)
                                Me.TenCollarSpacing = System.Math.Abs(Me.EndTen - Me.StartTen) + 1

                                Dim intNearestPeakPoint As Int32 = modADDCount.FindNearestPeak(SignalTrace, intSpacingsArray(i * 2), "", False, 0)
                                ' The tolerance is one collar's width times the tolerance setting.
                                ' Bounds 1000 and 2999 give a spacing of 2000 samples, so one
                                ' collar is 200 samples; with a tolerance of 0.5 collars, a peak
                                ' within 100 samples replaces the start.
                                If CDbl(System.Math.Abs(intSpacingsArray(i * 2) - intNearestPeakPoint)) <= Me.TenCollarSpacing / 10 * Me.seditSnapToleranceCollars.EditValue Then
                                    intSpacingsArray(i * 2) = intNearestPeakPoint
                                End If
                                ' The end point uses the same TenCollarSpacing, which was computed
                                ' before either end moved.
                                intNearestPeakPoint = modADDCount.FindNearestPeak(SignalTrace, intSpacingsArray(i * 2 + 1), "", False, 0)
                                If CDbl(System.Math.Abs(intSpacingsArray(i * 2 + 1) - intNearestPeakPoint)) <= Me.TenCollarSpacing / 10 * Me.seditSnapToleranceCollars.EditValue Then
                                    intSpacingsArray(i * 2 + 1) = intNearestPeakPoint
                                End If
                            End If
                            ' IDs are renumbered from 1 in file order, whatever IDs the source
                            ' shot used.
                            .UniqueID = i + 1
                            .StartTenCollarSpacing = intSpacingsArray(i * 2)
                            .EndTenCollarSpacing = intSpacingsArray(i * 2 + 1)
                            ' Sample indexes become seconds rounded to four decimals: sample 12345
                            ' at 1000 samples per second gives 12.345.
                            .StartAtSeconds = Math.Round(.StartTenCollarSpacing / Me.ShotSampleRate, 4)
                            .EndAtSeconds = Math.Round(.EndTenCollarSpacing / Me.ShotSampleRate, 4)
                        End With
                    Next
                End If
            End If

            ' Populate the grid with the spacings for the user
            PopulateGrid()

            'And highlight the chart
            UpdateChartSections()

            ' Update the previous/next collar spacing buttons
            Me.GridViewSpacings.MoveFirst()
            ' After MoveFirst, Previous is disabled on the first row. With a single spacing, both
            ' Previous and Next end up disabled.
            If Me.GridViewSpacings.IsFirstRow = True Then
                Me.bbiPrevious.Enabled = False
            Else
                Me.bbiPrevious.Enabled = True
            End If
            If Me.GridViewSpacings.IsLastRow = True Then
                Me.bbiNext.Enabled = False
            Else
                Me.bbiNext.Enabled = True
            End If

            ' Markers and labels are refreshed last, after the grid and sections have been
            ' rebuilt.
            Me.UpdateMarkersLabels()

        End If
    End Sub

    ''' <summary>
    ''' Passes the stored row index straight to CloneSpacings, which ignores it if it is not a data
    ''' row.
    ''' </summary>
    Private Sub bbiClonePrevious_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiClonePrevious.ItemClick
        CloneSpacings(Me.PreviousRowRCC)
        Me.Activate()
        Me.BringToFront()
    End Sub

    ''' <summary>
    ''' Passes the stored row index straight to CloneSpacings, which ignores it if it is not a data
    ''' row.
    ''' </summary>
    Private Sub bbiCloneNext_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiCloneNext.ItemClick
        CloneSpacings(Me.NextRowRCC)
        Me.Activate()
        Me.BringToFront()
    End Sub

    Private Sub bbiCloneOther_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiCloneOther.ItemClick
        Dim dr As DialogResult
        Dim strOFN As String
        Dim gr As Int32
        ' The picker receives the shot grid and the current row so the user can choose another
        ' shot as the source.
        Dim objRowPickerForm As New dxfrmPickSpacingsRow(Me.gridView, Me.CurrentRow)
        dr = objRowPickerForm.ShowDialog(Me)
        If dr = Windows.Forms.DialogResult.OK Then
            strOFN = objRowPickerForm.strOtherFileName
            ' Only the chosen grid row drives the clone; CloneSpacings rebuilds the file path
            ' itself from that row.
            gr = objRowPickerForm.GridRow
            CloneSpacings(gr)
        End If
        ' The picker is closed and disposed whether or not the user confirmed.
        objRowPickerForm.Close()
        objRowPickerForm.Dispose()
        System.GC.Collect()
        Me.Activate()
        Me.BringToFront()
    End Sub
#End Region

#Region "Collar Filter Methods"
    ''' <summary>
    ''' Lets the user choose a collar display filter and rebuilds the filtered data with the choice.
    ''' </summary>
    Private Sub sbtnChooseFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnChooseFilter.Click
        Dim objfrmChooseFilter As New dxfrmChooseFilter
        ' The dialog opens with the filter currently applied to the trace already selected.
        objfrmChooseFilter.rgFilterChoice.EditValue = Me.SignalTrace.FilterName

        Dim dr As DialogResult = objfrmChooseFilter.ShowDialog(Me)
        If dr = Windows.Forms.DialogResult.OK Then
            ' Re-Create the filtered signals if required
            Me.SignalTrace.FilterName = objfrmChooseFilter.rgFilterChoice.EditValue.ToString
            ' The new name is stored before rebuilding, and the data is rebuilt even if the same
            ' filter was picked again.
            ChangeCollarFilter(Me.SignalTrace.FilterName)
        End If

        objfrmChooseFilter.Close()
        objfrmChooseFilter.Dispose()
        System.GC.Collect()
        Application.DoEvents()
        Me.Activate()
        Me.BringToFront()
    End Sub

    ''' <summary>
    ''' Rebuilds the trace's derived arrays for the given band-pass filter and replots the strip
    ''' chart, keeping the user's horizontal scroll position.
    ''' </summary>
    Private Sub ChangeCollarFilter(ByVal strFIRFilterVectorID As String)
        Dim dblVisualX1 As Double, dblVisualX2 As Double
        ' The visible X range is saved now because replotting would otherwise lose it; it is
        ' restored only after a successful replot.
        cfxStripChart.AxisX.GetScrollView(dblVisualX1, dblVisualX2)

        ' Create the filtered signals if required
        Dim fProgress As New dxfrmProgress
        fProgress.lcProgressMessage.Text = "Changing collar display filter..."
        fProgress.lcSubMessage.Text = ""
        ' Only the message text changes during this work, so the progress bar is hidden.
        fProgress.pbcShowProgress.Visible = False
        ' The work runs on the UI thread, so DoEvents and Refresh are needed for the progress
        ' window to paint before and between the steps.
        Application.DoEvents()
        fProgress.Refresh()
        fProgress.Show(Me)
        fProgress.Refresh()
        Application.DoEvents()

        fProgress.lcProgressMessage.Text = String.Format("Preparing collar filtered values...")
        Application.DoEvents()
        ' Raw DataPoints are copied into AutoAveragedData first, so gaining and filtering work on
        ' the copy and never alter the raw samples. Both arrays must hold at least TotalDataPoints
        ' entries.
        Array.Copy(Me.SignalTrace.DataPoints, 0, Me.SignalTrace.AutoAveragedData, 0, Me.SignalTrace.TotalDataPoints)
        ' Gaining is applied to the copy in place before filtering.
        modViewSignals.RadioKnobGaining(Short.MaxValue, Me.SignalTrace.AutoAveragedData, _
                                   Me.SignalTrace.TotalDataPoints, True, True, 0, False, False, False)

        ' The band-pass filter named by the ID reads the gained copy and writes
        ' CollarFilteredData. Each later step reads the previous step's output, so the order of
        ' the calls matters.
        modViewSignals.ApplyBandPassFilter(Me.SignalTrace.AutoAveragedData, Me.SignalTrace.CollarFilteredData, Short.MaxValue, strFIRFilterVectorID)
        fProgress.lcProgressMessage.Text = String.Format("Rolling averages...")
        Application.DoEvents()
        ' The rolling average overwrites CollarFilteredData in place.
        modViewSignals.RollingAverage(Short.MaxValue, Me.SignalTrace.CollarFilteredData, Me.SignalTrace.TotalDataPoints)
        fProgress.lcProgressMessage.Text = String.Format("Preparing peaks-only data...")
        Application.DoEvents()
        ' Peaks-only data is built from the averaged, filtered values.
        modViewSignals.MakePeaksOnlyData(Me.SignalTrace.CollarFilteredData, Me.SignalTrace.PeaksOnlyData, Me.SignalTrace.TotalDataPoints, False)

        ' Replot the chart here!
        fProgress.lcProgressMessage.Text = String.Format("Re-plotting strip chart...")
        Application.DoEvents()

        ' The shot date string is parsed and turned back into a string for the chart. A string
        ' that Convert.ToDateTime cannot parse throws a FormatException here.
        If modRollingCalliperCount.PlotRollingCalliperChart(Me.cfxStripChart, Me.SignalTrace, _
                                                        Me.strUWI, CType(Convert.ToDateTime(Me.strShotDateTime), String), _
                                                        Me.strNotes, Me.ShotSampleRate) = True Then
            Me.UpdateMarkersLabels()
            Me.UpdateChartSections()
            ' The scroll view is restored after the markers and sections are redrawn.
            Me.cfxStripChart.AxisX.SetScrollView(dblVisualX1, dblVisualX2)
        Else
            ' If plotting fails, only an error is shown; the markers, sections and scroll view are
            ' not refreshed.
            XtraMessageBox.Show("Unable to show shot signal!", "An error occurred!", _
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

        ' The progress window is closed on both paths once plotting has finished.
        fProgress.Close()
        fProgress.Dispose()

    End Sub
#End Region

#Region "Automated Count"
    ''' <summary>
    ''' Clears all spacings, then searches for a first ten-collar spacing using each base-spacing
    ''' method in the settings list. It extends that spacing into consecutive spacings and computes
    ''' the rolling calliper count over the whole interval. It stores the count on the trace only if
    ''' the velocity checks pass, and otherwise uses the configured fallback.
    ''' </summary>
    Private Sub PerformAutomatedCount()
        '****************************************************************************************
        ' 26 May 2013
        ' RCC Modification
        '
        Dim intAlternateNumPeaksForwardFlip As Int16 = My.Settings.SmartShotCount_PostInitial_FlipForward_NumPeaks
        Dim blnEnsureTenCollarsForwardFlip As Boolean = My.Settings.SmartShotCount_PostInitial_EnsureTenCollars
        Dim blnForceSnapForwardFlip As Boolean = My.Settings.SmartShotCount_PostInitial_ForceSnap

        Dim blnRollBackToTen As Boolean = My.Settings.SmartShotCount_PostInitial_RollBackToTenCollars
        Dim blnMoveForwardToTen As Boolean = My.Settings.SmartShotCount_PostInitial_MoveForwardToTenCollars

        Dim blnRollingImplied As Boolean = My.Settings.SmartShotCount_PostInitial_EnforceRollingTolerance
        Dim sngRollingTolerance As Single = My.Settings.SmartShotCount_PostInitial_RollingTolerance_Percentage

        Dim blnEnsureMinimumHits As Boolean = My.Settings.SmartShotCount_PostInitial_EnsureMinimumHits
        Dim intMinimumHits As Int16 = My.Settings.SmartShotCount_PostInitial_MinimumHitsRequired
        Dim sngMaxMissedHitTolerance As Single = My.Settings.SmartShotCount_PostInitial_Hit_Tolerance_Joints
        Dim blnEnsureCollarsEquallySized As Boolean = My.Settings.SmartShotCount_PostInitial_Ensure_Equally_Sized_Collars
        Dim sngEqualCollarTolerance As Single = My.Settings.SmartShotCount_PostInitial_Equally_Sized_Collar_Tolerance_Percentage

        ' The InitialSpacingOptions velocity settings go only to the first-spacing search; the
        ' unprefixed velocity settings below are checked against the final count.
        Dim blnEnforceInitialAbsoluteVelocity As Boolean = My.Settings.SmartShotCount_InitialSpacingOptions_EnforceAbsoluteAcousticVelocityLimits
        Dim blnEnforceInitialAverageVelocity As Boolean = My.Settings.SmartShotCount_InitialSpacingOptions_EnforceAverageAcousticVelocityLimits
        Dim sngInitialMinimumVelocity As Single = My.Settings.SmartShotCount_InitialSpacingOptions_MinAbsoluteAcousticVelocityLimits
        Dim sngInitialMaximumVelocity As Single = My.Settings.SmartShotCount_InitialSpacingOptions_MaxAbsoluteAcousticVelocityLimits
        Dim sngInitialAverageVelocityVariancePercent As Single = My.Settings.SmartShotCount_InitialSpacingOptions_AverageAcousticVelocityVariancePercentage

        Dim blnVelocityTolerancesEnforced As Boolean = My.Settings.SmartShotCount_EnforceAbsoluteAcousticVelocityLimits
        Dim blnEnforceAverageVelocity As Boolean = My.Settings.SmartShotCount_EnforceAverageAcousticVelocityLimits
        Dim sngMinimumAbsoluteVelocity As Single = My.Settings.SmartShotCount_MinAbsoluteAcousticVelocityLimits
        Dim sngMaximumAbsoluteVelocity As Single = My.Settings.SmartShotCount_MaxAbsoluteAcousticVelocityLimits
        Dim sngAverageVelocityVariancePercent As Single = My.Settings.SmartShotCount_AverageAcousticVelocityVariancePercentage

        Dim dblInterpolatedAcousticVelocity As Double
        ' This fixed velocity is handed to GetBaseSpacing along with the average and interpolated
        ' velocities.
        Dim dblAlternateVelocity As Double = My.Settings.SmartShotCount_BaseSpacingOptions_FixedAcousticVelocity
        '****************************************************************************************
        Dim blnContinueProcessing As Boolean

        Dim blnCountSuccess As Boolean
        Dim dblBaseSpacingTime As Int32
        Dim intNewStartTen As Int32
        Dim intNewEndTen As Int32

        Dim aryOptions() As String
        Dim intIndex As Int16

        ' RemoveAllSpacings runs before any checks, so existing spacings are cleared even when the
        ' shot turns out to be too short.
        blnContinueProcessing = True
        ' Remove all spacings
        RemoveAllSpacings()

        ' Is the shot long enough to bother with?
        Dim intInterval As Int32

        intInterval = GetIntervalWidth(SignalTrace.DataStart, SignalTrace.FluidKick, SignalTrace)
        ' The interval must be at least the minimum seconds setting in samples: 1000 samples per
        ' second and a 2.0 s minimum require 2000 samples.
        If intInterval < CInt(ShotSampleRate * My.Settings.SmartShotCount_MinimumIntervalSeconds) Then
            ' No calliper count for you...
            blnContinueProcessing = False
            ' For a short shot, the count falls back to a rounded peak-based count or to 0, and
            ' the confidence text comes from settings instead of "FAILED".
            Select Case My.Settings.SmartShotCount_LessThanMinimumMethod
                Case "Peak-Based Count"
                    SignalTrace.AutoDetectedDepthCount = Math.Round(GetPeakBasedCount(SignalTrace), 3)
                Case Else
                    SignalTrace.AutoDetectedDepthCount = 0
            End Select
            SignalTrace.AutoDetectedDepthSpacingCoverage = 0
            SignalTrace.AutoDetectedDepthAverageHits = 0
            SignalTrace.AutoDetectedDepthSpreadUniformity = 0
            SignalTrace.AutoDetectedDepthConfidenceLevel = My.Settings.SmartShotCount_LessThanMinimumText
        End If
        ' Get the average acoustic velocity if possible
        Dim dblAverageAcousticVelocity As Double
        ' Both velocities are looked up even for a too-short shot, although they are only used
        ' when processing continues.
        dblAverageAcousticVelocity = GetAverageAcousticVelocitySmartShot(Me.gridView, Me.strUWI, Me.strWellName)
        ' Get the interpolated velocity if possible
        dblInterpolatedAcousticVelocity = GetNearestDataPointVelocitySmartShot( _
                                                                    Me.gridView, _
                                                                    Me.strUWI, _
                                                                    Me.strWellName, _
                                                                    Convert.ToDateTime(Me.strShotDateTime))

        ' Determine the base spacing.
        dblBaseSpacingTime = 0
        ' The flag is reset next, so only a successful count can turn it back on.
        If blnContinueProcessing = True Then
            ' Init flags
            blnContinueProcessing = False
            blnCountSuccess = False

            ' Get options to try
            aryOptions = _
                Split(My.Settings.SmartShotCount_BaseSpacingOptions_MethodsList, _
                       "|", -1, CompareMethod.Binary)

            ' The methods are tried in list order; the list is split on "|" with no limit on the
            ' number of entries.
            If Not aryOptions Is Nothing Then
                ' Run through and find one
                For intIndex = CShort(0) To CShort(aryOptions.Length - 1)

                    ' Each method name is passed with the signal, the three velocities and the
                    ' sample rate. A result of zero or below skips that method.
                    dblBaseSpacingTime = GetBaseSpacing(aryOptions(intIndex), _
                                                                  SignalTrace, _
                                                                  dblAverageAcousticVelocity, _
                                                                  dblInterpolatedAcousticVelocity, _
                                                                  dblAlternateVelocity, Me.ShotSampleRate)

                    If dblBaseSpacingTime > 0 Then
                        ' Calculate a new interval starting point
                        Me.StartTen = SignalTrace.DataStart + _
                                CInt(Math.Round(ShotSampleRate * My.Settings.SmartShotCount_InitialSpacingOptions_IgnoreStartSeconds, 0)) + 1
                        ' The search window starts just after the ignored lead-in. DataStart 500,
                        ' 1000 samples per second and a 0.25 s ignore give StartTen 751; a base
                        ' spacing of 1800 then gives EndTen 2550.
                        Me.EndTen = Me.StartTen + dblBaseSpacingTime - 1
                        ' Get the count
                        blnCountSuccess = modADDCount.GetTenCollarInitialSpacing(SignalTrace, _
                                                             intAlternateNumPeaksForwardFlip, _
                                                             blnForceSnapForwardFlip, _
                                                             blnEnsureTenCollarsForwardFlip, _
                                                             blnRollBackToTen, _
                                                             blnMoveForwardToTen, _
                                                             blnRollingImplied, _
                                                             sngRollingTolerance, _
                                                             blnEnsureMinimumHits, _
                                                             intMinimumHits, _
                                                             sngMaxMissedHitTolerance, _
                                                             blnEnsureCollarsEquallySized, _
                                                             sngEqualCollarTolerance, _
                                                             Me.StartTen, Me.EndTen, _
                                                             intNewStartTen, intNewEndTen, _
                                                            Me.ShotSampleRate, blnEnforceInitialAbsoluteVelocity, _
                                                            blnEnforceInitialAverageVelocity, sngInitialMinimumVelocity, _
                                                            sngInitialMaximumVelocity, sngInitialAverageVelocityVariancePercent, _
                                                            dblAverageAcousticVelocity)

                        ' So, Success?
                        If blnCountSuccess = True Then
                            ' The first method whose spacing search succeeds wins, and the
                            ' remaining methods are not tried.
                            blnContinueProcessing = True
                            Exit For
                        End If
                    End If
                Next
                ' New/Modified 3 April 2013
                If blnCountSuccess = False Then
                    ' No base spacing was determined
                    Select Case My.Settings.SmartShotCount_DefaultFailureMethod
                        ' If no method succeeds, the fallback count is stored and marked "FAILED",
                        ' and the spacing steps below are skipped.
                        Case "Peak-Based Count"
                            SignalTrace.AutoDetectedDepthCount = Math.Round(GetPeakBasedCount(SignalTrace), 3)
                        Case Else
                            SignalTrace.AutoDetectedDepthCount = 0
                    End Select
                    SignalTrace.AutoDetectedDepthSpacingCoverage = 0
                    SignalTrace.AutoDetectedDepthAverageHits = 0
                    SignalTrace.AutoDetectedDepthSpreadUniformity = 0
                    SignalTrace.AutoDetectedDepthConfidenceLevel = "FAILED"
                End If
            End If
        End If


        If blnContinueProcessing = True Then
            ' The found spacing is added first, then becomes the input bounds for finding the next
            ' one.
            Me.AddAutoCalliperSpacing(intNewStartTen, intNewEndTen)
            Me.StartTen = intNewStartTen
            Me.EndTen = intNewEndTen
            ' Do the snapping here
            Do While FindTenCollarSpacing(SignalTrace, intAlternateNumPeaksForwardFlip, _
                                                               blnForceSnapForwardFlip, _
                                                               blnEnsureTenCollarsForwardFlip, _
                                                               blnRollBackToTen, _
                                                               blnMoveForwardToTen, _
                                                               blnRollingImplied, _
                                                               sngRollingTolerance, _
                                                               blnEnsureMinimumHits, _
                                                               intMinimumHits, _
                                                               sngMaxMissedHitTolerance, _
                                                               blnEnsureCollarsEquallySized, _
                                                               sngEqualCollarTolerance, _
                                                               Me.StartTen, Me.EndTen, _
                                                               intNewStartTen, intNewEndTen, False) = True

                ' Each new spacing is found from the previous one's bounds; the loop ends when
                ' FindTenCollarSpacing returns False.
                Me.AddAutoCalliperSpacing(intNewStartTen, intNewEndTen)
                Me.StartTen = intNewStartTen
                Me.EndTen = intNewEndTen
            Loop

            ' Calculate the RCC
            Dim CalibrateRCC As Double
            ' This local array hides the SpacingsArray field that CloneSpacings fills, so that
            ' field is left untouched here.
            Dim SpacingsArray(0 To Me.TotalSpacings - 1) As modRollingCalliperCount.SpacingsArrayStructure
            Dim intRows As Int32 = Me.GridViewSpacings.DataRowCount

            Dim iSpacing As Int32 = 0

            ' Populate the array
            For i As Int32 = 0 To intRows - 1
                ' As in the double-click handler, only data rows are copied and iSpacing counts
                ' them.
                If Me.GridViewSpacings.IsDataRow(i) = True Then
                    Dim drDataRow As DataRow = Me.GridViewSpacings.GetDataRow(i)
                    SpacingsArray(iSpacing).UniqueID = CInt(drDataRow("UNIQUE ID"))
                    SpacingsArray(iSpacing).StartTenCollarSpacing = CInt(drDataRow("START TEN COLLAR SPACING"))
                    SpacingsArray(iSpacing).EndTenCollarSpacing = CInt(drDataRow("END TEN COLLAR SPACING"))
                    SpacingsArray(iSpacing).StartAtSeconds = CDbl(drDataRow("START SPACING (seconds)"))
                    SpacingsArray(iSpacing).EndAtSeconds = CDbl(drDataRow("END SPACING (seconds)"))

                    iSpacing += 1
                End If
            Next i

            ' Calculate the RCC
            CalibrateRCC = Math.Round(modRollingCalliperCount.CalculateRollingCalliperCount(SignalTrace.DataStart, SignalTrace.FluidKick, SpacingsArray, Me.TotalSpacings), 3)

            ' The count rounded to three decimals is divided by the interval length in seconds and
            ' doubled. A count of 30 over 12000 samples at 1000 samples per second gives 30 / 12 *
            ' 2 = 5, and this value is then checked against the velocity limits.
            Dim dblIntervalNumCollars As Double = _
                        CalibrateRCC / (CDbl(modADDCount.GetIntervalWidth(SignalTrace.DataStart, _
                                                                               SignalTrace.FluidKick, _
                                                                               SignalTrace)) / ShotSampleRate) * 2
            ' A value outside the absolute limits clears every spacing and switches to the failure
            ' path.
            If blnVelocityTolerancesEnforced = True Then
                If dblIntervalNumCollars < sngMinimumAbsoluteVelocity Or _
                        dblIntervalNumCollars > sngMaximumAbsoluteVelocity Then
                    ' We have failed
                    RemoveAllSpacings()
                    blnContinueProcessing = False
                End If
            End If

            '03 June 2013 - Ensure average velocity range is achieved if required
            If blnContinueProcessing = True And blnEnforceAverageVelocity = True And dblAverageAcousticVelocity > 0 Then
                ' The allowed band is the average velocity plus or minus the variance percent: an
                ' average of 1200 with 10 percent gives 1080..1320. The check is skipped when no
                ' average velocity was found, which is zero or below.
                Dim dblUnitMinVelocity As Double = (100.0 - sngAverageVelocityVariancePercent) / 100.0 * _
                                    dblAverageAcousticVelocity
                Dim dblUnitMaxVelocity As Double = (100.0 + sngAverageVelocityVariancePercent) / 100.0 * _
                                    dblAverageAcousticVelocity

                If dblIntervalNumCollars < dblUnitMinVelocity Or _
                        dblIntervalNumCollars > dblUnitMaxVelocity Then
                    ' We have failed
                    RemoveAllSpacings()
                    blnContinueProcessing = False
                End If
            End If

            If blnContinueProcessing = True Then
                ' Only the count is written on success; the coverage, hits, uniformity and
                ' confidence fields are left as they were.
                SignalTrace.AutoDetectedDepthCount = CalibrateRCC

            Else
                ' Failing a velocity check uses the same fallback as failing to find a base
                ' spacing.
                Select Case My.Settings.SmartShotCount_DefaultFailureMethod
                    Case "Peak-Based Count"
                        SignalTrace.AutoDetectedDepthCount = Math.Round(GetPeakBasedCount(SignalTrace), 3)
                    Case Else
                        SignalTrace.AutoDetectedDepthCount = 0
                End Select
                SignalTrace.AutoDetectedDepthSpacingCoverage = 0
                SignalTrace.AutoDetectedDepthAverageHits = 0
                SignalTrace.AutoDetectedDepthSpreadUniformity = 0
                SignalTrace.AutoDetectedDepthConfidenceLevel = "FAILED"
            End If
        End If

        ' Markers and labels are refreshed on every path, including the short-shot and failure
        ' paths.
        UpdateMarkersLabels()
    End Sub

#End Region
#End Region

    ''' <summary>
    ''' Asks for the filter to use, rebuilds the filtered data if that choice differs from the
    ''' current one, and then runs the automated count.
    ''' </summary>
    Private Sub bbiAutomateCount_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiAutomateCount.ItemClick
        Dim objADDCount As New dxfrmADDCountIndividual(SignalTrace.FilterName)
        Dim dr As DialogResult = objADDCount.ShowDialog(Me)
        If dr = Windows.Forms.DialogResult.OK Then
            ' Data is rebuilt only when the filter name changed, so the count always works on
            ' arrays built with the chosen filter.
            If objADDCount.strFIRFilterVectorID <> SignalTrace.FilterName Then
                SignalTrace.FilterName = objADDCount.strFIRFilterVectorID
                ChangeCollarFilter(SignalTrace.FilterName)
            End If
            PerformAutomatedCount()
        End If
        ' The dialog is closed and disposed and focus is returned whether or not the count ran.
        objADDCount.Close()
        objADDCount.Dispose()
        System.GC.Collect()
        Application.DoEvents()
        Me.Activate()
        Me.BringToFront()
    End Sub

End Class
