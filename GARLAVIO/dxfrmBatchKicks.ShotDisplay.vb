' Shows one acoustic shot at a time from the batch grid, lets the user compare it with the shot
' shown before it, and writes changed Data Start, Fluid Kick and Return Time values back to the
' main grid and the shot files. When a row is selected, DisplaySelectedShotBK reads and parses the
' shot file and takes the markers either from the grid (if the row was already modified) or from
' the file. It then calls DisplayShotSignalBK, which filters and plots the signal, and
' UpdateMarkersLabelsBK, which recomputes the return time. If the markers changed, the row is
' flagged MODIFIED and boolDataModified is set. SignalTrace, ShotSampleRate, boolDataModified and
' the row handles kept in the charts' Tag properties are shared by every routine here. Accept
' copies the flagged rows to MainGridView and rewrites their files.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraLayout
Imports System.Math
Imports ChartFX.WinForms
Imports ChartFX.WinForms.Adornments
Imports System.Windows.Forms
Imports System.Data.SqlClient

Imports System.IO
Imports System.Diagnostics

Partial Public Class dxfrmBatchKicks
    Inherits DevExpress.XtraEditors.XtraForm


    ''' <summary>
    ''' Loads the focused batch row's shot into the full chart and the main strip chart. The shot
    ''' shown before it moves to the second strip chart. The only value ever assigned to the result
    ''' is Cancel; paths that exit before that assignment return the default DialogResult.
    ''' </summary>
    Private Function DisplaySelectedShotBK(ByRef GridViewBatch As DevExpress.XtraGrid.Views.Grid.GridView) As System.Windows.Forms.DialogResult

        ' cfxStripChart.Tag holds the row handle of the shot currently plotted, so selecting the
        ' same row again does nothing.
        If cfxStripChart.Tag = GridViewBatch.FocusedRowHandle Then
            Exit Function
        End If

        ' This runs before the new file is read, while SignalTrace and ShotSampleRate still
        ' describe the previous shot. That shot is therefore replotted into the second chart, with
        ' its own grid and marker values.
        If GridViewBatch.IsDataRow(CInt(cfxStripChart.Tag)) Then
            'Display current selected strip chart signal on the second prev/next strip chart
            cfxStripChartOther.Tag = cfxStripChart.Tag

            ' The U.W.I., date and notes come from the previous shot's grid row, not from its file
            ' header.
            Dim nRow As DataRow = GridViewBatch.GetDataRow(CInt(cfxStripChart.Tag))
            Dim strUWI As String = nRow("U.W.I.")
            Dim strDateTime As String = String.Format("{0:yyyy-MMM-dd  HH:mm:ss}", nRow("DATE - TIME"))
            Dim strShotNotes As String = nRow("NOTES")
            If PlotStripChartBK(cfxStripChartOther, SignalTrace, strUWI, strDateTime, strShotNotes, ShotSampleRate) Then
                'Copy Axis X CustomGridLines values from cfxStripChart to cfxStripChartOther
                cfxStripChartOther.AxisX.CustomGridLines(0).Value = cfxStripChart.AxisX.CustomGridLines(0).Value
                cfxStripChartOther.AxisX.CustomGridLines(1).Value = cfxStripChart.AxisX.CustomGridLines(1).Value
                ' The view is centred on the Fluid Kick position, 15/20 = 0.75 axis units each
                ' side, and clamped to 0..30. For example, a kick at 5.0 gives 4.25..5.75, and a
                ' kick at 0.3 gives 0..1.05. The guard avoids dividing by a zero rate.
                If ShotSampleRate > 0 Then
                    cfxStripChartOther.AxisX.SetScrollView(Max(0, SignalTrace.FluidKick / ShotSampleRate - (15 / 20)), Min(30, SignalTrace.FluidKick / ShotSampleRate + (15 / 20)))
                End If
                ' The lower panel is hidden at load and appears once there is a previous shot to
                ' compare.
                SplitContainerControl3.Panel2.Visible = True
            Else
                ' On failure the function exits before the new shot is loaded, so both Tags keep
                ' their old values.
                DevExpress.XtraEditors.XtraMessageBox.Show("Unable to show shot signal!", "An error occurred!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Function
            End If
        End If


        DisplaySelectedShotBK = DialogResult.Cancel
        ' A group row or an empty grid leaves the charts as they are.
        If GridViewBatch.IsDataRow(GridViewBatch.FocusedRowHandle) And GridViewBatch.Columns.Count > 0 Then
            'display selected shot data here
            Dim RowHndl As Integer = GridViewBatch.FocusedRowHandle

            Dim samp As modAnalysisInfo.ShotFileInfo_type
            samp = New modAnalysisInfo.ShotFileInfo_type
            ' The file path is FileFolderPathName joined to the FILE NAME cell by plain
            ' concatenation.
            samp.FileName = FileFolderPathName & GridViewBatch.GetFocusedRowCellValue(GridViewBatch.Columns("FILE NAME"))
            Dim TempFileBytes() As Byte
            Dim sTempFileMsg As String = ""
            ' IsValidFileNRT returns the file bytes and fills sTempFileMsg. Parsing goes ahead
            ' only when the bytes are non-empty and no message was set.
            TempFileBytes = IsValidFileNRT(samp.FileName, sTempFileMsg)

            If TempFileBytes IsNot Nothing Then
                If TempFileBytes.Length > 0 And sTempFileMsg.Length = 0 Then
                    ParseFileBytes(TempFileBytes, samp, True)

                    'show progress form here
                    Dim pf As New dxfrmProgress
                    ' The progress bar is hidden because this load has no counted steps. DoEvents
                    ' and Refresh let the modeless form paint before the slow work starts.
                    pf.lcProgressMessage.Text = "Loading Shot Information..."
                    pf.lcSubMessage.Text = ""
                    pf.pbcShowProgress.Visible = False
                    Application.DoEvents()
                    pf.Refresh()
                    pf.Show(Me)    'shadow form
                    pf.Refresh()
                    Application.DoEvents()

                    ' The header rate is divided by 1000 and rounded to three decimals. For
                    ' example, 7812 becomes 7.812. Every marker position in this file is a sample
                    ' index divided by this value, so it must be set before plotting.
                    ShotSampleRate = Round(Convert.ToSingle(samp.ShotHeader.SampleRate) / 1000.0F, 3)

                    ' A row already flagged MODIFIED keeps the values the user set this session.
                    ' Otherwise the values stored in the file's analysis info are used.
                    If GridViewBatch.GetFocusedRowCellValue(GridViewBatch.Columns("MODIFIED")) = True Then
                        SignalTrace.DataStart = GridViewBatch.GetFocusedRowCellValue(GridViewBatch.Columns("START OF DATA"))
                        SignalTrace.FluidKick = GridViewBatch.GetFocusedRowCellValue(GridViewBatch.Columns("FLUID KICK"))
                        SignalTrace.ReturnTime = GridViewBatch.GetFocusedRowCellValue(GridViewBatch.Columns("RETURN TIME"))
                    Else
                        SignalTrace.DataStart = samp.AnalysisInfo.DataStart
                        SignalTrace.FluidKick = samp.AnalysisInfo.FluidKick
                        SignalTrace.ReturnTime = samp.AnalysisInfo.ReturnTime
                    End If

                    'keep original DataStart/FluidKick
                    Dim OriginaDataStart As Integer = SignalTrace.DataStart
                    ' These snapshots let the code detect whether plotting and
                    ' UpdateMarkersLabelsBK changed the markers, for example by recomputing
                    ' ReturnTime.
                    Dim OriginaFluidKick As Integer = SignalTrace.FluidKick
                    Dim OriginaReturnTime As Double = SignalTrace.ReturnTime

                    DisplayShotSignalBK(samp.DataSamples, pf, samp.ShotHeader)

                    'move updated DataStart/FluidKick to pending batch shot data table
                    If GridViewBatch.GetFocusedRowCellValue(GridViewBatch.Columns("MODIFIED")) = False AndAlso (OriginaDataStart <> SignalTrace.DataStart Or OriginaFluidKick <> SignalTrace.FluidKick Or OriginaReturnTime <> SignalTrace.ReturnTime) Then
                        ' These batch columns are read-only. They are unlocked only for this write
                        ' and locked again right after, so grid editing cannot change them.
                        BatchData.Columns("MODIFIED").ReadOnly = False
                        BatchData.Columns("START OF DATA").ReadOnly = False
                        BatchData.Columns("FLUID KICK").ReadOnly = False
                        BatchData.Columns("RETURN TIME").ReadOnly = False
                        Dim nrow As DataRow = GridViewBatch.GetDataRow(GridViewBatch.FocusedRowHandle)
                        nrow("MODIFIED") = True
                        nrow("START OF DATA") = SignalTrace.DataStart
                        nrow("FLUID KICK") = SignalTrace.FluidKick
                        nrow("RETURN TIME") = SignalTrace.ReturnTime
                        BatchData.Columns("MODIFIED").ReadOnly = True
                        BatchData.Columns("START OF DATA").ReadOnly = True
                        BatchData.Columns("FLUID KICK").ReadOnly = True
                        BatchData.Columns("RETURN TIME").ReadOnly = True

                        'update Return Times Graph
                        UpdateReturnTimesGraph(cfxGraph, GridViewBatch)
                        ' Setting this flag makes Cancel ask for confirmation and makes Accept
                        ' save instead of closing at once.
                        boolDataModified = True
                    End If

                    'synchronize scroll views
                    If cfxStripChartOther.Tag >= 0 Then
                        'sync strip charts
                        bbiSynchronize.PerformClick()
                    Else
                        ' A second-chart Tag of 0 or more means a previous shot is displayed, so
                        ' the views are aligned through the Synchronize button's handler.
                        ' Otherwise the main strip chart alone is centred on the kick.
                        If ShotSampleRate > 0 Then
                            cfxStripChart.AxisX.SetScrollView(Max(0, SignalTrace.FluidKick / ShotSampleRate - (15 / 20)), Min(30, SignalTrace.FluidKick / ShotSampleRate + (15 / 20)))
                        End If
                    End If

                    ' These Tags are updated only after a successful load. The check at the top of
                    ' this function and the next call's replot into the second chart both depend
                    ' on them.
                    cfxFull.Tag = GridViewBatch.FocusedRowHandle        'save current selected file to the chart
                    cfxStripChart.Tag = GridViewBatch.FocusedRowHandle        'save current selected file to the chart

                    'show a vertical line from shot time to return time over the returntime chart
                    Dim rdx As Integer
                    With cfxGraph
                        For rdx = 0 To .Points.Count - 1
                            If .Points(0, rdx).Tag = cfxStripChart.Tag Then
                                cfxGraph.AxisX.CustomGridLines(0).Value = cfxGraph.Data.X(0, rdx)
                                Exit For
                            End If
                        Next
                    End With

                    ' The progress form is closed and disposed on the success path, then a
                    ' collection is forced to release the parsed sample buffers.
                    pf.Close()
                    pf.Dispose()
                    GC.Collect()
                    Application.DoEvents()
                Else
                    DevExpress.XtraEditors.XtraMessageBox.Show(sTempFileMsg, "Mark Fluid Kicks - Unable to Display!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            Else
                ' A Nothing result from IsValidFileNRT is reported with whatever message it left.
                DevExpress.XtraEditors.XtraMessageBox.Show(sTempFileMsg, "Mark Fluid Kicks - Unable to Display!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If
    End Function

    ''' <summary>
    ''' Builds SignalTrace from the raw samples, plots the full chart and the main strip chart, and
    ''' then repositions the markers. If filtering fails, nothing is plotted and the filter's own
    ''' message is shown.
    ''' </summary>
    Private Sub DisplayShotSignalBK(ByVal DataSamples() As Integer, ByVal pf As dxfrmProgress, ByVal ShotHeader As modAcousticShot.ShotHeader_Type)
        Dim sErrMsg As String = ""
        pf.lcProgressMessage.Text = String.Format("Preparing data...")
        pf.Refresh()
        Application.DoEvents()

        'prepare Filtered_Data array and SignalTrace
        If GetAcousticSignalBK(DataSamples, ShotSampleRate, SignalTrace, sErrMsg, pf) Then
            pf.lcProgressMessage.Text = String.Format("Plotting charts...")
            Application.DoEvents()

            ' The two plots are joined with And rather than AndAlso, so the strip chart is plotted
            ' even when the full chart fails. Either failure shows the same generic message.
            If PlotFullChartBK(cfxFull, SignalTrace, ShotHeader.Well.Name, ShotHeader.Well.UWI, "", ShotSampleRate) And PlotStripChartBK(cfxStripChart, SignalTrace, String.Format("{0:yyyy-MMM-dd  HH:mm:ss}", ShotHeader.Time.DateTime), ShotHeader.DataHeader.Notes, "", ShotSampleRate) Then
                pf.lcProgressMessage.Text = String.Format("Complete!")
                pf.Refresh()
                Application.DoEvents()

                ' This runs after both plots, so the markers and labels follow the newly loaded
                ' SignalTrace. It also recomputes ReturnTime, which the caller compares with its
                ' snapshot.
                UpdateMarkersLabelsBK()
                'check viewing
                cfxFull.Series(0).Visible = ceditViewRawSignal.Checked          'series Raw
                ' The current checkbox states are re-applied to the freshly plotted series on all
                ' three charts. The CheckedChanged handlers only react to later toggles.
                cfxStripChart.Series(0).Visible = ceditViewRawSignal.Checked    'series Raw
                cfxStripChartOther.Series(0).Visible = ceditViewRawSignal.Checked    'series Raw
                cfxFull.Series(1).Visible = ceditViewFluidKickFilter.Checked          'series Fluid Kick
                cfxStripChart.Series(1).Visible = ceditViewFluidKickFilter.Checked    'series Fluid Kick
                cfxStripChartOther.Series(1).Visible = ceditViewFluidKickFilter.Checked    'series Fluid Kick
                cfxFull.Series(2).Visible = ceditViewAveragedData.Checked             'series Averaged Data
                cfxStripChart.Series(2).Visible = ceditViewAveragedData.Checked       'series Averaged Data
                cfxStripChartOther.Series(2).Visible = ceditViewAveragedData.Checked       'series Averaged Data

                'check antialiasing
                cfxFull.Antialiasing = ceditAntiAliasing.Checked
                ' Antialiasing follows the same checkbox on every chart.
                cfxStripChart.Antialiasing = ceditAntiAliasing.Checked
                cfxStripChartOther.Antialiasing = ceditAntiAliasing.Checked
            Else
                DevExpress.XtraEditors.XtraMessageBox.Show("Unable to show shot signal!", "An error occurred!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        Else
            DevExpress.XtraEditors.XtraMessageBox.Show(sErrMsg, "An error occurred!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Finds grid lines by their Text, not by index, and moves them to the sample position divided
    ''' by ShotSampleRate. For example, DataStart 1500 at rate 1000 gives 1.5. The second strip
    ''' chart is not touched here.
    ''' </summary>
    Private Sub UpdateMarkersLabelsBK()
        Dim cgrd As CustomGridLine

        With cfxFull
            For Each cgrd In .AxisX.CustomGridLines
                If cgrd.Text = "Data Start" Then
                    cgrd.Value = SignalTrace.DataStart / ShotSampleRate
                ElseIf cgrd.Text = "Fluid Kick" Then
                    cgrd.Value = SignalTrace.FluidKick / ShotSampleRate
                End If
            Next
        End With

        With cfxStripChart
            For Each cgrd In .AxisX.CustomGridLines
                Select Case cgrd.Text
                    Case "Data Start"
                        cgrd.Value = SignalTrace.DataStart / ShotSampleRate
                    Case "Fluid Kick"
                        cgrd.Value = SignalTrace.FluidKick / ShotSampleRate
                End Select
            Next
        End With

        ' The format 0.0### shows one to four decimals, so 2 prints as "2.0" and 1.23456 prints as
        ' "1.2346".
        lcStartTime.Text = "Data Start @ " & String.Format("{0:0.0###}", SignalTrace.DataStart / ShotSampleRate)
        lcKickTime.Text = "Fluid Kick @ " & String.Format("{0:0.0###}", SignalTrace.FluidKick / ShotSampleRate)
        ' ReturnTime is recomputed only when the kick comes after the start. Otherwise the label
        ' shows zero but SignalTrace.ReturnTime keeps its previous value.
        If SignalTrace.FluidKick > SignalTrace.DataStart Then
            SignalTrace.ReturnTime = CalcReturnTime(SignalTrace.DataStart, SignalTrace.FluidKick, ShotSampleRate)
            lcReturnTime.Text = "Return Time = " & String.Format("{0:0.0###}", SignalTrace.ReturnTime) & " second(s)"
        Else
            lcReturnTime.Text = "Return Time = 0.0 second(s)"
        End If
    End Sub

    ''' <summary>
    ''' A plain left click on the full chart, with no modifier keys, recentres the main strip chart
    ''' on the clicked X value and keeps the current view width. Only the listed hit types respond.
    ''' </summary>
    Private Sub cfxFull_MouseClick(ByVal sender As System.Object, ByVal e As ChartFX.WinForms.HitTestEventArgs) Handles cfxFull.MouseClick
        If Not My.Computer.Keyboard.AltKeyDown And _
            Not My.Computer.Keyboard.ShiftKeyDown And _
            Not My.Computer.Keyboard.CtrlKeyDown And e.Button = System.Windows.Forms.MouseButtons.Left Then
            Dim CurrentTime As Double = cfxFull.AxisX.PixelToValue(e.X)
            Select Case e.HitType
                Case CType(2, HitType) To CType(7, HitType), CType(15, HitType)
                    Dim vMax As Double
                    Dim vMin As Double
                    cfxStripChart.AxisX.GetScrollView(vMin, vMax)
                    Dim NewMin As Double
                    Dim NewMax As Double
                    ' Near the left edge the window is pinned at 0 and keeps its width. For
                    ' example, with a view of 4..6 (width 2), a click at 0.5 gives 0..2 and a
                    ' click at 10 gives 9..11. The right edge is not clamped.
                    If CurrentTime - ((vMax - vMin) / 2) < 0 Then
                        NewMin = 0
                        NewMax = 0 + (vMax - vMin)
                    Else
                        NewMin = CurrentTime - ((vMax - vMin) / 2)
                        NewMax = CurrentTime + ((vMax - vMin) / 2)
                    End If
                    cfxStripChart.AxisX.SetScrollView(NewMin, NewMax)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' When changes exist, the form stays open if the user answers No. Either way, the form is
    ''' hidden rather than closed, and the caller reads DialogResult.
    ''' </summary>
    Private Sub bbiCancel_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiCancel.ItemClick
        If boolDataModified = True Then
            Dim response As DialogResult
            response = XtraMessageBox.Show("Are you sure you wish to Cancel and lose all changes?", "Mark Fluid Kicks", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If response = System.Windows.Forms.DialogResult.Yes Then
                Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
                Me.Hide()
            End If
        Else
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Hide()
        End If
    End Sub

    ''' <summary>
    ''' With nothing modified the form returns OK straight away. Otherwise every flagged batch row
    ''' is written to MainGridView and to its shot file, with progress shown and an option to abort.
    ''' </summary>
    Private Sub bbiAccept_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiAccept.ItemClick
        If Not boolDataModified Then
            'Exit here
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Hide()
            Exit Sub
        End If

        ' The progress maximum is the data row count, and the position is set to the loop index
        ' plus one, so it reaches the maximum on the last row.
        Dim intShots As Integer = GridViewBatch.DataRowCount
        Dim dxpf As New dxfrmProgress
        With dxpf
            .sbtnAbort.Visible = True
            .picWait.Image = My.Resources.wormcogs
            .lcProgressMessage.Text = "Saving changes for modified shots..."
            .lcSubMessage.Text = ""
            .pbcShowProgress.Properties.Minimum = 0
            .pbcShowProgress.Properties.Maximum = intShots
            .pbcShowProgress.Position = 0
            Application.DoEvents()
            .Show(Me)    'shadow form
            .Refresh()
            Application.DoEvents()

        End With

        'save all file changes(include signals if needed)
        Dim _elapse As Stopwatch
        _elapse = New Stopwatch

        With _elapse
            .Reset()
            .Start()
        End With

        Dim recs As UInt16 = 0
        Dim dtsnow As DateTime = Now
        Dim drow, drowMain As DataRow
        Dim introwbatch, introwmain As Integer

        ' Loop indexes are used directly as row handles. Any non-data handle is skipped before the
        ' counter is advanced.
        For introwbatch = 0 To GridViewBatch.DataRowCount - 1
            If Not GridViewBatch.IsDataRow(introwbatch) Then
                Continue For
            End If

            drow = GridViewBatch.GetDataRow(introwbatch)
            recs += 1

            ' The GRID ROW cell holds the row's handle in MainGridView, which is how each batch
            ' row finds its main row. The three count columns are reset to 0 and the file is
            ' reprocessed with the new markers and the main row's SELECTED value.
            If drow("MODIFIED") = True Then
                introwmain = CInt(drow("GRID ROW"))
                drowMain = MainGridView.GetDataRow(introwmain)

                drowMain("START OF DATA") = drow("START OF DATA")
                drowMain("FLUID KICK") = drow("FLUID KICK")
                drowMain("RETURN TIME (seconds)") = drow("RETURN TIME")
                drowMain("FIXED CALLIPER COUNT") = 0 'until defined
                drowMain("ROLLING CALLIPER COUNT") = 0 'until defined
                drowMain("ACOUSTIC VELOCITY COUNT") = 0 'until defined

                'reprocess/update shot data at each shot file
                UpdateShotDataBK(FileFolderPathName & drow("FILE NAME"), drow("START OF DATA"), drow("FLUID KICK"), drow("RETURN TIME"), drowMain("SELECTED"))
            End If

            'show progress here
            dxpf.lcProgressMessage.Text = String.Format("Saving changes: {0}... {1:###,##0} of {2:###,##0}", drow("DATE - TIME"), recs, intShots)
            ' Integer division turns milliseconds into whole seconds, so 2500 ms shows as 2.
            dxpf.lcSubMessage.Text = String.Format("Elapsed time: {0:###,##0} second(s)", _elapse.ElapsedMilliseconds \ 1000)
            dxpf.pbcShowProgress.Position = (introwbatch + 1)
            Application.DoEvents()

            ' Abort is checked only after the current row has been saved. Rows already written
            ' stay written, and the form still returns OK.
            If dxpf.boolAbort Then Exit For
        Next
        With _elapse
            .Stop()
        End With

        With dxpf
            .Close()
            .Dispose()
        End With
        GC.Collect()

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Hide()
    End Sub


    ''' <summary>
    ''' A toggle applies only while the form is enabled. A state set while it is disabled is picked
    ''' up by DisplayShotSignalBK at the next plot.
    ''' </summary>
    Private Sub ceditViewRawSignal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ceditViewRawSignal.CheckedChanged
        With cfxFull
            If Me.Enabled Then
                .Series(0).Visible = ceditViewRawSignal.Checked            'series Raw
            End If
        End With
        With cfxStripChart
            If Me.Enabled Then
                .Series(0).Visible = ceditViewRawSignal.Checked            'series Raw
            End If
        End With
        With cfxStripChartOther
            If Me.Enabled Then
                .Series(0).Visible = ceditViewRawSignal.Checked            'series Raw
            End If
        End With
    End Sub


    ''' <summary>
    ''' Same rule as the raw-signal toggle, applied to series 1 on all three charts.
    ''' </summary>
    Private Sub ceditViewFluidKickFilter_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ceditViewFluidKickFilter.CheckedChanged
        With cfxFull
            If Me.Enabled Then
                .Series(1).Visible = ceditViewFluidKickFilter.Checked      'series Fluid Kick
            End If
        End With
        With cfxStripChart
            If Me.Enabled Then
                .Series(1).Visible = ceditViewFluidKickFilter.Checked      'series Fluid Kick
            End If
        End With
        With cfxStripChartOther
            If Me.Enabled Then
                .Series(1).Visible = ceditViewFluidKickFilter.Checked      'series Fluid Kick
            End If
        End With
    End Sub

    ''' <summary>
    ''' Same rule again, applied to series 2 on all three charts.
    ''' </summary>
    Private Sub ceditViewAveragedData_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ceditViewAveragedData.CheckedChanged
        With cfxFull
            If Me.Enabled Then
                .Series(2).Visible = ceditViewAveragedData.Checked         'series Averaged Data
            End If
        End With
        With cfxStripChart
            If Me.Enabled Then
                .Series(2).Visible = ceditViewAveragedData.Checked         'series Averaged Data
            End If
        End With
        With cfxStripChartOther
            If Me.Enabled Then
                .Series(2).Visible = ceditViewAveragedData.Checked         'series Averaged Data
            End If
        End With
    End Sub

#Region "Load Settings"
    ' \\|// Events \\|//
#Region "Events"
    ''' <summary>
    ''' Sets the caption, restores the saved options, then builds and fills the batch grid and its
    ''' graph before selecting the first row.
    ''' </summary>
    Private Sub dxfrmBatchKicks_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' /||\ Check Formatting \||/
        Dim strAssemblyName As String
        ' The assembly title is preferred, and the assembly name without extension is used when
        ' the title is empty.
        If My.Application.Info.Title <> "" Then
            strAssemblyName = My.Application.Info.Title
        Else
            strAssemblyName = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        Me.Text = String.Format("{0} - Mark Fluid Kicks", strAssemblyName)

        ' /||\ Load Settings \||/
        Dim ApplicationSettings = My.Settings

        'BatchFluidKicks Settings
        ceditViewRawSignal.Checked = ApplicationSettings.BatchKicks_ShowRawSignal
        ' These assignments can raise the CheckedChanged handlers above, which act only if the
        ' form is enabled.
        ceditViewFluidKickFilter.Checked = ApplicationSettings.BatchKicks_ShowFluidKickTrace
        ceditViewAveragedData.Checked = ApplicationSettings.BatchKicks_ShowAGData
        ceditStartDataTrace.Checked = ApplicationSettings.BatchKicks_ShowStartOfDataTrace
        ceditAntiAliasing.Checked = ApplicationSettings.BatchKicks_AntiAliasing

        'show Data Grid or Options (docked)Panels
        Select Case ApplicationSettings.BatchKicks_OptionsPanel
            ' Only the exact strings "Visible" and "Hidden" are recognised. Any other saved value,
            ' including an empty one, gives AutoHide.
            Case "Visible"
                Me.dpOptions.Visibility = DevExpress.XtraBars.Docking.DockVisibility.Visible
                Me.bciShowOptionsPanel.Checked = True
            Case "Hidden"
                Me.dpOptions.Visibility = DevExpress.XtraBars.Docking.DockVisibility.Hidden
                Me.bciHideOptionsPanel.Checked = True
            Case Else
                Me.dpOptions.Visibility = DevExpress.XtraBars.Docking.DockVisibility.AutoHide
                Me.bciAutoHideOptionsPanel.Checked = True
        End Select

        Select Case ApplicationSettings.BatchKicks_DataGridPanel
            Case "Visible"
                Me.dpGrid.Visibility = DevExpress.XtraBars.Docking.DockVisibility.Visible
                Me.bciShowDataGridPanel.Checked = True
            Case "Hidden"
                Me.dpGrid.Visibility = DevExpress.XtraBars.Docking.DockVisibility.Hidden
                Me.bciHideDataGridPanel.Checked = True
            Case Else
                Me.dpGrid.Visibility = DevExpress.XtraBars.Docking.DockVisibility.AutoHide
                Me.bciAutoHideDataGridPanel.Checked = True
        End Select

        'hide lower chart panel
        SplitContainerControl3.Panel2.Visible = False

        ' The order matters: BatchData is cleared after InitData and before the columns are built
        ' and PopulateGrid fills it. The return-times graph is then drawn from the populated grid.
        InitData()
        BatchData.Clear()

        InitGridColumns()
        PopulateGrid()
        UpdateReturnTimesGraph(cfxGraph, GridViewBatch)

        ' After moving to the first row, a single-row grid disables both Previous and Next.
        With GridViewBatch
            .MoveFirst()
            If .IsFirstRow Then
                bbiMovePrevious.Enabled = False
            Else
                bbiMovePrevious.Enabled = True
            End If
            If .IsLastRow Then
                bbiMoveNext.Enabled = False
            Else
                bbiMoveNext.Enabled = True
            End If
        End With
    End Sub

    ''' <summary>
    ''' Adapts the shared marking help form to this mode by hiding the pages for other modes,
    ''' retitling two pages, and replacing or extending their text. The form is shown modally, then
    ''' disposed, and this form is brought back to the front.
    ''' </summary>
    Private Sub bbiHelp_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiHelp.ItemClick
        Dim dxfrmHelp As New dxfrmMarkingHelp
        dxfrmHelp.xtpTenSpacing.PageVisible = False
        dxfrmHelp.xtpTenSpacing.PageVisible = False
        dxfrmHelp.xtpUntethered.PageVisible = False
        dxfrmHelp.xtpDataStart.Text = "Mode: Starts and Kicks"
        dxfrmHelp.meditPickDataStart.Text = "Clicking only the LEFT mouse button on the strip chart will mark the Start-of-Data at that location." & vbCrLf & vbCrLf & _
            "Clicking only the RIGHT mouse button on the strip chart will mark the Fluid Kick at that location." & vbCrLf & vbCrLf & _
            "SHIFT+Click (LEFT/RIGHT) i.e. pressing down the CTRL key, on the keyboard, and clicking the LEFT/RIGHT mouse buttons on the strip chart, will allow you to position the strip chart at the Start-of-Data and Fluid Kick locations, respectively." & vbCrLf & vbCrLf & _
            "ALT+Click (LEFT/RIGHT) i.e. pressing down the ALT key, on the keyboard, and clicking the LEFT/RIGHT mouse buttons on the strip chart, will allow you to scroll through the shots the same way as using the Previous/Next buttons at the bottom of the window." & vbCrLf & vbCrLf
        dxfrmHelp.xtpFluidKick.Text = "Mode: Fluid Kicks only"
        ' The ALT+Click text is appended to the Fluid Kick page's existing text, while the Data
        ' Start page's text is replaced entirely.
        dxfrmHelp.meditPickFluidKick.Text &= vbCrLf & vbCrLf & _
            "ALT+Click (LEFT/RIGHT) i.e. pressing down the ALT key, on the keyboard, and clicking the LEFT/RIGHT mouse buttons on the strip chart, will allow you to scroll through the shots the same way as using the Previous/Next buttons at the bottom of the window." & vbCrLf & vbCrLf

        dxfrmHelp.ShowDialog(Me)
        dxfrmHelp.Close()
        dxfrmHelp.Dispose()
        GC.Collect()
        Me.Activate()
        Me.BringToFront()
    End Sub

#End Region
#End Region

End Class
