' Event handlers for a shot-signal viewing dialog. They zoom the strip chart, show or hide the
' same six series on both charts, and switch the marking mode. Clicks on the strip chart turn a
' chart position into a clamped sample index, which becomes a marker on SignalTrace: data start,
' fluid kick, ten-collar spacing start or end, or an event. Every marker change recomputes the
' values that depend on it, clears the auto-detected spacing results and refreshes the labels. The
' click handler reads the mode from lcMarkingMode.Text, which only
' rgMarkingMode_SelectedIndexChanged sets, so any mode change must go through
' rgMarkingMode.EditValue.
Imports System.IO
Imports DevExpress.XtraEditors

Partial Public Class dxfrmViewShot
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Zooms the strip chart's Y axis symmetrically about the midpoint of its current range,
    ''' narrowing the visible span by the track-bar factor.
    ''' </summary>
    Private Sub ztbcZoomFactor_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ztbcZoomFactor.EditValueChanged
        ' Nothing happens, not even the label update, unless the factor is positive and the Y
        ' range spans at least one unit. Both operands of And are always evaluated.
        If (ztbcZoomFactor.Value > 0) And (((cfxStripChart.AxisY.Max - cfxStripChart.AxisY.Min) >= 1)) Then
            Dim TotalSeconds As Double = cfxStripChart.AxisY.Max - cfxStripChart.AxisY.Min

            ' A factor of exactly 1 removes the zoom instead of zooming to the full range.
            If (ztbcZoomFactor.Value = 1) Then
                cfxStripChart.AxisY.ZoomOff()
            Else
                With cfxStripChart
                    TotalSeconds = .AxisY.Max - .AxisY.Min
                    ' The window is midpoint ± (half range / factor), so its width is range /
                    ' factor. For example, Min 0, Max 10 and factor 4 give 5 ± 1.25, a window of
                    ' 3.75 to 6.25 that is 2.5 wide.
                    .AxisY.Zoom(.AxisY.Min + (TotalSeconds / 2) - ((TotalSeconds / 2) / ztbcZoomFactor.Value), .AxisY.Min + (TotalSeconds / 2) + ((TotalSeconds / 2) / ztbcZoomFactor.Value))
                    .AxisY.Visible = True
                End With
            End If

            ' The format has no decimals, so a factor of 4 shows as "4 x".
            lcZoomFactor.Text = String.Format("{0:0} x", ztbcZoomFactor.Value)
        End If
    End Sub

    ''' <summary>
    ''' Ends the dialog with Cancel, so the zoom factor is not persisted.
    ''' </summary>
    Private Sub bbiCancel_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiCancel.ItemClick
        Me.DialogResult = DialogResult.Cancel
        Me.Hide()
    End Sub

    Private Sub bbiAccept_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiAccept.ItemClick
        ' The track-bar value is converted to an unsigned integer and saved right away, before the
        ' dialog result is set.
        My.Settings.ViewShot_ZoomFactor = CUInt(ztbcZoomFactor.Value)
        My.Settings.Save()

        Me.DialogResult = DialogResult.OK
        Me.Hide()
    End Sub

    ''' <summary>
    ''' UpdateMarkersLabels runs before the label is copied from EditValue. The mouse-click handler
    ''' switches on that label text, so a new mode only takes effect once this copy has run.
    ''' </summary>
    Private Sub rgMarkingMode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rgMarkingMode.SelectedIndexChanged
        UpdateMarkersLabels()
        lcMarkingMode.Text = CStr(rgMarkingMode.EditValue)

        ' The Select matches the radio group's exact caption strings. Renaming a caption in the
        ' designer silently sends it to Case Else.
        Select Case rgMarkingMode.EditValue

            Case "Marking Mode = None"
                cfxStripChart.Crosshairs = False

            Case "Marking Mode = Untethered"
                ' Untethered mode needs a positive spacing, with start strictly before end. If
                ' not, the mode goes back to None, which re-enters this handler through the None
                ' case and turns crosshairs off before Exit Sub.
                If SignalTrace.StartTenCollarSpacing >= SignalTrace.EndTenCollarSpacing Then
                    XtraMessageBox.Show("Please select a calliper spacing before attempting to Untether.", "Cannot untether!", MessageBoxButtons.OK, MessageBoxIcon.Stop)

                    rgMarkingMode.EditValue = "Marking Mode = None"
                    Exit Sub
                End If

                ' Stores the spacing width in samples, which untethered clicks reuse. For example,
                ' start 1200 and end 1500 give 300, so a later click at 4000 puts the end at 4300.
                TenCollarSpacing = SignalTrace.EndTenCollarSpacing - SignalTrace.StartTenCollarSpacing

                'Hide the section marking the fixed collar-spaces...
                cfxFull.AxisX.Sections(0).Visible = False

                ' Untethered mode runs with crosshairs off, while the pick and event modes below
                ' turn them on.
                cfxStripChart.Crosshairs = False

            Case Else
                ' Every other mode (the pick modes and Event) shows crosshairs so the user can aim
                ' the click.
                cfxStripChart.Crosshairs = True
        End Select
    End Sub

    ''' <summary>
    ''' Series indices are fixed and shared by both charts: 0 raw, 1 fluid kick, 2 averaged, 3
    ''' collar filter, 4 peaks only, 5 start-of-data. While the form is disabled, the checkbox
    ''' changes and the series are left as they were.
    ''' </summary>
    Private Sub ceditViewRawSignal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ceditViewRawSignal.CheckedChanged
        With cfxFull
            If Me.Enabled = True Then .Series(0).Visible = ceditViewRawSignal.Checked
        End With

        With cfxStripChart
            If Me.Enabled = True Then .Series(0).Visible = ceditViewRawSignal.Checked
        End With
    End Sub

    ''' <summary>
    ''' Same pattern as the raw-signal toggle, for series 1 on both charts.
    ''' </summary>
    Private Sub ceditViewFluidKickFilter_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ceditViewFluidKickFilter.CheckedChanged
        With cfxFull
            If Me.Enabled = True Then .Series(1).Visible = ceditViewFluidKickFilter.Checked
        End With

        With cfxStripChart
            If Me.Enabled = True Then .Series(1).Visible = ceditViewFluidKickFilter.Checked
        End With
    End Sub

    ''' <summary>
    ''' Same pattern, for series 2 on both charts.
    ''' </summary>
    Private Sub ceditViewAveragedData_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ceditViewAveragedData.CheckedChanged
        With cfxFull
            If Me.Enabled = True Then .Series(2).Visible = ceditViewAveragedData.Checked
        End With

        With cfxStripChart
            If Me.Enabled = True Then .Series(2).Visible = ceditViewAveragedData.Checked
        End With
    End Sub

    ''' <summary>
    ''' Same pattern, for series 3 on both charts.
    ''' </summary>
    Private Sub ceditViewCollarFilter_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ceditViewCollarFilter.CheckedChanged
        With cfxFull
            If Me.Enabled = True Then .Series(3).Visible = ceditViewCollarFilter.Checked
        End With

        With cfxStripChart
            If Me.Enabled = True Then .Series(3).Visible = ceditViewCollarFilter.Checked
        End With
    End Sub

    ''' <summary>
    ''' Same pattern, for series 4 on both charts.
    ''' </summary>
    Private Sub ceditPeaksOnlyData_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ceditPeaksOnlyData.CheckedChanged
        With cfxFull
            If Me.Enabled = True Then .Series(4).Visible = ceditPeaksOnlyData.Checked
        End With

        With cfxStripChart
            If Me.Enabled = True Then .Series(4).Visible = ceditPeaksOnlyData.Checked
        End With
    End Sub

    ''' <summary>
    ''' Same pattern, for series 5 on both charts.
    ''' </summary>
    Private Sub ceditStartDataTrace_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ceditStartDataTrace.CheckedChanged
        With cfxFull
            If Me.Enabled = True Then .Series(5).Visible = ceditStartDataTrace.Checked
        End With

        With cfxStripChart
            If Me.Enabled = True Then .Series(5).Visible = ceditStartDataTrace.Checked
        End With
    End Sub

    ''' <summary>
    ''' Sets the caption, resets the marking mode and restores series visibility from user settings.
    ''' Each assignment here fires its change handler, so the label, the crosshairs and the series
    ''' visibility follow from these lines.
    ''' </summary>
    Private Sub dxfrmViewShot_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim strMessage As String

        strMessage = My.Application.Info.Title
        ' An empty application title falls back to the assembly name without its extension.
        If strMessage <> "" Then
            Me.Text = String.Format("{0} - View Shot Signal", strMessage)
        Else
            Me.Text = String.Format("{0} - View Shot Signal", Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName))
        End If

        ' Setting EditValue fires SelectedIndexChanged, which fills lcMarkingMode.Text. The click
        ' handler depends on that text.
        rgMarkingMode.EditValue = "Marking Mode = None"

        'Read the current user-settings so we can apply them...
        With My.Settings
            ceditViewRawSignal.Checked = .ViewShot_ShowRawSignal
            ceditViewFluidKickFilter.Checked = .ViewShot_ShowFluidKickTrace
            ceditViewAveragedData.Checked = .ViewShot_ShowAGData
            ceditViewCollarFilter.Checked = .ViewShot_ShowCFData
            ceditPeaksOnlyData.Checked = .ViewShot_ShowPeaksOnlyData
            ceditStartDataTrace.Checked = .ViewShot_ShowStartOfDataTrace
        End With
    End Sub

    ''' <summary>
    ''' Turns a strip-chart click into a marker, based on the current marking mode. Chart X values
    ''' are in seconds and become sample indices as seconds × ShotSampleRate, clamped to
    ''' 0..TotalDataPoints-1. For example, 0.5 s at 1000 samples/s gives index 500.
    ''' </summary>
    Private Sub cfxStripChart_MouseClick(ByVal sender As Object, ByVal e As ChartFX.WinForms.HitTestEventArgs) Handles cfxStripChart.MouseClick
        Dim dblX As Double
        Dim dblMaxValue As Double
        Dim lngMaxLocation As Integer
        Dim i As Integer
        Dim j As Integer
        Dim m As Integer
        Dim n As Integer
        Dim y As Integer
        Dim iResponse As DialogResult

        dblX = cfxStripChart.AxisX.PixelToValue(e.X)

        ' Only the listed hit-type codes act on a click. Any other hit type is ignored.
        Select Case e.HitType
            Case 2, 3, 4, 5, 6, 7, 9, 15
                ' Dispatches on the label text, not the radio value, so the two must stay in step
                ' through SelectedIndexChanged.
                Select Case lcMarkingMode.Text
                    Case "Marking Mode = None"
                        'Do nothing...just exit...
                        Return
                    Case "Marking Mode = Pick Data Start"
                        ' The clicked index is stored first. The keyboard modifiers below may then
                        ' replace it.
                        SignalTrace.DataStart = CInt(Math.Min(Math.Max(0, dblX * ShotSampleRate), SignalTrace.TotalDataPoints - 1))

                        If My.Computer.Keyboard.CtrlKeyDown Then
                            ' With Ctrl+Shift, scans samples 0..m for the largest value, where m
                            ' is a quarter second of samples (250 at 1000/s), clamped to the data.
                            ' The scan runs downward and only replaces on a strictly larger value,
                            ' so equal maxima resolve to the highest index.
                            If My.Computer.Keyboard.ShiftKeyDown Then
                                'Find highest peak signal (max) from time-zero to a quarter second past time-zero...
                                m = CInt(Math.Min(Math.Max(0, (0.25 * ShotSampleRate)), SignalTrace.TotalDataPoints - 1))
                                n = 0 'This assumes that 'DataStart' is the zero-time...

                                lngMaxLocation = m
                                dblMaxValue = SignalTrace.DataPoints(lngMaxLocation)

                                For i = m - 1 To n Step -1
                                    If SignalTrace.DataPoints(i) > dblMaxValue Then
                                        lngMaxLocation = i
                                        dblMaxValue = SignalTrace.DataPoints(i)
                                    End If
                                Next i

                                'Pick highest peak (max) as the start of data...
                                SignalTrace.DataStart = lngMaxLocation
                            Else
                                'Find zero crossing right before signal starts to rise...
                                n = SignalTrace.DataStart
                                y = 0

                                ' With Ctrl only, walks back from the clicked index to 1. It stops
                                ' at the first sample whose averaged value is exactly 0 or whose
                                ' predecessor is negative. If none is found, the clicked index
                                ' stays.
                                For i = n To y + 1 Step -1
                                    If (SignalTrace.AutoAveragedData(i) = 0) Or (SignalTrace.AutoAveragedData(i - 1) < 0) Then
                                        SignalTrace.DataStart = i
                                        Exit For
                                    End If
                                Next i
                            End If
                        ElseIf My.Computer.Keyboard.ShiftKeyDown Then
                            ' Shift alone snaps the data start to the first sample.
                            SignalTrace.DataStart = 0
                        End If

                        ' A return time is only computed when the kick lies after the data start.
                        ' Otherwise it is zeroed.
                        If SignalTrace.FluidKick > SignalTrace.DataStart Then
                            'We have a valid fluid-kick and do a time-zero before the kick... let's calculate the return time.
                            SignalTrace.ReturnTime = CalcReturnTime(SignalTrace.DataStart, SignalTrace.FluidKick, ShotSampleRate)
                        Else
                            SignalTrace.ReturnTime = 0
                        End If

                        'Call Calliper-Count Attempt...
                        If SignalTrace.StartTenCollarSpacing <> SignalTrace.EndTenCollarSpacing Then
                            ' The count is (kick − start) divided by the spacing width, times 10,
                            ' rounded to 3 decimals. For example, kick 5000, start 1000 and
                            ' spacing 300 give 4000/300×10 = 133.333. Abs makes the width positive
                            ' whichever marker is larger.
                            SignalTrace.FixedCalliperCount = Math.Round((CDbl(SignalTrace.FluidKick - SignalTrace.DataStart) / Math.Abs(SignalTrace.EndTenCollarSpacing - SignalTrace.StartTenCollarSpacing)) * 10, 3)
                        Else
                            SignalTrace.FixedCalliperCount = 0
                        End If

                        ' These counts depend on the old markers, so they are zeroed and only the
                        ' peak-based count is recomputed here.
                        SignalTrace.AcousticVelocityCount = 0
                        SignalTrace.RollingCalliperCount = 0

                        'Calculate the peak-based calliper count...
                        SignalTrace.PeakBasedCount = CalcPeakBasedCount(SignalTrace)
                        SignalTrace.EventBasedJointCount = 0

                        ' Clears the auto-detected depth results, which the moved marker has made
                        ' stale.
                        SignalTrace.AutoDetectedDepthCount = 0
                        SignalTrace.AutoDetectedDepthSpacingCoverage = 0
                        SignalTrace.AutoDetectedDepthAverageHits = 0
                        SignalTrace.AutoDetectedDepthSpreadUniformity = 0
                        SignalTrace.AutoDetectedDepthConfidenceLevel = ""

                        ' ReDim to -1 leaves an empty array, matching TotalSpacings = 0.
                        ReDim SpacingsArray(-1)
                        TotalSpacings = 0

                        'Go update the labels so that the user can see if we have a Data Start, Fluid Kick, and/or Return Time...
                        UpdateMarkersLabels()

                        'Need to re-generate the Fluid-Kick trace values...
                        'Confirm with user that they want to re-calculate the Fluid-Kick
                        'trace since we changed the Start-of-Data...
                        Select Case lcLocal_FluidKick.Text
                            ' With any of these fluid-kick labels, the handler returns here
                            ' without regenerating the trace or replotting.
                            Case "Minimal", "1 (Newer Method)", "2 (Original Method)"
                                Exit Sub
                        End Select

                        ' The strip chart is hidden while it is recomputed and shown again at the
                        ' end of this case. The early exit above returns before it is hidden.
                        cfxStripChart.Hide()

                        XtraMessageBox.Show("The Fluid-Kick trace will now be re-calculated.", "Start-of-Data has been changed.", MessageBoxButtons.OK, MessageBoxIcon.Information)

                        Dim ExistingOldDataRangeY2 As Double
                        Dim ExistingOldDataRangeY1 As Double

                        ' Saves the current X scroll window so it can be restored after the
                        ' replot. Despite their names, the two values are the X-axis begin and
                        ' end.
                        cfxStripChart.AxisX.GetScrollView(ExistingOldDataRangeY1, ExistingOldDataRangeY2)

                        'Go recalculate the Fluid-Kick trace values since we changed the Start-of-Data marker value...
                        Dim frmProgress As New dxfrmProgress

                        With frmProgress
                            .lcProgressMessage.Text = "Changing data treatments..."
                            .lcSubMessage.Text = ""
                            .pbcShowProgress.Visible = False

                            ' The work below runs on the UI thread, so Refresh and DoEvents let
                            ' the progress form paint before and between the long steps.
                            Application.DoEvents()
                            .Refresh()

                            .Show(Me)
                            .Refresh()
                            Application.DoEvents()

                            .lcProgressMessage.Text = String.Format("Preparing data... Fluid-Kick trace values", New Object() {})
                            .Refresh()
                            Application.DoEvents()

                            ' Regenerates the fluid-kick trace with the new DataStart. It must run
                            ' before the replot so the charts show the updated values.
                            Call modViewSignals.VisualizeData(SignalTrace.OriginalPoints, SignalTrace.StartKickFilteredData, SignalTrace.TotalDataPoints, "Fluid Kick - " & lcLocal_FluidKick.Text, ShotSampleRate, SignalTrace.DataStart, "")

                            .lcProgressMessage.Text = String.Format("Re-plotting charts...", New Object() {})
                            Application.DoEvents()

                            'Update our charts with our updated plot...
                            If modViewSignals.PlotFullChart(cfxFull, SignalTrace, strWellName, strUWI, "", ShotSampleRate) And modViewSignals.PlotStripChart(cfxStripChart, SignalTrace, String.Format("{0:yyyy-MMM-dd  HH:mm:ss}", Convert.ToDateTime(strShotDateTime)), strNotes, "S2S Gauge Pressure = " & strPressure, ShotSampleRate) Then
                                Call UpdateMarkersLabels()

                                'Go scroll back to the user's chosen location for this chart...
                                cfxStripChart.AxisX.SetScrollView(ExistingOldDataRangeY1, ExistingOldDataRangeY2)
                            Else
                                XtraMessageBox.Show("Unable to show shot signal!", "An error occurred!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            End If

                            ' The progress form is closed and disposed here, on both the success
                            ' and the failure path.
                            .Close()
                            .Dispose()
                            GC.Collect()
                        End With

                        cfxStripChart.Show()

                    Case "Marking Mode = Pick Fluid Kick"
                        ' The clicked position, clamped to the data, becomes the candidate
                        ' fluid-kick index.
                        SignalTrace.FluidKick = CInt(Math.Min(Math.Max(0, (dblX * ShotSampleRate)), SignalTrace.TotalDataPoints - 1))

                        'If we have the right-mouse button pressed, then move the fluid kick to halfway between the start of data and the fluid-kick...
                        If e.Button = MouseButtons.Right Then
                            ' A right-click moves the kick halfway back toward the data start,
                            ' using integer division. For example, a click at 3000 with start 1000
                            ' gives 3000 − 1000 = 2000. A click at 500 with start 1000 gives 500 −
                            ' (−250) = 750, because \ truncates toward zero.
                            SignalTrace.FluidKick = (SignalTrace.FluidKick - ((SignalTrace.FluidKick - SignalTrace.DataStart) \ 2))
                        End If

                        m = SignalTrace.DataStart
                        n = SignalTrace.FluidKick

                        ' Each modifier picks the series to search: Ctrl+Shift uses the start-kick
                        ' filtered data, Ctrl the averaged data and Shift the raw points. Each
                        ' walks back from the kick to DataStart+1 and stops at the first zero
                        ' sample or negative predecessor. If the kick is at or before the start,
                        ' no loop runs.
                        If My.Computer.Keyboard.CtrlKeyDown Then
                            If My.Computer.Keyboard.ShiftKeyDown Then
                                'Find start of closest min or max...
                                For j = n To m + 1 Step -1
                                    If (SignalTrace.StartKickFilteredData(j) = 0) Or (SignalTrace.StartKickFilteredData(j - 1) < 0) Then
                                        SignalTrace.FluidKick = j
                                        Exit For
                                    End If
                                Next j
                            Else
                                'Find zero crossing (or min or max)...
                                For j = n To m + 1 Step -1
                                    If (SignalTrace.AutoAveragedData(j) = 0) Or (SignalTrace.AutoAveragedData(j - 1) < 0) Then
                                        SignalTrace.FluidKick = j
                                        Exit For
                                    End If
                                Next j
                            End If
                        ElseIf My.Computer.Keyboard.ShiftKeyDown Then
                            For j = n To m + 1 Step -1
                                If (SignalTrace.DataPoints(j) = 0) Or (SignalTrace.DataPoints(j - 1) < 0) Then
                                    SignalTrace.FluidKick = j
                                    Exit For
                                End If
                            Next j
                        End If

                        ' Recomputes return time, calliper counts and cleared results, in the same
                        ' order as the data-start case, since they depend on both markers.
                        If SignalTrace.FluidKick > SignalTrace.DataStart Then
                            'We have a valid fluid-kick and do a time-zero before the kick... let's calculate the return time.
                            SignalTrace.ReturnTime = CalcReturnTime(SignalTrace.DataStart, SignalTrace.FluidKick, ShotSampleRate)
                        Else
                            SignalTrace.ReturnTime = 0
                        End If

                        'Call Calliper-Count Attempt...
                        If SignalTrace.StartTenCollarSpacing <> SignalTrace.EndTenCollarSpacing Then
                            ' Same formula as in the data-start case, now with the new kick
                            ' position.
                            SignalTrace.FixedCalliperCount = Math.Round((CDbl(SignalTrace.FluidKick - SignalTrace.DataStart) / Math.Abs(SignalTrace.EndTenCollarSpacing - SignalTrace.StartTenCollarSpacing)) * 10, 3)
                        Else
                            SignalTrace.FixedCalliperCount = 0
                        End If

                        ' Zeroed for the same reason as in the data-start case, since the markers
                        ' changed.
                        SignalTrace.AcousticVelocityCount = 0
                        SignalTrace.RollingCalliperCount = 0

                        'Calculate the peak-based calliper count...
                        SignalTrace.PeakBasedCount = CalcPeakBasedCount(SignalTrace)
                        SignalTrace.EventBasedJointCount = 0

                        ' Stale auto-detected depth results are cleared, as in the data-start
                        ' case.
                        SignalTrace.AutoDetectedDepthCount = 0
                        SignalTrace.AutoDetectedDepthSpacingCoverage = 0
                        SignalTrace.AutoDetectedDepthAverageHits = 0
                        SignalTrace.AutoDetectedDepthSpreadUniformity = 0
                        SignalTrace.AutoDetectedDepthConfidenceLevel = ""

                        ' Empties the spacings array and resets its count, as in the data-start
                        ' case.
                        ReDim SpacingsArray(-1)
                        TotalSpacings = 0

                        'Go update the labels so that the user can see if we have a Data Start, Fluid Kick, and/or Return Time...
                        UpdateMarkersLabels()

                        ' Only a right-click recentres the view. The current window width is kept
                        ' and the kick is placed in the middle.
                        If e.Button = MouseButtons.Right Then
                            'Go center this new location on the screen...
                            dblX = SignalTrace.FluidKick / ShotSampleRate

                            Dim dblOldScrollEnd As Double
                            Dim dblOldScrollBegin As Double
                            Dim dblNewScrollBegin As Double
                            Dim dblNewScrollEnd As Double

                            'Get the existing zoom-range for this chart (in seconds)...
                            cfxStripChart.AxisX.GetScrollView(dblOldScrollBegin, dblOldScrollEnd)

                            ' A window that would start before 0 is pinned to start at 0. For
                            ' example, a 2 s window with the kick at 0.5 s shows 0 to 2, and with
                            ' the kick at 5 s shows 4 to 6. The right end is not clamped.
                            If dblX - ((dblOldScrollEnd - dblOldScrollBegin) / 2) < 0 Then
                                'Trying to center at very beginning...
                                dblNewScrollBegin = 0
                                dblNewScrollEnd = dblNewScrollBegin + (dblOldScrollEnd - dblOldScrollBegin)
                            Else
                                'Center and operate away from begin...
                                dblNewScrollBegin = dblX - ((dblOldScrollEnd - dblOldScrollBegin) / 2)
                                dblNewScrollEnd = dblX + ((dblOldScrollEnd - dblOldScrollBegin) / 2)
                            End If

                            'Scroll to the selected window...
                            cfxStripChart.AxisX.SetScrollView(dblNewScrollBegin, dblNewScrollEnd)
                        End If

                    Case "Marking Mode = Pick Start of 10-Collar Spaces"
                        ' Sets the start of the ten-collar spacing. Holding Ctrl snaps it with
                        ' FindNearestPeak.
                        SignalTrace.StartTenCollarSpacing = CInt(Math.Min(Math.Max(0, dblX * ShotSampleRate), SignalTrace.TotalDataPoints - 1))

                        'Check if we pressed the CTRL-key for this select...
                        If My.Computer.Keyboard.CtrlKeyDown Then SignalTrace.StartTenCollarSpacing = FindNearestPeak(SignalTrace.StartTenCollarSpacing)

                        ' Labels are refreshed before the mode advances, so the new start marker
                        ' is visible.
                        UpdateMarkersLabels()

                        ' Moves automatically to picking the end. The EditValue change fires
                        ' SelectedIndexChanged, which updates the label that the next click reads.
                        rgMarkingMode.EditValue = "Marking Mode = Pick End of 10-Collar Spaces"

                    Case "Marking Mode = Pick End of 10-Collar Spaces"
                        ' Sets the end of the spacing. Holding Ctrl snaps it with FindNearestPeak.
                        SignalTrace.EndTenCollarSpacing = CInt(Math.Min(Math.Max(0, dblX * ShotSampleRate), SignalTrace.TotalDataPoints - 1))

                        'Check if we pressed the CTRL-key for this select...
                        If My.Computer.Keyboard.CtrlKeyDown Then SignalTrace.EndTenCollarSpacing = FindNearestPeak(SignalTrace.EndTenCollarSpacing)

                        ' Labels are refreshed so the new end marker shows before the mode resets.
                        UpdateMarkersLabels()

                        ' Ends the start-then-end sequence by returning to None.
                        rgMarkingMode.EditValue = "Marking Mode = None"
                        cfxStripChart.Crosshairs = False

                    ' The mode stays Untethered, so each click slides both spacing markers
                    ' together. The start follows the click, and the end follows at the fixed
                    ' TenCollarSpacing width saved when the mode was entered. The end is not
                    ' clamped to the data length.
                    Case "Marking Mode = Untethered"
                        'Mark the current start-of-10-collar spacing...
                        SignalTrace.StartTenCollarSpacing = CInt(Math.Min(Math.Max(0, dblX * ShotSampleRate), SignalTrace.TotalDataPoints - 1))

                        'Check if we pressed the CTRL-key for this select...
                        If My.Computer.Keyboard.CtrlKeyDown Then SignalTrace.StartTenCollarSpacing = FindNearestPeak(SignalTrace.StartTenCollarSpacing)

                        'Untether the end-of-10-collar spacing...
                        SignalTrace.EndTenCollarSpacing = SignalTrace.StartTenCollarSpacing + TenCollarSpacing

                        ' Labels are refreshed after both spacing markers have moved.
                        UpdateMarkersLabels()

                    Case "Marking Mode = Event"
                        ' The clicked sample goes to the event dialog together with the current
                        ' start and kick. The dialog's fields are prefilled from the existing
                        ' event.
                        i = CInt(Math.Min(Math.Max(0, dblX * ShotSampleRate), SignalTrace.TotalDataPoints - 1))

                        Dim frmSE As New dxfrmSpecifyEvent(SignalTrace.DataStart, SignalTrace.FluidKick, i)

                        ' Shows the location in seconds with four decimals. For example, sample
                        ' 1234 at 1000/s shows 1.2340.
                        frmSE.lcEventLocationSeconds.Text = String.Format("{0:n4}", i / ShotSampleRate)
                        frmSE.cboEventName.Text = SignalTrace.EventName
                        frmSE.seditEventJointCount.EditValue = SignalTrace.EventJointCount
                        frmSE.seditEventDepth.EditValue = SignalTrace.EventDepth

                        ' The event is only committed on OK. On any other result the trace is
                        ' untouched and the mode stays Event.
                        iResponse = frmSE.ShowDialog(Me)

                        If iResponse = DialogResult.OK Then
                            SignalTrace.EventLocation = i
                            SignalTrace.EventName = frmSE.cboEventName.Text
                            SignalTrace.EventJointCount = CDbl(frmSE.seditEventJointCount.EditValue)
                            SignalTrace.EventDepth = CDbl(frmSE.seditEventDepth.EditValue)

                            ' The mode goes back to None and the crosshairs turn off once an event
                            ' is accepted.
                            rgMarkingMode.EditValue = "Marking Mode = None"
                            cfxStripChart.Crosshairs = False

                            'Update the calculated number of joints based on shot rate...
                            SignalTrace.EventBasedJointCount = CalcEventBasedCount(SignalTrace.DataStart, SignalTrace.FluidKick, SignalTrace.EventLocation, SignalTrace.EventJointCount)

                            ' Labels are refreshed so the accepted event shows.
                            UpdateMarkersLabels()
                        End If

                        ' The dialog is closed and disposed whether or not the event was accepted.
                        frmSE.Close()
                        frmSE.Dispose()
                        GC.Collect()

                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Re-detects the fluid kick for this shot with options taken from a dialog. Then it recomputes
    ''' the dependent values and centres the strip chart on the new kick.
    ''' </summary>
    Private Sub bbiDetectKick_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiDetectKick.ItemClick
        'Prompt the user to change the kick detection options for this single shot only...
        Dim iResponse As DialogResult
        ' The dialog is created here and disposed at the end of the handler, whatever its result.
        Dim OpenFile As New dxfrmDetectKickOptions

        OpenFile.Text = "Kick Detection Options - This Shot Only!"

        iResponse = OpenFile.ShowDialog(Me)

        If iResponse = Windows.Forms.DialogResult.OK Then
            Dim dblOldScrollBegin As Double
            Dim dblOldScrollEnd As Double

            Dim dblNewScrollBegin As Double
            Dim dblNewScrollEnd As Double
            Dim dblTimeInSeconds As Double

            ' Chooses the detection routine by its code string. Any other value leaves the kick
            ' unchanged, but the recompute below still runs.
            Dim DetectionMethod As String = OpenFile.rgDetectionMethod.EditValue.ToString()

            Select Case DetectionMethod
                Case "SKFILTER"
                    ' The SK-filter path searches the start-kick filtered data from DataStart,
                    ' using the dialog's filter and repeat-check settings.
                    SignalTrace.FluidKick = DetermineFluidKickViaSKFilter(SignalTrace.StartKickFilteredData,
                                                                          SignalTrace.DataStart,
                                                                          ShotSampleRate,
                                                                          Convert.ToDouble(OpenFile.seditIgnoreAfterStartSK.EditValue),
                                                                          Convert.ToDouble(OpenFile.seditBoundaryAfterStartSK.EditValue),
                                                                          Convert.ToDouble(OpenFile.seditPercentOfMaxSK.EditValue),
                                                                          OpenFile.chkeditWorkBackwardsSK.Checked,
                                                                          CStr(OpenFile.rgZeroCrossingTypeSK.EditValue),
                                                                          SignalTrace.DataPoints,
                                                                          SignalTrace.AutoAveragedData,
                                                                          SignalTrace.TotalDataPoints,
                                                                          CSng(OpenFile.seditZeroLineElevationPercentage.EditValue),
                                                                          CSng(OpenFile.seditMaxSignalToleranceSK.EditValue), OpenFile.ceditCheckForRepeats.Checked, CDbl(OpenFile.seditRepeatSearchRadiusSecondsSK.EditValue), CDbl(OpenFile.seditRepeatSensitivitySK.EditValue), CDbl(OpenFile.seditLookAheadSK.EditValue))

                Case "AUTOGAINED"
                    ' The autogained path uses the averaged data and the dialog's AG settings.
                    SignalTrace.FluidKick = DetermineFluidKickViaAutogainedData(SignalTrace.DataStart,
                                                                                ShotSampleRate,
                                                                                Convert.ToDouble(OpenFile.seditIgnoreAfterStartAG.EditValue),
                                                                                Convert.ToDouble(OpenFile.seditBoundaryAfterStartAG.EditValue),
                                                                                Convert.ToDouble(OpenFile.seditPercentofMaxAG.EditValue),
                                                                                OpenFile.chkditWorkBackwardsAG.Checked,
                                                                                CStr(OpenFile.rgZeroCrossingTypeAG.EditValue),
                                                                                SignalTrace.DataPoints,
                                                                                SignalTrace.AutoAveragedData,
                                                                                SignalTrace.TotalDataPoints,
                                                                                Convert.ToInt16(OpenFile.seditMultipleAG.EditValue),
                                                                                Convert.ToDouble(OpenFile.seditSignificantPeakPercentAG.EditValue),
                                                                                Convert.ToDouble(OpenFile.seditLookAheadAG.EditValue))
            End Select

            ' From here the code repeats the click handler's recompute sequence, so the dependent
            ' values match the new kick.
            If SignalTrace.FluidKick > SignalTrace.DataStart Then
                'We have a valid fluid-kick and do a time-zero before the kick... let's calculate the return time.
                SignalTrace.ReturnTime = CalcReturnTime(SignalTrace.DataStart, SignalTrace.FluidKick, ShotSampleRate)
            Else
                SignalTrace.ReturnTime = 0
            End If

            'Call Calliper-Count Attempt...
            If SignalTrace.StartTenCollarSpacing <> SignalTrace.EndTenCollarSpacing Then
                ' Same calliper formula as the click handler. For example, kick 5000, start 1000
                ' and spacing 300 give 133.333.
                SignalTrace.FixedCalliperCount = Math.Round((CDbl(SignalTrace.FluidKick - SignalTrace.DataStart) / Math.Abs(SignalTrace.EndTenCollarSpacing - SignalTrace.StartTenCollarSpacing)) * 10, 3)
            Else
                SignalTrace.FixedCalliperCount = 0
            End If

            ' Counts that depend on the old kick are zeroed, as in the click handler.
            SignalTrace.AcousticVelocityCount = 0
            SignalTrace.RollingCalliperCount = 0

            'Calculate the peak-based calliper count...
            SignalTrace.PeakBasedCount = CalcPeakBasedCount(SignalTrace)
            SignalTrace.EventBasedJointCount = 0

            ' Stale auto-detected depth results are cleared.
            SignalTrace.AutoDetectedDepthCount = 0
            SignalTrace.AutoDetectedDepthSpacingCoverage = 0
            SignalTrace.AutoDetectedDepthAverageHits = 0
            SignalTrace.AutoDetectedDepthSpreadUniformity = 0
            SignalTrace.AutoDetectedDepthConfidenceLevel = ""

            ' Empties the spacings array and its count.
            ReDim SpacingsArray(-1)
            TotalSpacings = 0

            'Go update the labels so that the user can see if we have a Data Start, Fluid Kick, and/or Return Time...
            UpdateMarkersLabels()

            'Go center this new location on the screen...
            dblTimeInSeconds = SignalTrace.FluidKick / ShotSampleRate

            'Get the existing zoom-range for this chart (in seconds)...
            cfxStripChart.AxisX.GetScrollView(dblOldScrollBegin, dblOldScrollEnd)

            ' Recentring here happens on every successful detection, not only on right-click. It
            ' uses the same pin-to-zero rule: a 2 s window with the kick at 0.5 s shows 0 to 2.
            If dblTimeInSeconds - ((dblOldScrollEnd - dblOldScrollBegin) / 2) < 0 Then
                'Trying to center at very beginning...
                dblNewScrollBegin = 0
                dblNewScrollEnd = dblNewScrollBegin + (dblOldScrollEnd - dblOldScrollBegin)
            Else
                'Center and operate away from begin...
                dblNewScrollBegin = dblTimeInSeconds - ((dblOldScrollEnd - dblOldScrollBegin) / 2)
                dblNewScrollEnd = dblTimeInSeconds + ((dblOldScrollEnd - dblOldScrollBegin) / 2)
            End If

            'Scroll to the selected window...
            cfxStripChart.AxisX.SetScrollView(dblNewScrollBegin, dblNewScrollEnd)
        End If

        ' Reached on both OK and cancel, so the options dialog is always released.
        OpenFile.Close()
        OpenFile.Dispose()
        GC.Collect()
    End Sub

End Class
