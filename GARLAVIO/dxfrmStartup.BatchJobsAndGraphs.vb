' Runs batch detection over the selected shots, opens graph windows for them, and keeps the shot
' file list and its details pane in step with the grid. The batch handlers read their options from
' a modal dialog. They hide the form and bracket the detection call in
' BeginDataUpdate/EndDataUpdate on GridView1, so the grid reloads once after the run. Each graph
' handler scans GridView1 for rows whose SELECTED column is True and finds the earliest DATE -
' TIME among them. It passes that count and time to a new dxfrmGraph and to a matching drawing
' routine, then shows the form modally. Every handler here shares GridView1, its bound table data,
' the folder path held in lcCurrentFolderPath, and DeltaTimeBase, which decides when delta times
' are recalculated.
Option Explicit On
Imports DevExpress.Data.Filtering
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Speech
Imports System.IO
Imports System.IO.Path
Imports System.Media
Imports DevExpress.Skins
Imports DevExpress.LookAndFeel
Imports DevExpress.Utils.Drawing
Imports DevExpress.XtraNavBar
Imports ChartFX.WinForms
Imports DevExpress.XtraGauges.Base
Imports DevExpress.XtraGauges
Imports DevExpress.XtraGauges.Win
Imports DevExpress.XtraGauges.Core
Imports DevExpress.XtraGauges.Core.Model
Imports DevExpress.XtraGauges.Core.Drawing
Imports DevExpress.XtraGauges.Core.Base
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraBars
Partial Class dxfrmStartup
    Inherits DevExpress.XtraEditors.XtraForm

#Region "MDI Form Events"

    ' Declare the DataTable for holding Shot File line items.
    ' Declare the Most Recently Used (MRU) File List DataTable.

#End Region

