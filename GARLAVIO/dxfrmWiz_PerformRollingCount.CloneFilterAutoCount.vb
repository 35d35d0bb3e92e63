' Lets the user work on the rolling calliper count of one shot shown on a ChartFX strip chart, and
' keeps a grid of spacing pairs (start and end sample of each ten-collar range), the chart
' sections and the marker labels in step with each other. A double-click on the chart reports the
' count up to the clicked sample. The zoom trackbar rescales the Y axis and recentres the X scroll
' view on the current ten-collar range. Spacings can be cloned from another shot's file. The
' collar filter can be changed, which reruns the whole signal-processing chain and replots. An
' automated count builds spacings from the trace and checks them against acoustic-velocity limits
' taken from My.Settings.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPrinting
Imports ChartFX.WinForms

Partial Public Class dxfrmWiz_PerformRollingCount
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Class Level Variables"

#End Region

#Region "Stripchart Peak Detection"
    ''' <summary>
    ''' Reports the rolling calliper count from the data start up to a double-clicked point. It
    ''' briefly marks that point on the chart while the result is shown.
    ''' </summary>
    Private Sub cfxStripChart_MouseDoubleClick(ByVal sender As Object, ByVal e As ChartFX.WinForms.HitTestEventArgs) Handles cfxStripChart.MouseDoubleClick
        Dim xCoordinate As Double
        Dim xSampleCoordinate As Integer

        Select Case e.HitType
            ' Only the hit types listed here react to the double-click; a double-click on any
            ' other part of the chart does nothing.
            Case CType(2, ChartFX.WinForms.HitType), _
                CType(3, ChartFX.WinForms.HitType), _
                CType(4, ChartFX.WinForms.HitType), _
                CType(5, ChartFX.WinForms.HitType), _
                CType(6, ChartFX.WinForms.HitType), _
                CType(7, ChartFX.WinForms.HitType), _
                CType(9, ChartFX.WinForms.HitType), _
                CType(15, ChartFX.WinForms.HitType)

                ' PixelToValue gives the X position in seconds. Multiplying by the sample rate
                ' turns it into a sample index: 0.5 s at 4000 samples per second gives sample
                ' 2000.
                xCoordinate = CType(cfxStripChart.AxisX, ChartFX.WinForms.Axis).PixelToValue(e.X)
                xSampleCoordinate = Convert.ToInt32(xCoordinate * Me.ShotSampleRate)
                ' Only points inside the counted interval, from DataStart to FluidKick inclusive,
                ' get a count; clicks before or after it are ignored.
                If xSampleCoordinate >= Me.SignalTrace.DataStart And xSampleCoordinate <= Me.SignalTrace.FluidKick Then
                    '  Create an array of the spacings collars currently displayed in the grid.
                    Dim arrSCollars(Me.TotalSpacings - 1) As modRollingCalliperCount.SpacingsArrayStructure
                    Dim arrIndex As Integer = 0
                    ' Copies the spacing rows shown in the grid into the structure array that
                    ' CalculateRollingCalliperCount expects, skipping any non-data rows. The array
                    ' is sized from TotalSpacings, so that field must match the number of data
                    ' rows.
                    For i = 0 To Me.GridViewSpacings.DataRowCount - 1
                        If Me.GridViewSpacings.IsDataRow(i) Then
                            With arrSCollars(arrIndex)
                                Dim selectedRow As DataRow = Me.GridViewSpacings.GetDataRow(i)
                                .UniqueID = selectedRow("UNIQUE ID")
                                .StartTenCollarSpacing = selectedRow("START TEN COLLAR SPACING")
                                .EndTenCollarSpacing = selectedRow("END TEN COLLAR SPACING")
                                .StartAtSeconds = selectedRow("START SPACING (seconds)")
                                .EndAtSeconds = selectedRow("END SPACING (seconds)")
                                arrIndex += 1
                            End With
                        End If
                    Next

                    '  Determine the Rolling Calliper Count (RCC).
                    Dim RCC As Double = modRollingCalliperCount.CalculateRollingCalliperCount(Me.SignalTrace.DataStart, xSampleCoordinate, _
                                                                                              arrSCollars, Me.TotalSpacings)

                    '  Show the user the RCC for the selected point.
                    Dim msg As String = String.Format("Time = {0:0.0###} second(s).", xCoordinate) & vbCrLf & vbCrLf
                    ' The count is shown to one decimal place, while the time shown above it keeps
                    ' up to four decimals.
                    msg &= String.Format("Rolling Calliper Count = {0:0.0} collar(s) (calculated).", RCC) & vbCrLf & vbCrLf

                    '  Create a vertical marker at x-axis value = xCoordinate.
                    Dim gridLine As New ChartFX.WinForms.CustomGridLine()
                    ' The marker is found again later by its Text, so this label must stay the
                    ' same as the one tested in the removal loop below.
                    With gridLine
                        .Text = "Current Point"
                        .Value = xCoordinate
                        .Width = 2
                        .Color = Color.DarkGreen
                        .TextColor = Color.Chocolate
                    End With
                    CType(Me.cfxStripChart.AxisX, ChartFX.WinForms.Axis).CustomGridLines.Add(gridLine)

                    ' The message box is modal, so the marker stays on the chart until the user
                    ' dismisses it.
                    DevExpress.XtraEditors.XtraMessageBox.Show(msg, _
                                                               "Perform Rolling Calliper Count - Current Point Info", _
                                                               MessageBoxButtons.OK, _
                                                               MessageBoxIcon.Information)

                    '  Remove the vertical marker at x-axis value = xCoordinate.
                    For i = 0 To CType(Me.cfxStripChart.AxisX, ChartFX.WinForms.Axis).CustomGridLines.Count - 1
                        ' Removes the first grid line labelled "Current Point". Exit For is needed
                        ' because RemoveAt shifts the later items while the loop bound was fixed
                        ' from Count at the start.
                        If CType(Me.cfxStripChart.AxisX, ChartFX.WinForms.Axis).CustomGridLines.Item(i).Text = "Current Point" Then
                            CType(Me.cfxStripChart.AxisX, ChartFX.WinForms.Axis).CustomGridLines.RemoveAt(i)
                            Exit For
                        End If
                    Next
                End If
        End Select
    End Sub
