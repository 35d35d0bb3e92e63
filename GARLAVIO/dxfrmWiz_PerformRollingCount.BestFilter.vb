' Handles spacing records and automatic FIR filter selection on the rolling count wizard form. A
' new spacing gets the lowest unused positive ID and is stored in SpacingsArray. It is then copied
' into the SpacingsData table, marked as a labelled section on the strip chart's time axis, and
' focused in the spacings grid. The filter search runs each of thirteen band-pass filters over a
' fresh copy of the raw trace, reruns the automated count, reads the resulting spacings back from
' the grid and scores them. The highest confidence number wins, and that filter is reapplied and
' counted again before a comparison dialog shows all scores. SignalTrace, TotalSpacings and the
' grid are shared state, so each read-back must follow PerformAutomatedCount for the same filter.
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Math
Imports System.Drawing.Imaging
Imports ChartFX.WinForms
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraEditors.Controls

Partial Public Class dxfrmWiz_PerformRollingCount
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Member Variables"

#End Region

#Region " Grid View Spacings events "

    ''' <summary>
    ''' Adds one spacing given its start and end as sample indexes, keeping the array entry, table
    ''' row, chart section and grid focus in step. ShotSampleRate acts as samples per second: with a
    ''' rate of 1000, start 4500 and end 6250 give 4.5 s and 6.25 s.
    ''' </summary>
    Private Sub AddAutoCalliperSpacing(ByVal AddLocationStart As Integer, ByVal AddLocationEnd As Integer)

        Dim Found7TenCollarSpacing As Boolean
        Dim FoundUniqueSpacing As Boolean
        Dim Try7TenCollarSpacing As Integer
        Dim i As Integer
        Dim r As DataRow

        ' TotalSpacings is raised first so the ReDim Preserve below keeps the existing entries and
        ' appends one slot at the end.
        TotalSpacings += 1

        ReDim Preserve SpacingsArray(0 To TotalSpacings - 1)

        With SpacingsArray(TotalSpacings - 1)

            'find the lowest unique spacing number
            Try7TenCollarSpacing = 1
            ' Searches for the lowest positive integer not used by any entry. With IDs 1, 2 and 4
            ' present, 1 and 2 are found, 3 is not, so 3 is chosen. IDs freed by removed spacings
            ' are reused this way instead of the numbers always growing.
            FoundUniqueSpacing = False
            Found7TenCollarSpacing = False
            If TotalSpacings > 0 Then
                Do While FoundUniqueSpacing = False
                    Found7TenCollarSpacing = False
                    For i = 0 To Me.SpacingsArray.Length - 1
                        If SpacingsArray(i).UniqueID = Try7TenCollarSpacing Then
                            Found7TenCollarSpacing = True
                            Exit For
                        End If
                    Next
                    If Found7TenCollarSpacing = False Then
                        FoundUniqueSpacing = True
                    Else
                        Try7TenCollarSpacing += 1
                    End If
                Loop
            End If

            .UniqueID = Try7TenCollarSpacing
            .StartTenCollarSpacing = AddLocationStart
            .EndTenCollarSpacing = AddLocationEnd
            ' Seconds are rounded to four decimal places for the table and grid; the chart section
            ' below divides the raw sample indexes again, so its bounds are not rounded.
            .StartAtSeconds = Round(.StartTenCollarSpacing / ShotSampleRate, 4)
            .EndAtSeconds = Round(.EndTenCollarSpacing / ShotSampleRate, 4)

            'add the record in the SpacingsData data table
            r = SpacingsData.NewRow
            ' These column names are the same ones read back from grid rows in the filter search,
            ' so renaming one means renaming both.
            r("UNIQUE ID") = .UniqueID
            r("START TEN COLLAR SPACING") = .StartTenCollarSpacing
            r("END TEN COLLAR SPACING") = .EndTenCollarSpacing
            r("START SPACING (seconds)") = .StartAtSeconds
            r("END SPACING (seconds)") = .EndAtSeconds

            SpacingsData.Rows.Add(r)

            ' Add a section on the chart to indicate the spacing
            Dim section As New AxisSection()
            ' The section spans the spacing in seconds on the X axis and is labelled with the
            ' spacing's ID, so chart and grid entries can be matched by number.
            section.From = r("START TEN COLLAR SPACING") / ShotSampleRate
            section.To = r("END TEN COLLAR SPACING") / ShotSampleRate
            section.Text = .UniqueID.ToString
            Me.cfxStripChart.AxisX.Sections.Add(section)

            ' Bring the row to the current view
            For i = 0 To Me.GridViewSpacings.DataRowCount - 1
                ' Grid rows may be sorted or grouped, so the new row is located by matching start,
                ' end and ID together instead of assuming it is last; non-data rows are skipped.
                ' The first match is scrolled to the top and focused.
                If Me.GridViewSpacings.IsDataRow(i) Then
                    Dim dr As DataRow
                    dr = Me.GridViewSpacings.GetDataRow(i)
                    If dr("START TEN COLLAR SPACING") = Me.SpacingsArray(TotalSpacings - 1).StartTenCollarSpacing And
                      dr("END TEN COLLAR SPACING") = Me.SpacingsArray(TotalSpacings - 1).EndTenCollarSpacing And
                      dr("UNIQUE ID") = Me.SpacingsArray(TotalSpacings - 1).UniqueID Then
                        Me.GridViewSpacings.TopRowIndex = i
                        Me.GridViewSpacings.FocusedRowHandle() = i
                        Exit For
                    End If
                End If
            Next

        End With

    End Sub

    Private Sub bbiRemoveAllSpacings_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiRemoveAllSpacings.ItemClick
        RemoveAllSpacings()
    End Sub

#End Region

#Region " Confidence Level "

    Private Sub sbtnConfidenceLevel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnConfidenceLevel.Click

    End Sub

#End Region

#Region " Auto choose best filter "

    ''' <summary>
    ''' Tries each candidate band-pass filter on the current trace, scores the automated count it
    ''' produces, and leaves the best-scoring filter applied before showing a comparison of all of
    ''' them.
    ''' </summary>
    Private Sub sbtnAutoChooseBestFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnAutoChooseBestFilter.Click

        Dim oForm As dxfrmFilterComparison
        Dim i As Integer, b As Object
        Dim oFilters() As FilterComparisonStructure

        ' Thirteen candidates at indexes 0 to 12, and the loop bound further down is written as
        ' the same 12. Index 0 is the default filter and also the starting best. ConfidenceLevel
        ' starts empty and is filled only for filters actually evaluated, so after an abort the
        ' rest keep the empty text.
        ReDim oFilters(0 To 12)

        oFilters(0).FilterNumber = 1
        oFilters(0).FilterName = "BP201PTS 13-21"
        oFilters(0).ConfidenceLevel = ""
        oFilters(0).Description = "13 - 21 Hz (201 points) - Default"

        oFilters(1).FilterNumber = 2
        oFilters(1).FilterName = "BP201PTS 15-19"
        oFilters(1).ConfidenceLevel = ""
        oFilters(1).Description = "15 - 19 Hz (201 points) - tighter band"

        oFilters(2).FilterNumber = 3
        oFilters(2).FilterName = "BP501PTS 13-21"
        oFilters(2).ConfidenceLevel = ""
        oFilters(2).Description = "13 - 21 Hz (501 points) - larger filter vector"

        oFilters(3).FilterNumber = 4
        oFilters(3).FilterName = "BP501PTS 04-12"
        oFilters(3).ConfidenceLevel = ""
        oFilters(3).Description = "4 - 12 Hz (501 points) - CO" & ChrW(8322) & ", H" & ChrW(8322) & "S, etc. - Preferred"

        oFilters(4).FilterNumber = 5
        oFilters(4).FilterName = "BP201PTS 04-12"
        oFilters(4).ConfidenceLevel = ""
        oFilters(4).Description = "4 - 12 Hz (201 points) - CO" & ChrW(8322) & ", H" & ChrW(8322) & "S, etc. - smaller vector"

        oFilters(5).FilterNumber = 6
        oFilters(5).FilterName = "BP201PTS 05-11"
        oFilters(5).ConfidenceLevel = ""
        oFilters(5).Description = "5 - 11 Hz (201 points) - CO" & ChrW(8322) & ", H" & ChrW(8322) & "S, etc. - tighter band"

        oFilters(6).FilterNumber = 7
        oFilters(6).FilterName = "BP201PTS 06-10"
        oFilters(6).ConfidenceLevel = ""
        oFilters(6).Description = "6 - 10 Hz (201 points) - CO" & ChrW(8322) & ", H" & ChrW(8322) & "S, etc. - even tighter band"

        oFilters(7).FilterNumber = 8
        oFilters(7).FilterName = "BP201PTS 03-13"
        oFilters(7).ConfidenceLevel = ""
        oFilters(7).Description = "3 - 13 Hz (201 points) - CO" & ChrW(8322) & ", H" & ChrW(8322) & "S, etc. - wider band"

        oFilters(8).FilterNumber = 9
        oFilters(8).FilterName = "BP201PTS 02-14"
        oFilters(8).ConfidenceLevel = ""
        oFilters(8).Description = "2 - 14 Hz (201 points) - CO" & ChrW(8322) & ", H" & ChrW(8322) & "S, etc. - even wider band"

        oFilters(9).FilterNumber = 10
        oFilters(9).FilterName = "BP201PTS 03-11"
        oFilters(9).ConfidenceLevel = ""
        oFilters(9).Description = "3 - 11 Hz (201 points) - Other - centred around 7 Hz"

        oFilters(10).FilterNumber = 11
        oFilters(10).FilterName = "BP201PTS 05-12"
        oFilters(10).ConfidenceLevel = ""
        oFilters(10).Description = "5 - 12 Hz (201 points) - Other - centred around 8.5 Hz"

        oFilters(11).FilterNumber = 12
        oFilters(11).FilterName = "BP201PTS 05-13"
        oFilters(11).ConfidenceLevel = ""
        oFilters(11).Description = "5 - 13 Hz (201 points) - Other - centred around 9 Hz"

        oFilters(12).FilterNumber = 13
        oFilters(12).FilterName = "BP201PTS 10-18"
        oFilters(12).ConfidenceLevel = ""
        oFilters(12).Description = "10 - 18 Hz (201 points) - Other - centred around 14 Hz"

        ' Layout stays suspended for the whole search and is resumed only after the best filter
        ' has been reapplied.
        Me.SuspendLayout()

        ' Index of the best filter so far, starting at the default filter 0.
        b = 0

        Dim fProgress As New dxfrmProgress()
        fProgress.sbtnAbort.Visible = True

        fProgress.picWait.Image = My.Resources.radio
        fProgress.lcProgressMessage.Text = "Searching for best FIR filter..."
        fProgress.lcSubMessage.Text = ""
        fProgress.pbcShowProgress.Properties.Minimum = 0
        ' Maximum is the filter count (upper bound 12 plus 1 = 13), and Position is set to index +
        ' 1 after each filter, so the bar is full after the last one.
        fProgress.pbcShowProgress.Properties.Maximum = oFilters.GetUpperBound(0) + 1
        fProgress.pbcShowProgress.Position = 0
        ' Pumping messages before and after showing lets the progress form paint before the long
        ' loop blocks the thread.
        Application.DoEvents()
        fProgress.Show(Me)
        fProgress.Refresh()
        Application.DoEvents()

        ' The stopwatch only feeds the elapsed-seconds text; integer division by 1000 truncates,
        ' so 2,999 ms shows as 2.
        Dim swTimer As New Stopwatch
        swTimer.Reset()
        swTimer.Start()

        For index As Short = 0 To 12

            ' Each pass refilters from the raw samples and then reruns the automated count, which
            ' refills the spacings grid that the scoring below reads.
            SignalTrace.FilterName = oFilters(index).FilterName
            JustChangeCollarFilter(SignalTrace.FilterName)

            fProgress.lcProgressMessage.Text = String.Format("Performing Automated Count...: {0}... {1:###,##0} of {2:###,##0}", oFilters(index).FilterName, CInt(index + 1), oFilters.GetUpperBound(0) + 1)
            fProgress.lcSubMessage.Text = String.Format("Elapsed time: {0:###,##0} second(s)", swTimer.ElapsedMilliseconds \ 1000)

            PerformAutomatedCount()

            ' Copy of the grid's data rows in view order, filled slot by slot into an array sized
            ' from TotalSpacings; the scoring functions receive this copy together with
            ' TotalSpacings.
            Dim SpacingsArrayTemp(0 To TotalSpacings - 1) As SpacingsArrayStructure
            Dim iSpacingsCount As Integer = 0

            For i = 0 To Me.GridViewSpacings.DataRowCount - 1
                If Me.GridViewSpacings.IsDataRow(i) Then
                    With SpacingsArrayTemp(iSpacingsCount)
                        Dim r As DataRow = Me.GridViewSpacings.GetDataRow(i)
                        .UniqueID = CInt(r("UNIQUE ID"))
                        .StartTenCollarSpacing = CInt(r("START TEN COLLAR SPACING"))
                        .EndTenCollarSpacing = CInt(r("END TEN COLLAR SPACING"))
                        .StartAtSeconds = CDbl(r("START SPACING (seconds)"))
                        .EndAtSeconds = CDbl(r("END SPACING (seconds)"))
                        iSpacingsCount += 1
                    End With
                End If
            Next

            ' All three measures cover the trace from DataStart to FluidKick. The confidence
            ' number combines them and ranks the filters, while the ConfidenceLevel text is built
            ' from the AutoDetected values on SignalTrace.
            oFilters(index).SpacingCoverage = GetSpacingCoveragePercentage(SignalTrace, SignalTrace.DataStart, SignalTrace.FluidKick, SpacingsArrayTemp, TotalSpacings)
            oFilters(index).AverageHits = GetAverageHits(SignalTrace, SignalTrace.DataStart, SignalTrace.FluidKick, SpacingsArrayTemp, TotalSpacings, My.MySettings.Default.SmartShotCount_PostInitial_Hit_Tolerance_Joints)
            oFilters(index).SpreadUniformity = GetSpreadUniformity(SignalTrace, SignalTrace.DataStart, SignalTrace.FluidKick, SpacingsArrayTemp, TotalSpacings)
            oFilters(index).ConfidenceNumber = GetConfidenceLevelNumber(oFilters(index).SpacingCoverage, oFilters(index).AverageHits, oFilters(index).SpreadUniformity)
            oFilters(index).ConfidenceLevel = GetConfidenceLevel(SignalTrace.AutoDetectedDepthSpacingCoverage, SignalTrace.AutoDetectedDepthAverageHits, SignalTrace.AutoDetectedDepthSpreadUniformity, SignalTrace.ReturnTime)
            oFilters(index).SmartShotCount = SignalTrace.AutoDetectedDepthCount

            ' The comparison is strictly greater, so on a tie the earlier filter stays best; if
            ' indexes 1 and 4 share the top score, b stays 1.
            If oFilters(index).ConfidenceNumber > oFilters(CInt(b)).ConfidenceNumber Then b = index

            fProgress.lcProgressMessage.Text = String.Format("Searching for best FIR filter...: [{0}]... {1:###,##0} of {2:###,##0}", oFilters(index).FilterName, CInt(index + 1), oFilters.GetUpperBound(0) + 1)
            fProgress.lcSubMessage.Text = String.Format("Elapsed time: {0:###,##0} second(s)", swTimer.ElapsedMilliseconds \ 1000)

            fProgress.pbcShowProgress.Position = index + 1

            Application.DoEvents()

            ' Abort is checked only after the current filter has been scored, so a partial run
            ' still chooses among the filters completed so far.
            If fProgress.boolAbort Then Exit For

        Next

        ' Measure stop time. 
        swTimer.Stop()

        fProgress.Close()
        fProgress.Dispose()
        GC.Collect()

        ' After the loop the trace holds the last tried filter's results. The chosen filter is
        ' therefore reapplied with ChangeCollarFilter and counted again, leaving the form's data,
        ' grid and chart on the winner.
        SignalTrace.FilterName = oFilters(CInt(b)).FilterName
        ChangeCollarFilter(SignalTrace.FilterName)
        PerformAutomatedCount()

        Me.ResumeLayout()

        ' The modal dialog receives every filter's scores and the winning index; it is closed and
        ' disposed once it returns.
        oForm = New dxfrmFilterComparison(oFilters, CShort(b))
        oForm.ShowDialog(Me)
        oForm.Close()
        oForm.Dispose()
        GC.Collect()

    End Sub

    ''' <summary>
    ''' Rebuilds the filtered signal for one filter vector, and each step reads the previous one's
    ''' output. Raw DataPoints are first copied into AutoAveragedData, so every filter starts from
    ''' unfiltered samples and not from the last filter's result. Gain is then applied to that copy,
    ''' and the band-pass output is written to CollarFilteredData. A rolling average is run on
    ''' CollarFilteredData, and PeaksOnlyData is derived from it last. The same 32767 is passed to
    ''' the gain, filter and averaging calls.
    ''' </summary>
    Private Sub JustChangeCollarFilter(ByVal strFIRFilterVectorID As String)

        'Copy the signal data
        Array.Copy(SignalTrace.DataPoints, 0, SignalTrace.AutoAveragedData, 0, SignalTrace.TotalDataPoints)

        ' Perform Gain
        modViewSignals.RadioKnobGaining(32767, SignalTrace.AutoAveragedData, SignalTrace.TotalDataPoints, True, True, 0, False, False, False)

        'run the collar filter
        modViewSignals.ApplyBandPassFilter(SignalTrace.AutoAveragedData, SignalTrace.CollarFilteredData, 32767, strFIRFilterVectorID)
        ' Perform original Rolling Average on Collars Filtered
        modViewSignals.RollingAverage(32767, SignalTrace.CollarFilteredData, SignalTrace.TotalDataPoints)

        'create the peaks only data
        modViewSignals.MakePeaksOnlyData(SignalTrace.CollarFilteredData, SignalTrace.PeaksOnlyData, SignalTrace.TotalDataPoints, False)

    End Sub

#End Region

End Class