#Region "Perform Batch Job Procedures"
    ''' <summary>
    ''' Shows the start-detection options dialog and runs DetectStarts over the grid's shots only
    ''' when the dialog returns OK. A Cancel skips straight to the cleanup.
    ''' </summary>
    Private Sub nbiMarkStarts_LinkPressed(sender As Object, e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiMarkStarts.LinkPressed

        Dim fmDetectStart As New dxfrmDetectStartOptions
        fmDetectStart.Text = "Start Detection Options - All SELECT-ed Shots in Current View"
        Dim result As DialogResult = fmDetectStart.ShowDialog(Me)

        If result = Windows.Forms.DialogResult.OK Then
            Dim MethodType As String = fmDetectStart.rgDetectionMethod.EditValue.ToString
            Dim StartWindow As Double = Convert.ToDouble(fmDetectStart.seditStartWindow.EditValue)
            Dim FixedLocation As Double = Convert.ToDouble(fmDetectStart.seditFixedLocation.EditValue)
            Dim SeparationDistance As Double = Convert.ToDouble(fmDetectStart.seditIgnoreAfterBeginning.EditValue)
            ' Hides the form during the run and brackets the grid's data updates. GridView1 then
            ' refreshes once after DetectStarts has changed the rows, rather than after each
            ' change.
            Me.Visible = False
            GridView1.BeginDataUpdate()
            DetectStarts(Me, data, GridView1, lcCurrentFolderPath.Text, MethodType, StartWindow, FixedLocation, SeparationDistance)
            GridView1.EndDataUpdate()
            Me.Visible = True
        End If

        ' Closes and disposes the dialog on both the OK and Cancel paths. Every read of its
        ' controls must therefore happen above this point.
        fmDetectStart.Close()
        fmDetectStart.Dispose()

        ' Forces a full garbage collection, so objects left over from the dialog and the detection
        ' pass are reclaimed now instead of at some later point.
        GC.Collect()

        ' Focus returns to the main form after the modal dialog and the hidden state, so it is the
        ' active window again.
        Me.Activate()
        Me.BringToFront()

    End Sub

    ''' <summary>
    ''' Shows the kick-detection options dialog and, on OK, runs one of two detection routines. The
    ''' method picked in the dialog decides which routine runs and which set of parameters is
    ''' filled.
    ''' </summary>
    Private Sub nbiDetectKicks_LinkPressed(sender As Object, e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiDetectKicks.LinkPressed

        Dim fmDetectFluidKick As New dxfrmDetectKickOptions
        fmDetectFluidKick.Text = "Kick Detection Options - All SELECT-ed Shots in Current View"
        Dim result As DialogResult = fmDetectFluidKick.ShowDialog(Me)

        If result = Windows.Forms.DialogResult.OK Then
            Dim MethodType As String = fmDetectFluidKick.rgDetectionMethod.EditValue.ToString

            ' STK FILTER Method:
            Dim IgnoreAfterStart_SK As Double
            Dim SearchEndInSec_SK As Double
            Dim PercentOfMax_SK As Double
            Dim WorkBackwardsFromSearchEnd_SK As Boolean
            Dim ZeroCrossingType_SK As String
            Dim ZeroLineElevationPercent_SK As Single
            Dim MaxSignalTolerance_SK As Single
            Dim CheckForRepeats_SK As Boolean
            Dim RepeatSearchRadiusInSeconds_SK As Double
            Dim RepeatSensitivity_BK As Double
            Dim LookAhead_SK As Double


            ' Autogained Filter Method:
            Dim IgnoreMaxPeakBefore_AG As Double
            Dim IgnoreMaxPeakAfter_AG As Double
            Dim SignificantPeakPercent_AG As Double
            Dim WorkBackwordsForStart_AG As Boolean
            Dim SelectFirstKickType_AG As String
            Dim MultipleKicks_AG As Short
            Dim SignificantKick_AG As Double
            Dim LookAhead_AG As Double

            ' Only "SKFILTER" and "AUTOGAINED" lead to a detection run. Any other method string
            ' matches no case, so nothing runs, but the dialog is still disposed below.
            Select Case MethodType

                Case "SKFILTER"

                    ' For this method only the first five values come from the dialog. The
                    ' remaining six are read from My.Settings, so they can be changed only through
                    ' those settings and not in the dialog.
                    IgnoreAfterStart_SK = Convert.ToDouble(fmDetectFluidKick.seditIgnoreAfterStartSK.EditValue)
                    SearchEndInSec_SK = Convert.ToDouble(fmDetectFluidKick.seditBoundaryAfterStartSK.EditValue)
                    PercentOfMax_SK = Convert.ToDouble(fmDetectFluidKick.seditPercentOfMaxSK.EditValue)
                    WorkBackwardsFromSearchEnd_SK = fmDetectFluidKick.chkeditWorkBackwardsSK.Checked
                    ZeroCrossingType_SK = fmDetectFluidKick.rgZeroCrossingTypeSK.EditValue.ToString
                    ZeroLineElevationPercent_SK = My.Settings.KickDetect_ZeroLineElevationPercentageSK
                    MaxSignalTolerance_SK = My.Settings.KickDetect_MaxSignalToleranceSK
                    CheckForRepeats_SK = My.Settings.KickDetect_CheckForRepeats
                    RepeatSearchRadiusInSeconds_SK = My.Settings.KickDetect_RepeatSearchRadiusSecondsSK
                    RepeatSensitivity_BK = My.Settings.KickDetect_RepeatSensitivitySK
                    LookAhead_SK = My.Settings.KickDetect_LookAheadSK

                    ' Uses the same hide-and-bracket pattern as start detection, so the grid
                    ' reloads once after DetectFluidKicksSK has updated the rows.
                    Me.Visible = False
                    GridView1.BeginDataUpdate()
                    DetectFluidKicksSK(Me, data, GridView1, lcCurrentFolderPath.Text, IgnoreAfterStart_SK,
                    SearchEndInSec_SK, PercentOfMax_SK, WorkBackwardsFromSearchEnd_SK, ZeroCrossingType_SK, ZeroLineElevationPercent_SK,
                       MaxSignalTolerance_SK, CheckForRepeats_SK, RepeatSearchRadiusInSeconds_SK, RepeatSensitivity_BK, LookAhead_SK)
                    GridView1.EndDataUpdate()
                    Me.Visible = True

                Case "AUTOGAINED"

                    ' Every Autogained parameter is read from the dialog's controls, and none
                    ' comes from My.Settings, unlike the SKFILTER branch.
                    IgnoreMaxPeakBefore_AG = Convert.ToDouble(fmDetectFluidKick.seditIgnoreAfterStartAG.EditValue)
                    IgnoreMaxPeakAfter_AG = Convert.ToDouble(fmDetectFluidKick.seditBoundaryAfterStartAG.EditValue)
                    SignificantPeakPercent_AG = Convert.ToDouble(fmDetectFluidKick.seditPercentofMaxAG.EditValue)
                    WorkBackwordsForStart_AG = fmDetectFluidKick.chkditWorkBackwardsAG.Checked
                    SelectFirstKickType_AG = fmDetectFluidKick.rgZeroCrossingTypeAG.EditValue.ToString
                    ' Convert.ToInt16 rounds a fractional value to the nearest whole number, with
                    ' halves going to even, so 2.5 gives 2. A value outside the Short range throws
                    ' an OverflowException.
                    MultipleKicks_AG = Convert.ToInt16(fmDetectFluidKick.seditMultipleAG.EditValue)
                    SignificantKick_AG = Convert.ToDouble(fmDetectFluidKick.seditSignificantPeakPercentAG.EditValue)
                    LookAhead_AG = Convert.ToDouble(fmDetectFluidKick.seditLookAheadAG.EditValue)

                    ' Uses the same hide-and-bracket pattern as the other detection runs, so
                    ' DetectFluidKicksAG's row changes reach the grid in one refresh.
                    Me.Visible = False
                    GridView1.BeginDataUpdate()
                    DetectFluidKicksAG(Me, data, GridView1, lcCurrentFolderPath.Text, IgnoreMaxPeakBefore_AG, IgnoreMaxPeakAfter_AG, SignificantPeakPercent_AG,
                        WorkBackwordsForStart_AG, SelectFirstKickType_AG, MultipleKicks_AG, SignificantKick_AG, LookAhead_AG)
                    GridView1.EndDataUpdate()
                    Me.Visible = True

            End Select
        End If

        fmDetectFluidKick.Close()
        fmDetectFluidKick.Dispose()

        GC.Collect()

        Me.Activate()
        Me.BringToFront()

    End Sub

#End Region

#Region "Perform Graphing Procedures"

    ''' <summary>
    ''' Unlike the other graph handlers, this one also re-sorts the grid by date before drawing and
    ''' restores the user's layout after the graph window closes.
    ''' </summary>
    Private Sub bbiPressuresGraph_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiPressuresGraph.ItemClick
        '------------------------------------------------------------------------------------
        'Purpose:   Create a Pressure Graph for the Selected Shots.
        '------------------------------------------------------------------------------------

        Dim fm As dxfrmGraph

        Dim SELECTEDCount As Integer = 0
        ' Now is only a placeholder. The first selected row overwrites it, and when no row is
        ' selected the method exits before the value is used.
        Dim SmallestDateTime As DateTime = Now
        Dim counter As Integer
        ' Walks the data row handles 0 to DataRowCount - 1 and counts the rows whose SELECTED is
        ' True, keeping the earliest DATE - TIME. For example, selected rows at 10:00, 08:30 and
        ' 09:15 give a count of 3 and a smallest time of 08:30.
        For counter = 0 To GridView1.DataRowCount - 1
            If GridView1.IsDataRow(counter) Then
                Dim row As DataRow = GridView1.GetDataRow(counter)
                If row("SELECTED") = True Then
                    SELECTEDCount += 1
                    If SELECTEDCount = 1 Then
                        'set to first date-time encountered from SELECTED rows.
                        SmallestDateTime = row("DATE - TIME")
                    Else
                        'replace date-time if a smaller value is encountered.
                        If row("DATE - TIME") < SmallestDateTime Then SmallestDateTime = row("DATE - TIME")
                    End If
                End If
            End If
        Next

        ' With no selected rows, the handler warns and exits before touching the grid layout or
        ' creating a graph form.
        If SELECTEDCount = 0 Then
            DevExpress.XtraEditors.XtraMessageBox.Show("There are no Shots that are SELECTED!", _
                         "Pressures Graph", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' Save the current GridView layout so as to restore when graph form closes.
        Dim SaveLayout As New MemoryStream
        ' Saves the full view layout, including the user's sorting, into memory. Position is reset
        ' to 0 so RestoreLayout reads the stream from its start.
        GridControl1.MainView.SaveLayoutToStream(SaveLayout)
        SaveLayout.Position = 0

        ' Allow me to sort the grid without changing the end user's grid.
        GridView1.BeginDataUpdate()
        ' Finally makes sure EndDataUpdate runs even if the column lookup throws. The view then
        ' sorts by DATE - TIME alone, ascending, so the drawing code reads shots in time order.
        Try
            GridView1.ClearSorting()
            GridView1.Columns("DATE - TIME").SortOrder = DevExpress.Data.ColumnSortOrder.Ascending
        Finally
            GridView1.EndDataUpdate()
            GridView1.RefreshData()
        End Try

        ' The series count passed here (2) equals the length of the legend name array. The other
        ' graph handlers keep the same match with 1, 7, 3, 9 and 8 names.
        fm = New dxfrmGraph(IsSmartShotFeatureEnabled, IsWizardFeatureEnabled, Me, GridView1, data, SmallestDateTime, SELECTEDCount, 2, New String() {"S2S Gauge Pressures", "Manually Entered Pressures"}, "Surface Pressure vs. Time", "")
        ' Draws into the graph form's chart, picture box and image list, using the same selected
        ' count and earliest time that were found by the scan above.
        DrawPressureGraph(fm.cfxGraph, GridView1, SELECTEDCount, SmallestDateTime, "Surface Pressure vs. Time", "", "", fm.picGraph, fm.imagesGraphs, fm)

        ' ShowDialog blocks until the user closes the graph, and only then is the form closed and
        ' disposed.
        fm.ShowDialog(Me)
        fm.Close()
        fm.Dispose()

        ' Restore the saved GridView layout.
        RestoreLayout(Me, SaveLayout)
        ' Disposes the stream only after RestoreLayout has read it back into the grid, which puts
        ' back the user's own sorting.
        SaveLayout.Dispose()

        GC.Collect()

        Me.Activate()
        Me.BringToFront()

    End Sub

    ''' <summary>
    ''' Builds the Return Time graph. The grid is not re-sorted and the layout is not saved here, so
    ''' DrawReturnTimesGraph sees the rows in the user's current view order.
    ''' </summary>
    Private Sub bbiReturnTimesGraph_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiReturnTimesGraph.ItemClick
        '------------------------------------------------------------------------------------
        'Purpose:   Create a Return Time Graph for the SELECT-ed Shots.
        '------------------------------------------------------------------------------------

        Dim fm As dxfrmGraph

        ' Uses the same selected-row scan as the pressure graph: a count of the SELECTED rows and
        ' their earliest DATE - TIME.
        Dim SELECTEDCount As Integer = 0
        Dim SmallestDateTime As DateTime = Now
        Dim counter As Integer
        For counter = 0 To GridView1.DataRowCount - 1
            If GridView1.IsDataRow(counter) Then
                Dim row As DataRow = GridView1.GetDataRow(counter)
                If row("SELECTED") = True Then
                    SELECTEDCount += 1
                    If SELECTEDCount = 1 Then
                        'set to first date-time encountered from SELECTED rows.
                        SmallestDateTime = row("DATE - TIME")
                    Else
                        'replace date-time if a smaller value is encountered.
                        If row("DATE - TIME") < SmallestDateTime Then SmallestDateTime = row("DATE - TIME")
                    End If
                End If
            End If
        Next

        ' With no selected rows, the handler warns and returns before any graph form is built.
        If SELECTEDCount = 0 Then
            DevExpress.XtraEditors.XtraMessageBox.Show("There are no Shots that are SELECTED!", _
                         "Return Times Graph", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' One series, named "Return Times", which matches the single-entry legend array.
        fm = New dxfrmGraph(IsSmartShotFeatureEnabled, IsWizardFeatureEnabled, Me, GridView1, data, SmallestDateTime, SELECTEDCount, 1, New String() {"Return Times"}, "Return Time vs. Time", "")
        DrawReturnTimesGraph(fm.cfxGraph, GridView1, SELECTEDCount, SmallestDateTime, "Return Time vs. Time", "", "", fm.picGraph, fm.imagesGraphs, fm)

        fm.ShowDialog(Me)
        fm.Close()
        fm.Dispose()

        GC.Collect()

        Me.Activate()
        Me.BringToFront()

    End Sub

    ''' <summary>
    ''' Builds the Fluid Depth graph from the selected rows in the grid's current order, without
    ''' re-sorting.
    ''' </summary>
    Private Sub bbiFluidDepthsGraph_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiFluidDepthsGraph.ItemClick
        '------------------------------------------------------------------------------------
        'Purpose:   Create a Fluid Depths Graph for the SELECT-ed Shots.
        '------------------------------------------------------------------------------------

        Dim fm As dxfrmGraph

        ' Uses the same scan for the selected count and the earliest DATE - TIME as the other
        ' graph handlers.
        Dim SELECTEDCount As Integer = 0
        Dim SmallestDateTime As DateTime = Now
        Dim counter As Integer
        For counter = 0 To GridView1.DataRowCount - 1
            If GridView1.IsDataRow(counter) Then
                Dim row As DataRow = GridView1.GetDataRow(counter)
                If row("SELECTED") = True Then
                    SELECTEDCount += 1
                    If SELECTEDCount = 1 Then
                        'set to first date-time encountered from SELECTED rows.
                        SmallestDateTime = row("DATE - TIME")
                    Else
                        'replace date-time if a smaller value is encountered.
                        If row("DATE - TIME") < SmallestDateTime Then SmallestDateTime = row("DATE - TIME")
                    End If
                End If
            End If
        Next

        ' With no selected rows, the handler warns and returns before any form is created.
        If SELECTEDCount = 0 Then
            DevExpress.XtraEditors.XtraMessageBox.Show("There are no Shots that are SELECTED!", _
                         "Fluid Depths Graph", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' Seven series, one for each way of counting fluid depth listed in the name array.
        fm = New dxfrmGraph(IsSmartShotFeatureEnabled, IsWizardFeatureEnabled, Me, GridView1, data, SmallestDateTime, SELECTEDCount, 7, New String() {"Fixed Calliper Counts", _
                                   "Rolling Calliper Counts", "Acoustic Velocity Counts", "Manually Entered Counts", "Peak-Based Counts", "Event-Based Counts", "SmartShot Counts"}, "Fluid Depth vs. Time", "")
        DrawFluidDepthsGraph(fm.cfxGraph, GridView1, SELECTEDCount, SmallestDateTime, "Fluid Depth vs. Time", "", "", fm.picGraph, fm.imagesGraphs, fm)

        fm.ShowDialog(Me)
        fm.Close()
        fm.Dispose()

        GC.Collect()

        Me.Activate()
        Me.BringToFront()

    End Sub

    ''' <summary>
    ''' Builds a combined graph that puts the pressure series and the return-time series on one
    ''' chart.
    ''' </summary>
    Private Sub bbiPressuresReturnTimesGraph_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiPressuresReturnTimesGraph.ItemClick
        '------------------------------------------------------------------------------------
        'Purpose:   Create a Pressure And Return Times Graph for the SELECT-ed Shots.
        '------------------------------------------------------------------------------------

        Dim fm As dxfrmGraph

        ' Uses the same scan for the selected count and the earliest date-time.
        Dim SELECTEDCount As Integer = 0
        Dim SmallestDateTime As DateTime = Now
        Dim counter As Integer
        For counter = 0 To GridView1.DataRowCount - 1
            If GridView1.IsDataRow(counter) Then
                Dim row As DataRow = GridView1.GetDataRow(counter)
                If row("SELECTED") = True Then
                    SELECTEDCount += 1
                    If SELECTEDCount = 1 Then
                        'set to first date-time encountered from SELECTED rows.
                        SmallestDateTime = row("DATE - TIME")
                    Else
                        'replace date-time if a smaller value is encountered.
                        If row("DATE - TIME") < SmallestDateTime Then SmallestDateTime = row("DATE - TIME")
                    End If
                End If
            End If
        Next

        ' With no selected rows, the handler warns and exits early.
        If SELECTEDCount = 0 Then
            DevExpress.XtraEditors.XtraMessageBox.Show("There are no Shots that are SELECTED!", _
                         "Pressures and Return Times Graph", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' Three series: the two pressure series followed by return times, in the same order as the
        ' names.
        fm = New dxfrmGraph(IsSmartShotFeatureEnabled, IsWizardFeatureEnabled, Me, GridView1, data, SmallestDateTime, SELECTEDCount, 3, New String() {"S2S Gauge Pressures", "Manually Entered Pressures", "Return Times"}, "Surface Pressure and Return Time vs. Time", "")
        DrawPressuresAndReturnTimesGraph(fm.cfxGraph, GridView1, SELECTEDCount, SmallestDateTime, "Surface Pressure and Return Time vs. Time", "", "", fm.picGraph, fm.imagesGraphs, fm)

        fm.ShowDialog(Me)
        fm.Close()
        fm.Dispose()

        GC.Collect()

        Me.Activate()
        Me.BringToFront()

    End Sub

    ''' <summary>
    ''' Builds a combined graph of the pressure series and the fluid depth count series.
    ''' </summary>
    Private Sub bbiPressuresFluidDepthsGraph_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiPressuresFluidDepthsGraph.ItemClick
        '------------------------------------------------------------------------------------
        'Purpose:   Create a Pressure And Fluid Depth Graph for the SELECT-ed Shots.
        '------------------------------------------------------------------------------------

        Dim fm As dxfrmGraph

        ' Uses the same scan for the selected count and the earliest date-time.
        Dim SELECTEDCount As Integer = 0
        Dim SmallestDateTime As DateTime = Now
        Dim counter As Integer
        For counter = 0 To GridView1.DataRowCount - 1
            If GridView1.IsDataRow(counter) Then
                Dim row As DataRow = GridView1.GetDataRow(counter)
                If row("SELECTED") = True Then
                    SELECTEDCount += 1
                    If SELECTEDCount = 1 Then
                        'set to first date-time encountered from SELECTED rows.
                        SmallestDateTime = row("DATE - TIME")
                    Else
                        'replace date-time if a smaller value is encountered.
                        If row("DATE - TIME") < SmallestDateTime Then SmallestDateTime = row("DATE - TIME")
                    End If
                End If
            End If
        Next

        ' With no selected rows, the handler warns and exits early.
        If SELECTEDCount = 0 Then
            DevExpress.XtraEditors.XtraMessageBox.Show("There are no Shots that are SELECTED!", _
                         "Pressures and Fluid Depths Graph", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' Nine series: the two pressure series first, then the seven depth count series.
        fm = New dxfrmGraph(IsSmartShotFeatureEnabled, IsWizardFeatureEnabled, Me, GridView1, data, SmallestDateTime, SELECTEDCount, 9, New String() {"S2S Gauge Pressures", "Manually Entered Pressures", "Fixed Calliper Counts", _
           "Rolling Calliper Counts", "Acoustic Velocity Counts", "Manually Entered Counts", "Peak-Based Counts", "Event-Based Counts", "SmartShot Counts"}, "Surface Pressure and Fluid Depth vs. Time", "")
        DrawPressuresAndFluidDepthsGraph(fm.cfxGraph, GridView1, SELECTEDCount, SmallestDateTime, "Surface Pressure and Fluid Depth vs. Time", "", "", fm.picGraph, fm.imagesGraphs, fm)

        fm.ShowDialog(Me)
        fm.Close()
        fm.Dispose()

        GC.Collect()

        Me.Activate()
        Me.BringToFront()

    End Sub

    ''' <summary>
    ''' Builds a combined graph of return times and the fluid depth count series.
    ''' </summary>
    Private Sub bbiReturnTimesDepthsGraph_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiReturnTimesDepthsGraph.ItemClick
        '------------------------------------------------------------------------------------
        'Purpose:   Create a Return Times And Fluid Depth Graph for the SELECT-ed Shots.
        '------------------------------------------------------------------------------------

        Dim fm As dxfrmGraph

        ' Uses the same scan for the selected count and the earliest date-time.
        Dim SELECTEDCount As Integer = 0
        Dim SmallestDateTime As DateTime = Now
        Dim counter As Integer
        For counter = 0 To GridView1.DataRowCount - 1
            If GridView1.IsDataRow(counter) Then
                Dim row As DataRow = GridView1.GetDataRow(counter)
                If row("SELECTED") = True Then
                    SELECTEDCount += 1
                    If SELECTEDCount = 1 Then
                        'set to first date-time encountered from SELECTED rows.
                        SmallestDateTime = row("DATE - TIME")
                    Else
                        'replace date-time if a smaller value is encountered.
                        If row("DATE - TIME") < SmallestDateTime Then SmallestDateTime = row("DATE - TIME")
                    End If
                End If
            End If
        Next

        ' With no selected rows, the handler warns and exits early.
        If SELECTEDCount = 0 Then
            DevExpress.XtraEditors.XtraMessageBox.Show("There are no Shots that are SELECTED!", _
                         "Return Times and Fluid Depths Graph", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' Eight series: return times first, then the seven depth count series.
        fm = New dxfrmGraph(IsSmartShotFeatureEnabled, IsWizardFeatureEnabled, Me, GridView1, data, SmallestDateTime, SELECTEDCount, 8, New String() {"Return Times", "Fixed Calliper Counts", _
                           "Rolling Calliper Counts", "Acoustic Velocity Counts", "Manually Entered Counts", "Peak-Based Counts", "Event-Based Counts", "SmartShot Counts"}, "Return Time and Fluid Depth vs. Time", "")
        DrawReturnTimesAndFluidDepthsGraph(fm.cfxGraph, GridView1, SELECTEDCount, SmallestDateTime, "Return Time and Fluid Depth vs. Time", "", "", fm.picGraph, fm.imagesGraphs, fm)
        fm.ShowDialog(Me)
        fm.Close()
        fm.Dispose()

        GC.Collect()

        Me.Activate()
        Me.BringToFront()

    End Sub
#End Region

#Region "Perform File List Tasks"

    ''' <summary>
    ''' Runs on every focus move in the grid. A real data row enables the shot actions and fills the
    ''' statistics pane, while a group row or an empty focus disables them.
    ''' </summary>
    Private Sub GridView1_FocusedRowChanged(sender As System.Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged
        ' Enable/Disable menu and toolbar items for the file list, depending on whether there
        ' is currently a row in focus, and if so whether that row is an actual shot file row.

        If GridView1.IsDataRow(GridView1.FocusedRowHandle) Then

            ' Ensure menu and toolbar items for file list are enabled.
            bbiViewShotSignal.Enabled = True
            bbiRollingCount.Enabled = True
            nbgFileFunctions.Visible = True

            ' Display information about the shot file under focus in the Shot Statistics pane.
            Dim row As DataRow = GridView1.GetDataRow(GridView1.FocusedRowHandle)
            Dim shotinfo As String = ""
            ' Builds one "Name = value" line, ending in CR LF, for each grid column except
            ' SELECTED. row(column) takes the table column at the same position as the grid
            ' column.
            For column As UShort = 0 To GridView1.Columns.Count - 1
                If GridView1.Columns(column).FieldName = "SELECTED" Then Continue For
                ' Date and numeric columns are formatted with their grid DisplayFormat string, so
                ' the pane matches the grid. For example, a numeric value of 1234.56 with format
                ' "{0:n1}" shows as 1,234.6 under an en-US culture. Every other column uses plain
                ' "{0}".
                If GridView1.Columns(column).DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime Or _
                    GridView1.Columns(column).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric _
                    Then
                    shotinfo += String.Format("{0} = ", _
                                 GridView1.Columns(column).FieldName) & String.Format(GridView1.Columns(column).DisplayFormat.FormatString, row(column)) & Chr(13) + Chr(10)
                Else
                    shotinfo += String.Format("{0} = ", _
                                 GridView1.Columns(column).FieldName) & String.Format("{0}", row(column)) & Chr(13) + Chr(10)
                End If
            Next
            ' The text box is assigned once, after the whole string is built.
            meditShotInfo.Text = shotinfo

        Else

            ' Disable menu and toolbar items for the file list.
            bbiViewShotSignal.Enabled = False
            bbiRollingCount.Enabled = False
            nbgFileFunctions.Visible = False

            ' A message takes the place of stale shot details when the focused handle is not a
            ' data row.
            meditShotInfo.Text = "(no shot row selected)"

        End If

    End Sub

    Private Sub bbiChangeFolderPath_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiChangeFolderPath.ItemClick
        ' Change the current data folder, added Jan.15,2008

        ChangeCurrentFolder()

    End Sub

    Private Sub bbiRefreshFolderContents_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiRefreshFolderContents.ItemClick
        ' Perform a file list refresh, updating the visible states property for each row to be
        ' equal to the SELECTED property of the associated shot file before refreshing.

        If My.Settings.UpdateSELECTED_Before_Refresh Then
            ' When this setting is on, the shots' SELECTED states are written out first. A False
            ' result stops the refresh, so the list is not reloaded over states that were not
            ' saved.
            Dim ok As Boolean = UpdateStatesSELECTED(Me, GridView1, lcCurrentFolderPath.Text)
            If Not ok Then Exit Sub
        End If
        ' Reloads the file list into data and the grid and updates the MRU list. Delta times are
        ' recalculated afterwards so they reflect the reloaded rows.
        RefreshFileList(Me, data, GridControl1, MRU)

        ' Actually went ahead and added this here.
        CalculateDeltaTimes()
    End Sub

    ''' <summary>
    ''' Runs while the SELECTED checkbox is being edited, before the grid commits the value. e.Value
    ''' already holds the new state.
    ''' </summary>
    Private Sub GridView1_CellValueChanging(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridView1.CellValueChanging
        ' Synchronize changes to the SELECTED field with the data in the table.
        If e.Column.Name = "colSELECTED" Then
            Dim grid As ColumnView = CType(GridControl1.MainView, ColumnView)
            Dim state As Boolean = Convert.ToBoolean(e.Value)
            ' Closes the in-place editor, then writes the new state straight into the focused
            ' DataRow so the table has it at once.
            grid.HideEditor()
            If grid.IsDataRow(grid.FocusedRowHandle) Then
                Dim focusedRow As DataRow = grid.GetDataRow(grid.FocusedRowHandle)
                focusedRow("SELECTED") = state

                'Does the Customer wish to see the Delta Time Updated?
                If GridView1.Tag <> "updating" Then
                    ' No recalculation happens while the grid's Tag reads "updating". Otherwise
                    ' only a row dated at or before DeltaTimeBase starts CalculateDeltaTimes, and
                    ' a later row leaves the delta times as they are.
                    If focusedRow("DATE - TIME") <= DeltaTimeBase Then CalculateDeltaTimes()
                End If

            End If
        End If
    End Sub

#End Region

#Region "Right-Click Pop-Up Menu on Detail Grid Items"
    Private Sub nbiDeviceInfo_LinkPressed(sender As Object, e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiDeviceInfo.LinkPressed
        ' Forwards to the toolbar item, so the navigation link and the toolbar button run the same
        ' click handler.
        bbiDeviceINformation.PerformClick()
    End Sub

    Private Sub nbiCoefficientsInfo_LinkPressed(sender As Object, e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiCoefficientsInfo.LinkPressed
        ' Shows coefficients for the grid's shot in the current folder, then brings the main form
        ' back to the front.
        ShowCoefficients(GridView1, lcCurrentFolderPath.Text, Me)
        Me.Activate()
        Me.BringToFront()
    End Sub
    Private Sub nbiEraseShotFile_LinkPressed(sender As Object, e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiEraseShotFile.LinkPressed
        ' Does nothing unless a data row has focus and the grid has columns, because EraseShotFile
        ' works from the focused shot row.
        If Not GridView1.IsDataRow(GridView1.FocusedRowHandle) Or GridView1.Columns.Count <= 0 Then
            Exit Sub
        End If
        ' Erases the focused shot's file in the current folder and passes data so the table can
        ' follow. The final argument is True here.
        EraseShotFile(GridView1, lcCurrentFolderPath.Text, Me, data, True)
        Me.Activate()
        Me.BringToFront()
    End Sub
    Private Sub nbiEditNotes_LinkPressed(sender As Object, e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiEditNotes.LinkPressed
        ' Forwards to the toolbar's Edit Notes item, so both entry points share one handler.
        bbiEditNotes.PerformClick()
    End Sub

#End Region

#Region "Default Initialization Declarations"

#End Region

End Class