#End Region

#Region "Shot Bands Colour"
    ''' <summary>
    ''' Opens the highlight-colour dialog. The chart sections are redrawn only when it closes with
    ''' OK, so a cancel leaves the chart as it was.
    ''' </summary>
    Private Sub sbtnHighlightColours_Click(sender As System.Object, e As System.EventArgs) Handles sbtnHighlightColours.Click
        Dim dxfrmBands As New dxfrmHighlightColours
        Dim dlgResult As DialogResult = dxfrmBands.ShowDialog(Me)
        dxfrmBands.Close()
        dxfrmBands.Dispose()
        If dlgResult = Windows.Forms.DialogResult.OK Then
            Me.UpdateChartSections()
        End If

        ' Focus is returned to this form after the modal dialog has closed.
        Me.Activate()
        Me.BringToFront()
    End Sub
#End Region

#Region "Zoom Strip Chart"
    ''' <summary>
    ''' Zooms the Y axis around its centre by the trackbar factor, then recentres the X scroll view
    ''' on the current ten-collar range.
    ''' </summary>
    Private Sub ztbcZoomFactor_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ztbcZoomFactor.EditValueChanged
        ' Nothing happens when the factor is zero or less, or when the Y axis spans less than one
        ' unit.
        If Me.ztbcZoomFactor.Value > 0 And Me.cfxStripChart.AxisY.Max - Me.cfxStripChart.AxisY.Min >= 1 Then
            Dim gridTimeMin As Double
            Dim gridTimeMax As Double
            Dim midOfGrid As Double

            Dim axisSpan As Double = Me.cfxStripChart.AxisY.Max - Me.cfxStripChart.AxisY.Min
            ' A factor of 1 removes any zoom instead of zooming to the full range.
            If CType(Me.ztbcZoomFactor, TrackBarControl).Value = 1 Then
                CType(Me.cfxStripChart.AxisY, ChartFX.WinForms.Axis).ZoomOff()
            Else
                With Me.cfxStripChart
                    axisSpan = CType(.AxisY, ChartFX.WinForms.Axis).Max - CType(.AxisY, ChartFX.WinForms.Axis).Min
                    ' Keeps the centre of the full axis and divides the half-span by the factor.
                    ' With Min 0, Max 100 and factor 4, the centre is 50 and the half-span 12.5,
                    ' so the zoom runs from 37.5 to 62.5.
                    CType(.AxisY, ChartFX.WinForms.Axis).Zoom(CType(.AxisY, ChartFX.WinForms.Axis).Min + (axisSpan / 2) - (axisSpan / 2) / CType(Me.ztbcZoomFactor, TrackBarControl).Value, _
                                                              CType(.AxisY, ChartFX.WinForms.Axis).Min + (axisSpan / 2) + (axisSpan / 2) / CType(Me.ztbcZoomFactor, TrackBarControl).Value)
                    CType(.AxisY, ChartFX.WinForms.Axis).Visible = True
                End With
            End If

            ' Shows the factor as a whole number followed by " x", for example "4 x".
            Me.lcZoomFactor.Text = String.Format("{0:0} x", CType(Me.ztbcZoomFactor, TrackBarControl).Value)

            ' Reads the current X scroll view only for its width. The new view is centred on the
            ' midpoint of StartTenSeconds and EndTenSeconds, and it is always 1.5 s wide.
            CType(Me.cfxStripChart.AxisX, ChartFX.WinForms.Axis).GetScrollView(gridTimeMin, gridTimeMax)
            midOfGrid = Me.StartTenSeconds + ((Me.EndTenSeconds - Me.StartTenSeconds) / 2)
            ' Worked example: with a range of 2.0 to 3.0 s the midpoint is 2.5, and a view 1.5
            ' wide becomes 1.75 to 3.25 s. If half the old width reaches past zero, the view is
            ' pinned to 0 to 1.5 s instead.
            If midOfGrid - ((gridTimeMax - gridTimeMin) / 2) < 0 Then
                gridTimeMin = 0
                gridTimeMax = gridTimeMin + 1.5
            Else
                gridTimeMin = midOfGrid - ((gridTimeMax - gridTimeMin) / 2)
                gridTimeMax = gridTimeMin + 1.5
            End If
            CType(Me.cfxStripChart.AxisX, ChartFX.WinForms.Axis).SetScrollView(gridTimeMin, gridTimeMax)

        End If

    End Sub
#End Region

