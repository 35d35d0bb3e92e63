' These are the mouse and toolbar handlers of the rolling-count form. They let the user remove
' spacing windows and move them on the strip chart. Each spacing lives in three places that must
' stay in step: an entry in SpacingsArray, a row of SpacingsData shown in GridViewSpacings, and an
' X-axis section of cfxStripChart whose Text is the spacing's unique ID. The chart handlers find
' the focused row's array entry by start, end and ID, then find its section by ID. They turn the
' pointer's X position into a clamped, optionally peak-snapped sample index and write the new
' bounds to the array, the row, StartTen/EndTen and the section. Shift moves the whole window,
' while Ctrl with the left or right button moves only its start or end. Alt, or Shift and Ctrl
' together, does nothing.
Partial Public Class dxfrmRollingCount
    Inherits DevExpress.XtraEditors.XtraForm

#Region "GUI Events"

    ''' <summary>
    ''' Deletes the focused spacing and rebuilds SpacingsArray from the rows left in the grid. It
    ''' then refreshes the grid, chart sections and markers, and moves focus to the nearest row at
    ''' or before the removed one.
    ''' </summary>
    Private Sub bbiRemove_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiRemove.ItemClick
        With GridViewSpacings
            ' VB's And evaluates both sides, so TotalSpacings is tested even when the focused
            ' handle is not a data row; both must hold or nothing happens.
            If .IsDataRow(.FocusedRowHandle) And TotalSpacings >= 1 Then
                ' The removed row's bounds are read before DeleteRow so the refocus search at the
                ' end still has them.
                Dim StartCollarSpacing As Integer = GridViewSpacings.GetFocusedRowCellValue(GridViewSpacings.Columns("START TEN COLLAR SPACING"))
                Dim EndCollarSpacing As Integer = GridViewSpacings.GetFocusedRowCellValue(GridViewSpacings.Columns("END TEN COLLAR SPACING"))

                .DeleteRow(.FocusedRowHandle)
                ' TotalSpacings is the element count of SpacingsArray and has to drop by one
                ' together with the row.
                TotalSpacings = TotalSpacings - 1
                If TotalSpacings = 0 Then
                    ' With no spacings left the array is released rather than sized to zero
                    ' elements.
                    SpacingsArray = Nothing
                Else
                    ' ReDim without Preserve discards every old entry, so the array is refilled
                    ' from the grid rows that remain.
                    ReDim SpacingsArray(TotalSpacings - 1)
                    Dim SpacingsArrayIndex As Integer = 0
                    ' Entries are filled in grid row-handle order. The fill assumes the grid holds
                    ' exactly TotalSpacings data rows, since SpacingsArrayIndex runs up to that
                    ' count.
                    For i As Integer = 0 To GridViewSpacings.DataRowCount - 1
                        If GridViewSpacings.IsDataRow(i) Then
                            With GridViewSpacings.GetDataRow(i)
                                SpacingsArray(SpacingsArrayIndex).UniqueID = .Item("UNIQUE ID")
                                SpacingsArray(SpacingsArrayIndex).StartTenCollarSpacing = .Item("START TEN COLLAR SPACING")
                                SpacingsArray(SpacingsArrayIndex).EndTenCollarSpacing = .Item("END TEN COLLAR SPACING")
                                SpacingsArray(SpacingsArrayIndex).StartAtSeconds = .Item("START SPACING (seconds)")
                                SpacingsArray(SpacingsArrayIndex).EndAtSeconds = .Item("END SPACING (seconds)")
                                SpacingsArrayIndex = SpacingsArrayIndex + 1
                            End With
                        End If
                    Next
                End If
                ' PopulateGrid runs only after the array has been rebuilt without the removed
                ' spacing.
                PopulateGrid()
                ' When the last spacing is removed, the window bounds and SignalTrace's count and
                ' auto-detection figures are cleared to zero or an empty string.
                If GridViewSpacings.DataRowCount = 0 Then
                    StartTen = 0
                    EndTen = 0
                    SignalTrace.RollingCalliperCount = 0
                    SignalTrace.AutoDetectedDepthCount = 0
                    SignalTrace.AutoDetectedDepthSpacingCoverage = 0
                    SignalTrace.AutoDetectedDepthAverageHits = 0
                    SignalTrace.AutoDetectedDepthSpreadUniformity = 0
                    SignalTrace.AutoDetectedDepthConfidenceLevel = ""
                End If
                ' The chart sections and marker labels are refreshed after the grid so they use
                ' the post-removal data.
                UpdateChartSections()
                UpdateMarkersLabels()

                Dim FoundRow As Boolean = False
                ' Scanning from the bottom row upward, focus goes to the first row whose start is
                ' lower than the removed start, or whose start is equal and whose end is no
                ' greater. Example: removing start 500, end 1499 from rows starting at 100, 500
                ' (end 999) and 800 focuses the 500/999 row. If no row qualifies, focus stays
                ' where the refresh left it.
                For i As Integer = GridViewSpacings.DataRowCount - 1 To 0 Step -1
                    If GridViewSpacings.IsDataRow(i) Then
                        If FoundRow = False Then
                            Dim dr As DataRow = GridViewSpacings.GetDataRow(i)
                            If dr("START TEN COLLAR SPACING") < StartCollarSpacing Then
                                GridViewSpacings.FocusedRowHandle = i
                                FoundRow = True
                                Exit For
                            ElseIf dr("START TEN COLLAR SPACING") = StartCollarSpacing Then
                                If dr("END TEN COLLAR SPACING") <= EndCollarSpacing Then
                                    GridViewSpacings.FocusedRowHandle = i
                                    FoundRow = True
                                    Exit For
                                End If
                            End If
                        End If
                    End If
                Next

            End If
        End With
    End Sub

    ''' <summary>
    ''' A click with Shift, or with Ctrl and a mouse button, moves the focused spacing to the
    ''' clicked position. It updates the array, the grid row, StartTen/EndTen and the chart section,
    ''' then the flip-forward button.
    ''' </summary>
    Private Sub cfxStripChart_MouseClick(sender As Object, e As ChartFX.WinForms.HitTestEventArgs) Handles cfxStripChart.MouseClick
        With GridViewSpacings
            ' Or evaluates both tests. The handler does nothing without a focused data row or with
            ' no spacings.
            If .IsDataRow(.FocusedRowHandle) = False Or TotalSpacings < 1 Then
                Exit Sub
            Else
                Dim dr As DataRow = GridViewSpacings.GetDataRow(GridViewSpacings.FocusedRowHandle)
                'Get Spacing # from the array
                Dim SpacingItemIndex As Integer = 0
                Dim FoundIt As Boolean = False

                ' The array entry must match the row on start, end and unique ID together. Every
                ' edit below writes the same values to both, so later clicks and moves still find
                ' it; if they ever differ, the handler exits silently.
                For r As Integer = 0 To TotalSpacings - 1
                    If dr("START TEN COLLAR SPACING") = SpacingsArray(r).StartTenCollarSpacing _
                        And dr("END TEN COLLAR SPACING") = SpacingsArray(r).EndTenCollarSpacing _
                        And dr("UNIQUE ID") = SpacingsArray(r).UniqueID Then
                        SpacingItemIndex = r
                        FoundIt = True
                        Exit For
                    End If
                Next
                If FoundIt = False Then Exit Sub

                'Get Spacing Number from the Chart
                Dim SectionIndex As Integer = 0
                FoundIt = False

                ' Each section's Text must hold an integer unique ID, because Convert.ToInt32
                ' throws on non-numeric text. The first section whose ID matches is the one that
                ' gets moved.
                For p As Integer = 0 To cfxStripChart.AxisX.Sections.Count - 1
                    If SpacingsArray(SpacingItemIndex).UniqueID = Convert.ToInt32(cfxStripChart.AxisX.Sections(p).Text) Then
                        SectionIndex = p
                        FoundIt = True
                        Exit For
                    End If
                Next

                If FoundIt = False Then Exit Sub


                'Find where X Clicked (as Value) on the Chart
                Dim XClicked As Double = cfxStripChart.AxisX.PixelToValue(e.X)

                ' XClicked is the pointer's X as an axis value in seconds, the same unit the
                ' sections use. Only the listed hit types act; a click on any other chart part is
                ' ignored.
                Select Case e.HitType
                    Case ChartFX.WinForms.HitType.AreaLegend, ChartFX.WinForms.HitType.AxisLabel, ChartFX.WinForms.HitType.AxisTitle, ChartFX.WinForms.HitType.LegendBox, _
                    ChartFX.WinForms.HitType.MainArea, ChartFX.WinForms.HitType.PlotArea, ChartFX.WinForms.HitType.Section, ChartFX.WinForms.HitType.Series, ChartFX.WinForms.HitType.SubArea

                        ' Exactly one of Shift or Ctrl must be held, and Alt must not be, for the
                        ' click to change anything.
                        If My.Computer.Keyboard.AltKeyDown Then
                            Exit Sub
                        ElseIf (My.Computer.Keyboard.ShiftKeyDown = False) And (My.Computer.Keyboard.CtrlKeyDown = False) Then
                            Exit Sub
                        ElseIf My.Computer.Keyboard.ShiftKeyDown And My.Computer.Keyboard.CtrlKeyDown Then
                            Exit Sub
                        ElseIf My.Computer.Keyboard.ShiftKeyDown Then
                            'Change The Start Location

                            'New ADD Reference Location
                            Dim NewIndex As Integer = Math.Min(Math.Max(SignalTrace.DataStart, XClicked * ShotSampleRate), SignalTrace.FluidKick)

                            'Find Nearest Peak Location if requested (reuse ADD bottom depth features)
                            If ceditSnapToPeaks.Checked Then
                                ' NewIndex is XClicked times ShotSampleRate clamped to
                                ' DataStart..FluidKick and rounded to a whole sample. Example: 2.5
                                ' s at 1000 samples per second with DataStart 100 and FluidKick
                                ' 20000 gives 2500.
                                Dim NearestPeak As Integer = modADDCount.FindNearestPeak(SignalTrace, NewIndex, "", False, 0)
                                ' The snap tolerance is one tenth of TenCollarSpacing times the
                                ' collar count in seseditSnapToleranceCollars. Example:
                                ' TenCollarSpacing 1000 and tolerance 0.5 give 50 samples, so a
                                ' peak at 2530 replaces 2500, but one at 2600 does not.
                                If (Math.Abs(NewIndex - NearestPeak)) <= ((TenCollarSpacing / 10) * seditSnapToleranceCollars.EditValue) Then NewIndex = NearestPeak
                            End If

                            'Set the add bottom index to the selected index
                            Dim NewIndexEnd As Integer = NewIndex + TenCollarSpacing - 1
                            ' Shift keeps the window width: the end is start plus TenCollarSpacing
                            ' minus one, so start 2530 with width 1000 ends at 3529. Only the
                            ' start is clamped; the end follows from it.
                            SpacingsArray(SpacingItemIndex).StartTenCollarSpacing = NewIndex
                            ' Seconds are samples divided by ShotSampleRate, rounded to four
                            ' decimals, so 2530 at 1000 per second gives 2.53.
                            SpacingsArray(SpacingItemIndex).StartAtSeconds = Math.Round(SpacingsArray(SpacingItemIndex).StartTenCollarSpacing / ShotSampleRate, 4)
                            SpacingsArray(SpacingItemIndex).EndTenCollarSpacing = NewIndexEnd
                            SpacingsArray(SpacingItemIndex).EndAtSeconds = Math.Round((SpacingsArray(SpacingItemIndex).EndTenCollarSpacing / ShotSampleRate), 4)

                            ' The bound columns are kept ReadOnly, and a DataRow refuses writes to
                            ' read-only columns. They are opened only for these assignments and
                            ' closed again right after.
                            SpacingsData.Columns("START TEN COLLAR SPACING").ReadOnly = False
                            SpacingsData.Columns("START SPACING (seconds)").ReadOnly = False
                            SpacingsData.Columns("END TEN COLLAR SPACING").ReadOnly = False
                            SpacingsData.Columns("END SPACING (seconds)").ReadOnly = False


                            ' The row gets the same values just stored in the array, keeping the
                            ' three-field match used to find this entry on the next event.
                            dr("START TEN COLLAR SPACING") = SpacingsArray(SpacingItemIndex).StartTenCollarSpacing
                            StartTen = SpacingsArray(SpacingItemIndex).StartTenCollarSpacing
                            dr("START SPACING (seconds)") = SpacingsArray(SpacingItemIndex).StartAtSeconds

                            dr("END TEN COLLAR SPACING") = SpacingsArray(SpacingItemIndex).EndTenCollarSpacing
                            dr("END SPACING (seconds)") = SpacingsArray(SpacingItemIndex).EndAtSeconds
                            EndTen = SpacingsArray(SpacingItemIndex).EndTenCollarSpacing

                            SpacingsData.Columns("START TEN COLLAR SPACING").ReadOnly = True
                            SpacingsData.Columns("START SPACING (seconds)").ReadOnly = True
                            SpacingsData.Columns("END TEN COLLAR SPACING").ReadOnly = True
                            SpacingsData.Columns("END SPACING (seconds)").ReadOnly = True


                            'Change Visible Section
                            cfxStripChart.AxisX.Sections(SectionIndex).From = SpacingsArray(SpacingItemIndex).StartAtSeconds
                            ' Section bounds are in seconds, so the highlighted band follows the
                            ' new window.
                            cfxStripChart.AxisX.Sections(SectionIndex).To = SpacingsArray(SpacingItemIndex).EndAtSeconds

                            UpdateMarkersLabels()

                        ElseIf My.Computer.Keyboard.CtrlKeyDown Then
                            'Change the Start Location


                            If e.Button = MouseButtons.Left And e.Button = MouseButtons.Right Then Exit Sub


                            ' With Ctrl, the left button moves only the start, and the right
                            ' button moves only the end.
                            If e.Button = MouseButtons.Left Then

                                ' The start is clamped to DataStart..FluidKick, as in the Shift
                                ' branch.
                                Dim NewIndex As Integer = Math.Min(Math.Max(SignalTrace.DataStart, XClicked * ShotSampleRate), SignalTrace.FluidKick)

                                'Find Nearest Peak Location if requested (reuse ADD bottom depth features)
                                If ceditSnapToPeaks.Checked Then
                                    Dim NearestPeak As Integer = modADDCount.FindNearestPeak(SignalTrace, NewIndex, "", False, 0)
                                    If (Math.Abs(NewIndex - NearestPeak)) <= ((TenCollarSpacing / 10) * seditSnapToleranceCollars.EditValue) Then NewIndex = NearestPeak
                                End If

                                SpacingsArray(SpacingItemIndex).StartTenCollarSpacing = NewIndex
                                SpacingsArray(SpacingItemIndex).StartAtSeconds = Math.Round(SpacingsArray(SpacingItemIndex).StartTenCollarSpacing / ShotSampleRate, 4)
                                ' TenCollarSpacing becomes the inclusive width of the edited
                                ' window, so start 2000 and end 2999 give 1000. Later Shift moves
                                ' and the snap tolerance use this new width.
                                TenCollarSpacing = Math.Abs(SpacingsArray(SpacingItemIndex).EndTenCollarSpacing - SpacingsArray(SpacingItemIndex).StartTenCollarSpacing) + 1

                                ' StartTen mirrors the new start; EndTen is unchanged by a
                                ' start-only edit.
                                StartTen = SpacingsArray(SpacingItemIndex).StartTenCollarSpacing


                                ' Only the start columns are opened, because only they change
                                ' here.
                                SpacingsData.Columns("START TEN COLLAR SPACING").ReadOnly = False
                                SpacingsData.Columns("START SPACING (seconds)").ReadOnly = False
                                dr("START TEN COLLAR SPACING") = SpacingsArray(SpacingItemIndex).StartTenCollarSpacing
                                dr("START SPACING (seconds)") = SpacingsArray(SpacingItemIndex).StartAtSeconds
                                SpacingsData.Columns("START TEN COLLAR SPACING").ReadOnly = True
                                SpacingsData.Columns("START SPACING (seconds)").ReadOnly = True

                            ElseIf e.Button = MouseButtons.Right Then

                                'Change the End Location - Right Mouse
                                Dim NewIndex As Integer = Math.Min(Math.Max(SignalTrace.DataStart, XClicked * ShotSampleRate), SignalTrace.TotalDataPoints - 1)
                                'Find Nearest Peak Location if requested (reuse ADD)
                                If ceditSnapToPeaks.Checked Then
                                    ' The end is clamped to TotalDataPoints minus one rather than
                                    ' FluidKick, so the end may extend past FluidKick.
                                    Dim NearestPeak As Integer = modADDCount.FindNearestPeak(SignalTrace, NewIndex, "", False, 0)
                                    If (Math.Abs(NewIndex - NearestPeak)) <= ((TenCollarSpacing / 10) * seditSnapToleranceCollars.EditValue) Then NewIndex = NearestPeak
                                End If

                                SpacingsArray(SpacingItemIndex).EndTenCollarSpacing = NewIndex
                                SpacingsArray(SpacingItemIndex).EndAtSeconds = Math.Round((SpacingsArray(SpacingItemIndex).EndTenCollarSpacing / ShotSampleRate), 4)
                                ' The width is recomputed with Abs, so an end placed before the
                                ' start still gives a positive width.
                                TenCollarSpacing = Math.Abs(SpacingsArray(SpacingItemIndex).EndTenCollarSpacing - SpacingsArray(SpacingItemIndex).StartTenCollarSpacing) + 1
                                EndTen = SpacingsArray(SpacingItemIndex).EndTenCollarSpacing

                                SpacingsData.Columns("END TEN COLLAR SPACING").ReadOnly = False
                                SpacingsData.Columns("END SPACING (seconds)").ReadOnly = False
                                dr("END TEN COLLAR SPACING") = SpacingsArray(SpacingItemIndex).EndTenCollarSpacing
                                dr("END SPACING (seconds)") = SpacingsArray(SpacingItemIndex).EndAtSeconds
                                SpacingsData.Columns("END TEN COLLAR SPACING").ReadOnly = True
                                SpacingsData.Columns("END SPACING (seconds)").ReadOnly = True
                            End If
                            'Change Visible Section
                            cfxStripChart.AxisX.Sections(SectionIndex).From = SpacingsArray(SpacingItemIndex).StartAtSeconds
                            ' The section is reset from the array after either button, so a Ctrl
                            ' click with another button leaves the same bounds.
                            cfxStripChart.AxisX.Sections(SectionIndex).To = SpacingsArray(SpacingItemIndex).EndAtSeconds

                            UpdateMarkersLabels()
                        End If
                        ' Flip-forward is enabled only if one more window of the current width
                        ' fits after EndTen without passing FluidKick. Example: EndTen 3529 with
                        ' width 1000 needs FluidKick of at least 4529.
                        If EndTen + TenCollarSpacing <= SignalTrace.FluidKick Then
                            bbiFlipForward.Enabled = True
                        Else
                            bbiFlipForward.Enabled = False
                        End If
                End Select
            End If
        End With
    End Sub

    ''' <summary>
    ''' Repeats the click handler's edits on every mouse move, so holding the modifiers while moving
    ''' drags the window continuously.
    ''' </summary>
    Private Sub cfxStripChart_MouseMove(sender As Object, e As ChartFX.WinForms.HitTestEventArgs) Handles cfxStripChart.MouseMove
        ' The modifier checks come before the row and section lookups, so plain mouse movement
        ' leaves at once without scanning the array or sections.
        If My.Computer.Keyboard.AltKeyDown Then
            Exit Sub
        ElseIf (My.Computer.Keyboard.ShiftKeyDown = False) And (My.Computer.Keyboard.CtrlKeyDown = False) Then
            Exit Sub
        ElseIf My.Computer.Keyboard.ShiftKeyDown And My.Computer.Keyboard.CtrlKeyDown Then
            Exit Sub
        End If

        With GridViewSpacings

            ' As in the click handler, nothing happens without a focused data row or with no
            ' spacings.
            If .IsDataRow(.FocusedRowHandle) = False Or TotalSpacings < 1 Then
                Exit Sub
            Else
                Dim dr As DataRow = GridViewSpacings.GetDataRow(GridViewSpacings.FocusedRowHandle)

                'Get Spacing # from the array
                Dim SpacingItemIndex As Integer = 0
                Dim FoundIt As Boolean = False
                ' Same three-field match as the click handler; a mismatch ends the move silently.
                For r As Integer = 0 To TotalSpacings - 1
                    If dr("START TEN COLLAR SPACING") = SpacingsArray(r).StartTenCollarSpacing _
                        And dr("END TEN COLLAR SPACING") = SpacingsArray(r).EndTenCollarSpacing _
                        And dr("UNIQUE ID") = SpacingsArray(r).UniqueID Then
                        SpacingItemIndex = r
                        FoundIt = True
                        Exit For
                    End If
                Next
                If FoundIt = False Then Exit Sub

                'Get Spacing Number from the Chart
                Dim SectionIndex As Integer = 0
                FoundIt = False
                For p As Integer = 0 To cfxStripChart.AxisX.Sections.Count - 1
                    ' The section is found by its integer Text, as in the click handler.
                    If SpacingsArray(SpacingItemIndex).UniqueID = Convert.ToInt32(cfxStripChart.AxisX.Sections(p).Text) Then
                        SectionIndex = p
                        FoundIt = True
                        Exit For
                    End If
                Next
                If FoundIt = False Then Exit Sub


                'Find where X Clicked (as Value) on the Chart
                Dim XClicked As Double = cfxStripChart.AxisX.PixelToValue(e.X)

                'Find which Hit Type
                Select Case e.HitType
                    ' As in the click handler, this list includes Section, so a drag over
                    ' the highlighted section keeps updating it.
                    Case ChartFX.WinForms.HitType.AreaLegend, ChartFX.WinForms.HitType.AxisLabel, ChartFX.WinForms.HitType.AxisTitle, ChartFX.WinForms.HitType.LegendBox, _
                    ChartFX.WinForms.HitType.MainArea, ChartFX.WinForms.HitType.PlotArea, ChartFX.WinForms.HitType.Section, ChartFX.WinForms.HitType.Series, ChartFX.WinForms.HitType.SubArea

                        ' Shift checks no mouse button, so simply moving the pointer with Shift
                        ' held drags the whole window and keeps its TenCollarSpacing width.
                        If My.Computer.Keyboard.ShiftKeyDown Then
                            'Change The Start Location

                            'New ADD Reference Location
                            Dim NewIndex As Integer = Math.Min(Math.Max(SignalTrace.DataStart, XClicked * ShotSampleRate), SignalTrace.FluidKick)

                            'Find Nearest Peak Location if requested (reuse ADD bottom depth features)
                            If ceditSnapToPeaks.Checked Then
                                Dim NearestPeak As Integer = modADDCount.FindNearestPeak(SignalTrace, NewIndex, "", False, 0)
                                ' The snap tolerance is one tenth of TenCollarSpacing times the
                                ' chosen collar count, as on click.
                                If (Math.Abs(NewIndex - NearestPeak)) <= ((TenCollarSpacing / 10) * seditSnapToleranceCollars.EditValue) Then NewIndex = NearestPeak
                            End If

                            'Set the add bottom index to the selected index
                            Dim NewIndexEnd As Integer = NewIndex + TenCollarSpacing - 1
                            SpacingsArray(SpacingItemIndex).StartTenCollarSpacing = NewIndex
                            SpacingsArray(SpacingItemIndex).StartAtSeconds = Math.Round(SpacingsArray(SpacingItemIndex).StartTenCollarSpacing / ShotSampleRate, 4)
                            SpacingsArray(SpacingItemIndex).EndTenCollarSpacing = NewIndexEnd
                            SpacingsArray(SpacingItemIndex).EndAtSeconds = Math.Round((SpacingsArray(SpacingItemIndex).EndTenCollarSpacing / ShotSampleRate), 4)

                            ' BeginDataUpdate defers the grid's refresh until EndDataUpdate, so
                            ' the four cell writes on each move redraw once.
                            GridViewSpacings.BeginDataUpdate()

                            SpacingsData.Columns("START TEN COLLAR SPACING").ReadOnly = False
                            SpacingsData.Columns("START SPACING (seconds)").ReadOnly = False
                            SpacingsData.Columns("END TEN COLLAR SPACING").ReadOnly = False
                            SpacingsData.Columns("END SPACING (seconds)").ReadOnly = False

                            dr("START TEN COLLAR SPACING") = SpacingsArray(SpacingItemIndex).StartTenCollarSpacing
                            dr("START SPACING (seconds)") = SpacingsArray(SpacingItemIndex).StartAtSeconds
                            StartTen = SpacingsArray(SpacingItemIndex).StartTenCollarSpacing

                            dr("END TEN COLLAR SPACING") = SpacingsArray(SpacingItemIndex).EndTenCollarSpacing
                            dr("END SPACING (seconds)") = SpacingsArray(SpacingItemIndex).EndAtSeconds
                            EndTen = SpacingsArray(SpacingItemIndex).EndTenCollarSpacing

                            SpacingsData.Columns("START TEN COLLAR SPACING").ReadOnly = True
                            SpacingsData.Columns("START SPACING (seconds)").ReadOnly = True
                            SpacingsData.Columns("END TEN COLLAR SPACING").ReadOnly = True
                            SpacingsData.Columns("END SPACING (seconds)").ReadOnly = True

                            ' Must pair with BeginDataUpdate above, or the grid stays frozen.
                            GridViewSpacings.EndDataUpdate()


                            'Change Visible Section
                            cfxStripChart.AxisX.Sections(SectionIndex).From = SpacingsArray(SpacingItemIndex).StartAtSeconds
                            cfxStripChart.AxisX.Sections(SectionIndex).To = SpacingsArray(SpacingItemIndex).EndAtSeconds

                            UpdateMarkersLabels()

                        ElseIf My.Computer.Keyboard.CtrlKeyDown Then

                            If e.Button = MouseButtons.Left And e.Button = MouseButtons.Right Then Exit Sub

                            'Change the Start Location
                            If e.Button = MouseButtons.Left Then
                                ' During a drag, e.Button reports the held button: left drags the
                                ' start, and right drags the end.
                                Dim NewIndex As Integer = Math.Min(Math.Max(SignalTrace.DataStart, XClicked * ShotSampleRate), SignalTrace.FluidKick)

                                'Find Nearest Peak Location if requested (reuse ADD bottom depth features)
                                If ceditSnapToPeaks.Checked Then
                                    Dim NearestPeak As Integer = modADDCount.FindNearestPeak(SignalTrace, NewIndex, "", False, 0)
                                    If (Math.Abs(NewIndex - NearestPeak)) <= ((TenCollarSpacing / 10) * seditSnapToleranceCollars.EditValue) Then NewIndex = NearestPeak
                                End If

                                SpacingsArray(SpacingItemIndex).StartTenCollarSpacing = NewIndex
                                SpacingsArray(SpacingItemIndex).StartAtSeconds = Math.Round(SpacingsArray(SpacingItemIndex).StartTenCollarSpacing / ShotSampleRate, 4)
                                ' Recomputing the width here changes the length later Shift drags
                                ' use and the snap tolerance.
                                TenCollarSpacing = Math.Abs(SpacingsArray(SpacingItemIndex).EndTenCollarSpacing - SpacingsArray(SpacingItemIndex).StartTenCollarSpacing) + 1

                                StartTen = SpacingsArray(SpacingItemIndex).StartTenCollarSpacing


                                SpacingsData.Columns("START TEN COLLAR SPACING").ReadOnly = False
                                SpacingsData.Columns("START SPACING (seconds)").ReadOnly = False
                                ' The row receives the array's new start, so the next move still
                                ' matches this entry.
                                dr("START TEN COLLAR SPACING") = SpacingsArray(SpacingItemIndex).StartTenCollarSpacing
                                dr("START SPACING (seconds)") = SpacingsArray(SpacingItemIndex).StartAtSeconds
                                SpacingsData.Columns("START TEN COLLAR SPACING").ReadOnly = True
                                SpacingsData.Columns("START SPACING (seconds)").ReadOnly = True

                            ElseIf e.Button = MouseButtons.Right Then

                                'Change the End Location - Right Mouse
                                Dim NewIndex As Integer = Math.Min(Math.Max(SignalTrace.DataStart, XClicked * ShotSampleRate), SignalTrace.TotalDataPoints - 1)
                                'Find Nearest Peak Location if requested (reuse ADD)
                                If ceditSnapToPeaks.Checked Then
                                    Dim NearestPeak As Integer = modADDCount.FindNearestPeak(SignalTrace, NewIndex, "", False, 0)
                                    ' The end is clamped to the last sample, not FluidKick, as in
                                    ' the click handler.
                                    If (Math.Abs(NewIndex - NearestPeak)) <= ((TenCollarSpacing / 10) * seditSnapToleranceCollars.EditValue) Then NewIndex = NearestPeak
                                End If

                                SpacingsArray(SpacingItemIndex).EndTenCollarSpacing = NewIndex
                                SpacingsArray(SpacingItemIndex).EndAtSeconds = Math.Round((SpacingsArray(SpacingItemIndex).EndTenCollarSpacing / ShotSampleRate), 4)
                                ' The width is the inclusive distance between the bounds, taken
                                ' with Abs.
                                TenCollarSpacing = Math.Abs(SpacingsArray(SpacingItemIndex).EndTenCollarSpacing - SpacingsArray(SpacingItemIndex).StartTenCollarSpacing) + 1

                                EndTen = SpacingsArray(SpacingItemIndex).EndTenCollarSpacing

                                SpacingsData.Columns("END TEN COLLAR SPACING").ReadOnly = False
                                SpacingsData.Columns("END SPACING (seconds)").ReadOnly = False
                                ' Only the end columns are opened, written and closed for this
                                ' edit.
                                dr("END TEN COLLAR SPACING") = SpacingsArray(SpacingItemIndex).EndTenCollarSpacing
                                dr("END SPACING (seconds)") = SpacingsArray(SpacingItemIndex).EndAtSeconds
                                SpacingsData.Columns("END TEN COLLAR SPACING").ReadOnly = True
                                SpacingsData.Columns("END SPACING (seconds)").ReadOnly = True

                            End If

                            'Change Visible Section
                            cfxStripChart.AxisX.Sections(SectionIndex).From = SpacingsArray(SpacingItemIndex).StartAtSeconds
                            ' With Ctrl held and no button pressed, nothing changes, but the
                            ' section and labels are still reapplied.
                            cfxStripChart.AxisX.Sections(SectionIndex).To = SpacingsArray(SpacingItemIndex).EndAtSeconds

                            UpdateMarkersLabels()

                        End If
                        ' The flip-forward check repeats on every qualifying move, so the button
                        ' tracks the window while it is dragged.
                        If EndTen + TenCollarSpacing <= SignalTrace.FluidKick Then
                            bbiFlipForward.Enabled = True
                        Else
                            bbiFlipForward.Enabled = False
                        End If
                End Select
            End If
        End With
    End Sub

#End Region

End Class
