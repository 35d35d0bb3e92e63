' Hosts a dialog where the user reviews one acoustic shot and places its fluid-kick marker, either
' by clicking the strip chart or by running an automatic detector. The constructor turns paired
' calliper sample indexes into spacing records. DisplayShotSignal then fills SignalTrace through
' modViewSignals, plots a full-length chart and a zoomable strip chart, and calls
' UpdateMarkersLabels to position the marker grid lines. Every change to FluidKick recomputes the
' return time and the fixed calliper count, zeroes the other count results and empties the spacing
' list before the markers are refreshed. Accept and Cancel only set DialogResult and hide the
' form, so the caller can read SignalTrace afterwards; printing renders the strip chart as paged
' time strips through a PrintDocument.
Imports System.IO
Imports DevExpress.XtraEditors
Imports DevExpress.XtraReports.UI

Public Class dxfrmWiz_PickKick
    Private StartupForm As Form

    ''' <summary>
    ''' These text fields are not set anywhere in this class. The pressure text is used by
    ''' DisplayShotSignal, the re-plot after a filter change reads the well name, UWI, date, notes
    ''' and pressure, and PrintPage prints the UWI, date and pressure.
    ''' </summary>
    Friend strWellName As String
    Friend strUWI As String
    Friend strShotDateTime As String
    Friend strPressure As String
    Friend strNotes As String
    ''' <summary>
    ''' Working copy of the shot, filled by GetAcousticSignal in DisplayShotSignal. Every marker,
    ''' count and chart method here reads or writes it, and it still holds the edited fluid kick
    ''' after the dialog is hidden.
    ''' </summary>
    Friend SignalTrace As modViewSignals.structAcousticSignal = Nothing
    ''' <summary>
    ''' Samples per second. Dividing a sample index by it gives the seconds used on both chart X
    ''' axes, and multiplying a clicked time by it converts back to a sample index.
    ''' </summary>
    Friend ShotSampleRate As Single
    ''' <summary>
    ''' One record per calliper spacing, built in the constructor. Both kick-editing paths empty it
    ''' with ReDim (-1) and set TotalSpacings to zero, so its contents only last until the fluid
    ''' kick is changed.
    ''' </summary>
    Private SpacingsArray() As modRollingCalliperCount.SpacingsArrayStructure
    Private TotalSpacings As Integer = 0
    Private TenCollarSpacing As Integer = 0           ' 10-collar spacing (in samples)

    ''' <summary>
    ''' CalliperPoints is read as flat pairs of sample indexes, start first and end second. When it
    ''' is Nothing, or has fewer than two elements, SpacingsArray stays unallocated and
    ''' TotalSpacings stays 0. InitializeComponent must run first so the designer controls exist
    ''' before any handler touches them.
    ''' </summary>
    Public Sub New(ByVal CalliperPoints() As Integer, ByVal SamplingRate As Single, Optional ByVal MainForm As Form = Nothing)

        InitializeComponent()

        ShotSampleRate = SamplingRate

        If CalliperPoints Is Nothing Then
            TotalSpacings = 0
        Else
            ' Integer division drops an unpaired trailing element: an array of five values gives
            ' two spacings, and the fifth value is ignored.
            TotalSpacings = CalliperPoints.Length \ 2
            If TotalSpacings > 0 Then
                ReDim SpacingsArray(TotalSpacings - 1)
                For X As Integer = 0 To TotalSpacings - 1
                    With SpacingsArray(X)
                        ' UniqueID is one-based while the array is zero-based, so record X carries
                        ' ID X + 1.
                        .UniqueID = X + 1
                        .StartTenCollarSpacing = CalliperPoints(X * 2)                  ' first member = starting 10-collar spacing
                        .EndTenCollarSpacing = CalliperPoints(X * 2 + 1)                ' second member = ending 10-collar spacing
                        ' Seconds are rounded to four decimals. With a rate of 6000, index 1234
                        ' gives 1234 / 6000 = 0.20567, which is stored as 0.2057.
                        .StartAtSeconds = Math.Round(.StartTenCollarSpacing / ShotSampleRate, 4)
                        .EndAtSeconds = Math.Round(.EndTenCollarSpacing / ShotSampleRate, 4)
                    End With
                Next
            End If
        End If

        StartupForm = MainForm

    End Sub

    ''' <summary>
    ''' Builds SignalTrace from the raw samples and draws both charts, reporting each stage on a
    ''' progress form that the caller owns; pf is only updated here, never shown or closed. The full
    ''' chart takes the well name and UWI from ShotHeader, and the strip chart takes its time stamp
    ''' and notes from ShotHeader but its pressure from strPressure, so strPressure should be set
    ''' before this call.
    ''' </summary>
    Friend Sub DisplayShotSignal(ByVal DataSamples() As Integer, ByVal pf As dxfrmProgress, ByVal ShotHeader As modAcousticShot.ShotHeader_Type)

        ' ################################################################################
        '                            DISPLAY SHOT SIGNAL
        ' ################################################################################

        Dim strErr As String = ""
        pf.lcProgressMessage.Text = String.Format("Preparing data...")
        pf.Refresh()
        ' DoEvents lets the progress label repaint before the signal preparation blocks the UI
        ' thread.
        Application.DoEvents()

        ' When GetAcousticSignal returns False, strErr is shown and the method returns without
        ' plotting.
        If modViewSignals.GetAcousticSignal(DataSamples, ShotSampleRate, SignalTrace, strErr, pf) Then

            pf.lcProgressMessage.Text = String.Format("Plotting charts...")
            Application.DoEvents()

            ' VB's And evaluates both operands, so PlotStripChart runs even when PlotFullChart
            ' returns False. The success branch is taken only when both calls return True.
            If modViewSignals.PlotFullChart(cfxFull, SignalTrace, ShotHeader.Well.Name, ShotHeader.Well.UWI, "", ShotSampleRate) And modViewSignals.PlotStripChart(cfxStripChart, SignalTrace, String.Format("{0:yyyy-MMM-dd  HH:mm:ss}", ShotHeader.Time.DateTime), ShotHeader.DataHeader.Notes, "S2S Gauge Pressure = " & strPressure, ShotSampleRate) Then

                pf.lcProgressMessage.Text = String.Format("Complete!")
                pf.Refresh()
                Application.DoEvents()

                ' The markers are placed only after a successful GetAcousticSignal, because they
                ' read the DataStart, FluidKick and spacing values it stored in SignalTrace.
                UpdateMarkersLabels()

                ' show both charts and set their display setting per the checkboxes
                cfxFull.Series(0).Visible = ceditViewRawSignal.Checked
                cfxStripChart.Series(0).Visible = ceditViewRawSignal.Checked

                ' Series indexes 0 to 5 map one to one to the six view check boxes on both charts.
                ' The CheckedChanged handlers use the same mapping, so a new series has to be
                ' wired in both places.
                cfxFull.Series(1).Visible = ceditViewFluidKickFilter.Checked
                cfxStripChart.Series(1).Visible = ceditViewFluidKickFilter.Checked

                cfxFull.Series(2).Visible = ceditViewAveragedData.Checked
                cfxStripChart.Series(2).Visible = ceditViewAveragedData.Checked

                cfxFull.Series(3).Visible = ceditViewCollarFilter.Checked
                cfxStripChart.Series(3).Visible = ceditViewCollarFilter.Checked

                cfxFull.Series(4).Visible = ceditPeaksOnlyData.Checked
                cfxStripChart.Series(4).Visible = ceditPeaksOnlyData.Checked

                cfxFull.Series(5).Visible = ceditViewStartDataTrace.Checked
                cfxStripChart.Series(5).Visible = ceditViewStartDataTrace.Checked

            Else
                XtraMessageBox.Show("Unable to show shot signal!", "An error occurred!" _
                                    , MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        Else
            XtraMessageBox.Show(strErr, "An error occurred!" _
                                , MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Finds grid lines by their text and moves them to the sample positions held in SignalTrace,
    ''' converted to seconds. It then refreshes the return-time label, the fixed calliper count and
    ''' the shaded spacing section. Because lines are matched by Text, a line whose text is
    ''' rewritten here, the Event line, has to keep its "Event" prefix so it is found on the next
    ''' call.
    ''' </summary>
    Private Sub UpdateMarkersLabels()
        ' Update the labels on both charts for the 5 default markers:  DataStart, FluidKick, Event, Start10CollarSpacing and End10CollarSpacing
        Dim GridLine As ChartFX.WinForms.CustomGridLine
        With cfxFull
            ' On the full chart only the Data Start, Fluid Kick and Event lines are handled; no
            ' ten-collar tick lines are positioned here.
            For Each GridLine In .AxisX.CustomGridLines
                If GridLine.Text = "Data Start" Then
                    GridLine.Value = SignalTrace.DataStart / ShotSampleRate
                ElseIf GridLine.Text = "Fluid Kick" Then
                    GridLine.Value = SignalTrace.FluidKick / ShotSampleRate
                ElseIf Strings.Left(GridLine.Text, 5) = "Event" Then
                    ' The Event line is hidden when the event-based count is zero or negative.
                    ' Both kick-editing paths reset that count to zero, so any kick change hides
                    ' the line.
                    If SignalTrace.EventBasedJointCount <= 0 Then
                        GridLine.ShowText = False
                        GridLine.ShowLine = False
                    Else
                        ' The rewritten text still starts with "Event", so the prefix test matches
                        ' it again next time. The joint count is shown with one decimal, for
                        ' example 12.34 appears as 12.3.
                        GridLine.Text = String.Format("Event [{0}] @ {1:n1} joint(s)", SignalTrace.EventName, SignalTrace.EventJointCount)
                        GridLine.Value = SignalTrace.EventLocation / ShotSampleRate
                        GridLine.ShowText = True
                        GridLine.ShowLine = True
                    End If
                End If
            Next
        End With

        With cfxStripChart
            For Each GridLine In .AxisX.CustomGridLines
                ' Strip-chart lines labelled "0" to "10" mark ten equal steps across the calliper
                ' spacing. They are shown only when the spacing's start and end indexes differ;
                ' otherwise both the line and its text are hidden.
                Select Case GridLine.Text
                    Case "Data Start"
                        GridLine.Value = SignalTrace.DataStart / ShotSampleRate
                    Case "Fluid Kick"
                        GridLine.Value = SignalTrace.FluidKick / ShotSampleRate
                    Case "0"
                        If SignalTrace.StartTenCollarSpacing <> SignalTrace.EndTenCollarSpacing Then
                            GridLine.Value = SignalTrace.StartTenCollarSpacing / ShotSampleRate
                            GridLine.ShowLine = True
                            GridLine.ShowText = True
                        Else
                            GridLine.ShowLine = False
                            GridLine.ShowText = False
                        End If
                    Case "10"
                        If SignalTrace.StartTenCollarSpacing <> SignalTrace.EndTenCollarSpacing Then
                            GridLine.Value = SignalTrace.EndTenCollarSpacing / ShotSampleRate
                            GridLine.ShowLine = True
                            GridLine.ShowText = True
                        Else
                            GridLine.ShowLine = False
                            GridLine.ShowText = False
                        End If
                    Case "1", "2", "3", "4", "5", "6", "7", "8", "9"
                        If SignalTrace.StartTenCollarSpacing <> SignalTrace.EndTenCollarSpacing Then
                            ' Tick n sits n tenths of the way from start to end. With start 12000,
                            ' end 18000 and a rate of 6000, tick "3" is placed at (12000 + 6000 /
                            ' 10 * 3) / 6000 = 2.3 seconds.
                            GridLine.Value = (SignalTrace.StartTenCollarSpacing + (SignalTrace.EndTenCollarSpacing - SignalTrace.StartTenCollarSpacing) / 10 * Convert.ToDouble(GridLine.Text)) / ShotSampleRate
                            GridLine.ShowLine = True
                            GridLine.ShowText = True
                        Else
                            GridLine.ShowLine = False
                            GridLine.ShowText = False
                        End If
                    Case Else
                        If Strings.Left(GridLine.Text, 5) = "Event" Then
                            If SignalTrace.EventBasedJointCount <= 0 Then
                                GridLine.ShowText = False
                                GridLine.ShowLine = False
                            Else
                                GridLine.Text = String.Format("Event [{0}] @ {1:n1} joint(s)", SignalTrace.EventName, SignalTrace.EventJointCount)
                                GridLine.Value = SignalTrace.EventLocation / ShotSampleRate
                                GridLine.ShowText = True
                                GridLine.ShowLine = True
                            End If
                        End If
                End Select
            Next
        End With

        ' Return time is recomputed only when the kick comes after the data start. Otherwise the
        ' label shows zero, while SignalTrace.ReturnTime keeps the value it already had.
        If SignalTrace.FluidKick > SignalTrace.DataStart Then
            SignalTrace.ReturnTime = modCommonFunctions.CalcReturnTime(SignalTrace.DataStart, SignalTrace.FluidKick, ShotSampleRate)
            ' The 0.0### format shows between one and four decimals, so 1.5 prints as 1.5 and
            ' 1.23456 prints as 1.2346.
            lcReturnTime.Text = "Return Time = " + String.Format("{0:0.0###}", SignalTrace.ReturnTime) + " second(s)"
        Else
            lcReturnTime.Text = "Return Time = 0.0 second(s)"
        End If

        If SignalTrace.StartTenCollarSpacing <> SignalTrace.EndTenCollarSpacing Then
            ' Joints from DataStart to FluidKick, scaled at ten collars per spacing. DataStart
            ' 2000, FluidKick 26000 and a 6000-sample spacing give 24000 / 6000 * 10 = 40. The
            ' value is left unchanged when both spacing ends are equal, and it is rounded here as
            ' it is in the click and detect paths.
            SignalTrace.FixedCalliperCount = Math.Round(CDbl(SignalTrace.FluidKick - SignalTrace.DataStart) / CDbl(Math.Abs(SignalTrace.EndTenCollarSpacing - SignalTrace.StartTenCollarSpacing)) * 10.0, 3)
        End If

        ' Section 0 on the strip chart shades the spacing from its start to its end in seconds.
        ' When both ends are equal, the section is hidden on both charts.
        If SignalTrace.StartTenCollarSpacing <> SignalTrace.EndTenCollarSpacing Then
            cfxStripChart.AxisX.Sections.Item(0).From = SignalTrace.StartTenCollarSpacing / ShotSampleRate
            cfxStripChart.AxisX.Sections.Item(0).To = SignalTrace.EndTenCollarSpacing / ShotSampleRate
            cfxStripChart.AxisX.Sections.Item(0).Visible = True
        Else
            cfxFull.AxisX.Sections.Item(0).Visible = False
            cfxStripChart.AxisX.Sections.Item(0).Visible = False
        End If

    End Sub

    ''' <summary>
    ''' A plain left click on the full chart recentres the strip chart on the clicked time and keeps
    ''' the strip chart's current window width. Clicks with Alt, Shift or Ctrl held, clicks with any
    ''' other button, and hits outside the listed areas do nothing.
    ''' </summary>
    Private Sub cfxFull_MouseClick(ByVal sender As Object, ByVal e As ChartFX.WinForms.HitTestEventArgs) Handles cfxFull.MouseClick

        If My.Computer.Keyboard.AltKeyDown = True Then Exit Sub
        If My.Computer.Keyboard.ShiftKeyDown = True Then Exit Sub
        If My.Computer.Keyboard.CtrlKeyDown = True Then Exit Sub
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub


        ' The value is in the same seconds scale as the grid lines, whose positions are sample
        ' index / rate.
        Dim NewLocationMS As Double = cfxFull.AxisX.PixelToValue(e.X)

        ' The empty cases continue to the recentring below; any other hit type returns without
        ' changing the view.
        Select Case e.HitType
            Case ChartFX.WinForms.HitType.Grid
            Case ChartFX.WinForms.HitType.Series
            Case ChartFX.WinForms.HitType.LegendBoxItem
            Case ChartFX.WinForms.HitType.Title
            Case ChartFX.WinForms.HitType.Background
            Case ChartFX.WinForms.HitType.Axis
            Case ChartFX.WinForms.HitType.CustomGridLine
            Case Else
                Exit Sub
        End Select

        Dim zMin, zMax As Double
        cfxStripChart.AxisX.GetScrollView(zMin, zMax)
        Dim newMin, newMax As Double

        ' The window keeps its width (zMax - zMin) and is centred on the click, but it is clamped
        ' at zero. With a 1.5 s window, a click at 0.5 s would give a start of -0.25, so the view
        ' becomes 0 to 1.5; a click at 3.0 s gives 2.25 to 3.75.
        If NewLocationMS - (zMax - zMin) / 2 < 0 Then
            newMin = 0
            newMax = 0 + (zMax - zMin)
        Else
            newMin = NewLocationMS - (zMax - zMin) / 2
            newMax = NewLocationMS + (zMax - zMin) / 2
        End If
        cfxStripChart.AxisX.SetScrollView(newMin, newMax)

    End Sub

    ''' <summary>
    ''' Zooms the strip chart's Y axis symmetrically around the middle of its current Min..Max range
    ''' by dividing the half-range by the zoom factor. With Min -1000, Max 1000 and a factor of 4,
    ''' the view becomes -250 to 250. A factor of 1 calls ZoomOff, and a factor of zero or below, or
    ''' a range narrower than 1, changes nothing.
    ''' </summary>
    Private Sub ztbcZoomFactor_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ztbcZoomFactor.EditValueChanged

        If ztbcZoomFactor.Value > 0 And cfxStripChart.AxisY.Max - cfxStripChart.AxisY.Min >= 1 Then

            Dim oldZoomInterval As Double = cfxStripChart.AxisY.Max - cfxStripChart.AxisY.Min
            If ztbcZoomFactor.Value = 1 Then
                cfxStripChart.AxisY.ZoomOff()
            Else
                With cfxStripChart
                    oldZoomInterval = .AxisY.Max - .AxisY.Min
                    .AxisY.Zoom(.AxisY.Min + oldZoomInterval / 2 - (oldZoomInterval / 2) / ztbcZoomFactor.Value, .AxisY.Min + oldZoomInterval / 2 + (oldZoomInterval / 2) / ztbcZoomFactor.Value)
                    .AxisY.Visible = True
                End With
            End If
            ' The label shows the factor rounded to a whole number, so a value of 2.6 displays as
            ' "3 x".
            lcZoomFactor.Text = String.Format("{0:0} x", ztbcZoomFactor.Value)
        End If
    End Sub

    ''' <summary>
    ''' Setting DialogResult ends a modal ShowDialog with Cancel. The form is only hidden, so the
    ''' caller can still read its fields afterwards.
    ''' </summary>
    Private Sub bbiCancel_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiCancel.ItemClick
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Accept saves the zoom factor to settings immediately, while the check-box states are saved
    ''' in FormClosing. The caller gets OK and reads the edited SignalTrace.
    ''' </summary>
    Private Sub bbiAccept_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiAccept.ItemClick
        My.Settings.ViewShot_ZoomFactor = ztbcZoomFactor.Value
        My.Settings.Save()
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Each view check box toggles the same series index on both charts. The Me.Enabled test skips
    ''' the change while the form is disabled, and DisplayShotSignal reapplies all six states after
    ''' plotting.
    ''' </summary>
    Private Sub ceditViewRawSignal_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ceditViewRawSignal.CheckedChanged
        With cfxFull
            If Me.Enabled Then .Series(0).Visible = ceditViewRawSignal.Checked
        End With
        With cfxStripChart
            If Me.Enabled Then .Series(0).Visible = ceditViewRawSignal.Checked
        End With
    End Sub

    Private Sub ceditViewFluidKickFilter_CheckedChanged(sender As Object, e As EventArgs) Handles ceditViewFluidKickFilter.CheckedChanged
        With cfxFull
            If Me.Enabled = True Then .Series(1).Visible = ceditViewFluidKickFilter.Checked
        End With
        With cfxStripChart
            If Me.Enabled = True Then .Series(1).Visible = ceditViewFluidKickFilter.Checked
        End With
    End Sub

    Private Sub ceditViewAveragedData_CheckedChanged(sender As Object, e As EventArgs) Handles ceditViewAveragedData.CheckedChanged
        With cfxFull
            If Me.Enabled = True Then .Series(2).Visible = ceditViewAveragedData.Checked
        End With
        With cfxStripChart
            If Me.Enabled = True Then .Series(2).Visible = ceditViewAveragedData.Checked
        End With
    End Sub

    Private Sub ceditViewCollarFilter_CheckedChanged(sender As Object, e As EventArgs) Handles ceditViewCollarFilter.CheckedChanged
        With cfxFull
            If Me.Enabled = True Then .Series(3).Visible = ceditViewCollarFilter.Checked
        End With
        With cfxStripChart
            If Me.Enabled = True Then .Series(3).Visible = ceditViewCollarFilter.Checked
        End With
    End Sub

    Private Sub ceditPeaksOnlyData_CheckedChanged(sender As Object, e As EventArgs) Handles ceditPeaksOnlyData.CheckedChanged
        With cfxFull
            If Me.Enabled = True Then .Series(4).Visible = ceditPeaksOnlyData.Checked
        End With
        With cfxStripChart
            If Me.Enabled = True Then .Series(4).Visible = ceditPeaksOnlyData.Checked
        End With
    End Sub

    ''' <summary>
    ''' The window title falls back to the assembly name without its extension when the application
    ''' title is empty. The six check boxes are then restored from the same settings that
    ''' FormClosing writes.
    ''' </summary>
    Private Sub dxfrmViewShot_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim AppTitle As String
        If My.Application.Info.Title <> "" Then
            AppTitle = My.Application.Info.Title
        Else
            AppTitle = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        Me.Text = String.Format("{0} - Edit Fluid-Kick", AppTitle)

        With My.Settings
            ceditViewRawSignal.Checked = .ViewShot_ShowRawSignal
            ceditViewFluidKickFilter.Checked = .ViewShot_ShowFluidKickTrace
            ceditViewAveragedData.Checked = .ViewShot_ShowAGData
            ceditViewCollarFilter.Checked = .ViewShot_ShowCFData
            ceditPeaksOnlyData.Checked = .ViewShot_ShowPeaksOnlyData
            ceditViewStartDataTrace.Checked = .ViewShot_ShowStartOfDataTrace
        End With

    End Sub

    ''' <summary>
    ''' Moves the fluid kick to the clicked time and recomputes everything that depends on it. A
    ''' plain left click places the kick exactly where clicked, and a right click pulls it halfway
    ''' back toward the data start. With Ctrl, a backward search runs on the start-kick filtered
    ''' data when Shift is also held, or on the auto-averaged data without Shift; Shift alone
    ''' searches the raw data points.
    ''' </summary>
    Private Sub cfxStripChart_MouseClick(ByVal sender As Object, ByVal e As ChartFX.WinForms.HitTestEventArgs) Handles cfxStripChart.MouseClick

        Dim NewLocationMS As Double = cfxStripChart.AxisX.PixelToValue(e.X)

        Select Case e.HitType
            ' Unlike the full-chart click, any mouse button and any modifier key are accepted
            ' here; the modifiers only choose the search.
            Case ChartFX.WinForms.HitType.Series _
                , ChartFX.WinForms.HitType.LegendBoxItem _
                , ChartFX.WinForms.HitType.Title _
                , ChartFX.WinForms.HitType.Background _
                , ChartFX.WinForms.HitType.Axis _
                , ChartFX.WinForms.HitType.Grid _
                , ChartFX.WinForms.HitType.LegendBox _
                , ChartFX.WinForms.HitType.CustomGridLine

                ' Limit new value to within signal's bounds
                SignalTrace.FluidKick = CInt(Math.Min(Math.Max(0.0, NewLocationMS * ShotSampleRate), CDbl(SignalTrace.TotalDataPoints - 1)))

                ' Use pivot points: when right-clicking, use the average of currentFK and DataStart to set new FK
                If e.Button = System.Windows.Forms.MouseButtons.Right Then _
                    SignalTrace.FluidKick = SignalTrace.FluidKick - (SignalTrace.FluidKick - SignalTrace.DataStart) \ 2

                ' When control is down, ignore mouseclick and find nearest peak in whatever signal is visible
                Dim ProposedFK As Integer = SignalTrace.FluidKick
                ' At this point FluidKick holds the clicked sample, clamped to
                ' 0..TotalDataPoints-1. For a right click, a clicked sample of 30000 with
                ' DataStart 2000 becomes 30000 - 28000 \ 2 = 16000. ActualDS is the lower bound
                ' for the backward searches below.
                Dim ActualDS As Integer = SignalTrace.DataStart
                If My.Computer.Keyboard.CtrlKeyDown = True Then
                    Dim X As Integer
                    If My.Computer.Keyboard.ShiftKeyDown = True Then
                        ' The search walks from the proposed kick back toward DataStart and stops
                        ' at the first sample that is exactly zero or whose previous sample is
                        ' negative. Stopping at DataStart + 1 keeps X - 1 at or above DataStart.
                        ' If no sample qualifies, or the proposed kick is below DataStart + 1, the
                        ' kick stays where it was placed.
                        For X = ProposedFK To ActualDS + 1 Step -1
                            If SignalTrace.StartKickFilteredData(X) = 0.0! Or SignalTrace.StartKickFilteredData(X - 1) < 0.0! Then
                                SignalTrace.FluidKick = X
                                Exit For
                            End If
                        Next
                    Else
                        ' Same zero-or-negative test as above, applied to AutoAveragedData when
                        ' Shift is not held.
                        For X = ProposedFK To ActualDS + 1 Step -1
                            If SignalTrace.AutoAveragedData(X) = 0.0! Or SignalTrace.AutoAveragedData(X - 1) < 0.0! Then
                                SignalTrace.FluidKick = X
                                Exit For
                            End If
                        Next
                    End If
                ElseIf My.Computer.Keyboard.ShiftKeyDown = True Then
                    Dim X As Integer
                    ' With Shift alone, the same backward test runs on the raw DataPoints.
                    For X = ProposedFK To ActualDS + 1 Step -1
                        If SignalTrace.DataPoints(X) = 0.0! Or SignalTrace.DataPoints(X - 1) < 0.0! Then
                            SignalTrace.FluidKick = X
                            Exit For
                        End If
                    Next
                End If

                ' Calculate return time
                If SignalTrace.FluidKick > SignalTrace.DataStart Then
                    ' Unlike UpdateMarkersLabels, this path stores zero in ReturnTime when the
                    ' kick is at or before DataStart, so no return time from an earlier kick
                    ' survives.
                    SignalTrace.ReturnTime = modCommonFunctions.CalcReturnTime(SignalTrace.DataStart, SignalTrace.FluidKick, ShotSampleRate)
                Else
                    SignalTrace.ReturnTime = 0.0!
                End If

                ' Calculate fixed calliper count
                If SignalTrace.StartTenCollarSpacing <> SignalTrace.EndTenCollarSpacing Then
                    SignalTrace.FixedCalliperCount = Math.Round(CDbl(SignalTrace.FluidKick - SignalTrace.DataStart) / CDbl(Math.Abs(SignalTrace.EndTenCollarSpacing - SignalTrace.StartTenCollarSpacing)) * 10.0, 3)
                Else
                    ' The fixed count is zeroed when the spacing ends are equal; otherwise it uses
                    ' the same kick-to-spacing ratio that UpdateMarkersLabels recomputes.
                    SignalTrace.FixedCalliperCount = 0.0!
                End If

                ' clear other count readings; they are now invalid
                SignalTrace.AcousticVelocityCount = 0.0!
                SignalTrace.RollingCalliperCount = 0.0!
                ' PeakBasedCount is the only count rebuilt, by CalcPeakBasedCount from the updated
                ' trace. The other counts are zeroed, and the zero event count makes the next
                ' UpdateMarkersLabels hide the Event line.
                SignalTrace.PeakBasedCount = CalcPeakBasedCount(SignalTrace)
                SignalTrace.EventBasedJointCount = 0.0!
                SignalTrace.AutoDetectedDepthCount = 0.0!
                SignalTrace.AutoDetectedDepthSpacingCoverage = 0.0!
                SignalTrace.AutoDetectedDepthAverageHits = 0.0!
                SignalTrace.AutoDetectedDepthSpreadUniformity = 0.0!
                SignalTrace.AutoDetectedDepthConfidenceLevel = ""

                ' ReDim to -1 leaves an empty array rather than Nothing, so SpacingsArray.Length
                ' reads 0.
                ReDim SpacingsArray(-1)
                TotalSpacings = 0

                ' Update markers and redisplay chart
                UpdateMarkersLabels()

                ' Recentring uses the final kick, which after a right click is the pulled-back
                ' position. It uses the same width-preserving, zero-clamped window as the
                ' full-chart click.
                If e.Button = System.Windows.Forms.MouseButtons.Right Then
                    ' center view after changing fluid kick by using right mouse button
                    NewLocationMS = SignalTrace.FluidKick / ShotSampleRate
                    Dim zMin, zMax As Double
                    cfxStripChart.AxisX.GetScrollView(zMin, zMax)
                    Dim newMin, newMax As Double

                    If NewLocationMS - (zMax - zMin) / 2 < 0 Then
                        newMin = 0
                        newMax = 0 + (zMax - zMin)
                    Else
                        newMin = NewLocationMS - (zMax - zMin) / 2
                        newMax = NewLocationMS + (zMax - zMin) / 2
                    End If
                    cfxStripChart.AxisX.SetScrollView(newMin, newMax)
                End If
        End Select
    End Sub


    ''' <summary>Find closes peak in current signal at specified location (in samples).</summary>
    Private Function FindNearestPeak(ByVal CurrentPosition As Integer) As Integer

        ' A sample counts as a peak when its PeaksOnlyData value is above zero. CurrentPosition is
        ' used directly as an index, so it has to lie within 0..TotalDataPoints-1.
        If SignalTrace.PeaksOnlyData(CurrentPosition) > 0.0! Then
            ' CurrentPosition is already at a peak: nothing to do
            Return CurrentPosition
        End If

        ' look backwards to see if a peak is found (peak before CurrentPosition)
        Dim X As Integer
        Dim PeakBefore As Integer
        Dim FoundBefore As Boolean = False
        ' Scans backward from the sample just before CurrentPosition down to 0 and keeps the
        ' nearest earlier peak.
        For X = CurrentPosition - 1 To 0 Step -1
            If SignalTrace.PeaksOnlyData(X) > 0.0! Then
                PeakBefore = X
                FoundBefore = True
                Exit For
            End If
        Next
        ' look forward for next peak
        Dim PeakAfter As Integer
        Dim FoundAfter As Boolean = False
        ' Scans forward to the last sample and keeps the nearest later peak.
        For X = CurrentPosition + 1 To SignalTrace.TotalDataPoints - 1
            If SignalTrace.PeaksOnlyData(X) > 0.0! Then
                PeakAfter = X
                FoundAfter = True
                Exit For
            End If
        Next
        If FoundBefore = False And FoundAfter = False Then
            ' there's not peak then I can't do anything
            Return CurrentPosition
        End If

        If FoundBefore = True And FoundAfter = False Then Return PeakBefore
        If FoundAfter = True And FoundBefore = False Then Return PeakAfter

        ' if there is another peak to the left and another peak to the right, then select the closest
        If CurrentPosition - PeakBefore < PeakAfter - CurrentPosition Then
            ' The strict less-than test sends ties to the later peak. With peaks at 100 and 140,
            ' position 120 is 20 from each and returns 140, while position 115 returns 100.
            Return PeakBefore
        Else
            Return PeakAfter
        End If

    End Function

    ''' <summary>
    ''' Saves the six check-box states to settings when the form closes; the zoom factor is saved
    ''' only by Accept.
    ''' </summary>
    Private Sub dxfrmViewShot_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        With My.Settings
            .ViewShot_ShowRawSignal = ceditViewRawSignal.Checked
            .ViewShot_ShowFluidKickTrace = ceditViewFluidKickFilter.Checked
            .ViewShot_ShowAGData = ceditViewAveragedData.Checked
            .ViewShot_ShowCFData = ceditViewCollarFilter.Checked
            .ViewShot_ShowPeaksOnlyData = ceditPeaksOnlyData.Checked
            .ViewShot_ShowStartOfDataTrace = ceditViewStartDataTrace.Checked
            .Save()
        End With

    End Sub

    ''' <summary>
    ''' A right double-click on the full chart lets the user pick another collar filter, then
    ''' rebuilds the filtered traces from the raw samples and re-plots both charts. The strip
    ''' chart's scroll window is read first and restored after the re-plot, so the user's view
    ''' survives it.
    ''' </summary>
    Private Sub cfxFull_MouseDoubleClick(ByVal sender As Object, ByVal e As ChartFX.WinForms.HitTestEventArgs) Handles cfxFull.MouseDoubleClick
        ' doubleclick selects the current collar-filtering method used and offers the ability to change to another method

        If e.Button <> MouseButtons.Right Then Exit Sub         ' only act upon right-doubleclick

        Dim zMin, zMax As Double
        cfxStripChart.AxisX.GetScrollView(zMin, zMax)

        ' show frmChooseFilter to allow changing of collar-filtering method, then re-plot everything
        Dim frmCF As New dxfrmChooseFilter
        With frmCF
            ' The chooser opens on the current FilterName. Its selection is written back only when
            ' the result is OK.
            .rgFilterChoice.EditValue = SignalTrace.FilterName
            Dim Result As DialogResult = .ShowDialog(Me)
            If Result = Windows.Forms.DialogResult.OK Then

                Dim pf As New dxfrmProgress
                With pf
                    .lcProgressMessage.Text = "Changing collar display filter..."
                    .lcSubMessage.Text = ""
                    .pbcShowProgress.Visible = False
                    Application.DoEvents()
                    pf.Refresh()

                    .Show(Me)
                    .Refresh()
                    Application.DoEvents()

                    ' FilterName has to be updated before ApplyBandPassFilter, which receives it
                    ' as the filter choice.
                    SignalTrace.FilterName = frmCF.rgFilterChoice.EditValue.ToString()

                    .lcProgressMessage.Text = String.Format("Preparing collar filtered values...")
                    Application.DoEvents()
                    ' Copying the raw samples over AutoAveragedData makes the gaining and
                    ' filtering start from the original signal rather than from already processed
                    ' data. The order matters: copy, gain, band-pass into CollarFilteredData,
                    ' rolling average, then peaks-only data built from the filtered trace.
                    Array.Copy(SignalTrace.DataPoints, 0, SignalTrace.AutoAveragedData, 0, SignalTrace.TotalDataPoints)
                    modViewSignals.RadioKnobGaining(Int16.MaxValue, SignalTrace.AutoAveragedData, SignalTrace.TotalDataPoints, True, True, 0, False, False, False)
                    modViewSignals.ApplyBandPassFilter(SignalTrace.AutoAveragedData, SignalTrace.CollarFilteredData, Int16.MaxValue, SignalTrace.FilterName)

                    .lcProgressMessage.Text = String.Format("Rolling averages...")
                    Application.DoEvents()
                    modViewSignals.RollingAverage(Int16.MaxValue, SignalTrace.CollarFilteredData, SignalTrace.TotalDataPoints)

                    .lcProgressMessage.Text = String.Format("Preparing peaks-only data...")
                    Application.DoEvents()
                    modViewSignals.MakePeaksOnlyData(SignalTrace.CollarFilteredData, SignalTrace.PeaksOnlyData, SignalTrace.TotalDataPoints, False)

                    .lcProgressMessage.Text = String.Format("Re-plotting charts...")
                    Application.DoEvents()
                    ' The date comes from strShotDateTime, which must parse with
                    ' Convert.ToDateTime. The pressure text is passed as in DisplayShotSignal.
                    If modViewSignals.PlotFullChart(cfxFull, SignalTrace, strWellName, strUWI, "", ShotSampleRate) And modViewSignals.PlotStripChart(cfxStripChart, SignalTrace, String.Format("{0:yyyy-MMM-dd  HH:mm:ss}", Convert.ToDateTime(strShotDateTime)), strNotes, "S2S Gauge Pressure = " & strPressure, ShotSampleRate) Then
                        ' Markers are positioned again after the re-plot, and the scroll window
                        ' saved before the chooser opened is then put back.
                        UpdateMarkersLabels()
                        cfxStripChart.AxisX.SetScrollView(zMin, zMax)
                    Else
                        XtraMessageBox.Show("Unable to show shot signal!", "An error occurred!" _
                                            , MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If

                    .Close()
                    .Dispose()
                End With
            End If
            ' The progress form is closed only inside the OK branch, while the filter chooser is
            ' closed and disposed on both outcomes.
            .Close()
            .Dispose()
        End With
        GC.Collect()
        Application.DoEvents()
        ' Activate and BringToFront return focus to this form after the chooser and progress
        ' windows have closed.
        Me.Activate()
        Me.BringToFront()
    End Sub


    Private Sub ceditViewStartDataTrace_CheckedChanged(sender As Object, e As EventArgs) Handles ceditViewStartDataTrace.CheckedChanged
        With cfxFull
            If Me.Enabled = True Then .Series(5).Visible = ceditViewStartDataTrace.Checked
        End With
        With cfxStripChart
            If Me.Enabled = True Then .Series(5).Visible = ceditViewStartDataTrace.Checked
        End With
    End Sub

    ''' <summary>
    ''' Runs one of two automatic kick detectors on this shot, chosen by the dialog's text key
    ''' SKFILTER or AUTOGAINED. Any other key leaves FluidKick unchanged, but the recalculation
    ''' below still runs on OK. After OK, it performs the same return-time, count-clearing and
    ''' marker refresh as a strip-chart click and always recentres the strip view on the kick.
    ''' </summary>
    Private Sub bbiDetectKick_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiDetectKick.ItemClick

        Dim frm As New dxfrmDetectKickOptions
        frm.Text = "Kick Detection Options - This Shot Only!"
        Dim Result As System.Windows.Forms.DialogResult = frm.ShowDialog(Me)
        If Result = Windows.Forms.DialogResult.OK Then

            Select Case frm.rgDetectionMethod.EditValue.ToString
                Case "SKFILTER"
                    ' Both detectors start from DataStart and receive the raw and auto-averaged
                    ' traces. The start-kick path also takes the start-kick filtered trace plus
                    ' the repeat-check and zero-line settings.
                    SignalTrace.FluidKick = DetermineFluidKickViaSKFilter( _
                        SignalTrace.StartKickFilteredData _
                        , SignalTrace.DataStart _
                        , ShotSampleRate _
                        , Convert.ToDouble(frm.seditIgnoreAfterStartSK.EditValue) _
                        , Convert.ToDouble(frm.seditBoundaryAfterStartSK.EditValue) _
                        , Convert.ToDouble(frm.seditPercentOfMaxSK.EditValue) _
                        , frm.chkeditWorkBackwardsSK.Checked _
                        , frm.rgZeroCrossingTypeSK.EditValue _
                        , SignalTrace.DataPoints _
                        , SignalTrace.AutoAveragedData _
                        , SignalTrace.TotalDataPoints _
                        , frm.seditZeroLineElevationPercentage.EditValue _
                        , frm.seditMaxSignalToleranceSK.EditValue _
                        , frm.ceditCheckForRepeats.Checked _
                        , frm.seditRepeatSearchRadiusSecondsSK.EditValue _
                        , frm.seditRepeatSensitivitySK.EditValue _
                        , frm.seditLookAheadSK.EditValue _
                        )
                Case "AUTOGAINED"
                    SignalTrace.FluidKick = DetermineFluidKickViaAutogainedData( _
                        SignalTrace.DataStart _
                        , ShotSampleRate _
                        , Convert.ToDouble(frm.seditIgnoreAfterStartAG.EditValue) _
                        , Convert.ToDouble(frm.seditBoundaryAfterStartAG.EditValue) _
                        , Convert.ToDouble(frm.seditPercentofMaxAG.EditValue) _
                        , frm.chkditWorkBackwardsAG.Checked _
                        , frm.rgZeroCrossingTypeAG.EditValue _
                        , SignalTrace.DataPoints _
                        , SignalTrace.AutoAveragedData _
                        , SignalTrace.TotalDataPoints _
                        , Convert.ToInt16(frm.seditMultipleAG.EditValue) _
                        , Convert.ToDouble(frm.seditSignificantPeakPercentAG.EditValue) _
                        , Convert.ToDouble(frm.seditLookAheadAG.EditValue) _
                        )
            End Select

            ' Calculate return time
            If SignalTrace.FluidKick > SignalTrace.DataStart Then
                SignalTrace.ReturnTime = modCommonFunctions.CalcReturnTime(SignalTrace.DataStart, SignalTrace.FluidKick, ShotSampleRate)
            Else
                SignalTrace.ReturnTime = 0.0!
            End If

            ' Calculate fixed calliper count
            If SignalTrace.StartTenCollarSpacing <> SignalTrace.EndTenCollarSpacing Then
                SignalTrace.FixedCalliperCount = Math.Round(CDbl(SignalTrace.FluidKick - SignalTrace.DataStart) / CDbl(Math.Abs(SignalTrace.EndTenCollarSpacing - SignalTrace.StartTenCollarSpacing)) * 10.0, 3)
            Else
                SignalTrace.FixedCalliperCount = 0.0!
            End If

            ' clear other count readings; they are now invalid
            SignalTrace.AcousticVelocityCount = 0.0!
            SignalTrace.RollingCalliperCount = 0.0!
            SignalTrace.PeakBasedCount = CalcPeakBasedCount(SignalTrace)
            SignalTrace.EventBasedJointCount = 0.0!
            SignalTrace.AutoDetectedDepthCount = 0.0!
            SignalTrace.AutoDetectedDepthSpacingCoverage = 0.0!
            SignalTrace.AutoDetectedDepthAverageHits = 0.0!
            SignalTrace.AutoDetectedDepthSpreadUniformity = 0.0!
            SignalTrace.AutoDetectedDepthConfidenceLevel = ""

            ReDim SpacingsArray(-1)
            TotalSpacings = 0

            ' Update markers and redisplay chart
            UpdateMarkersLabels()

            ' center view on the new fluid kick
            Dim NewLocation As Double = SignalTrace.FluidKick / ShotSampleRate
            Dim zMin, zMax As Double
            cfxStripChart.AxisX.GetScrollView(zMin, zMax)
            Dim newMin, newMax As Double

            ' Same centring as the click handlers: the current window width is kept and the start
            ' is clamped at zero.
            If NewLocation - (zMax - zMin) / 2 < 0 Then
                newMin = 0
                newMax = 0 + (zMax - zMin)
            Else
                newMin = NewLocation - (zMax - zMin) / 2
                newMax = NewLocation + (zMax - zMin) / 2
            End If
            cfxStripChart.AxisX.SetScrollView(newMin, newMax)

        End If

        ' The options dialog is disposed whether or not OK was chosen.
        frm.Close()
        frm.Dispose()
        GC.Collect()

    End Sub

    ''' <summary>
    ''' State shared between bbiPrint_ItemClick and the successive PrintPage calls. m_col counts
    ''' strips already drawn, m_colCount holds the total strip count, and m_firstPage triggers the
    ''' one-time sizing on the first page.
    ''' </summary>
    Private m_firstPage As Boolean
    Private m_col As Integer
    Private m_row As Integer
    Private m_colCount As Integer
    Private m_rowCount As Integer
    Private m_pageWidth As Integer
    Private m_pageHeight As Integer
    Private m_chart As ChartFX.WinForms.Chart
    Private m_Document As System.Drawing.Printing.PrintDocument
    ''' <summary>
    ''' The defaults are four strips per page, 1.5 seconds per strip and 0.1 seconds of overlap,
    ''' kept until the print options dialog assigns new values.
    ''' </summary>
    Private m_StripsPerPage As Int16 = 4
    Private m_SecondsPerStrip As Double = 1.5
    Private m_StripOverlap As Double = 0.1

    ''' <summary>
    ''' Gets the strip layout from an options dialog, clones the strip chart into m_chart, restyles
    ''' the clone for paper and shows a preview whose PrintPage handler draws consecutive time
    ''' strips from it. Working on a clone leaves the on-screen chart untouched. The clone and the
    ''' document are disposed after the preview returns.
    ''' </summary>
    Private Sub bbiPrint_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiPrint.ItemClick

        ' set print options
        Dim frm As New dxfrmStripChartPrintOptions
        Dim Result As DialogResult = frm.ShowDialog
        m_StripsPerPage = frm.seditStripsPerPage.EditValue
        m_SecondsPerStrip = frm.seditSecondsPerStrip.EditValue
        m_StripOverlap = frm.seditOverlapSeconds.EditValue
        frm.Close()
        frm.Dispose()
        GC.Collect()

        If Result = Windows.Forms.DialogResult.Cancel Then Exit Sub

        Dim pf As New dxfrmProgress
        pf.sbtnAbort.Visible = False
        pf.picWait.Image = My.Resources.Hourglass
        pf.lcProgressMessage.Text = "Preparing print preview..."
        pf.lcSubMessage.Text = ""
        pf.pbcShowProgress.Visible = False
        Application.DoEvents()

        pf.Show(Me)
        pf.Refresh()
        Application.DoEvents()

        ' Re-Draw grid lines for the data start and fluid kick as a solid line 
        m_firstPage = True

        ' sneakily clone the current strip chart
        Dim mstream As New IO.MemoryStream
        ' Export followed by Import through a memory stream produces a separate chart with the
        ' same data and grid lines. The stream has to be rewound to 0 before Import reads it.
        cfxStripChart.Export(ChartFX.WinForms.FileFormat.Binary, mstream)
        mstream.Position = 0
        m_chart = New ChartFX.WinForms.Chart
        m_chart.Import(ChartFX.WinForms.FileFormat.Binary, mstream)
        mstream.Dispose()

        ' thin-down borders and make it completely transparent
        m_chart.Border = New ChartFX.WinForms.Adornments.ImageBorder(ChartFX.WinForms.Adornments.ImageBorderType.Button, Color.Transparent)
        ' Only series 0 to 3 are thinned; series 4 and 5 keep their on-screen line widths.
        m_chart.Series(0).Line.Width = 1
        m_chart.Series(1).Line.Width = 1
        m_chart.Series(2).Line.Width = 1
        m_chart.Series(3).Line.Width = 1
        m_chart.Titles.Clear()
        m_chart.AxisX.Title = New ChartFX.WinForms.Title()
        m_chart.PlotAreaMargin.Top = 2      ' minimize top border
        m_chart.PlotAreaMargin.Bottom = 8   ' leave room for axis labels
        m_chart.PlotAreaMargin.Left = 23    ' to keep both vertical axis swimlanes aligned
        m_chart.PlotAreaMargin.Right = 2    ' minimize right border
        m_chart.UpdateSizeNow()             ' re-draw chart to make it pick the new settings
        m_chart.Refresh()

        ' make sure current view is only showing 1st set of data (if clicked on DataStart)
        m_chart.AxisX.SetScrollView(0, m_SecondsPerStrip + m_StripOverlap)
        ' Sets the X-axis step to one label every 0.1 second.
        m_chart.AxisX.Step = 0.1

        ' hide Y axis
        m_chart.AxisY.SetScrollView(0, 0)
        m_chart.AxisY.Visible = False
        m_chart.Border.Color = Color.Transparent

        m_Document = New Printing.PrintDocument

        ' get total column count
        m_chart.AxisX.Min = 0
        ' The X axis starts at 0. When the kick follows DataStart, the end is the kick time plus
        ' one strip, rounded up to whole strips, plus the overlap, capped at 33 seconds. Example:
        ' kick 12000 at rate 6000 is 2.0 s; (2.0 + 1.5) / 1.5 = 2.33, ceiling 3, times 1.5 gives
        ' 4.5, plus 0.1 gives 4.6 s.
        If SignalTrace.FluidKick > SignalTrace.DataStart Then
            ' make new max end at the last turn of a new page that will contain the fluid kick in the 2nd strip
            Dim V As Double = Math.Ceiling(((CDbl(SignalTrace.FluidKick) / ShotSampleRate) + m_SecondsPerStrip) / m_SecondsPerStrip) * m_SecondsPerStrip + m_StripOverlap
            m_chart.AxisX.Max = Math.Min(33.0#, V)
        Else
            m_chart.AxisX.Max = 33.0#
        End If

        m_Document.DocumentName = "Strip Chart"
        ' PrintPage is attached before the document is handed to the report, so it draws each page
        ' when the document prints.
        AddHandler m_Document.PrintPage, AddressOf PrintPage
        Dim rpt As New xrBlankReport(m_Document)

        pf.Close()
        pf.Dispose()

        ' Display it on a preview document
        rpt.ShowPreviewDialog()

        ' clean up
        rpt.Dispose()
        m_Document.Dispose()
        m_chart.Dispose()
        GC.Collect()

    End Sub

    ''' <summary>
    ''' Each call draws the header and footer text and up to m_StripsPerPage strips, each a
    ''' horizontal band of the margin area showing one time window of the cloned chart. m_col
    ''' carries the next strip across calls, and HasMorePages stays True until every strip has been
    ''' drawn.
    ''' </summary>
    Private Sub PrintPage(ByVal sender As Object, ByVal ev As Printing.PrintPageEventArgs)
        ''
        ' This routine is called by the PrintDocument's PrintPage
        ' event to print the next part of the chart to the Graphics
        ' object.
        ''
        Dim HorizontalAlignment As StringFormat

        Dim myStr As String
        Dim TextSize As SizeF

        ' Check if this is the first page
        If (m_firstPage = True) Then
            ' On the first page only, the clone is sized to the margin bounds and the strip count
            ' is fixed for the whole document.
            m_chart.Width = ev.MarginBounds.Width
            m_chart.Height = ev.MarginBounds.Height
            m_chart.UpdateSizeNow()

            ' Starting Y position
            Dim minValue As Double = m_chart.AxisX.Min
            Dim maxValue As Double = m_chart.AxisX.Max
            Dim zMin, zMax As Double
            m_chart.AxisX.GetScrollView(zMin, zMax)

            ' Starting X position.  Assume Y axis is at 0.
            Dim zMinY, zMaxY As Double
            m_chart.AxisY.GetScrollView(zMinY, zMaxY)

            ' Number of columns and rows in the grids.
            m_colCount = Convert.ToInt32(Math.Ceiling(Math.Round((maxValue - minValue - m_StripOverlap) / m_SecondsPerStrip, 6)))
            ' m_colCount is the strip count: axis length minus one overlap, divided by seconds per
            ' strip, rounded to six decimals and then rounded up. Rounding first keeps a value
            ' like 3.0000000001 from becoming 4. With Max 4.6, overlap 0.1 and 1.5 s strips, 4.5 /
            ' 1.5 gives 3 strips.
            m_col = 0

            Dim minValueX As Double = m_chart.AxisY.Min
            Dim maxValueX As Double = m_chart.AxisY.Max
            ' There is a single row, so all strips form one sequence and the document ends when
            ' m_col reaches m_colCount.
            m_rowCount = 1

            m_row = 0

            ' Width and height of the grids.
            m_pageWidth = Math.Ceiling((zMax - zMin) / Math.Abs(m_chart.AxisX.MinorStep))

            m_firstPage = False
        End If


        ' now draw the rows and columns for this page
        TextSize = New SizeF
        HorizontalAlignment = New StringFormat
        HorizontalAlignment.Alignment = StringAlignment.Center
        HorizontalAlignment.LineAlignment = StringAlignment.Center
        HorizontalAlignment.Trimming = StringTrimming.EllipsisCharacter

        myStr = strUWI
        ' Text height is measured on a short sample string, and the UWI and date lines are placed
        ' four and two text heights above the top margin.
        TextSize = ev.Graphics.MeasureString("ABC", Me.Font)
        ev.Graphics.DrawString(myStr, Me.Font, Brushes.Blue, New Rectangle(ev.MarginBounds.Left, CInt(ev.MarginBounds.Top - (TextSize.Height * 4.0!)), ev.MarginBounds.Width, CInt(TextSize.Height)), HorizontalAlignment)

        ev.Graphics.DrawString(strShotDateTime, Me.Font, Brushes.Black, New Rectangle(ev.MarginBounds.Left, CInt(ev.MarginBounds.Top - (TextSize.Height * 2.0!)), ev.MarginBounds.Width, CInt(TextSize.Height)), HorizontalAlignment)

        HorizontalAlignment.Alignment = StringAlignment.Far
        ' The page number is the strips drawn so far divided by strips per page, plus one, taken
        ' before this page's strips advance m_col. With 10 strips and 4 per page, the total is
        ' ceiling(2.5) = 3.
        myStr = String.Format("Page {0} of {1}", (Me.m_col \ Me.m_StripsPerPage) + 1, Math.Ceiling(CDbl(Me.m_colCount) / CDbl(Me.m_StripsPerPage)))
        TextSize = ev.Graphics.MeasureString(myStr, Me.Font)
        ev.Graphics.DrawString(myStr, Me.Font, Brushes.Black, New Rectangle(ev.MarginBounds.Left, CInt(ev.MarginBounds.Bottom + TextSize.Height), ev.MarginBounds.Width, CInt(TextSize.Height)), HorizontalAlignment)

        HorizontalAlignment.Alignment = StringAlignment.Near
        myStr = "Pressure = " & strPressure
        ' The pressure text shares the footer row with the page number, and its box is narrowed by
        ' the measured page-text width so the two don't overlap.
        ev.Graphics.DrawString(myStr, Me.Font, Brushes.Blue, New Rectangle(ev.MarginBounds.Left, CInt(ev.MarginBounds.Bottom + TextSize.Height), CInt(ev.MarginBounds.Width - TextSize.Width), CInt(TextSize.Height)), HorizontalAlignment)

        ' Draw the print rectangles.
        For iStrip As Int16 = 1 To Me.m_StripsPerPage
            ' Each strip shows SecondsPerStrip plus the overlap, starting at m_col *
            ' SecondsPerStrip, so each strip repeats the last overlap seconds of the one before.
            ' With 1.5 and 0.1, m_col 1 spans 1.5 to 3.1 s. The band for strip i starts (i - 1) /
            ' StripsPerPage of the way down the margin area.
            If Me.m_col >= Me.m_colCount Then Exit For
            ' set the visible portion of the chart for the current strip
            Me.m_chart.AxisX.SetScrollView(Me.m_col * Me.m_SecondsPerStrip, Me.m_col * Me.m_SecondsPerStrip + (Me.m_SecondsPerStrip + Me.m_StripOverlap))
            ' Draw a portion of the Chart.
            Me.m_chart.Paint(ev.Graphics, New Rectangle(ev.MarginBounds.Left, _
                     CInt(ev.MarginBounds.Top + CDbl(ev.MarginBounds.Height * (iStrip - 1)) / CDbl(Me.m_StripsPerPage)), _
                     ev.MarginBounds.Width, CInt(ev.MarginBounds.Height / Me.m_StripsPerPage)), _
                    ChartFX.WinForms.PaintStyles.None)
            ' Increment to the next column.
            Me.m_col += 1
        Next iStrip

        ' If the row is full, increment to the
        ' next row.
        If (Me.m_col = Me.m_colCount) Then
            ' After the last strip, m_col resets and m_row becomes 1, which equals m_rowCount, so
            ' HasMorePages turns False and printing ends.
            Me.m_row += 1
            Me.m_col = 0
        End If

        ' Determine whether there are more pages.
        ev.HasMorePages = (Me.m_row < Me.m_rowCount)
    End Sub


End Class
