' Displays a processed acoustic shot trace on two ChartFX charts, a full-length view and a
' scrolling strip view, and lets the user place the ten-collar markers with the mouse. The
' constructor turns flat pairs of caliper sample indexes into timed spacing records and restores
' the splitter position and series captions from My.Settings. DisplayShotSignal fills SignalTrace
' through modViewSignals.GetAcousticSignal, plots both charts, then calls UpdateMarkersLabels to
' place the grid lines and fill the result labels. SignalTrace is the shared state: every marker
' position is a sample index divided by ShotSampleRate to give seconds on the X axis. The mouse
' handlers change its ten-collar indexes and redraw markers in place, so they only show meaningful
' values after DisplayShotSignal has run.
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports DevExpress.Skins
Imports System.Math
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Docking
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Columns


Partial Public Class dxfrmViewShot
    Inherits DevExpress.XtraEditors.XtraForm


    ''' <summary>
    ''' Processed signal for the shot, with positions held as sample indexes. DisplayShotSignal
    ''' passes it to GetAcousticSignal, and every marker and label routine here reads it afterwards.
    ''' </summary>
    Friend SignalTrace As modViewSignals.structAcousticSignal = Nothing
    ''' <summary>
    ''' Number of caliper start/end pairs. It is half the length of CalliperPoints, rounded down, so
    ''' a trailing unpaired index is ignored: 5 points give 2 spacings.
    ''' </summary>
    Private TotalSpacings As Integer = 0
    ''' <summary>
    ''' Width in samples between the "0" and "10" markers when the strip chart is in untethered
    ''' marking mode.
    ''' </summary>
    Private TenCollarSpacing As Integer = 0
    Private m_StripsPerPage As Integer = 4
    Private m_SecondsPerStrip As Double = 1.5
    Private m_StripOverlap As Double = 0.1
    ''' <summary>
    ''' CalliperPoints is a flat array read as start/end sample-index pairs, and SamplingRate is
    ''' samples per second. ShotSampleRate is set first because the spacing loop below divides by
    ''' it. A zero rate gives non-finite seconds rather than an exception, since Integer / Single is
    ''' floating division.
    ''' </summary>
    Public Sub New(ByVal CalliperPoints() As Integer, ByVal SamplingRate As Single, Optional ByVal MainForm As dxfrmStartup = Nothing)

        'This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.ShotSampleRate = SamplingRate
        ' With no caliper points, SpacingsArray is not resized and the count stays zero.
        If CalliperPoints Is Nothing Then
            Me.TotalSpacings = 0
        Else
            ' Integer division (\) pairs the elements; an odd final element has no partner and is
            ' dropped.
            Me.TotalSpacings = CalliperPoints.Length \ 2
            If Me.TotalSpacings > 0 Then
                ' Zero-based array sized to exactly one record per pair.
                ReDim SpacingsArray(Me.TotalSpacings - 1)
                For i As Integer = 0 To Me.TotalSpacings - 1
                    With Me.SpacingsArray(i)
                        ' IDs are 1-based while the array index is 0-based.
                        .UniqueID = i + 1
                        .StartTenCollarSpacing = CalliperPoints(i * 2)
                        .EndTenCollarSpacing = CalliperPoints(i * 2 + 1)
                        ' Converts the sample index to seconds rounded to four decimals, e.g.
                        ' index 1500 at 1000 samples/s gives 1.5.
                        .StartAtSeconds = Math.Round(.StartTenCollarSpacing / Me.ShotSampleRate, 4)
                        .EndAtSeconds = Math.Round(.EndTenCollarSpacing / Me.ShotSampleRate, 4)
                    End With
                Next
            End If
        End If

        Me.StartupForm = MainForm

        With My.Settings
            ' The splitter position is set between BeginInit and EndInit, so the control applies
            ' it as part of a single initialisation.
            Me.SplitContainerControl3.BeginInit()
            Me.Split3_Percentage = .ViewShots_Split3_Percentage
            ' The stored setting is a percentage of the container height, e.g. 40 on a 500-pixel
            ' container gives 200 pixels.
            Dim splitDist As Double = Me.Split3_Percentage * Convert.ToDouble(Me.SplitContainerControl3.Size.Height) / 100.0R
            ' CType to Integer rounds to the nearest whole pixel instead of truncating.
            Me.SplitContainerControl3.SplitterPosition = CType(splitDist, Integer)
            Me.SplitContainerControl3.EndInit()
            ' The global and local option groups get identical captions from the same settings, so
            ' both describe the series in the same words.
            Me.lcGlobal_RawSignal.Text = .DataMassageMethod_RawSignal
            Me.lcGlobal_AutoAveraged.Text = .DataMassageMethod_AutoAveraged
            Me.lcGlobal_FluidKick.Text = .DataMassageMethod_FluidKick
            Me.lcGlobal_CollarFiltered.Text = .DataMassageMethod_Collars
            Me.lcGlobal_PeaksOnly.Text = .DataMassageMethod_PeaksOnly
            Me.lcGlobal_StartOfData.Text = .DataMassageMethod_StartOfData

            Me.lcLocal_RawSignal.Text = .DataMassageMethod_RawSignal
            Me.lcLocal_AutoAveraged.Text = .DataMassageMethod_AutoAveraged
            Me.lcLocal_FluidKick.Text = .DataMassageMethod_FluidKick
            Me.lcLocal_CollarFiltered.Text = .DataMassageMethod_Collars
            Me.lcLocal_PeaksOnly.Text = .DataMassageMethod_PeaksOnly
            Me.lcLocal_StartOfData.Text = .DataMassageMethod_StartOfData
        End With

    End Sub

    ''' <summary>
    ''' Friend routine to allow easy integration between ViewShot form and other references.
    ''' </summary>
    ''' <param name="DataSamples">Array of integer values stored in the shot trace.</param>
    ''' <param name="pf">Progress form to display indexing progress</param>
    Friend Sub DisplayShotSignal(ByVal DataSamples() As Integer, ByVal pf As dxfrmProgress, ByVal ShotHeader As modAcousticShot.ShotHeader_Type)

        ' GetAcousticSignal fills this with the error text when processing fails.
        Dim strMessage As String = ""
        pf.lcProgressMessage.Text = String.Format("Preparing data...")
        pf.Refresh()
        ' DoEvents lets the progress form repaint before the long signal processing blocks the UI
        ' thread.
        Application.DoEvents()
        ' On failure the method shows strMessage and returns without plotting.
        If Not modViewSignals.GetAcousticSignal(DataSamples, _
                                           Me.ShotSampleRate, _
                                           Me.SignalTrace, _
                                           strMessage, _
                                           pf) Then
            ' The error text is left on the progress form as well as shown in the message box.
            pf.lcProgressMessage.Text = strMessage
            pf.Refresh()
            DevExpress.XtraEditors.XtraMessageBox.Show( _
                    strMessage, _
                    "An error occurred!", _
                    MessageBoxButtons.OK, _
                    MessageBoxIcon.Exclamation)
            Exit Sub


        End If

        pf.lcProgressMessage.Text = String.Format("Plotting charts...")
        Application.DoEvents()
        ' The two calls are joined with And, not AndAlso, so the strip chart is plotted even when
        ' the full chart fails. Markers are updated only when both report success.
        If modViewSignals.PlotFullChart(Me.cfxFull, _
                                        Me.SignalTrace, _
                                        ShotHeader.Well.Name, ShotHeader.Well.UWI, "", Me.ShotSampleRate) _
              And modViewSignals.PlotStripChart(Me.cfxStripChart, _
                                               Me.SignalTrace, _
                                               String.Format("{0:yyyy-MMM-dd  HH:mm:ss}", ShotHeader.Time.DateTime), _
                                               ShotHeader.DataHeader.Notes, "S2S Gauge Pressure = " & Me.strPressure, _
                                               Me.ShotSampleRate) Then
            ' The "Complete!" message is only reached when both charts plotted.
            pf.lcProgressMessage.Text = String.Format("Complete!")
            pf.Refresh()
            Application.DoEvents()

            ' Markers and labels are placed before series visibility is applied, and they depend
            ' only on SignalTrace.
            Me.UpdateMarkersLabels()
            ' Both charts share one series order: 0 raw, 1 fluid-kick filter, 2 averaged, 3 collar
            ' filter, 4 peaks only, 5 start-of-data. Each pair of lines keeps the two charts
            ' matched to one check box.
            Me.cfxFull.Series(0).Visible = Me.ceditViewRawSignal.Checked
            Me.cfxStripChart.Series(0).Visible = Me.ceditViewRawSignal.Checked
            Me.cfxFull.Series(1).Visible = Me.ceditViewFluidKickFilter.Checked
            Me.cfxStripChart.Series(1).Visible = Me.ceditViewFluidKickFilter.Checked
            Me.cfxFull.Series(2).Visible = Me.ceditViewAveragedData.Checked
            Me.cfxStripChart.Series(2).Visible = Me.ceditViewAveragedData.Checked
            Me.cfxFull.Series(3).Visible = Me.ceditViewCollarFilter.Checked
            Me.cfxStripChart.Series(3).Visible = Me.ceditViewCollarFilter.Checked
            Me.cfxFull.Series(4).Visible = Me.ceditPeaksOnlyData.Checked
            Me.cfxStripChart.Series(4).Visible = Me.ceditPeaksOnlyData.Checked
            Me.cfxFull.Series(5).Visible = Me.ceditStartDataTrace.Checked
            Me.cfxStripChart.Series(5).Visible = Me.ceditStartDataTrace.Checked
        Else
            ' Reached when either chart failed to plot; the charts are left in whatever state the
            ' plot routines produced.
            DevExpress.XtraEditors.XtraMessageBox.Show( _
                    "Unable to show shot signal!", _
                    "An error occurred!", _
                    MessageBoxButtons.OK, _
                    MessageBoxIcon.Exclamation)

        End If

    End Sub

    ''' <summary>
    ''' Places the custom X-axis grid lines on both charts from SignalTrace, converting sample
    ''' indexes to seconds. It also fills the result labels and stores ReturnTime and
    ''' FixedCalliperCount back into SignalTrace. Grid lines are recognised by their Text, so the
    ''' marker captions set in the designer must match the strings tested here.
    ''' </summary>
    Private Sub UpdateMarkersLabels()

        ' The full chart only carries the data-start, fluid-kick and event markers; the ten-collar
        ' markers exist only on the strip chart.
        For Each gridline As ChartFX.WinForms.CustomGridLine In Me.cfxFull.AxisX.CustomGridLines
            If gridline.Text = "Data Start" Then
                gridline.Value = Me.SignalTrace.DataStart / Me.ShotSampleRate
            ElseIf gridline.Text = "Fluid Kick" Then
                gridline.Value = Me.SignalTrace.FluidKick / Me.ShotSampleRate
            ElseIf Strings.Left(gridline.Text, 5) = "Event" Then
                ' The event marker is hidden when the event-based count is zero or negative.
                If Me.SignalTrace.EventBasedJointCount <= 0 Then
                    gridline.ShowText = False
                    gridline.ShowLine = False
                Else
                    gridline.Text = String.Format("Event [{0}] @ {1:n1} joint(s)", Me.SignalTrace.EventName, Me.SignalTrace.EventJointCount)
                    gridline.Value = Me.SignalTrace.EventLocation / Me.ShotSampleRate
                    gridline.ShowText = True
                    gridline.ShowLine = True
                End If
            End If
        Next

        For Each gridline As ChartFX.WinForms.CustomGridLine In Me.cfxStripChart.AxisX.CustomGridLines
            ' Unlike the full chart, this matches whole captions, so "0" to "10" identify the
            ' ten-collar markers.
            Select Case gridline.Text

                Case "Data Start"
                    gridline.Value = Me.SignalTrace.DataStart / Me.ShotSampleRate

                Case "Fluid Kick"
                    gridline.Value = Me.SignalTrace.FluidKick / Me.ShotSampleRate

                Case "0"
                    ' Equal start and end indexes mean no spacing has been picked, so the markers
                    ' are hidden instead of stacked at one point.
                    If Me.SignalTrace.StartTenCollarSpacing <> Me.SignalTrace.EndTenCollarSpacing Then
                        gridline.Value = Me.SignalTrace.StartTenCollarSpacing / Me.ShotSampleRate
                        gridline.ShowLine = True
                        gridline.ShowText = True
                    Else
                        gridline.ShowLine = False
                        gridline.ShowText = False
                    End If

                Case "10"
                    If Me.SignalTrace.StartTenCollarSpacing <> Me.SignalTrace.EndTenCollarSpacing Then
                        gridline.Value = Me.SignalTrace.EndTenCollarSpacing / Me.ShotSampleRate
                        gridline.ShowLine = True
                        gridline.ShowText = True
                    Else
                        gridline.ShowLine = False
                        gridline.ShowText = False
                    End If

                Case "1", "2", "3", "4", "5", "6", "7", "8", "9"
                    If Me.SignalTrace.StartTenCollarSpacing <> Me.SignalTrace.EndTenCollarSpacing Then
                        ' Marker n sits n tenths of the way from start to end, e.g. start 1000,
                        ' end 3000 at 1000 samples/s, marker "3" gives (1000 + 2000/10*3)/1000 =
                        ' 1.6 s. The / operator is floating division, so fractional samples are
                        ' kept.
                        gridline.Value = (Me.SignalTrace.StartTenCollarSpacing + (Me.SignalTrace.EndTenCollarSpacing - Me.SignalTrace.StartTenCollarSpacing) / 10 * Convert.ToDouble(gridline.Text)) / Me.ShotSampleRate
                        gridline.ShowLine = True
                        gridline.ShowText = True
                    Else
                        gridline.ShowLine = False
                        gridline.ShowText = False
                    End If


                ' The event line falls through to here because its rewritten text never equals a
                ' fixed caption.
                Case Else
                    If Strings.Left(gridline.Text, 5) = "Event" Then
                        If Me.SignalTrace.EventBasedJointCount <= 0 Then
                            gridline.ShowText = False
                            gridline.ShowLine = False
                        Else
                            gridline.Text = String.Format("Event [{0}] @ {1:n1} joint(s)", Me.SignalTrace.EventName, Me.SignalTrace.EventJointCount)
                            gridline.Value = Me.SignalTrace.EventLocation / Me.ShotSampleRate
                            gridline.ShowText = True
                            gridline.ShowLine = True
                        End If
                    End If
            End Select
        Next

        ' Update the labels for signal times, counts, etc...
        Me.lcStartTime.Text = "Data Start @ " & String.Format("{0:0.0###}", Me.SignalTrace.DataStart / Me.ShotSampleRate)
        ' Times are printed with one to four decimals, e.g. 2.35 or 2.3456.
        Me.lcKickTime.Text = "Fluid Kick @ " & String.Format("{0:0.0###}", Me.SignalTrace.FluidKick / Me.ShotSampleRate)
        ' A return time is only computed when the fluid kick comes after the data start; otherwise
        ' the label shows zero and SignalTrace.ReturnTime keeps its previous value.
        If Me.SignalTrace.FluidKick > Me.SignalTrace.DataStart Then
            Me.SignalTrace.ReturnTime = modCommonFunctions.CalcReturnTime(Me.SignalTrace.DataStart, Me.SignalTrace.FluidKick, Me.ShotSampleRate)
            Me.lcReturnTime.Text = "Return Time = " & String.Format("{0:0.0###}", Me.SignalTrace.ReturnTime) & " second(s)"
        Else
            Me.lcReturnTime.Text = "Return Time = 0.0 second(s)"
        End If

        Me.lcPeakBasedCount.Text = "Peak Based Count = " & String.Format("{0:0.0}", Me.SignalTrace.PeakBasedCount) & " collar(s)"
        Me.lcEventBasedCount.Text = "Event Based Count = " & String.Format("{0:0.0}", Me.SignalTrace.EventBasedJointCount) & " collar(s)"
        Me.lcTenCollarsStartEnd.Text = "Start @ " & String.Format("{0:0.0###}", Me.SignalTrace.StartTenCollarSpacing / Me.ShotSampleRate) & " / End @ " & String.Format("{0:0.0###}", Me.SignalTrace.EndTenCollarSpacing / Me.ShotSampleRate)
        ' The ten-collar duration is signed, so an end picked before the start shows a negative
        ' time.
        Me.lcTenCollarSpacing.Text = "10 Collars = " & String.Format("{0:0.0###}", (Me.SignalTrace.EndTenCollarSpacing - Me.SignalTrace.StartTenCollarSpacing) / Me.ShotSampleRate) & " second(s)"

        If Me.SignalTrace.StartTenCollarSpacing <> Me.SignalTrace.EndTenCollarSpacing Then
            ' Count scales the data-start to fluid-kick distance by the ten-collar width, e.g.
            ' 8000 samples over a 2000-sample spacing gives 8000/2000*10 = 40 collars. Abs keeps
            ' the count positive when the end was picked before the start.
            Me.SignalTrace.FixedCalliperCount = CType(Me.SignalTrace.FluidKick - Me.SignalTrace.DataStart, Double) / CType(Math.Abs(Me.SignalTrace.EndTenCollarSpacing - Me.SignalTrace.StartTenCollarSpacing), Double) * 10.0R
            Me.lcTenCollarCount.Text = "10-Collar Count = " & String.Format("{0:0.0}", Me.SignalTrace.FixedCalliperCount) & " collar(s)"
        Else
            Me.lcTenCollarCount.Text = "10-Collar Count = 0.0 collar(s)"
        End If

        Me.lcAcousticVelocityCount.Text = "Acoustic Velocity Count = " & String.Format("{0:0.0}", Me.SignalTrace.AcousticVelocityCount) & " collar(s)"
        Me.lcRollingCalliperCount.Text = "Rolling Calliper Count = " & String.Format("{0:0.0}", Me.SignalTrace.RollingCalliperCount) & " collar(s)"
        Me.lcADDCount.Text = "SmartShot Count = " & String.Format("{0:0.0}", Me.SignalTrace.AutoDetectedDepthCount) & " collar(s)"

        ' Shade the area in the strip chart between the 2 calliper marker lines
        If Me.SignalTrace.StartTenCollarSpacing <> Me.SignalTrace.EndTenCollarSpacing Then
            ' The shaded section spans the same seconds as the "0" and "10" markers.
            Me.cfxStripChart.AxisX.Sections(0).From = Me.SignalTrace.StartTenCollarSpacing / Me.ShotSampleRate
            Me.cfxStripChart.AxisX.Sections(0).To = Me.SignalTrace.EndTenCollarSpacing / Me.ShotSampleRate
            Me.cfxStripChart.AxisX.Sections(0).Visible = True
            ' In untethered mode the full chart's section is not moved, so it keeps whatever range
            ' and visibility it had.
            If Not Me.rgMarkingMode.EditValue.ToString = "Marking Mode = Untethered" Then
                Me.cfxFull.AxisX.Sections(0).From = Me.SignalTrace.StartTenCollarSpacing / Me.ShotSampleRate
                Me.cfxFull.AxisX.Sections(0).To = Me.SignalTrace.EndTenCollarSpacing / Me.ShotSampleRate
                Me.cfxFull.AxisX.Sections(0).Visible = True
            End If
        Else
            ' With no spacing picked, both charts lose their shading, including the full chart in
            ' untethered mode.
            Me.cfxFull.AxisX.Sections(0).Visible = False
            Me.cfxStripChart.AxisX.Sections(0).Visible = False
        End If

    End Sub

    ''' <summary>
    ''' A plain left click, with no Alt, Shift or Ctrl held, recentres the strip chart's visible
    ''' range on the clicked time. The width of that range is kept.
    ''' </summary>
    Private Sub cfxFull_MouseClick(ByVal sender As Object, ByVal e As ChartFX.WinForms.HitTestEventArgs) Handles cfxFull.MouseClick

        If Not My.Computer.Keyboard.AltKeyDown And Not My.Computer.Keyboard.ShiftKeyDown And Not My.Computer.Keyboard.CtrlKeyDown Then
            If e.Button = MouseButtons.Left Then
                ' Pixel is converted to the axis value, i.e. seconds.
                Dim ClickAtSeconds As Double = Me.cfxFull.AxisX.PixelToValue(e.X)
                Select Case e.HitType
                    ' Only these hit types move the view; clicks reported with any other hit type
                    ' are ignored.
                    Case ChartFX.WinForms.HitType.Access, ChartFX.WinForms.HitType.Axis, ChartFX.WinForms.HitType.AxisLabel, ChartFX.WinForms.HitType.Data, ChartFX.WinForms.HitType.DataCallout, ChartFX.WinForms.HitType.Legend, ChartFX.WinForms.HitType.Series
                        ' The current strip view gives the window width to preserve.
                        Dim minShot As Double, maxShot As Double
                        Me.cfxStripChart.AxisX.GetScrollView(minShot, maxShot)
                        Dim newMin As Double, newMax As Double

                        ' The window is clamped at time zero but not at the end of the trace. With
                        ' a 1.5 s window, a click at 0.5 s gives 0 to 1.5, and a click at 3 s
                        ' gives 2.25 to 3.75.
                        If ClickAtSeconds - (maxShot - minShot) / 2.0 < 0.0 Then
                            newMin = 0.0
                            newMax = newMin + (maxShot - minShot)
                        Else
                            newMin = ClickAtSeconds - (maxShot - minShot) / 2.0
                            newMax = ClickAtSeconds + (maxShot - minShot) / 2.0
                        End If
                        Me.cfxStripChart.AxisX.SetScrollView(newMin, newMax)

                End Select

            End If
        End If

    End Sub

    ''' <summary>
    ''' Edits the ten-collar markers live as the mouse moves, depending on the selected marking
    ''' mode. EditValue is compared with the caption strings, so other modes do nothing.
    ''' </summary>
    Private Sub cfxStripChart_MouseMove(ByVal sender As Object, ByVal e As ChartFX.WinForms.HitTestEventArgs) Handles cfxStripChart.MouseMove

        Select Case Me.rgMarkingMode.EditValue
            ' In this mode every mouse move drags the end marker to the pointer while the start
            ' marker stays put.
            Case "Marking Mode = Pick End of 10-Collar Spaces"
                Dim newValue As Double = Me.cfxStripChart.AxisX.PixelToValue(e.X)
                With Me.cfxStripChart
                    ' Seconds are converted back to a rounded sample index, e.g. 2.3456 s at 1000
                    ' samples/s gives 2346. The index is then clamped to 0 to TotalDataPoints - 1.
                    Me.SignalTrace.EndTenCollarSpacing = CType(newValue * Me.ShotSampleRate, Integer)
                    If Me.SignalTrace.EndTenCollarSpacing < 0 Then
                        Me.SignalTrace.EndTenCollarSpacing = 0
                    ElseIf Me.SignalTrace.EndTenCollarSpacing > Me.SignalTrace.TotalDataPoints - 1 Then
                        Me.SignalTrace.EndTenCollarSpacing = Me.SignalTrace.TotalDataPoints - 1
                    End If
                    ' Only markers "1" to "10" move here, because the start index, and so marker
                    ' "0", is unchanged.
                    For Each gridline As ChartFX.WinForms.CustomGridLine In .AxisX.CustomGridLines
                        Select Case gridline.Text
                            Case "1", "2", "3", "4", "5", "6", "7", "8", "9"
                                If Me.SignalTrace.StartTenCollarSpacing <> Me.SignalTrace.EndTenCollarSpacing Then
                                    gridline.Value = (Me.SignalTrace.StartTenCollarSpacing + (Me.SignalTrace.EndTenCollarSpacing - Me.SignalTrace.StartTenCollarSpacing) / 10 * Convert.ToDouble(gridline.Text)) / Me.ShotSampleRate
                                    gridline.ShowLine = True
                                    gridline.ShowText = True
                                Else
                                    gridline.ShowLine = False
                                    gridline.ShowText = False
                                End If

                            Case "10"
                                If Me.SignalTrace.StartTenCollarSpacing <> Me.SignalTrace.EndTenCollarSpacing Then
                                    gridline.Value = Me.SignalTrace.EndTenCollarSpacing / Me.ShotSampleRate
                                    gridline.ShowLine = True
                                    gridline.ShowText = True
                                Else
                                    gridline.ShowLine = False
                                    gridline.ShowText = False
                                End If

                        End Select
                    Next

                    ' Update the labels
                    Me.lcTenCollarsStartEnd.Text = "Start @ " & String.Format("{0:0.0###}", Me.SignalTrace.StartTenCollarSpacing / Me.ShotSampleRate) & " / End @ " & String.Format("{0:0.0###}", Me.SignalTrace.EndTenCollarSpacing / Me.ShotSampleRate)
                    Me.lcTenCollarSpacing.Text = "10 Collars = " & String.Format("{0:0.0###}", (Me.SignalTrace.EndTenCollarSpacing - Me.SignalTrace.StartTenCollarSpacing) / Me.ShotSampleRate) & " second(s)"

                    If Me.SignalTrace.StartTenCollarSpacing <> Me.SignalTrace.EndTenCollarSpacing Then
                        ' Same count formula as UpdateMarkersLabels, but it is computed for the
                        ' label only; SignalTrace.FixedCalliperCount keeps the value from the last
                        ' UpdateMarkersLabels call.
                        Me.lcTenCollarCount.Text = "10-Collar Count = " & String.Format("{0:0.0}", CType(Me.SignalTrace.FluidKick - Me.SignalTrace.DataStart, Double) / CType(Math.Abs(Me.SignalTrace.EndTenCollarSpacing - Me.SignalTrace.StartTenCollarSpacing), Double) * 10.0R) & " collar(s)"
                    Else
                        Me.lcTenCollarCount.Text = "10-Collar Count = 0.0 collar(s)"
                    End If

                    ' Shade the area in the strip chart between the 2 calliper marker lines
                    If Me.SignalTrace.StartTenCollarSpacing <> Me.SignalTrace.EndTenCollarSpacing Then
                        .AxisX.Sections(0).From = Me.SignalTrace.StartTenCollarSpacing / Me.ShotSampleRate
                        .AxisX.Sections(0).To = Me.SignalTrace.EndTenCollarSpacing / Me.ShotSampleRate
                        .AxisX.Sections(0).Visible = True
                    Else
                        .AxisX.Sections(0).Visible = False
                    End If
                End With

            ' In untethered mode the whole ten-collar block follows the pointer, but only while
            ' Shift is held.
            Case "Marking Mode = Untethered"
                If Not My.Computer.Keyboard.ShiftKeyDown Then Exit Sub
                Dim newValue As Double = Me.cfxStripChart.AxisX.PixelToValue(e.X)
                With Me.cfxStripChart
                    ' The start index is clamped to 0 to TotalDataPoints - 1 before rounding to
                    ' Integer.
                    Me.SignalTrace.StartTenCollarSpacing = CType(Min(Max(0.0R, newValue * Me.ShotSampleRate), Me.SignalTrace.TotalDataPoints - 1), Integer)
                    ' The end is the start plus a fixed width and is not clamped, so near the end
                    ' of the trace it can pass the last sample.
                    Me.SignalTrace.EndTenCollarSpacing = Me.SignalTrace.StartTenCollarSpacing + Me.TenCollarSpacing

                    ' Markers are shown regardless of whether start and end coincide, unlike in
                    ' the other mode.
                    For Each gridline As ChartFX.WinForms.CustomGridLine In .AxisX.CustomGridLines
                        Select Case gridline.Text
                            Case "0"
                                gridline.Value = (Me.SignalTrace.StartTenCollarSpacing) / Me.ShotSampleRate
                                gridline.ShowLine = True
                                gridline.ShowText = True
                            Case "1", "2", "3", "4", "5", "6", "7", "8", "9"
                                gridline.Value = (Me.SignalTrace.StartTenCollarSpacing + (Me.SignalTrace.EndTenCollarSpacing - Me.SignalTrace.StartTenCollarSpacing) / 10 * Convert.ToDouble(gridline.Text)) / Me.ShotSampleRate
                                gridline.ShowLine = True
                                gridline.ShowText = True
                            Case "10"
                                gridline.Value = (Me.SignalTrace.EndTenCollarSpacing / Me.ShotSampleRate)
                                gridline.ShowLine = True
                                gridline.ShowText = True
                        End Select
                    Next

                    ' Update marker locator shades
                    Me.cfxStripChart.AxisX.Sections(0).From = (Me.SignalTrace.StartTenCollarSpacing / Me.ShotSampleRate)
                    Me.cfxStripChart.AxisX.Sections(0).To = (Me.SignalTrace.EndTenCollarSpacing / Me.ShotSampleRate)
                    ' Only the strip chart's section and the start/end label are refreshed here;
                    ' the full chart, spacing and count labels keep their earlier values.
                    Me.cfxStripChart.AxisX.Sections(0).Visible = True

                    ' Update labels
                    Me.lcTenCollarsStartEnd.Text = "Start @ " & String.Format("{0:0.0###}", Me.SignalTrace.StartTenCollarSpacing / Me.ShotSampleRate) & " / End @ " & String.Format("{0:0.0###}", Me.SignalTrace.EndTenCollarSpacing / Me.ShotSampleRate)
                End With

        End Select

    End Sub

End Class
