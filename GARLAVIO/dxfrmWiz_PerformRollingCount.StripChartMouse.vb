' Lets the user remove a spacing from the grid and reposition a spacing by clicking or moving the
' mouse over the strip chart while holding Shift or Ctrl. Three copies of each spacing are kept in
' step: the SpacingsArray entries, the rows of SpacingsData shown in GridViewSpacings, and an
' X-axis section on cfxStripChart whose Text holds the spacing's UniqueID. Both mouse handlers
' take the focused grid row, find its array entry by start, end and unique ID, and find its chart
' section by that ID. They then turn the mouse X position into a sample index, clamp it,
' optionally snap it to a nearby peak, and write the result back to the array, the grid row, the
' chart section and the markers, in that order. Removal rebuilds the array from the remaining grid
' rows, so the grid is the source the array is rebuilt from.
Imports System.Math

Partial Public Class dxfrmWiz_PerformRollingCount
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Deletes the focused spacing, rebuilds SpacingsArray from whatever data rows remain,
    ''' refreshes the grid and chart, and then moves focus to a nearby remaining spacing. Nothing
    ''' happens unless a real data row is focused and at least one spacing is counted.
    ''' </summary>
    Private Sub bbiRemove_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiRemove.ItemClick

        'If the selected row item has a valid row handle then proceed to remove the selected manual adjust
        If GridViewSpacings.IsDataRow(GridViewSpacings.FocusedRowHandle) And TotalSpacings >= 1 Then
            ' Index into the rebuilt array; it advances only for rows that are real data rows, so
            ' it ends equal to the number of entries filled.
            Dim ListSpacingIndex As Integer
            ' The removed row's start and end are read before DeleteRow because the row is gone
            ' afterwards; they are only used at the end to choose which row gets focus.
            Dim StartTenCollarSpacing As Integer = CInt(GridViewSpacings.GetFocusedRowCellValue(GridViewSpacings.Columns("START TEN COLLAR SPACING")))
            Dim EndTenCollarSpacing As Integer = CInt(GridViewSpacings.GetFocusedRowCellValue(GridViewSpacings.Columns("END TEN COLLAR SPACING")))

            'Delete the focused row
            GridViewSpacings.DeleteRow(GridViewSpacings.FocusedRowHandle)
            ' TotalSpacings is kept equal to the number of grid data rows, and it sizes the
            ' rebuilt array below.
            TotalSpacings -= 1

            'Clear the spacings array if this was the last spacing to remove
            If TotalSpacings = 0 Then
                ' With no spacings left the array is released entirely, so code elsewhere sees
                ' Nothing rather than an empty array.
                SpacingsArray = Nothing
            Else
                ' ReDim without Preserve discards every old entry, so the loop below must refill
                ' all of them from the grid. For example, removing one of three spacings leaves
                ' TotalSpacings = 2 and an array of indices 0 to 1.
                ReDim SpacingsArray(0 To TotalSpacings - 1)

                ListSpacingIndex = 0
                ' Walks the grid's data rows in their current view order after the delete, so the
                ' array order follows the grid order rather than the old array order.
                For g As Integer = 0 To GridViewSpacings.DataRowCount - 1 Step 1
                    If GridViewSpacings.IsDataRow(g) Then
                        With SpacingsArray(ListSpacingIndex)
                            Dim DataRow As DataRow = GridViewSpacings.GetDataRow(g)
                            ' The unique ID is carried over because the mouse handlers match array
                            ' entries to chart sections by this ID, not by position.
                            .UniqueID = CInt(DataRow("UNIQUE ID"))
                            .StartTenCollarSpacing = CInt(DataRow("START TEN COLLAR SPACING"))
                            .EndTenCollarSpacing = CInt(DataRow("END TEN COLLAR SPACING"))
                            ' The seconds values are copied as stored in the grid, not recomputed
                            ' from the sample positions.
                            .StartAtSeconds = CDbl(DataRow("START SPACING (seconds)"))
                            .EndAtSeconds = CDbl(DataRow("END SPACING (seconds)"))
                            ' Advances only after a data row has been copied, keeping the filled
                            ' entries contiguous from index 0.
                            ListSpacingIndex += 1
                        End With
                    End If
                Next
            End If

            '-------------------------------------------------------------------------------------

            'Update the grid with the remaining spacing data
            Call PopulateGrid()

            'If we have no more spacings in the grid view
            If GridViewSpacings.DataRowCount = 0 Then

                'Reset the first spacing detection
                StartTen = Nothing
                ' Once the grid is empty, the remembered bounds of the last edited spacing are
                ' cleared along with the detection results held on SignalTrace.
                EndTen = Nothing

                'Set the spacing count to 0
                SignalTrace.RollingCalliperCount = Nothing
                ' These count and detection results are cleared only when no spacings remain;
                ' while any are left, their values are kept.
                SignalTrace.AutoDetectedDepthCount = Nothing
                SignalTrace.AutoDetectedDepthSpacingCoverage = Nothing
                SignalTrace.AutoDetectedDepthAverageHits = Nothing
                SignalTrace.AutoDetectedDepthSpreadUniformity = Nothing
                ' The confidence level is a text value, so it is reset to an empty string rather
                ' than Nothing.
                SignalTrace.AutoDetectedDepthConfidenceLevel = ""
            End If

            ' Runs after the array and grid have been rebuilt, so the chart sections and markers
            ' are rebuilt from the remaining spacings.
            Call UpdateChartSections()
            Call UpdateMarkersLabels()

            'Lets find the next closest spacing data point to set the focus to
            Dim FocusSet As Boolean = False
            ' Scans data rows from the last one back to the first and focuses the first row it
            ' meets whose start lies before the removed start, or whose start is equal and whose
            ' end is not past the removed end. For example, if start 500 was removed and the rows
            ' start at 100, 300 and 900, the scan skips 900 and focuses 300. If no row qualifies,
            ' focus is left where the grid put it.
            For Mrser As Integer = GridViewSpacings.DataRowCount - 1 To 0 Step -1
                If GridViewSpacings.IsDataRow(Mrser) Then
                    If Not FocusSet Then
                        Dim GridRow As DataRow = GridViewSpacings.GetDataRow(Mrser)

                        'Applies if the spacing is less than this previous spacing start
                        If GridRow("START TEN COLLAR SPACING") < StartTenCollarSpacing Then
                            GridViewSpacings.FocusedRowHandle = Mrser
                            FocusSet = True
                            Exit For
                        End If

                        'Applies if the spacing is equal to this previous spacing start
                        If GridRow("START TEN COLLAR SPACING") = StartTenCollarSpacing AndAlso _
                           GridRow("END TEN COLLAR SPACING") <= EndTenCollarSpacing Then
                            GridViewSpacings.FocusedRowHandle = Mrser
                            FocusSet = True
                            Exit For
                        End If


                    End If
                End If
            Next

        End If
    End Sub

    ''' <summary>
    ''' Applies one edit to the focused spacing per mouse click on the chart. Shift moves the whole
    ''' spacing and keeps its width. Ctrl with the left button sets the start, and Ctrl with the
    ''' right button sets the end. Every edit is written to the array, the grid row and the matching
    ''' chart section.
    ''' </summary>
    Private Sub cfxStripChart_MouseClick(ByVal sender As System.Object, ByVal e As ChartFX.WinForms.HitTestEventArgs) Handles cfxStripChart.MouseClick
        ' A focused data row and at least one spacing are required, because the array is indexed
        ' up to TotalSpacings - 1 below.
        If GridViewSpacings.IsDataRow(GridViewSpacings.FocusedRowHandle) And TotalSpacings >= 1 Then

            Dim GridRow As DataRow = GridViewSpacings.GetDataRow(GridViewSpacings.FocusedRowHandle)
            '-------------------------------------------------------------------------------------------------------------

            Dim ListSpacingIndex As Integer = 0
            Dim SpacingFound As Boolean = False
            ' Finds the array entry for the focused row by matching start, end and unique ID
            ' together. If the grid and array disagree on any of these, the handler exits and
            ' makes no change.
            For i As Integer = 0 To TotalSpacings - 1 Step 1
                If GridRow("START TEN COLLAR SPACING") = SpacingsArray(i).StartTenCollarSpacing And _
                   GridRow("END TEN COLLAR SPACING") = SpacingsArray(i).EndTenCollarSpacing And _
                   GridRow("UNIQUE ID") = SpacingsArray(i).UniqueID Then
                    ListSpacingIndex = i
                    SpacingFound = True
                    Exit For
                End If
            Next
            If Not SpacingFound Then
                Exit Sub
            End If
            '-------------------------------------------------------------------------------------------------------------


            'Lets find the index for the chart section for this corresponding spacing
            Dim SectionIndex As Integer = 0
            SpacingFound = False
            ' Chart sections are identified by their Text, which is compared as an integer with
            ' the spacing's UniqueID; their order is not assumed to match the array order.
            For s As Integer = 0 To cfxStripChart.AxisX.Sections.Count - 1 Step 1
                If SpacingsArray(ListSpacingIndex).UniqueID = Convert.ToInt32(cfxStripChart.AxisX.Sections(s).Text) Then
                    SectionIndex = s
                    SpacingFound = True
                    Exit For
                End If
            Next
            If Not SpacingFound Then
                Exit Sub
            End If
            '---------------------------------------------------------------------------------

            Dim MouseX As Double = cfxStripChart.AxisX.PixelToValue(e.X)
            ' Only the listed hit types lead to an edit; a click on any other chart part does
            ' nothing.
            Select Case e.HitType
                Case 2, 3, 4, 5, 6, 7, 9, 15

                    'Exit if the ALT key is pressed
                    If My.Computer.Keyboard.AltKeyDown Then
                        Exit Sub
                    End If

                    'Does neither the SHIFT key or the CTRL key have to be pressed to access this option
                    If Not My.Computer.Keyboard.ShiftKeyDown And Not My.Computer.Keyboard.CtrlKeyDown Then
                        ' Taken together with the Alt check above and the check below, only Shift
                        ' alone or Ctrl alone gets through to the edit code.
                        Exit Sub
                    End If

                    'Does SHIFT key and CTRL key have to be pressed to access this option
                    If My.Computer.Keyboard.ShiftKeyDown And My.Computer.Keyboard.CtrlKeyDown Then
                        Exit Sub
                    End If

                    'Shift key only is down then we move the entire spacing in one shift
                    If My.Computer.Keyboard.ShiftKeyDown Then
                        ' MouseX is in seconds, so multiplying by ShotSampleRate gives a sample
                        ' index, which is then clamped between DataStart and FluidKick. For
                        ' example, 0.25 s at 4000 samples per second gives 1000; with DataStart
                        ' 200 and FluidKick 3000 it stays 1000.
                        Dim tmpStartTenCollarSpacing As Integer = CInt(Min(Max(SignalTrace.DataStart, MouseX * ShotSampleRate), SignalTrace.FluidKick))
                        If ceditSnapToPeaks.Checked Then
                            Dim FoundPeak As Integer = FindNearestPeak(SignalTrace, tmpStartTenCollarSpacing, "", False, 0)
                            ' Snapping only happens if the nearest peak lies within a tenth of the
                            ' current spacing width times the tolerance in collars. With
                            ' TenCollarSpacing 1000 and a tolerance of 2, the limit is 200
                            ' samples: a peak at 1150 is taken for a click at 1000, but a peak at
                            ' 1250 is not.
                            If CDbl(Abs(tmpStartTenCollarSpacing - FoundPeak)) <= ((CDbl(TenCollarSpacing) / 10) * seditSnapToleranceCollars.EditValue) Then
                                tmpStartTenCollarSpacing = FoundPeak
                            End If
                        End If
                        ' Shift keeps the current width, so the end is start + TenCollarSpacing -
                        ' 1 (inclusive). For example, start 1150 with width 1000 gives end 2149.
                        ' Only the start is clamped; the end follows from the width.
                        Dim tmpEndTenCollarSpacing As Integer = CInt(tmpStartTenCollarSpacing + CInt(TenCollarSpacing) - 1)
                        SpacingsArray(ListSpacingIndex).StartTenCollarSpacing = tmpStartTenCollarSpacing
                        ' Sample positions are turned back into seconds and rounded to 4 decimals,
                        ' so 1150 / 4000 gives 0.2875.
                        SpacingsArray(ListSpacingIndex).StartAtSeconds = CDbl(Round(SpacingsArray(ListSpacingIndex).StartTenCollarSpacing / ShotSampleRate, 4))
                        SpacingsArray(ListSpacingIndex).EndTenCollarSpacing = tmpEndTenCollarSpacing
                        SpacingsArray(ListSpacingIndex).EndAtSeconds = CDbl(Round(SpacingsArray(ListSpacingIndex).EndTenCollarSpacing / ShotSampleRate, 4))

                        ' These columns are normally read-only; writing to a read-only DataColumn
                        ' raises an exception, so they are unlocked only for the duration of these
                        ' writes and locked again straight after.
                        SpacingsData.Columns("START TEN COLLAR SPACING").ReadOnly = False
                        SpacingsData.Columns("START SPACING (seconds)").ReadOnly = False
                        SpacingsData.Columns("END TEN COLLAR SPACING").ReadOnly = False
                        SpacingsData.Columns("END SPACING (seconds)").ReadOnly = False

                        'Update the grid with the added spacing data
                        GridRow("START TEN COLLAR SPACING") = SpacingsArray(ListSpacingIndex).StartTenCollarSpacing
                        ' StartTen and EndTen follow the bounds of the most recently edited
                        ' spacing; the forward-flip check at the end of this handler uses EndTen.
                        StartTen = SpacingsArray(ListSpacingIndex).StartTenCollarSpacing

                        GridRow("START SPACING (seconds)") = SpacingsArray(ListSpacingIndex).StartAtSeconds

                        GridRow("END TEN COLLAR SPACING") = SpacingsArray(ListSpacingIndex).EndTenCollarSpacing

                        GridRow("END SPACING (seconds)") = SpacingsArray(ListSpacingIndex).EndAtSeconds
                        EndTen = SpacingsArray(ListSpacingIndex).EndTenCollarSpacing

                        SpacingsData.Columns("START TEN COLLAR SPACING").ReadOnly = True
                        SpacingsData.Columns("START SPACING (seconds)").ReadOnly = True
                        SpacingsData.Columns("END TEN COLLAR SPACING").ReadOnly = True
                        SpacingsData.Columns("END SPACING (seconds)").ReadOnly = True

                        ' The section bounds are set in seconds, the same unit as the chart's X
                        ' axis from which MouseX was read.
                        cfxStripChart.AxisX.Sections(SectionIndex).From = SpacingsArray(ListSpacingIndex).StartAtSeconds
                        cfxStripChart.AxisX.Sections(SectionIndex).To = SpacingsArray(ListSpacingIndex).EndAtSeconds

                        ' Markers and labels are refreshed only after the array, grid and section
                        ' all hold the new bounds.
                        Call UpdateMarkersLabels()


                        'Only CTRL key is down then we move the spacing according to which mouse button
                        'LEFT = Start of spacing
                        'RIGHT = End of spacing
                    ElseIf My.Computer.Keyboard.CtrlKeyDown Then
                        If e.Button = System.Windows.Forms.MouseButtons.Left And e.Button = System.Windows.Forms.MouseButtons.Right Then
                            Exit Sub
                        Else
                            ' Ctrl with the left button moves only the start, which is clamped to
                            ' the range from DataStart to FluidKick.
                            If e.Button = System.Windows.Forms.MouseButtons.Left Then
                                'Set the new start point with the XY mouse click
                                Dim tmpStartTenCollarSpacing As Integer = CInt(Min(Max(SignalTrace.DataStart, MouseX * ShotSampleRate), SignalTrace.FluidKick))
                                If ceditSnapToPeaks.Checked Then
                                    Dim FoundPeak As Integer = FindNearestPeak(SignalTrace, tmpStartTenCollarSpacing, "", False, 0)
                                    If CDbl(Abs(tmpStartTenCollarSpacing - FoundPeak)) <= ((CDbl(TenCollarSpacing) / 10) * seditSnapToleranceCollars.EditValue) Then
                                        tmpStartTenCollarSpacing = FoundPeak
                                    End If
                                End If
                                SpacingsArray(ListSpacingIndex).StartTenCollarSpacing = tmpStartTenCollarSpacing
                                SpacingsArray(ListSpacingIndex).StartAtSeconds = CDbl(Round(SpacingsArray(ListSpacingIndex).StartTenCollarSpacing / ShotSampleRate, 4))
                                ' The width is recomputed as the inclusive distance between end
                                ' and start, so later Shift moves and the snap tolerance use the
                                ' new width. For example, start 1150 and end 2149 give 1000, and
                                ' moving the start to 1200 makes it 950.
                                TenCollarSpacing = CInt(Abs(SpacingsArray(ListSpacingIndex).EndTenCollarSpacing - SpacingsArray(ListSpacingIndex).StartTenCollarSpacing) + 1)
                                StartTen = SpacingsArray(ListSpacingIndex).StartTenCollarSpacing

                                SpacingsData.Columns("START TEN COLLAR SPACING").ReadOnly = False
                                SpacingsData.Columns("START SPACING (seconds)").ReadOnly = False

                                'Update the grid with the added spacing data
                                GridRow("START TEN COLLAR SPACING") = SpacingsArray(ListSpacingIndex).StartTenCollarSpacing
                                GridRow("START SPACING (seconds)") = SpacingsArray(ListSpacingIndex).StartAtSeconds

                                SpacingsData.Columns("START TEN COLLAR SPACING").ReadOnly = True
                                SpacingsData.Columns("START SPACING (seconds)").ReadOnly = True

                            ElseIf e.Button = System.Windows.Forms.MouseButtons.Right Then
                                'Set the new end point with the XY mouse click
                                Dim tmpEndTenCollarSpacing As Integer = CInt(Min(Max(SignalTrace.DataStart, MouseX * ShotSampleRate), SignalTrace.TotalDataPoints - 1))
                                If ceditSnapToPeaks.Checked Then
                                    Dim FoundPeak As Integer = FindNearestPeak(SignalTrace, tmpEndTenCollarSpacing, "", False, 0)
                                    If CDbl(Abs(tmpEndTenCollarSpacing - FoundPeak)) <= ((CDbl(TenCollarSpacing) / 10) * seditSnapToleranceCollars.EditValue) Then
                                        tmpEndTenCollarSpacing = FoundPeak
                                    End If
                                End If
                                SpacingsArray(ListSpacingIndex).EndTenCollarSpacing = tmpEndTenCollarSpacing
                                SpacingsArray(ListSpacingIndex).EndAtSeconds = CDbl(Round(SpacingsArray(ListSpacingIndex).EndTenCollarSpacing / ShotSampleRate, 4))
                                ' Same inclusive width rule as the start edit above, so
                                ' TenCollarSpacing always reflects the spacing just edited.
                                TenCollarSpacing = CInt(Abs(SpacingsArray(ListSpacingIndex).EndTenCollarSpacing - SpacingsArray(ListSpacingIndex).StartTenCollarSpacing) + 1)
                                EndTen = SpacingsArray(ListSpacingIndex).EndTenCollarSpacing

                                SpacingsData.Columns("END TEN COLLAR SPACING").ReadOnly = False
                                SpacingsData.Columns("END SPACING (seconds)").ReadOnly = False

                                'Update the grid with the added spacing data
                                GridRow("END TEN COLLAR SPACING") = SpacingsArray(ListSpacingIndex).EndTenCollarSpacing
                                GridRow("END SPACING (seconds)") = SpacingsArray(ListSpacingIndex).EndAtSeconds

                                SpacingsData.Columns("END TEN COLLAR SPACING").ReadOnly = True
                                SpacingsData.Columns("END SPACING (seconds)").ReadOnly = True
                            End If

                            ' Whichever end moved, both section bounds are rewritten from the
                            ' array so the chart matches it.
                            cfxStripChart.AxisX.Sections(SectionIndex).From = SpacingsArray(ListSpacingIndex).StartAtSeconds
                            cfxStripChart.AxisX.Sections(SectionIndex).To = SpacingsArray(ListSpacingIndex).EndAtSeconds

                            Call UpdateMarkersLabels()

                        End If
                    End If

                    ' Forward flip is enabled only while one more spacing of the current width,
                    ' placed after EndTen, still ends by FluidKick. For example, EndTen 2149 with
                    ' width 1000 gives 3149, which exceeds a FluidKick of 3000, so the button is
                    ' disabled.
                    If EndTen + TenCollarSpacing <= SignalTrace.FluidKick Then
                        bbiFlipForward.Enabled = True
                    Else
                        bbiFlipForward.Enabled = False
                    End If

            End Select
        End If
    End Sub

    ''' <summary>
    ''' Applies the same edits as the click handler while the mouse moves, so a spacing follows the
    ''' pointer. The modifier keys are checked first, so plain mouse movement exits before any grid
    ''' or array lookup. Under Shift the spacing moves without any button being checked; under Ctrl
    ''' the edit depends on the button reported with the move event.
    ''' </summary>
    Private Sub cfxStripChart_MouseMove(ByVal sender As System.Object, ByVal e As ChartFX.WinForms.HitTestEventArgs) Handles cfxStripChart.MouseMove
        'Exit if the ALT key is pressed
        If My.Computer.Keyboard.AltKeyDown Then
            Exit Sub
        End If

        'Does neither the SHIFT key or the CTRL key have to be pressed to access this option
        If Not My.Computer.Keyboard.ShiftKeyDown And Not My.Computer.Keyboard.CtrlKeyDown Then
            Exit Sub
        End If

        'Does SHIFT key and CTRL key have to be pressed to access this option
        If My.Computer.Keyboard.ShiftKeyDown And My.Computer.Keyboard.CtrlKeyDown Then
            Exit Sub
        End If


        ' Same preconditions as the click handler: a focused data row and at least one spacing in
        ' the array.
        If GridViewSpacings.IsDataRow(GridViewSpacings.FocusedRowHandle) And TotalSpacings >= 1 Then

            Dim GridRow As DataRow = GridViewSpacings.GetDataRow(GridViewSpacings.FocusedRowHandle)

            '-------------------------------------------------------------------------------------------------------------

            Dim ListSpacingIndex As Integer = 0
            Dim SpacingFound As Boolean = False
            ' Re-finds the array entry on every move, so each step starts from the start and end
            ' values the previous step wrote to both the grid row and the array.
            For i As Integer = 0 To TotalSpacings - 1 Step 1
                If GridRow("START TEN COLLAR SPACING") = SpacingsArray(i).StartTenCollarSpacing And _
                   GridRow("END TEN COLLAR SPACING") = SpacingsArray(i).EndTenCollarSpacing And _
                   GridRow("UNIQUE ID") = SpacingsArray(i).UniqueID Then
                    ListSpacingIndex = i
                    SpacingFound = True
                    Exit For
                End If
            Next
            If Not SpacingFound Then
                Exit Sub
            End If
            '-------------------------------------------------------------------------------------------------------------

            'Lets find the index for the chart section for this corresponding spacing
            Dim SectionIndex As Integer = 0
            SpacingFound = False
            ' The section is found by UniqueID on each move, just as in the click handler.
            For s As Integer = 0 To cfxStripChart.AxisX.Sections.Count - 1 Step 1
                If SpacingsArray(ListSpacingIndex).UniqueID = Convert.ToInt32(cfxStripChart.AxisX.Sections(s).Text) Then
                    SectionIndex = s
                    SpacingFound = True
                    Exit For
                End If
            Next
            If Not SpacingFound Then
                Exit Sub
            End If
            '---------------------------------------------------------------------------------

            Dim MouseX As Double = cfxStripChart.AxisX.PixelToValue(e.X)

            ' This list includes hit type 1, which the click handler does not accept, so moving
            ' over that chart part also edits.
            Select Case e.HitType
                Case 1, 2, 3, 4, 5, 6, 7, 9, 15

                    If My.Computer.Keyboard.ShiftKeyDown Then
                        ' Same clamp and snap as a Shift click: the start is limited to the range
                        ' from DataStart to FluidKick, and the width is kept.
                        Dim tmpStartTenCollarSpacing As Integer = CInt(Min(Max(SignalTrace.DataStart, MouseX * ShotSampleRate), SignalTrace.FluidKick))
                        If ceditSnapToPeaks.Checked Then
                            Dim FoundPeak As Integer = FindNearestPeak(SignalTrace, tmpStartTenCollarSpacing, "", False, 0)
                            If CDbl(Abs(tmpStartTenCollarSpacing - FoundPeak)) <= ((CDbl(TenCollarSpacing) / 10) * seditSnapToleranceCollars.EditValue) Then
                                tmpStartTenCollarSpacing = FoundPeak
                            End If
                        End If
                        Dim tmpEndTenCollarSpacing As Integer = CInt(tmpStartTenCollarSpacing + CInt(TenCollarSpacing) - 1)
                        SpacingsArray(ListSpacingIndex).StartTenCollarSpacing = tmpStartTenCollarSpacing
                        SpacingsArray(ListSpacingIndex).StartAtSeconds = CDbl(Round(SpacingsArray(ListSpacingIndex).StartTenCollarSpacing / ShotSampleRate, 4))
                        SpacingsArray(ListSpacingIndex).EndTenCollarSpacing = tmpEndTenCollarSpacing
                        SpacingsArray(ListSpacingIndex).EndAtSeconds = CDbl(Round(SpacingsArray(ListSpacingIndex).EndTenCollarSpacing / ShotSampleRate, 4))

                        ' Groups the four cell writes into one grid refresh, which matters because
                        ' move events arrive often. BeginDataUpdate must be paired with the
                        ' EndDataUpdate below, or the grid stops refreshing.
                        GridViewSpacings.BeginDataUpdate()

                        SpacingsData.Columns("START TEN COLLAR SPACING").ReadOnly = False
                        SpacingsData.Columns("START SPACING (seconds)").ReadOnly = False
                        SpacingsData.Columns("END TEN COLLAR SPACING").ReadOnly = False
                        SpacingsData.Columns("END SPACING (seconds)").ReadOnly = False


                        GridRow("START TEN COLLAR SPACING") = SpacingsArray(ListSpacingIndex).StartTenCollarSpacing
                        GridRow("START SPACING (seconds)") = SpacingsArray(ListSpacingIndex).StartAtSeconds
                        StartTen = SpacingsArray(ListSpacingIndex).StartTenCollarSpacing

                        GridRow("END TEN COLLAR SPACING") = SpacingsArray(ListSpacingIndex).EndTenCollarSpacing
                        GridRow("END SPACING (seconds)") = SpacingsArray(ListSpacingIndex).EndAtSeconds
                        EndTen = SpacingsArray(ListSpacingIndex).EndTenCollarSpacing

                        SpacingsData.Columns("START TEN COLLAR SPACING").ReadOnly = True
                        SpacingsData.Columns("START SPACING (seconds)").ReadOnly = True
                        SpacingsData.Columns("END TEN COLLAR SPACING").ReadOnly = True
                        SpacingsData.Columns("END SPACING (seconds)").ReadOnly = True

                        ' Ends the batch begun above so the grid shows the new values at once. The
                        ' Ctrl branch below writes its cells without this batching.
                        GridViewSpacings.EndDataUpdate()

                        cfxStripChart.AxisX.Sections(SectionIndex).From = SpacingsArray(ListSpacingIndex).StartAtSeconds
                        cfxStripChart.AxisX.Sections(SectionIndex).To = SpacingsArray(ListSpacingIndex).EndAtSeconds

                        Call UpdateMarkersLabels()

                        'Only CTRL key is down then we move the spacing according to which mouse button
                        'LEFT = Start of spacing
                        'RIGHT = End of spacing
                    ElseIf My.Computer.Keyboard.CtrlKeyDown Then
                        If e.Button = System.Windows.Forms.MouseButtons.Left And e.Button = System.Windows.Forms.MouseButtons.Right Then
                            Exit Sub
                        Else
                            If e.Button = System.Windows.Forms.MouseButtons.Left Then
                                'Set the new start point with the XY mouse click
                                Dim tmpStartTenCollarSpacing As Integer = CInt(Min(Max(SignalTrace.DataStart, MouseX * ShotSampleRate), SignalTrace.FluidKick))
                                If ceditSnapToPeaks.Checked Then
                                    Dim FoundPeak As Integer = FindNearestPeak(SignalTrace, tmpStartTenCollarSpacing, "", False, 0)
                                    If CDbl(Abs(tmpStartTenCollarSpacing - FoundPeak)) <= ((CDbl(TenCollarSpacing) / 10) * seditSnapToleranceCollars.EditValue) Then
                                        tmpStartTenCollarSpacing = FoundPeak
                                    End If
                                End If
                                SpacingsArray(ListSpacingIndex).StartTenCollarSpacing = tmpStartTenCollarSpacing
                                SpacingsArray(ListSpacingIndex).StartAtSeconds = CDbl(Round(SpacingsArray(ListSpacingIndex).StartTenCollarSpacing / ShotSampleRate, 4))
                                ' Dragging the start with Ctrl changes the inclusive width on
                                ' every step, which in turn changes the snap tolerance used by the
                                ' next step.
                                TenCollarSpacing = CInt(Abs(SpacingsArray(ListSpacingIndex).EndTenCollarSpacing - SpacingsArray(ListSpacingIndex).StartTenCollarSpacing) + 1)
                                StartTen = SpacingsArray(ListSpacingIndex).StartTenCollarSpacing

                                SpacingsData.Columns("START TEN COLLAR SPACING").ReadOnly = False
                                SpacingsData.Columns("START SPACING (seconds)").ReadOnly = False

                                'Update the grid with the added spacing data
                                GridRow("START TEN COLLAR SPACING") = SpacingsArray(ListSpacingIndex).StartTenCollarSpacing
                                GridRow("START SPACING (seconds)") = SpacingsArray(ListSpacingIndex).StartAtSeconds

                                SpacingsData.Columns("START TEN COLLAR SPACING").ReadOnly = True
                                SpacingsData.Columns("START SPACING (seconds)").ReadOnly = True

                            ElseIf e.Button = System.Windows.Forms.MouseButtons.Right Then
                                'Set the new end point with the XY mouse click
                                Dim tmpEndTenCollarSpacing As Integer = CInt(Min(Max(SignalTrace.DataStart, MouseX * ShotSampleRate), SignalTrace.TotalDataPoints - 1))
                                If ceditSnapToPeaks.Checked Then
                                    Dim FoundPeak As Integer = FindNearestPeak(SignalTrace, tmpEndTenCollarSpacing, "", False, 0)
                                    If CDbl(Abs(tmpEndTenCollarSpacing - FoundPeak)) <= ((CDbl(TenCollarSpacing) / 10) * seditSnapToleranceCollars.EditValue) Then
                                        tmpEndTenCollarSpacing = FoundPeak
                                    End If
                                End If
                                SpacingsArray(ListSpacingIndex).EndTenCollarSpacing = tmpEndTenCollarSpacing
                                SpacingsArray(ListSpacingIndex).EndAtSeconds = CDbl(Round(SpacingsArray(ListSpacingIndex).EndTenCollarSpacing / ShotSampleRate, 4))
                                TenCollarSpacing = CInt(Abs(SpacingsArray(ListSpacingIndex).EndTenCollarSpacing - SpacingsArray(ListSpacingIndex).StartTenCollarSpacing) + 1)
                                EndTen = SpacingsArray(ListSpacingIndex).EndTenCollarSpacing

                                SpacingsData.Columns("END TEN COLLAR SPACING").ReadOnly = False
                                SpacingsData.Columns("END SPACING (seconds)").ReadOnly = False

                                'Update the grid with the added spacing data
                                GridRow("END TEN COLLAR SPACING") = SpacingsArray(ListSpacingIndex).EndTenCollarSpacing
                                GridRow("END SPACING (seconds)") = SpacingsArray(ListSpacingIndex).EndAtSeconds

                                SpacingsData.Columns("END TEN COLLAR SPACING").ReadOnly = True
                                SpacingsData.Columns("END SPACING (seconds)").ReadOnly = True
                            End If

                            ' The section is rewritten on every move, whichever end changed, so
                            ' the highlighted region follows the drag.
                            cfxStripChart.AxisX.Sections(SectionIndex).From = SpacingsArray(ListSpacingIndex).StartAtSeconds
                            cfxStripChart.AxisX.Sections(SectionIndex).To = SpacingsArray(ListSpacingIndex).EndAtSeconds

                            Call UpdateMarkersLabels()

                        End If
                    End If

                    ' Re-evaluated on every accepted move, using the same rule as the click
                    ' handler, so the forward-flip button follows the live position and width.
                    If EndTen + TenCollarSpacing <= SignalTrace.FluidKick Then
                        bbiFlipForward.Enabled = True
                    Else
                        bbiFlipForward.Enabled = False
                    End If

            End Select
        End If

    End Sub

End Class
