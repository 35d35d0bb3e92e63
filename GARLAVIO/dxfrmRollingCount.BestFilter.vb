' Runs the collar-spacing and filter-search actions of the rolling count form. All of them work on
' the shared SignalTrace, the SpacingsArray/TotalSpacings pair, the SpacingsData table behind
' GridViewSpacings and the strip chart. AddAutoCalliperSpacing keeps the array, the table and the
' chart's axis sections in step for each new spacing. The best-filter search reprocesses the raw
' trace with each of thirteen band-pass filters through JustChangeCollarFilter, reruns the
' automated count, scores the spacings read back from the grid and finally reapplies the
' highest-scoring filter. The confidence button opens a dialog on the auto-detected depth figures
' and stores the level it returns in SignalTrace.
Imports GARLAVIO.modRollingCalliperCount
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Utils
Imports System.Speech.Synthesis
Imports ChartFX.WinForms
Imports DevExpress.XtraGrid.Views.Base
Imports System.Diagnostics
Imports DevExpress.XtraBars

Partial Public Class dxfrmRollingCount
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Appends one spacing, given as start and end sample positions. It records the spacing in
    ''' SpacingsArray, as a new SpacingsData row and as a labelled section on the strip chart's X
    ''' axis, then scrolls the grid to it.
    ''' </summary>
    Private Sub AddAutoCalliperSpacing(ByVal AddLocationStart As Integer, ByVal AddLocationEnd As Integer)
        Dim NewUniqueID As Integer

        ' The counter is raised before the resize, so the new entry sits at index TotalSpacings -
        ' 1 and the array length equals TotalSpacings afterwards.
        TotalSpacings += 1
        ReDim Preserve SpacingsArray(TotalSpacings - 1)

        ' find the next unique ID (when some records have been deleted)
        NewUniqueID = 1
        Dim FoundID As Boolean = False
        Dim ID_OK As Boolean = False
        If TotalSpacings > 0 Then
            ' Searches upward from 1 for the smallest ID not held by any entry, so IDs freed by
            ' deletions are reused; with IDs 1, 2 and 4 present, 1 and 2 are found, 3 is not, and
            ' the new spacing gets 3.
            Do Until ID_OK
                FoundID = False
                For intPtr As Integer = 0 To SpacingsArray.Length - 1
                    If SpacingsArray(intPtr).UniqueID = NewUniqueID Then
                        FoundID = True
                        Exit For
                    End If
                Next
                If FoundID = False Then
                    ID_OK = True ' this id is unused therefore good to assign
                Else
                    NewUniqueID += 1 ' try next ID
                End If
            Loop
        End If
        SpacingsArray(TotalSpacings - 1).UniqueID = NewUniqueID ' assign the ID number
        SpacingsArray(TotalSpacings - 1).StartTenCollarSpacing = AddLocationStart
        SpacingsArray(TotalSpacings - 1).EndTenCollarSpacing = AddLocationEnd
        ' Positions are sample indexes, so dividing by ShotSampleRate gives seconds, rounded to
        ' four places; for example sample 12345 at a rate of 1000 gives 12.345.
        SpacingsArray(TotalSpacings - 1).StartAtSeconds = Math.Round(SpacingsArray(TotalSpacings - 1).StartTenCollarSpacing / ShotSampleRate, 4)
        SpacingsArray(TotalSpacings - 1).EndAtSeconds = Math.Round(SpacingsArray(TotalSpacings - 1).EndTenCollarSpacing / ShotSampleRate, 4)

        Dim NewSpacingRow As DataRow
        NewSpacingRow = SpacingsData.NewRow()
        NewSpacingRow("UNIQUE ID") = SpacingsArray(TotalSpacings - 1).UniqueID
        NewSpacingRow("START TEN COLLAR SPACING") = SpacingsArray(TotalSpacings - 1).StartTenCollarSpacing
        NewSpacingRow("END TEN COLLAR SPACING") = SpacingsArray(TotalSpacings - 1).EndTenCollarSpacing
        NewSpacingRow("START SPACING (seconds)") = SpacingsArray(TotalSpacings - 1).StartAtSeconds
        NewSpacingRow("END SPACING (seconds)") = SpacingsArray(TotalSpacings - 1).EndAtSeconds
        SpacingsData.Rows.Add(NewSpacingRow)

        ' Add a new AxisSection to the cfxStripChart
        Dim axis As ChartFX.WinForms.AxisSection = New ChartFX.WinForms.AxisSection()
        ' The section spans the spacing in unrounded seconds and is labelled with its unique ID,
        ' which ties the chart band to its grid row.
        axis.From = NewSpacingRow("START TEN COLLAR SPACING") / ShotSampleRate
        axis.To = NewSpacingRow("END TEN COLLAR SPACING") / ShotSampleRate
        axis.Text = SpacingsArray(TotalSpacings - 1).UniqueID.ToString

        cfxStripChart.AxisX.Sections.Add(axis)

        ' now focus on the last record in the grid which may not be the one just added if previously
        ' sorted manually by the user.
        For intRow = 0 To GridViewSpacings.DataRowCount - 1
            If GridViewSpacings.IsDataRow(intRow) Then
                Dim dtrowTemp As DataRow = GridViewSpacings.GetDataRow(intRow)
                ' All three values must match, because start and end alone could match an earlier
                ' spacing with the same bounds, while the ID is unique within the array.
                If dtrowTemp("START TEN COLLAR SPACING") = SpacingsArray(TotalSpacings - 1).StartTenCollarSpacing And
                    dtrowTemp("END TEN COLLAR SPACING") = SpacingsArray(TotalSpacings - 1).EndTenCollarSpacing And
                    dtrowTemp("UNIQUE ID") = SpacingsArray(TotalSpacings - 1).UniqueID Then
                    GridViewSpacings.TopRowIndex = intRow
                    GridViewSpacings.FocusedRowHandle = intRow
                    Exit For
                End If
            End If
        Next

    End Sub
    Private Sub bbiRemoveAllSpacings_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiRemoveAllSpacings.ItemClick
        RemoveAllSpacings()
    End Sub
    ''' <summary>
    ''' Opens the confidence-level dialog with SignalTrace's auto-detected coverage, average hits,
    ''' spread uniformity and return time, then stores the level it chose in SignalTrace and shows
    ''' it on this button's caption.
    ''' </summary>
    Private Sub sbtnConfidenceLevel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnConfidenceLevel.Click
        Dim objConfidenceLevel As New dxfrmConfidenceLevel(SignalTrace.AutoDetectedDepthSpacingCoverage, SignalTrace.AutoDetectedDepthAverageHits, SignalTrace.AutoDetectedDepthSpreadUniformity, StartupForm, MainData, SignalTrace.ReturnTime, StartupForm.GridView1)
        objConfidenceLevel.ShowDialog(Me)
        ' The level is read after ShowDialog returns but before Close and Dispose, while the
        ' dialog object is still usable.
        SignalTrace.AutoDetectedDepthConfidenceLevel = objConfidenceLevel.ConfidenceLevel
        sbtnConfidenceLevel.Text = String.Format("C. L. = ({0})...", SignalTrace.AutoDetectedDepthConfidenceLevel)
        objConfidenceLevel.Close()
        objConfidenceLevel.Dispose()
        GC.Collect()
        Me.Activate()
        Me.BringToFront()
    End Sub
    ''' <summary>
    ''' Tries each of thirteen band-pass filters in turn and scores each one by the automated
    ''' count's spacings. It then leaves the trace processed with the highest-scoring filter and
    ''' shows a comparison of all the results.
    ''' </summary>
    Private Sub sbtnAutoChooseBestFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnAutoChooseBestFilter.Click
        ' Thirteen entries, indexes 0 to 12; the processing loop below is fixed at 0 To 12, so
        ' adding a filter means raising both this bound and the loop's.
        Dim FilterComparisonData(12) As FilterComparisonStructure
        FilterComparisonData(0).FilterNumber = 1
        FilterComparisonData(0).FilterName = "BP201PTS 13-21"
        FilterComparisonData(0).ConfidenceLevel = ""
        FilterComparisonData(0).Description = "13 - 21 Hz (201 points) - Default"
        FilterComparisonData(1).FilterNumber = 2
        FilterComparisonData(1).FilterName = "BP201PTS 15-19"
        FilterComparisonData(1).ConfidenceLevel = ""
        FilterComparisonData(1).Description = "15 - 19 Hz (201 points) - tighter band"
        FilterComparisonData(2).FilterNumber = 3
        FilterComparisonData(2).FilterName = "BP501PTS 13-21"
        FilterComparisonData(2).ConfidenceLevel = ""
        FilterComparisonData(2).Description = "13 - 21 Hz (501 points) - larger filter vector"
        FilterComparisonData(3).FilterNumber = 4
        FilterComparisonData(3).FilterName = "BP501PTS 04-12"
        FilterComparisonData(3).ConfidenceLevel = ""
        FilterComparisonData(3).Description = "4 - 12 Hz (501 points) - CO₂, H₂S, etc. - Preferred"
        FilterComparisonData(4).FilterNumber = 5
        FilterComparisonData(4).FilterName = "BP201PTS 04-12"
        FilterComparisonData(4).ConfidenceLevel = ""
        FilterComparisonData(4).Description = "4 - 12 Hz (201 points) - CO₂, H₂S, etc. - smaller vector"
        FilterComparisonData(5).FilterNumber = 6
        FilterComparisonData(5).FilterName = "BP201PTS 05-11"
        FilterComparisonData(5).ConfidenceLevel = ""
        FilterComparisonData(5).Description = "5 - 11 Hz (201 points) - CO₂, H₂S, etc. - tighter band"
        FilterComparisonData(6).FilterNumber = 7
        FilterComparisonData(6).FilterName = "BP201PTS 06-10"
        FilterComparisonData(6).ConfidenceLevel = ""
        FilterComparisonData(6).Description = "6 - 10 Hz (201 points) - CO₂, H₂S, etc. - even tighter band"
        FilterComparisonData(7).FilterNumber = 8
        FilterComparisonData(7).FilterName = "BP201PTS 03-13"
        FilterComparisonData(7).ConfidenceLevel = ""
        FilterComparisonData(7).Description = "3 - 13 Hz (201 points) - CO₂, H₂S, etc. - wider band"
        FilterComparisonData(8).FilterNumber = 9
        FilterComparisonData(8).FilterName = "BP201PTS 02-14"
        FilterComparisonData(8).ConfidenceLevel = ""
        FilterComparisonData(8).Description = "2 - 14 Hz (201 points) - CO₂, H₂S, etc. - even wider band"
        FilterComparisonData(9).FilterNumber = 10
        FilterComparisonData(9).FilterName = "BP201PTS 03-11"
        FilterComparisonData(9).ConfidenceLevel = ""
        FilterComparisonData(9).Description = "3 - 11 Hz (201 points) - Other - centred around 7 Hz"
        FilterComparisonData(10).FilterNumber = 11
        FilterComparisonData(10).FilterName = "BP201PTS 05-12"
        FilterComparisonData(10).ConfidenceLevel = ""
        FilterComparisonData(10).Description = "5 - 12 Hz (201 points) - Other - centred around 8.5 Hz"
        FilterComparisonData(11).FilterNumber = 12
        FilterComparisonData(11).FilterName = "BP201PTS 05-13"
        FilterComparisonData(11).ConfidenceLevel = ""
        FilterComparisonData(11).Description = "5 - 13 Hz (201 points) - Other - centred around 9 Hz"
        FilterComparisonData(12).FilterNumber = 13
        FilterComparisonData(12).FilterName = "BP201PTS 10-18"
        FilterComparisonData(12).ConfidenceLevel = ""
        FilterComparisonData(12).Description = "10 - 18 Hz (201 points) - Other - centred around 14 Hz"

        SuspendLayout()

        ' Index of the best entry so far; starting at 0 means the first filter wins unless a later
        ' one scores strictly higher, and it stays 0 if every score ties.
        Dim intBestFilterNumber = 0

        Dim dxfProgress As New dxfrmProgress
        dxfProgress.sbtnAbort.Visible = True
        dxfProgress.picWait.Image = My.Resources.radio
        dxfProgress.lcProgressMessage.Text = "Searching for best FIR filter..."
        dxfProgress.lcSubMessage.Text = ""
        dxfProgress.pbcShowProgress.Properties.Minimum = 0
        ' The maximum is the entry count, 13, and the position is set to the number of filters
        ' finished, so it reaches the maximum after the last one.
        dxfProgress.pbcShowProgress.Properties.Maximum = FilterComparisonData.GetUpperBound(0) + 1
        dxfProgress.pbcShowProgress.Position = 0
        ' Pumping messages around Show lets the progress form paint before the long loop occupies
        ' the UI thread.
        Application.DoEvents()
        dxfProgress.Show(Me)
        dxfProgress.Refresh()
        Application.DoEvents()

        Dim sw As New Stopwatch()
        sw.Reset(): sw.Start()

        ' Each pass reprocesses the raw trace with one filter, reruns the automated count, then
        ' reads the spacings that count produced back from the grid to score them.
        For shtCounter As Short = 0 To 12
            ' change to filter
            SignalTrace.FilterName = FilterComparisonData(shtCounter).FilterName
            ' Only the signal processing is redone here; the full ChangeCollarFilter is called
            ' once after the search, for the winning filter.
            JustChangeCollarFilter(SignalTrace.FilterName)

            dxfProgress.lcProgressMessage.Text = String.Format("Performing Automated Count...: {0}... {1:###,##0} of {2:###,##0}",
                                         FilterComparisonData(shtCounter).FilterName, shtCounter + 1, FilterComparisonData.GetUpperBound(0) + 1)
            dxfProgress.lcSubMessage.Text = String.Format("Elapsed time: {0:###,##0} second(s)", sw.ElapsedMilliseconds \ 1000)

            ' perform Auto Rolling Count

            PerformAutomatedCount()

            ' Get DA spacings data (for availability for confidence level calculation)
            Dim DASpacingsArray(TotalSpacings - 1) As SpacingsArrayStructure
            ' Copies the spacings in grid display order and skips non-data rows such as group
            ' rows; with no spacings the array is empty.
            Dim intIndex As Integer = 0
            For n As Integer = 0 To GridViewSpacings.DataRowCount - 1
                If GridViewSpacings.IsDataRow(n) Then
                    Dim dtrowTemp As DataRow = GridViewSpacings.GetDataRow(n)
                    DASpacingsArray(intIndex).UniqueID = dtrowTemp("UNIQUE ID")
                    DASpacingsArray(intIndex).StartTenCollarSpacing = dtrowTemp("START TEN COLLAR SPACING")
                    DASpacingsArray(intIndex).EndTenCollarSpacing = dtrowTemp("END TEN COLLAR SPACING")
                    DASpacingsArray(intIndex).StartAtSeconds = dtrowTemp("START SPACING (seconds)")
                    DASpacingsArray(intIndex).EndAtSeconds = dtrowTemp("END SPACING (seconds)")
                    intIndex += 1
                End If
            Next

            ' get variables to calculate confidence level
            With FilterComparisonData(shtCounter)
                ' Each measure is computed from the spacings just copied over the span from
                ' DataStart to FluidKick; average hits also takes the post-initial hit tolerance
                ' setting.
                .SpacingCoverage = modADDCount.GetSpacingCoveragePercentage(SignalTrace, SignalTrace.DataStart, SignalTrace.FluidKick, DASpacingsArray, TotalSpacings)
                .AverageHits = modADDCount.GetAverageHits(SignalTrace, SignalTrace.DataStart, SignalTrace.FluidKick, DASpacingsArray, TotalSpacings, My.Settings.SmartShotCount_PostInitial_Hit_Tolerance_Joints)
                .SpreadUniformity = modADDCount.GetSpreadUniformity(SignalTrace, SignalTrace.DataStart, SignalTrace.FluidKick, DASpacingsArray, TotalSpacings)
                ' using values calculated above, derive the relative confidence level
                .ConfidenceNumber = modADDCount.GetConfidenceLevelNumber(.SpacingCoverage, .AverageHits, .SpreadUniformity)
                ' Unlike the numeric score, the text level is computed from SignalTrace's
                ' auto-detected depth figures and return time, not from the three values just
                ' stored in this entry.
                .ConfidenceLevel = modADDCount.GetConfidenceLevel(SignalTrace.AutoDetectedDepthSpacingCoverage, SignalTrace.AutoDetectedDepthAverageHits, SignalTrace.AutoDetectedDepthSpreadUniformity, SignalTrace.ReturnTime)
                .SmartShotCount = SignalTrace.AutoDetectedDepthCount
            End With

            ' Only ConfidenceNumber decides the winner, not the text level, and the strict
            ' comparison keeps the earlier filter on a tie.
            If FilterComparisonData(shtCounter).ConfidenceNumber > FilterComparisonData(intBestFilterNumber).ConfidenceNumber Then
                intBestFilterNumber = shtCounter
            End If

            dxfProgress.lcProgressMessage.Text = String.Format("Searching for best FIR filter...: [{0}]... {1:###,##0} of {2:###,##0}",
                                         FilterComparisonData(shtCounter).FilterName, shtCounter + 1, FilterComparisonData.GetUpperBound(0) + 1)
            dxfProgress.lcSubMessage.Text = String.Format("Elapsed time: {0:###,##0} second(s)", sw.ElapsedMilliseconds \ 1000)

            dxfProgress.pbcShowProgress.Position = shtCounter + 1
            Application.DoEvents()

            ' The abort flag, picked up by the DoEvents call above, is checked only after a filter
            ' has been fully processed, so aborting waits for the current pass and the winner is
            ' chosen among the completed filters.
            If dxfProgress.boolAbort Then
                Exit For
            End If
        Next
        sw.Stop()

        dxfProgress.Close()
        dxfProgress.Dispose()
        GC.Collect()

        ' set the best filter
        SignalTrace.FilterName = FilterComparisonData(intBestFilterNumber).FilterName
        ' The trace still holds the last tried filter's output, so the winner is reapplied through
        ' the full ChangeCollarFilter and the count is rerun to restore its spacings.
        ChangeCollarFilter(SignalTrace.FilterName)
        ' redo rolling average...
        PerformAutomatedCount()

        ResumeLayout()

        ' Show the comparison data
        Dim dxfrmFilterComparison As New dxfrmFilterComparison(FilterComparisonData, intBestFilterNumber)
        ' The comparison dialog receives every entry and the winning index; after an abort,
        ' entries never reached keep their defaults with an empty confidence level.
        dxfrmFilterComparison.ShowDialog(Me)

        dxfrmFilterComparison.Close()
        dxfrmFilterComparison.Dispose()
        GC.Collect()

    End Sub
    ''' <summary>
    ''' Rebuilds the collar signal for one filter vector ID in four stages: gain, band-pass, rolling
    ''' average, then peaks extraction. Each stage reads the buffer the previous one wrote, so the
    ''' order cannot change.
    ''' </summary>
    Private Sub JustChangeCollarFilter(ByVal strFIRFilterVectorID As String)

        ' Starting from a fresh copy of the raw DataPoints keeps each filter trial independent of
        ' the data the previous trial left in AutoAveragedData.
        Array.Copy(SignalTrace.DataPoints, 0, SignalTrace.AutoAveragedData, 0, SignalTrace.TotalDataPoints)

        ' Perform Radio Knob Gain (just more gain...apply to all plots)
        Call RadioKnobGaining(32767, SignalTrace.AutoAveragedData, SignalTrace.TotalDataPoints, True, True, 0, False, False, False)

        ' just change the 10 collar FIR filter...
        Call ApplyBandPassFilter(SignalTrace.AutoAveragedData, SignalTrace.CollarFilteredData, 32767, strFIRFilterVectorID)

        ' Call Rolling average for collar data
        Call RollingAverage(32767, SignalTrace.CollarFilteredData, SignalTrace.TotalDataPoints)

        ' Create array for peaks only data
        Call MakePeaksOnlyData(SignalTrace.CollarFilteredData, SignalTrace.PeaksOnlyData, SignalTrace.TotalDataPoints, False)
    End Sub

End Class