#Region "Clone methods"
    ''' <summary>
    ''' Loads the spacing pairs stored in the shot file of the given grid row and makes them this
    ''' shot's spacings. If snapping is on, each marker may first be moved to a nearby peak of this
    ''' shot's trace. The method then refreshes the spacings grid, the chart sections, the
    ''' navigation buttons and the marker labels.
    ''' </summary>
    Private Sub CloneSpacings(ByVal FromGridRow As Integer)
        Dim drDestinRow As DataRow
        Dim destinFileName As String
        Dim destinFullFileName As String
        Dim arrCalliperSpacings() As Integer
        Dim UDTIndex As Integer

        ' A grid row that is not a data row, such as a group row, is ignored and the current
        ' spacings stay as they are.
        If Me.gridView.IsDataRow(FromGridRow) Then
            '  Get the source Shot's file and path.
            drDestinRow = Me.gridView.GetDataRow(FromGridRow)
            destinFileName = drDestinRow("FILE NAME")
            destinFullFileName = Me.ShotFileFolder & destinFileName

            '  Get the current calliper spacings.
            arrCalliperSpacings = modShotFile.GetCalliperSpacings(destinFullFileName)

            '  Set the current # of spacings and redim SpacingsArray to hold the values.
            If arrCalliperSpacings Is Nothing Then
                Me.TotalSpacings = 0
            Else
                ' The file gives a flat list of start/end sample pairs, so the number of spacings
                ' is half its length by integer division. For example, 6 values give 3 spacings,
                ' and an odd seventh value would be ignored.
                Me.TotalSpacings = arrCalliperSpacings.Length \ 2
                If Me.TotalSpacings > 0 Then
                    ReDim Me.SpacingsArray(Me.TotalSpacings - 1)

                    '  Go thru the calliper spacings.
                    For spanPairs = 0 To Me.TotalSpacings - 1
                        With Me.SpacingsArray(spanPairs)
                            ' With snapping on, StartTen and EndTen keep the values read from the
                            ' file, before snapping. The TenCollarSpacing derived from them sets
                            ' the snap tolerance for both markers of this pair.
                            If Me.ceditSnapToPeaks.Checked Then
                                '  Set the start and end of the calliper count range (need to verify cross-over in the future)
                                Me.StartTen = arrCalliperSpacings(spanPairs * 2)
                                Me.EndTen = arrCalliperSpacings(spanPairs * 2 + 1)
                                ' The +1 counts both end samples. A pair from 1000 to 1999
                                ' therefore spans 1000 samples, which is 100 samples per collar.
                                Me.TenCollarSpacing = Math.Abs(Me.EndTen - Me.StartTen) + 1

                                '  Check for snapping the START marker to the nearest peak.
                                UDTIndex = modADDCount.FindNearestPeak(Me.SignalTrace, arrCalliperSpacings(spanPairs * 2), "", False, 0)
                                ' A marker moves to the nearest peak only if that peak lies within
                                ' one collar's width times the tolerance editor value. Example:
                                ' 100 samples per collar and a tolerance of 0.5 allow 50 samples,
                                ' so a peak at 1030 snaps a marker at 1000, but a peak at 1060
                                ' does not.
                                If Convert.ToDouble(Math.Abs(arrCalliperSpacings(spanPairs * 2) - UDTIndex)) <= CType(Convert.ToDouble(Me.TenCollarSpacing), Double) / 10 * Me.seditSnapToleranceCollars.EditValue Then
                                    arrCalliperSpacings(spanPairs * 2) = UDTIndex
                                End If

                                '  Check for snapping the END marker to the nearest peak.
                                UDTIndex = modADDCount.FindNearestPeak(Me.SignalTrace, arrCalliperSpacings(spanPairs * 2 + 1), "", False, 0)
                                If Convert.ToDouble(Math.Abs(arrCalliperSpacings(spanPairs * 2 + 1) - UDTIndex)) <= CType(Convert.ToDouble(Me.TenCollarSpacing), Double) / 10 * Me.seditSnapToleranceCollars.EditValue Then
                                    arrCalliperSpacings(spanPairs * 2 + 1) = UDTIndex
                                End If
                            End If

                            '  Set the UDT.
                            .UniqueID = spanPairs + 1
                            ' The UDT keeps the pair after any snapping, so the grid and chart
                            ' show the snapped positions. UniqueID is simply 1-based in file
                            ' order.
                            .StartTenCollarSpacing = arrCalliperSpacings(spanPairs * 2)
                            .EndTenCollarSpacing = arrCalliperSpacings(spanPairs * 2 + 1)

                            ' Sample indices are turned into seconds rounded to four decimals.
                            ' Sample 1000 at 4000 samples per second gives 0.25 s.
                            .StartAtSeconds = Math.Round(CType(.StartTenCollarSpacing / Me.ShotSampleRate, Double), 4)
                            .EndAtSeconds = Math.Round(CType(.EndTenCollarSpacing / Me.ShotSampleRate, Double), 4)
                        End With

                    Next
                End If
            End If

            '  Show the 1st spacing set.
            PopulateGrid()

            '  Plot the defined count range(s).
            UpdateChartSections()

            '  Show the 1st count range in the grid.
            Me.GridViewSpacings.MoveFirst()
            ' After moving to the first spacing, Previous is disabled. Next is disabled only when
            ' that row is also the last one, so with a single spacing both buttons are off.
            If Me.GridViewSpacings.IsFirstRow Then
                Me.bbiPrevious.Enabled = False
            Else
                Me.bbiPrevious.Enabled = True
            End If
            If Me.GridViewSpacings.IsLastRow Then
                Me.bbiNext.Enabled = False
            Else
                Me.bbiNext.Enabled = True
            End If

            ' The marker labels are refreshed last, after the grid and chart have the new
            ' spacings.
            Me.UpdateMarkersLabels()
        End If
    End Sub

    ''' <summary>
    ''' Clones from the grid row held in PreviousRowRCC; the Next handler below does the same with
    ''' NextRowRCC.
    ''' </summary>
    Private Sub bbiClonePrevious_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiClonePrevious.ItemClick
        Call CloneSpacings(Me.PreviousRowRCC)

        Me.Activate()
        Me.BringToFront()
    End Sub

    Private Sub bbiCloneNext_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiCloneNext.ItemClick
        Call CloneSpacings(Me.NextRowRCC)

        Me.Activate()
        Me.BringToFront()
    End Sub

    ''' <summary>
    ''' Lets the user pick any other shot row from which to clone spacings.
    ''' </summary>
    Private Sub bbiCloneOther_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiCloneOther.ItemClick
        Dim dxfrmPickRow As dxfrmPickSpacingsRow
        Dim dgrResult As DialogResult
        Dim strSelectedOtherFileName As String
        Dim intSelectedOtherGridRow As Integer

        ' The picker gets the shot grid and the current row. Only its GridRow result is used to
        ' clone, and nothing is cloned unless the dialog returns OK.
        dxfrmPickRow = New dxfrmPickSpacingsRow(Me.gridView, Me.CurrentRow)
        dgrResult = dxfrmPickRow.ShowDialog(Me)
        If dgrResult = Windows.Forms.DialogResult.OK Then
            strSelectedOtherFileName = dxfrmPickRow.strOtherFileName
            intSelectedOtherGridRow = dxfrmPickRow.GridRow
            Call CloneSpacings(intSelectedOtherGridRow)
        End If
        dxfrmPickRow.Close()
        dxfrmPickRow.Dispose()
        GC.Collect()

        Me.Activate()
        Me.BringToFront()
    End Sub
#End Region

#Region "Toggle Filter"
    ''' <summary>
    ''' Lets the user choose a collar display filter. The trace is reprocessed only when the dialog
    ''' returns OK, even if the same filter was kept.
    ''' </summary>
    Private Sub sbtnChooseFilter_Click(sender As System.Object, e As System.EventArgs) Handles sbtnChooseFilter.Click
        Dim dxfrmFilter As New dxfrmChooseFilter
        Dim dlgResult As DialogResult

        ' Preselects the trace's current filter so that the dialog opens on it.
        dxfrmFilter.rgFilterChoice.EditValue = Me.SignalTrace.FilterName
        dlgResult = dxfrmFilter.ShowDialog(Me)
        If dlgResult = Windows.Forms.DialogResult.OK Then
            Me.SignalTrace.FilterName = dxfrmFilter.rgFilterChoice.EditValue.ToString
            Me.ChangeCollarFilter(Me.SignalTrace.FilterName)
        End If
        dxfrmFilter.Close()
        dxfrmFilter.Dispose()
        GC.Collect()
        Application.DoEvents()

        Me.Activate()
        Me.BringToFront()
    End Sub

    ''' <summary>
    ''' Rebuilds the filtered views of the trace with the given FIR filter and replots the strip
    ''' chart, keeping the user's scroll position. Each stage reads the array the previous stage
    ''' wrote, so the order of the calls matters.
    ''' </summary>
    Private Sub ChangeCollarFilter(ByVal strFIRFilterVectorID As String)
        Dim chartMin As Double
        Dim chartMax As Double
        Dim dxfrmProgress As dxfrmProgress

        '  Get the current visible scroll area (chart scroll).
        CType(Me.cfxStripChart.AxisX, ChartFX.WinForms.Axis).GetScrollView(chartMin, chartMax)

        '  Dim a progress form.
        dxfrmProgress = New dxfrmProgress
        ' The progress form shows only messages; its progress bar stays hidden.
        dxfrmProgress.lcProgressMessage.Text = "Changing collar display filter..."
        dxfrmProgress.lcSubMessage.Text = ""
        dxfrmProgress.pbcShowProgress.Visible = False
        ' DoEvents and Refresh let the progress form paint before the long processing steps block
        ' the UI thread. The same pattern repeats before each stage.
        Application.DoEvents()
        dxfrmProgress.Refresh()
        '  Show the progress form.
        dxfrmProgress.Show(Me)
        dxfrmProgress.Refresh()
        Application.DoEvents()

        '  Preparing collars data...'
        dxfrmProgress.lcProgressMessage.Text = String.Format("Preparing collar filtered values...")
        Application.DoEvents()
        ' Starts from a fresh copy of the raw DataPoints, so each filter change begins from the
        ' unprocessed signal rather than from earlier filtered output.
        Array.Copy(sourceArray:=Me.SignalTrace.DataPoints, destinationArray:=Me.SignalTrace.AutoAveragedData, length:=Me.SignalTrace.TotalDataPoints)
        ' Applies gain in place to the copied data in AutoAveragedData before filtering.
        modViewSignals.RadioKnobGaining(32767, _
                        Me.SignalTrace.AutoAveragedData, _
                        Me.SignalTrace.TotalDataPoints, _
                        True, _
                        True, _
                        0, _
                        False, _
                        False, _
                        False)
        ' Band-pass filters the gained data into CollarFilteredData, using the chosen filter ID.
        modViewSignals.ApplyBandPassFilter(Me.SignalTrace.AutoAveragedData, _
                            Me.SignalTrace.CollarFilteredData, _
                            32767, _
                            strFIRFilterVectorID)

        '  Performing rolling averages...
        dxfrmProgress.lcProgressMessage.Text = String.Format("Rolling averages...")
        Application.DoEvents()
        ' Smooths CollarFilteredData in place with a rolling average.
        modViewSignals.RollingAverage(32767, _
                       Me.SignalTrace.CollarFilteredData, _
                       Me.SignalTrace.TotalDataPoints)

        '  Preparing peaks only data...
        dxfrmProgress.lcProgressMessage.Text = String.Format("Preparing peaks-only data...")
        Application.DoEvents()
        ' Derives PeaksOnlyData from the smoothed filtered data; it must run after the rolling
        ' average.
        modViewSignals.MakePeaksOnlyData(Me.SignalTrace.CollarFilteredData, _
                          Me.SignalTrace.PeaksOnlyData, _
                          Me.SignalTrace.TotalDataPoints, _
                          False)

        '  Plot the shot stripchart.
        dxfrmProgress.lcProgressMessage.Text = String.Format("Re-plotting strip chart...")
        Application.DoEvents()
        ' Replots with the reprocessed trace. Only if plotting succeeds are the markers, the
        ' sections and the saved scroll view put back; otherwise the user sees an error message.
        If modRollingCalliperCount.PlotRollingCalliperChart(Me.cfxStripChart, _
                                    Me.SignalTrace, _
                                    Me.strUWI, _
                                    Convert.ToDateTime(Me.strShotDateTime), _
                                    Me.strNotes, _
                                    Me.ShotSampleRate) Then


            '  Plot the defined count range(s).
            Me.UpdateMarkersLabels()

            ' The chart sections are redrawn after the marker labels, and the scroll view is
            ' restored last so that the replot does not reset it.
            Me.UpdateChartSections()

            '  Set the postion of the scroll area.
            CType(Me.cfxStripChart.AxisX, ChartFX.WinForms.Axis).SetScrollView(chartMin, chartMax)
        Else
            DevExpress.XtraEditors.XtraMessageBox.Show("Unable to show shot signal!", "An error occurred!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

        '  Clean up the progress form.
        dxfrmProgress.Close()
        dxfrmProgress.Dispose()

    End Sub
#End Region

#Region "Smart Shot Count"
    ''' <summary>
    ''' Builds a full set of ten-collar spacings automatically and stores the resulting count, or a
    ''' fallback, on SignalTrace. It first checks that the interval is long enough. It then tries
    ''' each base-spacing method until one gives an accepted initial spacing, and chains further
    ''' spacings from that one. Finally it validates the resulting average velocity against absolute
    ''' limits and a variance band.
    ''' </summary>
    Private Sub PerformAutomatedCount()
        Dim intBaseSpacing As Integer
        Dim dblRollingCalliperCount As Double
        Dim intStartTen As Integer
        Dim intEndTen As Integer
        Dim dblAverageHits As Double

        ' These "PostInitial" settings tune how each ten-collar spacing is located, and the same
        ' values are passed to both the initial search and the follow-on search.
        Dim intAlternateFlipForwardNumPeaks As Short = My.Settings.SmartShotCount_PostInitial_FlipForward_NumPeaks
        Dim blnAlternateForceSnap As Boolean = My.Settings.SmartShotCount_PostInitial_ForceSnap
        Dim blnAlternateEnsureTenCollars As Boolean = My.Settings.SmartShotCount_PostInitial_EnsureTenCollars
        Dim blnAlternateRollBackToTenCollars As Boolean = My.Settings.SmartShotCount_PostInitial_RollBackToTenCollars
        Dim blnAlternateMoveForwardToTenCollars As Boolean = My.Settings.SmartShotCount_PostInitial_MoveForwardToTenCollars
        Dim blnAlternateEnforceRollingTolerance As Boolean = My.Settings.SmartShotCount_PostInitial_EnforceRollingTolerance
        Dim intAlternateRollingTolerance_Percentage As Single = My.Settings.SmartShotCount_PostInitial_RollingTolerance_Percentage
        Dim blnAlternateEnsureMinimumHitsRequired As Boolean = My.Settings.SmartShotCount_PostInitial_EnsureMinimumHits
        Dim intAlternateMinimumHitsRequired As Short = My.Settings.SmartShotCount_PostInitial_MinimumHitsRequired
        Dim intAlternateHitTolerance_Joints As Single = My.Settings.SmartShotCount_PostInitial_Hit_Tolerance_Joints
        Dim blnAlternateEnforceEquallySizedCollars As Boolean = My.Settings.SmartShotCount_PostInitial_Ensure_Equally_Sized_Collars
        Dim intAlternateEqualSizeCollarTolerance_Percentage As Single = My.Settings.SmartShotCount_PostInitial_Equally_Sized_Collar_Tolerance_Percentage

        '  Get the global options for limiting the acoustic velocity.
        Dim blnFirstAttemptEnforceAbsoluteAcousticVelocityLimits As Boolean
        Dim blnFirstAttemptEnforceAverageAcousticVelocityLimits As Boolean
        Dim sngFirstAttemptMinAbsoluteAcousticVelocityLimits As Single
        Dim sngFirstAttemptMaxAbsoluteAcousticVelocityLimits As Single
        Dim sngFirstAttemptAverageAcousticVelocityVariancePercentage As Single

        ' These "InitialSpacingOptions" velocity limits are used only in the search for the first
        ' spacing.
        blnFirstAttemptEnforceAbsoluteAcousticVelocityLimits = My.Settings.SmartShotCount_InitialSpacingOptions_EnforceAbsoluteAcousticVelocityLimits
        blnFirstAttemptEnforceAverageAcousticVelocityLimits = My.Settings.SmartShotCount_InitialSpacingOptions_EnforceAverageAcousticVelocityLimits
        sngFirstAttemptMinAbsoluteAcousticVelocityLimits = My.Settings.SmartShotCount_InitialSpacingOptions_MinAbsoluteAcousticVelocityLimits
        sngFirstAttemptMaxAbsoluteAcousticVelocityLimits = My.Settings.SmartShotCount_InitialSpacingOptions_MaxAbsoluteAcousticVelocityLimits
        sngFirstAttemptAverageAcousticVelocityVariancePercentage = My.Settings.SmartShotCount_InitialSpacingOptions_AverageAcousticVelocityVariancePercentage

        ' These limits are applied to the finished count, not to each spacing.
        Dim blnAlternateEnforceAbsoluteAcousticVelocityLimits As Boolean = My.Settings.SmartShotCount_EnforceAbsoluteAcousticVelocityLimits
        Dim blnAlternateEnforceAverageAcousticVelocityLimits As Boolean = My.Settings.SmartShotCount_EnforceAverageAcousticVelocityLimits
        Dim sngAlternateMinAbsoluteAcousticVelocityLimits As Single = My.Settings.SmartShotCount_MinAbsoluteAcousticVelocityLimits
        Dim sngAlternateMaxAbsoluteAcousticVelocityLimits As Single = My.Settings.SmartShotCount_MaxAbsoluteAcousticVelocityLimits
        Dim sngAlternateAverageAcousticVelocityVariancePercentage As Single = My.Settings.SmartShotCount_AverageAcousticVelocityVariancePercentage

        Dim sngLimitAverageSpeed_MinAbsoluteLimit As Double
        Dim sngLimitAverageSpeed_MaxAbsoluteLimit As Double
        Dim sngLimitAverageSpeed_AverageLimitLowerBounds As Double
        Dim sngCalculatedAcousticVelocity As Double

        '  Get the base fixed acoustic velocity.
        Dim dblBaseCollarSpacing As Double
        ' The fixed acoustic velocity from the settings is passed to GetBaseSpacing for its
        ' base-spacing calculation.
        dblBaseCollarSpacing = My.Settings.SmartShotCount_BaseSpacingOptions_FixedAcousticVelocity

        Dim blnBaseSpacingFound As Boolean
        blnBaseSpacingFound = True

        '  Remove the current calliper spacings.
        RemoveAllSpacings()

        '  Check to make sure that the interval is at least greater than the user requirement otherwise we have a weird shot.
        Dim dblIntervalCoverageSamples As Integer = modADDCount.GetIntervalWidth(Me.SignalTrace.DataStart, Me.SignalTrace.FluidKick, Me.SignalTrace)
        ' The interval from DataStart to FluidKick must cover at least the minimum number of
        ' seconds, converted to samples. At 4000 samples per second and a 1.5 s minimum, that is
        ' 6000 samples. A shorter interval skips all later spacing work.
        If dblIntervalCoverageSamples < Convert.ToInt32(Math.Round(Me.ShotSampleRate * My.Settings.SmartShotCount_MinimumIntervalSeconds, 0)) Then
            blnBaseSpacingFound = False
            '  Not enough room to count.

            Select Case My.Settings.SmartShotCount_LessThanMinimumMethod
                Case "Peak-Based Count"
                    Me.SignalTrace.AutoDetectedDepthCount = Math.Round(CType(modADDCount.GetPeakBasedCount(Me.SignalTrace), Double), 3)
                Case Else
                    Me.SignalTrace.AutoDetectedDepthCount = 0
            End Select
            ' For a short interval, the statistics are zeroed and the confidence text comes from
            ' the settings rather than "FAILED". The count is either a peak-based count or zero,
            ' according to the setting.
            Me.SignalTrace.AutoDetectedDepthSpacingCoverage = 0
            Me.SignalTrace.AutoDetectedDepthAverageHits = 0
            Me.SignalTrace.AutoDetectedDepthSpreadUniformity = 0
            Me.SignalTrace.AutoDetectedDepthConfidenceLevel = My.Settings.SmartShotCount_LessThanMinimumText
        End If

        dblAverageHits = 0
        sngCalculatedAcousticVelocity = 0
        intBaseSpacing = 0
        If blnBaseSpacingFound Then
            blnBaseSpacingFound = False
            Dim blnIterateAllMethods As Boolean = False
            ' Base-spacing methods are tried in the "|"-separated order in which the settings list
            ' them, and the first one that is accepted wins.
            Dim arrMethods() As String = Split(My.Settings.SmartShotCount_BaseSpacingOptions_MethodsList, "|")
            If arrMethods Is Nothing Then
                '  The user didn't specify any methodology(ies).
            Else
                Dim iLoop As Short
                For iLoop = 0 To arrMethods.Length - 1
                    '  Get the base 2 ft calliper spacing.
                    intBaseSpacing = modADDCount.GetBaseSpacing(arrMethods(iLoop), _
                                                                Me.SignalTrace, _
                                                                dblAverageHits, _
                                                                sngCalculatedAcousticVelocity, _
                                                                dblBaseCollarSpacing, _
                                                                Me.ShotSampleRate)
                    ' A method that yields no positive base spacing is skipped without trying an
                    ' initial spacing.
                    If intBaseSpacing > 0 Then
                        '  Determine the initial calliper spacing.
                        Me.StartTen = Me.SignalTrace.DataStart + Convert.ToInt32(Math.Round(Me.ShotSampleRate * My.Settings.SmartShotCount_InitialSpacingOptions_IgnoreStartSeconds, 0)) + 1
                        ' The seed range starts after the ignored lead-in seconds and covers one
                        ' base spacing. With DataStart 500, 4000 samples per second, 0.25 s
                        ' ignored and a base of 900, StartTen is 1501 and EndTen is 2400.
                        Me.EndTen = Me.StartTen + intBaseSpacing - 1
                        ' Refines the seed into the first accepted ten-collar spacing, returned in
                        ' intStartTen and intEndTen. A False result sends the loop on to the next
                        ' method.
                        blnIterateAllMethods = modADDCount.GetTenCollarInitialSpacing(Me.SignalTrace, _
                                                                                      intAlternateFlipForwardNumPeaks, _
                                                                                      blnAlternateForceSnap, _
                                                                                      blnAlternateEnsureTenCollars, _
                                                                                      blnAlternateRollBackToTenCollars, _
                                                                                      blnAlternateMoveForwardToTenCollars, _
                                                                                      blnAlternateEnforceRollingTolerance, _
                                                                                      intAlternateRollingTolerance_Percentage, _
                                                                                      blnAlternateEnsureMinimumHitsRequired, _
                                                                                      intAlternateMinimumHitsRequired, _
                                                                                      intAlternateHitTolerance_Joints, _
                                                                                      blnAlternateEnforceEquallySizedCollars, _
                                                                                      intAlternateEqualSizeCollarTolerance_Percentage, _
                                                                                      Me.StartTen, _
                                                                                      Me.EndTen, _
                                                                                      intStartTen, _
                                                                                      intEndTen, _
                                                                                      Me.ShotSampleRate, _
                                                                                      blnFirstAttemptEnforceAbsoluteAcousticVelocityLimits, _
                                                                                      blnFirstAttemptEnforceAverageAcousticVelocityLimits, _
                                                                                      sngFirstAttemptMinAbsoluteAcousticVelocityLimits, _
                                                                                      sngFirstAttemptMaxAbsoluteAcousticVelocityLimits, _
                                                                                      sngFirstAttemptAverageAcousticVelocityVariancePercentage, _
                                                                                      dblAverageHits)
                        ' Despite its name, the flag records whether a method succeeded. Its first
                        ' True result stops the search.
                        If blnIterateAllMethods Then
                            blnBaseSpacingFound = True
                            Exit For
                        End If
                    End If
                Next

                ' When every method fails, the failure fallback is applied and marked "FAILED",
                ' and the later blocks are skipped.
                If blnIterateAllMethods = False Then
                    '  Failed to find a valid set of spacing collars to base the count on, 
                    '  this is likely due to interference.
                    '  Use the default failure method.
                    Select Case My.Settings.SmartShotCount_DefaultFailureMethod
                        Case "Peak-Based Count"
                            Me.SignalTrace.AutoDetectedDepthCount = Math.Round(CType(modADDCount.GetPeakBasedCount(Me.SignalTrace), Double), 3)
                        Case Else
                            Me.SignalTrace.AutoDetectedDepthCount = 0
                    End Select
                    Me.SignalTrace.AutoDetectedDepthSpacingCoverage = 0
                    Me.SignalTrace.AutoDetectedDepthAverageHits = 0
                    Me.SignalTrace.AutoDetectedDepthSpreadUniformity = 0
                    Me.SignalTrace.AutoDetectedDepthConfidenceLevel = "FAILED"
                End If
            End If
        End If
        If blnBaseSpacingFound Then
            '  We can exclude the case where only 2 can fit because we can never match it from the reading of the collars.
            '  Move thru the intervals.

            '  Get the 1st & next possible 10 ft intervals.  
            AddAutoCalliperSpacing(intStartTen, intEndTen)
            ' Each accepted spacing is added and then becomes the seed from which
            ' FindTenCollarSpacing looks for the next one. The loop ends when no further spacing
            ' is found.
            Me.StartTen = intStartTen
            Me.EndTen = intEndTen
            Do While modADDCount.FindTenCollarSpacing(Me.SignalTrace, _
                                                      intAlternateFlipForwardNumPeaks, _
                                                      blnAlternateForceSnap, _
                                                      blnAlternateEnsureTenCollars, _
                                                      blnAlternateRollBackToTenCollars, _
                                                      blnAlternateMoveForwardToTenCollars, _
                                                      blnAlternateEnforceRollingTolerance, _
                                                      intAlternateRollingTolerance_Percentage, _
                                                      blnAlternateEnsureMinimumHitsRequired, _
                                                      intAlternateMinimumHitsRequired, _
                                                      intAlternateHitTolerance_Joints, _
                                                      blnAlternateEnforceEquallySizedCollars, _
                                                      intAlternateEqualSizeCollarTolerance_Percentage, _
                                                      Me.StartTen, _
                                                      Me.EndTen, _
                                                      intStartTen, _
                                                      intEndTen, _
                                                      False)
                AddAutoCalliperSpacing(intStartTen, intEndTen)
                Me.StartTen = intStartTen
                Me.EndTen = intEndTen
            Loop '  Next possible 10 ft intervals.

            ' The grid now holds the automatic spacings. They are copied back into the structure
            ' array so the count over the whole interval can be calculated.
            Dim arrSpacings(Me.TotalSpacings - 1) As modRollingCalliperCount.SpacingsArrayStructure
            '  Transfer the UDT content into the array structure.
            Dim arrIndex As Integer = 0
            For i = 0 To Me.GridViewSpacings.DataRowCount - 1
                If Me.GridViewSpacings.IsDataRow(i) Then
                    With arrSpacings(arrIndex)
                        Dim selectedRow As DataRow = Me.GridViewSpacings.GetDataRow(i)
                        .UniqueID = selectedRow("UNIQUE ID")
                        .StartTenCollarSpacing = selectedRow("START TEN COLLAR SPACING")
                        .EndTenCollarSpacing = selectedRow("END TEN COLLAR SPACING")
                        .StartAtSeconds = selectedRow("START SPACING (seconds)")
                        .EndAtSeconds = selectedRow("END SPACING (seconds)")
                        arrIndex += 1
                    End With
                End If
            Next

            '  Now we have the count.  Determine the average velocity to check to see if it falls within the bounds.
            dblRollingCalliperCount = Math.Round(CType(CalculateRollingCalliperCount(Me.SignalTrace.DataStart, Me.SignalTrace.FluidKick, arrSpacings, Me.TotalSpacings), Double), 3)
            ' The count is divided by the interval length in seconds and multiplied by 2. For
            ' example, a count of 30 over a 3 s interval gives 20. This single figure is checked
            ' against both limits below.
            sngLimitAverageSpeed_AverageLimitLowerBounds = dblRollingCalliperCount / (Convert.ToDouble(modADDCount.GetIntervalWidth(Me.SignalTrace.DataStart, Me.SignalTrace.FluidKick, Me.SignalTrace)) / Me.ShotSampleRate) * 2

            ' A figure outside the absolute minimum and maximum discards all the spacings and
            ' makes the count fall back as a failure.
            If blnAlternateEnforceAbsoluteAcousticVelocityLimits Then
                '  User wants to impose absolute limits on the acoustic velocity.
                If sngLimitAverageSpeed_AverageLimitLowerBounds < sngAlternateMinAbsoluteAcousticVelocityLimits Or sngLimitAverageSpeed_AverageLimitLowerBounds > sngAlternateMaxAbsoluteAcousticVelocityLimits Then
                    '  Failed to find a VALID set of spacing collars and acoustic velocity.  Default to the most widly space successful set.
                    RemoveAllSpacings()
                    blnBaseSpacingFound = False
                End If
            End If

            '  Check for the user's requirement for average variance.
            If blnBaseSpacingFound And blnAlternateEnforceAverageAcousticVelocityLimits And dblAverageHits > 0 Then
                '  We found a successful cout.  However, now we need to check it against the user's requirement for allowable variance.
                sngLimitAverageSpeed_MinAbsoluteLimit = (100 - sngAlternateAverageAcousticVelocityVariancePercentage) / 100 * dblAverageHits
                ' The band is the variance percentage around dblAverageHits. With 10% and 20, the
                ' figure must lie between 18 and 22. The check is skipped when dblAverageHits is
                ' zero or when the absolute check has already failed.
                sngLimitAverageSpeed_MaxAbsoluteLimit = (100 + sngAlternateAverageAcousticVelocityVariancePercentage) / 100 * dblAverageHits

                If sngLimitAverageSpeed_AverageLimitLowerBounds < sngLimitAverageSpeed_MinAbsoluteLimit Or sngLimitAverageSpeed_AverageLimitLowerBounds > sngLimitAverageSpeed_MaxAbsoluteLimit Then
                    '  Failed to find a VALID set of spacing collars and acoustic velocity.  Default to the most widly space successful set.
                    RemoveAllSpacings()
                    blnBaseSpacingFound = False
                End If
            End If

            ' On success, only the count is written here. On failure, the fallback count is used,
            ' the statistics are zeroed and the confidence is set to "FAILED".
            If blnBaseSpacingFound Then
                '  Valid spacing collars and average acoustic velocity.
                '  Update the rolling calliper count.
                Me.SignalTrace.AutoDetectedDepthCount = dblRollingCalliperCount
            Else
                ' No valid number automatically found.  Failed.
                Select Case My.Settings.SmartShotCount_DefaultFailureMethod
                    Case "Peak-Based Count"
                        Me.SignalTrace.AutoDetectedDepthCount = Math.Round(CType(modADDCount.GetPeakBasedCount(Me.SignalTrace), Double), 3)
                    Case Else
                        Me.SignalTrace.AutoDetectedDepthCount = 0
                End Select
                Me.SignalTrace.AutoDetectedDepthSpacingCoverage = 0
                Me.SignalTrace.AutoDetectedDepthAverageHits = 0
                Me.SignalTrace.AutoDetectedDepthSpreadUniformity = 0
                Me.SignalTrace.AutoDetectedDepthConfidenceLevel = "FAILED"
            End If
        End If
        ' Marker labels are refreshed on every path, including when the interval is too short.
        Me.UpdateMarkersLabels()
    End Sub

    ''' <summary>
    ''' Runs the automated count after the options dialog returns OK. If the dialog chose a
    ''' different filter, the trace is refiltered first.
    ''' </summary>
    Private Sub bbiAutomateCount_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiAutomateCount.ItemClick
        Dim dxfrmADDCountIndividual As dxfrmADDCountIndividual
        Dim dlgResult As DialogResult

        dxfrmADDCountIndividual = New dxfrmADDCountIndividual(Me.SignalTrace.FilterName)
        dlgResult = dxfrmADDCountIndividual.ShowDialog(Me)
        If dlgResult = Windows.Forms.DialogResult.OK Then
            ' The trace is reprocessed only when the filter really changed, so the count runs on
            ' arrays built with the chosen filter.
            If dxfrmADDCountIndividual.strFIRFilterVectorID <> Me.SignalTrace.FilterName Then
                Me.SignalTrace.FilterName = dxfrmADDCountIndividual.strFIRFilterVectorID
                Me.ChangeCollarFilter(Me.SignalTrace.FilterName)
            End If

            ' The count runs only after any needed refiltering and only when the dialog returned
            ' OK.
            Call PerformAutomatedCount()
        End If

        dxfrmADDCountIndividual.Close()
        dxfrmADDCountIndividual.Dispose()
        GC.Collect()
        Application.DoEvents()

        Me.Activate()
        Me.BringToFront()
    End Sub
#End Region
End Class
