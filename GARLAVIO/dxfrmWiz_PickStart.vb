' Shows one acoustic shot trace on two linked charts, a full-length overview and a scrollable
' strip view, and lets the user move the start-of-data point by clicking, by Ctrl/Shift clicks or
' by automatic detection. The caller constructs the form with calliper sample pairs and the sample
' rate, fills the Friend shot fields, then calls DisplayShotSignal, which builds SignalTrace and
' plots both charts. Every change to the start point resets the counts derived from it and goes
' through UpdateMarkersLabels, which places markers by their text. Accept and Cancel hide the form
' with a DialogResult, and printing pages a copied strip chart into fixed-length strips.
Imports System.Drawing.Printing
Imports System.IO

Public Class dxfrmWiz_PickStart

#Region "Private"

    'The following variables store Shot information, so that the Shot chart will be redrawn correctly whenever changes are made to the chart.
    Friend strWellName As String
    Friend strUWI As String
    Friend strShotDateTime As String
    Friend strPressure As String
    Friend strNotes As String
    ''' <summary>
    ''' Holds the trace that every chart, marker and count in the form reads; DisplayShotSignal
    ''' fills it, and the click, detection and filter handlers overwrite its start point, filtered
    ''' data and derived counts.
    ''' </summary>
    Friend SignalTrace As structAcousticSignal = Nothing
    ''' <summary>
    ''' Samples per second, used to turn sample indexes into chart seconds; for example at 1000
    ''' samples per second, sample 1500 sits at 1.5 s.
    ''' </summary>
    Friend ShotSampleRate As Single
    ''' <summary>
    ''' One entry per start/end pair of calliper samples, built by the constructor and emptied
    ''' whenever the start-of-data point changes.
    ''' </summary>
    Dim SpacingsArray() As SpacingsArrayStructure
    Dim TotalSpacings As Integer = 0
    Dim TenCollarSpacing As Integer = 0
    Private StartupForm As Form

#End Region

#Region "Routines"

    ''' <summary>
    ''' CalliperPoints is read as flat start/end pairs, so integer division by two counts whole
    ''' pairs and a trailing odd element is ignored; five values give two spacings, from indexes 0-1
    ''' and 2-3. With no complete pair, SpacingsArray stays unallocated and TotalSpacings is 0.
    ''' </summary>
    Public Sub New(ByVal CalliperPoints As Integer(), ByVal SamplingRate As Single, Optional ByVal MainForm As Form = Nothing)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        ShotSampleRate = SamplingRate

        If CalliperPoints Is Nothing Then
            TotalSpacings = 0
        Else
            TotalSpacings = CalliperPoints.Length \ 2
            If TotalSpacings > 0 Then
                ReDim SpacingsArray(TotalSpacings - 1)
                For i As Integer = 0 To TotalSpacings - 1
                    With SpacingsArray(i)
                        ' Ids are one-based; seconds are rounded to four places, so a start at
                        ' sample 1234 with 1000 samples per second gives 1.234 s.
                        .UniqueID = i + 1
                        .StartTenCollarSpacing = CalliperPoints(i * 2)
                        .EndTenCollarSpacing = CalliperPoints(i * 2 + 1)
                        .StartAtSeconds = Math.Round(.StartTenCollarSpacing / ShotSampleRate, 4)
                        .EndAtSeconds = Math.Round(.EndTenCollarSpacing / ShotSampleRate, 4)
                    End With
                Next
            End If
        End If

        StartupForm = MainForm
    End Sub

    ''' <summary>
    ''' Runs the first display of a shot; the progress form is refreshed and messages are pumped
    ''' between stages so its text paints while work runs. Set the Friend shot fields before
    ''' calling, above all strPressure, because the strip title reads it here rather than from
    ''' ShotHeader.
    ''' </summary>
    Friend Sub DisplayShotSignal(ByVal DataSamples() As Integer, ByVal pf As dxfrmProgress, ByVal ShotHeader As ShotHeader_Type)
        Dim ShotLabel As String = ""

        pf.lcProgressMessage.Text = String.Format("Preparing data...")
        pf.Refresh()
        Application.DoEvents()

        ' On failure, the text left in ShotLabel is what the user sees in the error box at the end
        ' of this method.
        If GetAcousticSignal(DataSamples, ShotSampleRate, SignalTrace, ShotLabel, pf) Then
            pf.lcProgressMessage.Text = String.Format("Plotting charts...")
            Application.DoEvents()
            ' And, not AndAlso, so the strip chart is plotted even when the full chart fails; both
            ' must succeed before markers and series visibility are set.
            If PlotFullChart(Me.cfxFull, SignalTrace, ShotHeader.Well.Name, ShotHeader.Well.UWI, "", ShotSampleRate) And PlotStripChart(Me.cfxStripChart, SignalTrace, String.Format("{0:yyyy-MMM-dd  HH:mm:ss}", ShotHeader.Time.DateTime), ShotHeader.DataHeader.Notes, "S2S Gauge Pressure = " & strPressure, ShotSampleRate) Then
                pf.lcProgressMessage.Text = String.Format("Complete!")
                pf.Refresh()
                Application.DoEvents()
                Call UpdateMarkersLabels()

                ' Series 0 to 5 match the six view check boxes in this order; the CheckedChanged
                ' handlers use the same mapping, so a change in series order in the plot routines
                ' has to be made in both places.
                Me.cfxFull.Series(0).Visible = ceditViewRawSignal.Checked
                Me.cfxStripChart.Series(0).Visible = ceditViewRawSignal.Checked

                Me.cfxFull.Series(1).Visible = ceditViewFluidKickFilter.Checked
                Me.cfxStripChart.Series(1).Visible = ceditViewFluidKickFilter.Checked

                Me.cfxFull.Series(2).Visible = ceditViewAveragedData.Checked
                Me.cfxStripChart.Series(2).Visible = ceditViewAveragedData.Checked

                Me.cfxFull.Series(3).Visible = ceditViewCollarFilter.Checked
                Me.cfxStripChart.Series(3).Visible = ceditViewCollarFilter.Checked

                Me.cfxFull.Series(4).Visible = ceditPeaksOnlyData.Checked
                Me.cfxStripChart.Series(4).Visible = ceditPeaksOnlyData.Checked

                Me.cfxFull.Series(5).Visible = ceditViewStartDataTrace.Checked
                Me.cfxStripChart.Series(5).Visible = ceditViewStartDataTrace.Checked
            Else
                DevExpress.XtraEditors.XtraMessageBox.Show("Unable to show shot signal!", "An error occurred!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        Else
            DevExpress.XtraEditors.XtraMessageBox.Show(ShotLabel, "An error occurred!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Repositions every custom grid line on both charts from SignalTrace, finding each marker by
    ''' its text, then refreshes the return-time label, the fixed calliper count and the shaded
    ''' ten-collar section. Call it after any change to DataStart, FluidKick, the ten-collar samples
    ''' or the event fields, and after each replot.
    ''' </summary>
    Private Sub UpdateMarkersLabels()
        'Update marker positions and settings.
        With cfxFull
            For Each marker As ChartFX.WinForms.CustomGridLine In .AxisX.CustomGridLines
                If marker.Text = "Data Start" Then
                    ' Marker values are in seconds, so sample indexes are divided by the sample
                    ' rate.
                    marker.Value = SignalTrace.DataStart / ShotSampleRate
                ElseIf marker.Text = "Fluid Kick" Then
                    marker.Value = SignalTrace.FluidKick / ShotSampleRate
                ElseIf Strings.Left(marker.Text, 5) = "Event" Then
                    ' A joint count of zero or less hides the event marker instead of moving it.
                    If SignalTrace.EventBasedJointCount <= 0 Then
                        marker.ShowText = False
                        marker.ShowLine = False
                    Else
                        marker.Text = String.Format("Event [{0}] @ {1:n1} joint(s)", SignalTrace.EventName, SignalTrace.EventJointCount)
                        marker.Value = SignalTrace.EventLocation / ShotSampleRate
                        marker.ShowText = True
                        marker.ShowLine = True
                    End If
                End If
            Next
        End With

        'Update marker positions and settings.
        With cfxStripChart
            For Each marker As ChartFX.WinForms.CustomGridLine In .AxisX.CustomGridLines
                ' The strip chart also carries eleven ten-collar markers with texts "0" to "10";
                ' they are matched exactly, so renaming them in the chart setup leaves them
                ' unmoved.
                Select Case marker.Text
                    Case "Data Start"
                        marker.Value = SignalTrace.DataStart / ShotSampleRate

                    Case "Fluid Kick"
                        marker.Value = SignalTrace.FluidKick / ShotSampleRate

                    ' Markers "0" and "10" sit on the span ends; when the start and end samples
                    ' are equal the span is zero, so every ten-collar marker is hidden.
                    Case "0"
                        'If markers are on the same location then hide them.
                        If SignalTrace.StartTenCollarSpacing <> SignalTrace.EndTenCollarSpacing Then
                            marker.Value = SignalTrace.StartTenCollarSpacing / ShotSampleRate
                            marker.ShowLine = True
                            marker.ShowText = True
                        Else
                            marker.ShowLine = False
                            marker.ShowText = False
                        End If

                    Case "10"
                        'If markers are on the same location then hide them.
                        If SignalTrace.StartTenCollarSpacing <> SignalTrace.EndTenCollarSpacing Then
                            marker.Value = SignalTrace.EndTenCollarSpacing / ShotSampleRate
                            marker.ShowLine = True
                            marker.ShowText = True
                        Else
                            marker.ShowLine = False
                            marker.ShowText = False
                        End If

                    Case "1", "2", "3", "4", "5", "6", "7", "8", "9"
                        'If markers are on the same location then hide them.
                        If SignalTrace.StartTenCollarSpacing <> SignalTrace.EndTenCollarSpacing Then
                            ' Interpolates linearly between the two ten-collar samples: with start
                            ' 1000, end 3000 and marker "3" the sample is 1000 + 2000 / 10 * 3 =
                            ' 1600, drawn at 1.6 s at 1000 samples per second. The / operator
                            ' divides as floating point, so no fraction of a sample is lost.
                            marker.Value = (SignalTrace.StartTenCollarSpacing + (SignalTrace.EndTenCollarSpacing - SignalTrace.StartTenCollarSpacing) / 10 * Convert.ToDouble(marker.Text)) / ShotSampleRate
                            marker.ShowLine = True
                            marker.ShowText = True
                        Else
                            marker.ShowLine = False
                            marker.ShowText = False
                        End If

                    Case Else
                        ' Any other text is touched only when it starts with "Event"; all
                        ' remaining grid lines keep their positions.
                        If Strings.Left(marker.Text, 5) = "Event" Then
                            If SignalTrace.EventBasedJointCount <= 0 Then
                                marker.ShowText = False
                                marker.ShowLine = False
                            Else
                                marker.Text = String.Format("Event [{0}] @ {1:n1} joint(s)", SignalTrace.EventName, SignalTrace.EventJointCount)
                                marker.Value = SignalTrace.EventLocation / ShotSampleRate
                                marker.ShowText = True
                                marker.ShowLine = True
                            End If
                        End If
                End Select
            Next
        End With

        'Update Return Time label.
        If Me.SignalTrace.FluidKick > Me.SignalTrace.DataStart Then
            ' Computed only when the fluid kick follows the data start; otherwise the label shows
            ' zero and the stored ReturnTime keeps its previous value.
            Me.SignalTrace.ReturnTime = CalcReturnTime(Me.SignalTrace.DataStart, Me.SignalTrace.FluidKick, Me.ShotSampleRate)
            Me.lcReturnTime.Text = "Return Time = " & String.Format("{0:0.0###}", Me.SignalTrace.ReturnTime) & " second(s)"
        Else
            Me.lcReturnTime.Text = "Return Time = 0.0 second(s)"
        End If

        'If markers are on the same location then the number of collars is invalid.
        If Me.SignalTrace.StartTenCollarSpacing <> Me.SignalTrace.EndTenCollarSpacing Then
            'New fixed collar counts.
            Me.SignalTrace.FixedCalliperCount = Math.Round((Me.SignalTrace.FluidKick - Me.SignalTrace.DataStart) / Math.Abs(Me.SignalTrace.EndTenCollarSpacing - Me.SignalTrace.StartTenCollarSpacing) * 10, 3)
        End If

        ' The shaded section spans the ten-collar samples on the strip chart only; when the span
        ' is zero it is hidden on both charts.
        If Me.SignalTrace.StartTenCollarSpacing <> Me.SignalTrace.EndTenCollarSpacing Then
            'Ten-Collar portion.
            cfxStripChart.AxisX.Sections(0).From = Me.SignalTrace.StartTenCollarSpacing / ShotSampleRate
            cfxStripChart.AxisX.Sections(0).To = Me.SignalTrace.EndTenCollarSpacing / ShotSampleRate
            cfxStripChart.AxisX.Sections(0).Visible = True
        Else
            'Ten-Collar portion.
            cfxFull.AxisX.Sections(0).Visible = False
            cfxStripChart.AxisX.Sections(0).Visible = False
        End If

    End Sub

#End Region

#Region "Chart Events"

    ''' <summary>
    ''' A plain left click, with no Alt, Shift or Ctrl, on the overview chart re-centres the strip
    ''' chart's visible window on the clicked time while keeping the window width; hits on chart
    ''' parts not listed below are ignored.
    ''' </summary>
    Private Sub cfxFull_MouseClick(ByVal sender As Object, ByVal e As ChartFX.WinForms.HitTestEventArgs) Handles cfxFull.MouseClick
        If My.Computer.Keyboard.AltKeyDown = False And My.Computer.Keyboard.ShiftKeyDown = False And My.Computer.Keyboard.CtrlKeyDown = False And e.Button = System.Windows.Forms.MouseButtons.Left Then

            Dim dblClickPosition As Double = Me.cfxFull.AxisX.PixelToValue(e.X)

            Select Case e.HitType
                Case ChartFX.WinForms.HitType.CustomGridLine, ChartFX.WinForms.HitType.CustomGridLineText, ChartFX.WinForms.HitType.Series0Point, ChartFX.WinForms.HitType.Series1Point, ChartFX.WinForms.HitType.Series2Point, ChartFX.WinForms.HitType.Series3Point, ChartFX.WinForms.HitType.Axis
                    Dim ScrollPositionRight As Double, ScrollPositionLeft As Double
                    Call Me.cfxStripChart.AxisX.GetScrollView(ScrollPositionLeft, ScrollPositionRight)

                    Dim NewScrollPositionLeft As Double
                    Dim NewScrollPositionRight As Double

                    ' If centring would push the left edge below zero, the window is pinned to
                    ' start at 0: a 1.5 s window clicked at 0.5 s becomes 0 to 1.5 s, while a
                    ' click at 5 s gives 4.25 to 5.75 s.
                    If (dblClickPosition - CType((ScrollPositionRight - ScrollPositionLeft), Double) / 2) < 0 Then
                        NewScrollPositionLeft = 0
                        NewScrollPositionRight = NewScrollPositionLeft + (ScrollPositionRight - ScrollPositionLeft)

                    Else

                        NewScrollPositionLeft = dblClickPosition - CType((ScrollPositionRight - ScrollPositionLeft), Double) / 2
                        NewScrollPositionRight = dblClickPosition + CType((ScrollPositionRight - ScrollPositionLeft), Double) / 2

                    End If
                    Call Me.cfxStripChart.AxisX.SetScrollView(NewScrollPositionLeft, NewScrollPositionRight)

            End Select
        End If
    End Sub

    ''' <summary>
    ''' Zooms the strip chart's Y axis about the middle of its current range by the slider factor,
    ''' and factor 1 turns zoom off. Nothing changes for a non-positive factor or for a range under
    ''' 1.
    ''' </summary>
    Private Sub ztbcZoomFactor_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ztbcZoomFactor.EditValueChanged
        If Me.ztbcZoomFactor.Value > 0 And Me.cfxStripChart.AxisY.Max - Me.cfxStripChart.AxisY.Min >= 1 Then
            Dim StripRange As Double = Me.cfxStripChart.AxisY.Max - Me.cfxStripChart.AxisY.Min

            If Me.ztbcZoomFactor.Value = 1 Then
                Me.cfxStripChart.AxisY.ZoomOff()
            Else
                With Me.cfxStripChart
                    StripRange = .AxisY.Max - .AxisY.Min
                    ' For Min -100, Max 100 and factor 4 the range is 200, the centre 0 and the
                    ' half-width 100 / 4 = 25, so the view becomes -25 to 25.
                    .AxisY.Zoom(.AxisY.Min + StripRange / 2 - StripRange / 2 / Me.ztbcZoomFactor.Value, .AxisY.Min + StripRange / 2 + StripRange / 2 / Me.ztbcZoomFactor.Value)
                    .AxisY.Visible = True
                End With
            End If

            Me.lcZoomFactor.Text = String.Format("{0:0} x", Me.ztbcZoomFactor.Value)
        End If
    End Sub

    ''' <summary>
    ''' Hiding rather than closing keeps the form and its SignalTrace alive, so the caller can read
    ''' them after checking DialogResult.
    ''' </summary>
    Private Sub bbiCancel_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiCancel.ItemClick
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Only the zoom factor is saved here; the view check boxes are saved when the form closes.
    ''' </summary>
    Private Sub bbiAccept_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiAccept.ItemClick
        'Save user settings.
        My.Settings.ViewShot_ZoomFactor = Me.ztbcZoomFactor.Value
        My.Settings.Save()

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Shows or hides the raw-signal series, index 0, on both charts. Changes made while the form
    ''' is disabled are not applied, and DisplayShotSignal re-applies all six boxes after plotting.
    ''' </summary>
    Private Sub ceditViewRawSignal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ceditViewRawSignal.CheckedChanged
        With Me.cfxFull
            If Me.Enabled Then
                .Series(0).Visible = ceditViewRawSignal.Checked
            End If
        End With
        With Me.cfxStripChart
            If Me.Enabled Then
                .Series(0).Visible = ceditViewRawSignal.Checked
            End If
        End With
    End Sub

    ''' <summary>
    ''' Same rule for series 1, the fluid-kick trace.
    ''' </summary>
    Private Sub ceditViewFluidKickFilter_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ceditViewFluidKickFilter.CheckedChanged
        With Me.cfxFull
            If Me.Enabled Then
                .Series(1).Visible = ceditViewFluidKickFilter.Checked
            End If
        End With
        With Me.cfxStripChart
            If Me.Enabled Then
                .Series(1).Visible = ceditViewFluidKickFilter.Checked
            End If
        End With
    End Sub

    ''' <summary>
    ''' Same rule for series 2, the averaged data.
    ''' </summary>
    Private Sub ceditViewAveragedData_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ceditViewAveragedData.CheckedChanged
        With Me.cfxFull
            If Me.Enabled Then
                .Series(2).Visible = ceditViewAveragedData.Checked
            End If
        End With
        With Me.cfxStripChart
            If Me.Enabled Then
                .Series(2).Visible = ceditViewAveragedData.Checked
            End If
        End With
    End Sub

    ''' <summary>
    ''' Same rule for series 3, the collar-filtered data.
    ''' </summary>
    Private Sub ceditViewCollarFilter_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ceditViewCollarFilter.CheckedChanged
        With Me.cfxFull
            If Me.Enabled Then
                .Series(3).Visible = ceditViewCollarFilter.Checked
            End If
        End With
        With Me.cfxStripChart
            If Me.Enabled Then
                .Series(3).Visible = ceditViewCollarFilter.Checked
            End If
        End With
    End Sub

    ''' <summary>
    ''' Same rule for series 4, the peaks-only data.
    ''' </summary>
    Private Sub ceditPeaksOnlyData_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ceditPeaksOnlyData.CheckedChanged
        With Me.cfxFull
            If Me.Enabled Then
                .Series(4).Visible = ceditPeaksOnlyData.Checked
            End If
        End With
        With Me.cfxStripChart
            If Me.Enabled Then
                .Series(4).Visible = ceditPeaksOnlyData.Checked
            End If
        End With
    End Sub

    ''' <summary>
    ''' Builds the title from the assembly title, falling back to the assembly name without
    ''' extension when the title is empty, then restores the six view check boxes from settings;
    ''' setting Checked raises the CheckedChanged handlers.
    ''' </summary>
    Private Sub dxfrmViewShot_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim AppTitle As String
        If My.Application.Info.Title <> "" Then
            AppTitle = My.Application.Info.Title
        Else
            AppTitle = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        Me.Text = String.Format("{0} - Edit Start-of-Data", AppTitle)

        'Load user settings.
        With My.Settings
            Me.ceditViewRawSignal.Checked = .ViewShot_ShowRawSignal
            Me.ceditViewFluidKickFilter.Checked = .ViewShot_ShowFluidKickTrace
            Me.ceditViewAveragedData.Checked = .ViewShot_ShowAGData
            Me.ceditViewCollarFilter.Checked = .ViewShot_ShowCFData
            Me.ceditPeaksOnlyData.Checked = .ViewShot_ShowPeaksOnlyData
            Me.ceditViewStartDataTrace.Checked = .ViewShot_ShowStartOfDataTrace
        End With
    End Sub

    ''' <summary>
    ''' Moves the start-of-data point to the clicked time on the strip chart, optionally adjusted by
    ''' Ctrl and Shift, then resets every count that depends on it and redraws. Hits on chart parts
    ''' not listed below are ignored.
    ''' </summary>
    Private Sub cfxStripChart_MouseClick(ByVal sender As Object, ByVal e As ChartFX.WinForms.HitTestEventArgs) Handles cfxStripChart.MouseClick
        ' The click is converted to seconds here; below it becomes a sample index clamped to 0
        ' through TotalDataPoints - 1 and rounded by CInt, which rounds halves to even, so 1.2345
        ' s at 1000 samples per second gives sample 1234.
        Dim dblClickPosition As Double = Me.cfxStripChart.AxisX.PixelToValue(e.X)
        Select Case e.HitType
            Case ChartFX.WinForms.HitType.CustomGridLine, ChartFX.WinForms.HitType.CustomGridLineText, _
                    ChartFX.WinForms.HitType.Series0Point, ChartFX.WinForms.HitType.Series1Point, _
                    ChartFX.WinForms.HitType.Series2Point, ChartFX.WinForms.HitType.Series3Point, _
                    ChartFX.WinForms.HitType.Axis, ChartFX.WinForms.HitType.AxisSectionLabel

                'Used ten-collar markings as boundaries for constraining the movement of the start-of-data marker.
                Me.SignalTrace.DataStart = CInt(Math.Min(Math.Max(0, dblClickPosition * Me.ShotSampleRate), Me.SignalTrace.TotalDataPoints - 1))
                ' Ctrl+Shift picks the highest DataPoints sample in the first 0.25 s. At 1000
                ' samples per second that scans indexes 250 down to 0, and a tie
                ' keeps the higher index. Ctrl alone walks back from the click to a zero or a sign
                ' change. Shift alone sets the start to 0.
                If My.Computer.Keyboard.CtrlKeyDown Then
                    If My.Computer.Keyboard.ShiftKeyDown = True Then
                        ' The 0.25 s limit is clamped to the last sample, so a trace shorter than
                        ' that is scanned from its final sample down.
                        Dim HigherLimit As Integer = CInt(Math.Min(Math.Max(0, 0.25 * Me.ShotSampleRate), Me.SignalTrace.TotalDataPoints - 1))
                        Dim LowerLimit As Integer = 0
                        Dim LocalPeak As Integer = HigherLimit
                        Dim LocalPeakValue As Double = Me.SignalTrace.DataPoints(LocalPeak)
                        For k As Integer = HigherLimit - 1 To LowerLimit Step -1
                            If Me.SignalTrace.DataPoints(k) > LocalPeakValue Then
                                LocalPeak = k
                                LocalPeakValue = Me.SignalTrace.DataPoints(k)
                            End If
                        Next
                        Me.SignalTrace.DataStart = LocalPeak
                    Else
                        ' Ctrl alone scans down from the clicked sample and stops at the first k
                        ' where AutoAveragedData(k) is zero or the sample before it is negative.
                        ' The loop ends at k = 1, so index 0 is never chosen, and when no sample
                        ' matches, DataStart stays at the clicked sample.
                        Dim HigherLimit As Integer = Me.SignalTrace.DataStart
                        Dim LowerLimit As Integer = 0
                        For k As Integer = HigherLimit To LowerLimit + 1 Step -1
                            If Me.SignalTrace.AutoAveragedData(k) = 0 Or Me.SignalTrace.AutoAveragedData(k - 1) < 0 Then
                                Me.SignalTrace.DataStart = k
                                Exit For
                            End If
                        Next
                    End If
                ElseIf My.Computer.Keyboard.ShiftKeyDown = True Then
                    ' Shift alone ignores the clicked position.
                    Me.SignalTrace.DataStart = 0
                End If

                'Re-calculate Return Time based on new Start of Data.
                If Me.SignalTrace.FluidKick > Me.SignalTrace.DataStart Then
                    ' When the fluid kick is not after the new start, ReturnTime is zeroed here,
                    ' whereas UpdateMarkersLabels would only reset the label.
                    Me.SignalTrace.ReturnTime = CalcReturnTime(Me.SignalTrace.DataStart, Me.SignalTrace.FluidKick, Me.ShotSampleRate)
                Else
                    Me.SignalTrace.ReturnTime = 0
                End If

                'If markers are on the same location then the number of collars is invalid.
                If Me.SignalTrace.StartTenCollarSpacing <> Me.SignalTrace.EndTenCollarSpacing Then
                    'New fixed collar counts.
                    Me.SignalTrace.FixedCalliperCount = Math.Round((Me.SignalTrace.FluidKick - Me.SignalTrace.DataStart) / Math.Abs(Me.SignalTrace.EndTenCollarSpacing - Me.SignalTrace.StartTenCollarSpacing) * 10, 3)
                Else
                    ' With DataStart 500, FluidKick 4500 and ten-collar samples 1000 and 3000, the
                    ' count above is (4500 - 500) / 2000 * 10 = 20; Math.Abs keeps it positive
                    ' when the end sample precedes the start. A zero span would divide by zero, so
                    ' the count is set to 0 instead.
                    Me.SignalTrace.FixedCalliperCount = 0
                End If
                ' Counts from the other methods were based on the old start, so they are zeroed;
                ' only the peak-based count is recomputed, from the updated trace.
                Me.SignalTrace.AcousticVelocityCount = 0
                Me.SignalTrace.RollingCalliperCount = 0
                Me.SignalTrace.PeakBasedCount = CalcPeakBasedCount(Me.SignalTrace)
                Me.SignalTrace.EventBasedJointCount = 0
                Me.SignalTrace.AutoDetectedDepthCount = 0
                Me.SignalTrace.AutoDetectedDepthSpacingCoverage = 0
                Me.SignalTrace.AutoDetectedDepthAverageHits = 0
                Me.SignalTrace.AutoDetectedDepthSpreadUniformity = 0
                Me.SignalTrace.AutoDetectedDepthConfidenceLevel = ""

                'Force spacings array to re-initialize.
                ReDim SpacingsArray(-1)
                ' ReDim to -1 leaves an empty array rather than Nothing, and TotalSpacings is kept
                ' in step with it.
                TotalSpacings = 0

                'Update chart.
                Call UpdateMarkersLabels()
                ' The three named fluid-kick methods need no refiltering; any other setting
                ' re-runs VisualizeData with the new DataStart and then replots both charts.
                Select Case My.Settings.DataMassageMethod_FluidKick
                    Case "Minimal"
                    Case "1 (Newer Method)"
                    Case "2 (Original Method)"
                    Case Else
                        'Temporarily save old scale left and right boundaries.
                        Dim ScrollPositionRight As Double, ScrollPositionLeft As Double
                        ' The strip window is saved before replotting and restored afterwards, so
                        ' the user keeps the same view.
                        Call Me.cfxStripChart.AxisX.GetScrollView(ScrollPositionLeft, ScrollPositionRight)

                        'Set up progress form.
                        Dim pf As dxfrmProgress = New dxfrmProgress
                        pf.lcProgressMessage.Text = "Changing data treatments..."
                        pf.lcSubMessage.Text = ""
                        pf.pbcShowProgress.Visible = False
                        Application.DoEvents()
                        pf.Refresh()
                        pf.Show(Me)
                        pf.Refresh()
                        Application.DoEvents()

                        pf.lcProgressMessage.Text = String.Format("Preparing data... Fluid-Kick trace values")
                        pf.Refresh()
                        Application.DoEvents()
                        'Redo filter only for fluid-kick screen.
                        Call VisualizeData(Me.SignalTrace.OriginalPoints, Me.SignalTrace.StartKickFilteredData, Me.SignalTrace.TotalDataPoints, "Fluid Kick - " & My.Settings.DataMassageMethod_FluidKick, Me.ShotSampleRate, Me.SignalTrace.DataStart, "")

                        pf.lcProgressMessage.Text = String.Format("Re-plotting charts...")
                        Application.DoEvents()
                        ' strShotDateTime is parsed with Convert.ToDateTime, which throws when the
                        ' text is not a date, so callers must set it to a parseable value before
                        ' any replot runs.
                        If PlotFullChart(Me.cfxFull, Me.SignalTrace, Me.strWellName, Me.strUWI, "", Me.ShotSampleRate) And PlotStripChart(Me.cfxStripChart, Me.SignalTrace, String.Format("{0:yyyy-MMM-dd  HH:mm:ss}", Convert.ToDateTime(Me.strShotDateTime)), Me.strNotes, "S2S Gauge Pressure = " & strPressure, Me.ShotSampleRate) Then
                            Call UpdateMarkersLabels()
                            'Restore old scale left and right boundaries.
                            Call Me.cfxStripChart.AxisX.SetScrollView(ScrollPositionLeft, ScrollPositionRight)
                        Else
                            DevExpress.XtraEditors.XtraMessageBox.Show("Unable to show shot signal!", "An error occurred!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        End If

                        pf.Close()
                        pf.Dispose()
                        GC.Collect()
                End Select

        End Select
    End Sub

    ''' <summary>
    ''' Runs automatic start detection once the options dialog returns OK, then applies the same
    ''' resets as a manual pick. The options dialog is disposed whatever the result.
    ''' </summary>
    Private Sub bbiDetectStart_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiDetectStart.ItemClick

        Dim DSOptions As New dxfrmDetectStartOptions
        DSOptions.Text = "Start Detection Options - This Shot Only!"
        Dim result As DialogResult = DSOptions.ShowDialog(Me)
        If result = DialogResult.OK Then
            ' The detected start comes from DataPoints and the start/kick filtered data, not from
            ' any click, so it can fall outside the current strip window; the centring below
            ' brings it into view.
            Me.SignalTrace.DataStart = DetermineStartOfData(Me.ShotSampleRate, Me.SignalTrace.DataPoints, Me.SignalTrace.StartKickFilteredData, Me.SignalTrace.TotalDataPoints)
            'Re-calculate Return Time based on new Start of Data.
            If Me.SignalTrace.FluidKick > Me.SignalTrace.DataStart Then
                Me.SignalTrace.ReturnTime = CalcReturnTime(Me.SignalTrace.DataStart, Me.SignalTrace.FluidKick, Me.ShotSampleRate)
            Else
                Me.SignalTrace.ReturnTime = 0
            End If

            'If markers are on the same location then the number of collars is invalid.
            If Me.SignalTrace.StartTenCollarSpacing <> Me.SignalTrace.EndTenCollarSpacing Then
                'New fixed collar counts.
                Me.SignalTrace.FixedCalliperCount = Math.Round((Me.SignalTrace.FluidKick - Me.SignalTrace.DataStart) / Math.Abs(Me.SignalTrace.EndTenCollarSpacing - Me.SignalTrace.StartTenCollarSpacing) * 10, 3)
            Else
                Me.SignalTrace.FixedCalliperCount = 0
            End If
            Me.SignalTrace.AcousticVelocityCount = 0
            Me.SignalTrace.RollingCalliperCount = 0
            Me.SignalTrace.PeakBasedCount = CalcPeakBasedCount(Me.SignalTrace)
            Me.SignalTrace.EventBasedJointCount = 0
            Me.SignalTrace.AutoDetectedDepthCount = 0
            Me.SignalTrace.AutoDetectedDepthSpacingCoverage = 0
            Me.SignalTrace.AutoDetectedDepthAverageHits = 0
            Me.SignalTrace.AutoDetectedDepthSpreadUniformity = 0
            Me.SignalTrace.AutoDetectedDepthConfidenceLevel = ""

            'Force spacings array to re-initialize.
            ReDim SpacingsArray(-1)
            TotalSpacings = 0

            'Update chart.
            Call UpdateMarkersLabels()

            'Ensure new Start-of-Data marker is on the visible current scale.
            Dim dblStartOfDataTime As Double = Me.SignalTrace.DataStart / Me.ShotSampleRate
            Dim ScrollPositionRight As Double, ScrollPositionLeft As Double
            Call Me.cfxStripChart.AxisX.GetScrollView(ScrollPositionLeft, ScrollPositionRight)
            Dim NewScrollPositionLeft As Double
            Dim NewScrollPositionRight As Double
            ' Centring follows the same rule as a click on the overview: pinned at 0 when the left
            ' edge would be negative, otherwise the old width split evenly around the new start
            ' time.
            If (dblStartOfDataTime - CType((ScrollPositionRight - ScrollPositionLeft), Double) / 2) < 0 Then
                NewScrollPositionLeft = 0
                NewScrollPositionRight = NewScrollPositionLeft + (ScrollPositionRight - ScrollPositionLeft)
            Else
                NewScrollPositionLeft = dblStartOfDataTime - CType((ScrollPositionRight - ScrollPositionLeft), Double) / 2
                NewScrollPositionRight = dblStartOfDataTime + CType((ScrollPositionRight - ScrollPositionLeft), Double) / 2
            End If
            Call Me.cfxStripChart.AxisX.SetScrollView(NewScrollPositionLeft, NewScrollPositionRight)

            Select Case My.Settings.DataMassageMethod_FluidKick
                Case "Minimal"
                    Exit Select
                Case "1 (Newer Method)", "2 (Original Method)"
                    Exit Select
                Case Else
                    'Temporarily save old scale left and right boundaries.
                    Dim ScrollPositionRight_Orig As Double, ScrollPositionLeft_Orig As Double
                    ' Read after the centring above, so the view restored after the replot is the
                    ' centred one.
                    Call Me.cfxStripChart.AxisX.GetScrollView(ScrollPositionLeft_Orig, ScrollPositionRight_Orig)

                    'Set up progress form.
                    Dim pf As dxfrmProgress = New dxfrmProgress
                    pf.lcProgressMessage.Text = "Changing data treatments..."
                    pf.lcSubMessage.Text = ""
                    pf.pbcShowProgress.Visible = False
                    Application.DoEvents()
                    pf.Refresh()
                    pf.Show(Me)
                    pf.Refresh()
                    Application.DoEvents()

                    pf.lcProgressMessage.Text = String.Format("Preparing data... Fluid-Kick trace values")
                    pf.Refresh()
                    Application.DoEvents()
                    'Redo filter only for fluid-kick screen.
                    Call VisualizeData(Me.SignalTrace.OriginalPoints, Me.SignalTrace.StartKickFilteredData, Me.SignalTrace.TotalDataPoints, "Fluid Kick - " & My.Settings.DataMassageMethod_FluidKick, Me.ShotSampleRate, Me.SignalTrace.DataStart, "")

                    pf.lcProgressMessage.Text = String.Format("Re-plotting charts...")
                    Application.DoEvents()
                    If PlotFullChart(Me.cfxFull, Me.SignalTrace, Me.strWellName, Me.strUWI, "", Me.ShotSampleRate) And PlotStripChart(Me.cfxStripChart, Me.SignalTrace, String.Format("{0:yyyy-MMM-dd  HH:mm:ss}", Convert.ToDateTime(Me.strShotDateTime)), Me.strNotes, "S2S Gauge Pressure = " & strPressure, Me.ShotSampleRate) Then
                        Call UpdateMarkersLabels()
                        'Restore old scale left and right boundaries.
                        Call Me.cfxStripChart.AxisX.SetScrollView(ScrollPositionLeft_Orig, ScrollPositionRight_Orig)
                    Else
                        DevExpress.XtraEditors.XtraMessageBox.Show("Unable to show shot signal!", "An error occurred!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If

                    pf.Close()
                    pf.Dispose()
                    GC.Collect()
            End Select

        End If

        DSOptions.Close()
        DSOptions.Dispose()
        GC.Collect()
    End Sub

#End Region

#Region "Printing Code"

    ''' <summary>
    ''' Copy of the strip chart used only for printing; the m_ counters that follow hold paging
    ''' state between PrintPage calls of one print job.
    ''' </summary>
    Private m_chart As ChartFX.WinForms.Chart
    Private m_firstPage As Boolean
    Private m_col As Integer
    Private m_row As Integer
    Private m_colCount As Integer
    Private m_rowCount As Integer
    Private m_pageWidth As Integer
    Private m_pageHeight As Integer

    Private m_Document As PrintDocument
    ''' <summary>
    ''' Defaults until the print-options dialog supplies values: four strips per page, 1.5 s per
    ''' strip and 0.1 s of overlap.
    ''' </summary>
    Private m_StripsPerPage As Short = 4
    Private m_SecondsPerStrip As Double = 1.5
    Private m_StripOverlap As Double = 0.1

    ''' <summary>
    ''' Builds a print preview of the strip chart split into fixed-length strips stacked several to
    ''' a page, using the print-options dialog's values. The on-screen chart is copied through a
    ''' binary export and import, so print formatting never alters it.
    ''' </summary>
    Private Sub bbiPrint_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiPrint.ItemClick
        'Get print (preview) options.
        Dim ChartOptions As New dxfrmStripChartPrintOptions
        Dim result As DialogResult = ChartOptions.ShowDialog
        Me.m_StripsPerPage = CType(ChartOptions.seditStripsPerPage.EditValue, Int16)
        Me.m_SecondsPerStrip = CType(ChartOptions.seditSecondsPerStrip.EditValue, Double)
        Me.m_StripOverlap = CType(ChartOptions.seditOverlapSeconds.EditValue, Double)
        ChartOptions.Close()
        ChartOptions.Dispose()
        GC.Collect()

        If result = DialogResult.Cancel Then Exit Sub

        'Create progress form.
        Dim pf As dxfrmProgress = New dxfrmProgress()
        pf.sbtnAbort.Visible = False
        pf.picWait.Image = My.Resources.Hourglass
        pf.lcProgressMessage.Text = "Preparing print preview..."
        pf.lcSubMessage.Text = ""
        pf.pbcShowProgress.Visible = False
        Application.DoEvents()

        pf.Show(Me)
        pf.Refresh()
        Application.DoEvents()

        Me.m_firstPage = True

        'Copy strip chart.
        Dim stream As New MemoryStream()
        Me.cfxStripChart.Export(ChartFX.WinForms.FileFormat.Binary, stream)
        ' Position is set back to 0 so Import reads the exported data from its beginning.
        stream.Position = 0
        Me.m_chart = New ChartFX.WinForms.Chart()
        Me.m_chart.Import(ChartFX.WinForms.FileFormat.Binary, stream)
        stream.Dispose()
        Me.m_chart.Border = New ChartFX.WinForms.Adornments.ImageBorder(ChartFX.WinForms.Adornments.ImageBorderType.Default, Color.Transparent)
        'Set up copied chart.
        Me.m_chart.Series(0).Line.Width = 1
        Me.m_chart.Series(1).Line.Width = 1
        Me.m_chart.Series(2).Line.Width = 1
        Me.m_chart.Series(3).Line.Width = 1
        Me.m_chart.Titles.Clear()
        Me.m_chart.AxisX.Title = New ChartFX.WinForms.Title()
        Me.m_chart.PlotAreaMargin.Top = 2
        Me.m_chart.PlotAreaMargin.Bottom = 8
        Me.m_chart.PlotAreaMargin.Left = 23
        Me.m_chart.PlotAreaMargin.Right = 2
        Me.m_chart.UpdateSizeNow()
        Me.m_chart.Refresh()
        ' The initial window is one strip plus the overlap; PrintPage moves it for every strip.
        Me.m_chart.AxisX.SetScrollView(0, Me.m_SecondsPerStrip + Me.m_StripOverlap)
        Me.m_chart.AxisX.Step = 0.1
        Me.m_chart.AxisY.SetScrollView(0, 0)
        Me.m_chart.AxisY.Visible = False
        Me.m_chart.Border.Color = Color.Transparent

        'Create print document.
        m_Document = New PrintDocument()

        Me.m_chart.AxisX.Min = 0
        If Me.SignalTrace.FluidKick > Me.SignalTrace.DataStart Then
            ' Printing stops one whole strip past the fluid kick: with the kick at 12 s, 1.5 s
            ' strips and 0.1 s overlap, ceil((12 + 1.5) / 1.5) = 9 strips give 13.5 s, plus the
            ' overlap 13.6 s. The length is capped at 33 s, and 33 s is used when there is no kick
            ' after the start.
            Dim MaxSeconds As Double = System.Math.Ceiling((Me.SignalTrace.FluidKick / Me.ShotSampleRate + Me.m_SecondsPerStrip) / Me.m_SecondsPerStrip) * Me.m_SecondsPerStrip + Me.m_StripOverlap
            Me.m_chart.AxisX.Max = System.Math.Min(33, MaxSeconds)
        Else
            Me.m_chart.AxisX.Max = 33
        End If
        m_Document.DocumentName = "Strip Chart"
        ' The report is built over m_Document, which raises PrintPage once per page it renders.
        AddHandler m_Document.PrintPage, AddressOf PrintPage
        'Create a blank report (no data bindings).
        Dim rep As New xrBlankReport(m_Document)

        'Close progress form.
        pf.Close()
        pf.Dispose()

        'Show print preview.
        rep.ShowPreviewDialog()
        ' Everything used by the preview is disposed only after the modal preview closes.
        rep.Dispose()
        m_Document.Dispose()
        Me.m_chart.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Lays out one printed page: on the first call it sizes the copied chart to the margins and
    ''' works out how many strips are needed; each call then draws the headers and up to
    ''' m_StripsPerPage strips, advancing m_col so the next page continues where this one stopped.
    ''' </summary>
    Private Sub PrintPage(ByVal sender As Object, ByVal ev As PrintPageEventArgs)
        If Me.m_firstPage Then
            Me.m_chart.Width = ev.MarginBounds.Width
            Me.m_chart.Height = ev.MarginBounds.Height
            Me.m_chart.UpdateSizeNow()
            Dim xMin As Double = Me.m_chart.AxisX.Min
            Dim xMax As Double = Me.m_chart.AxisX.Max
            Dim x1, x2 As Double
            Call Me.m_chart.AxisX.GetScrollView(x1, x2)
            Dim yMin As Double, yMax As Double
            Call Me.m_chart.AxisY.GetScrollView(yMin, yMax)
            ' Example: 13.6 s less the 0.1 s overlap at 1.5 s per strip gives ceil(9) = 9 strips.
            ' These cover 0 to 13.5 s plus the overlap, which is ceil(9/4) = 3 pages.
            Me.m_colCount = Convert.ToInt32(Math.Ceiling(Math.Round((xMax - xMin - Me.m_StripOverlap) / Me.m_SecondsPerStrip, 6)))
            Me.m_col = 0
            Dim yp0 As Double = Me.m_chart.AxisY.Min
            Dim yp1 As Double = Me.m_chart.AxisY.Max
            Me.m_rowCount = 1
            Me.m_row = 0
            Me.m_pageWidth = CInt(Math.Ceiling((x2 - x1) / Math.Abs(Me.m_chart.AxisX.MinorStep)))
            Me.m_firstPage = False
        End If
        'Print page title.
        Dim sz As New SizeF()
        Dim sf As New StringFormat()
        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Center
        sf.Trimming = StringTrimming.EllipsisCharacter
        Dim s As String = Me.strUWI
        ' The height of a sample text sets the line height; the UWI is drawn four lines and the
        ' shot time two lines above the top margin.
        sz = ev.Graphics.MeasureString("ABC", Me.Font)
        ev.Graphics.DrawString(s, Me.Font, Brushes.Blue, New Rectangle(ev.MarginBounds.Left, CType(ev.MarginBounds.Top - sz.Height * 4, Integer), ev.MarginBounds.Width, CType(sz.Height, Integer)), sf)
        'Print date/time of shot.
        ev.Graphics.DrawString(strShotDateTime, Me.Font, Brushes.Black, New Rectangle(ev.MarginBounds.Left, CType(ev.MarginBounds.Top - sz.Height * 2, Integer), ev.MarginBounds.Width, CType(sz.Height, Integer)), sf)
        'Print page number.
        sf.Alignment = StringAlignment.Far
        ' The page number comes from m_col before this page's strips are drawn: with four strips
        ' per page, m_col 4 is page 2, and the total is ceil(colCount / stripsPerPage).
        s = String.Format("Page {0} of {1}", (Me.m_col \ m_StripsPerPage) + 1, Math.Ceiling(CType(Me.m_colCount, Double) / CType(m_StripsPerPage, Double)))
        sz = ev.Graphics.MeasureString(s, Me.Font)
        ev.Graphics.DrawString(s, Me.Font, Brushes.Black, New Rectangle(ev.MarginBounds.Left, CType(ev.MarginBounds.Bottom + sz.Height, Integer), ev.MarginBounds.Width, CType(sz.Height, Integer)), sf)
        'Print pressure reading.
        sf.Alignment = StringAlignment.Near
        s = "Pressure = " & strPressure
        ' The pressure text shares the row with the page number, left-aligned and narrowed by the
        ' page-number width measured just above so the two do not overlap.
        ev.Graphics.DrawString(s, Me.Font, Brushes.Blue, New Rectangle(ev.MarginBounds.Left, CType(ev.MarginBounds.Bottom + sz.Height, Integer), CType(ev.MarginBounds.Width - sz.Width, Integer), CType(sz.Height, Integer)), sf)
        'Print strip chart graphic.
        For p As Short = 1 To m_StripsPerPage
            If Me.m_col >= Me.m_colCount Then Exit For
            ' Each strip starts at col * SecondsPerStrip and runs one strip plus the overlap, so
            ' strip 2 at 1.5 s with 0.1 s overlap covers 3.0 to 4.6 s and repeats the first 0.1 s
            ' of the next strip.
            Me.m_chart.AxisX.SetScrollView((Me.m_col * Me.m_SecondsPerStrip), (Me.m_col * Me.m_SecondsPerStrip) + (Me.m_SecondsPerStrip + Me.m_StripOverlap))
            ' Strip p fills the p-th equal band of the margin height.
            Me.m_chart.Paint(ev.Graphics, New Rectangle(ev.MarginBounds.Left, CType(ev.MarginBounds.Top + ev.MarginBounds.Height * (p - 1) / Me.m_StripsPerPage, Integer), ev.MarginBounds.Width, CType(ev.MarginBounds.Height / Me.m_StripsPerPage, Integer)), ChartFX.WinForms.PaintStyles.Default)
            Me.m_col += 1
        Next

        ' With a single row, wrapping m_col back to 0 after the last strip makes HasMorePages
        ' false and ends the document.
        If Me.m_col = Me.m_colCount Then
            Me.m_row += 1
            Me.m_col = 0
        End If
        ev.HasMorePages = Me.m_row < Me.m_rowCount
    End Sub

#End Region

#Region "Helper Functions"

    ''' <summary>
    ''' Returns the index of the nearest sample with a positive PeaksOnlyData value, searching one
    ''' step at a time down and up from CurrentPosition, which must be a valid index. With no peak
    ''' on either side it returns CurrentPosition.
    ''' </summary>
    Private Function FindNearestPeak(ByVal CurrentPosition As Integer) As Integer
        'If already on a peak then return current position.
        If Me.SignalTrace.PeaksOnlyData(CurrentPosition) > 0 Then
            Return CurrentPosition
        End If

        'Otherwise, look for first viable peak, one value at a time, from current position.
        'Test "lower side" first, give it preference.
        Dim LowerPeakPosition As Integer
        Dim LowerPeakFound As Boolean = False

        For i As Integer = CurrentPosition - 1 To 0 Step -1
            If Me.SignalTrace.PeaksOnlyData(i) > 0 Then
                LowerPeakPosition = i
                LowerPeakFound = True
                Exit For
            End If
        Next

        'Now test "higher side".
        Dim UpperPeakPosition As Integer
        Dim UpperPeakFound As Boolean = False

        For i As Integer = CurrentPosition + 1 To Me.SignalTrace.TotalDataPoints - 1
            If Me.SignalTrace.PeaksOnlyData(i) > 0 Then
                UpperPeakPosition = i
                UpperPeakFound = True
                Exit For
            End If
        Next

        'Now see which peak is closest.
        If LowerPeakFound = False And UpperPeakFound = False Then
            'Cannot find next nearest peak.  Just return current position.
            Return CurrentPosition
        ElseIf LowerPeakFound And UpperPeakFound = False Then
            Return LowerPeakPosition
        ElseIf UpperPeakFound And LowerPeakFound = False Then
            Return UpperPeakPosition
        Else
            ' On a tie the strict < picks the upper peak: from 100 with peaks at 95 and 105, 5 < 5
            ' is false, so 105 is returned.
            If (CurrentPosition - LowerPeakPosition) < (UpperPeakPosition - CurrentPosition) Then
                Return LowerPeakPosition
            Else
                Return UpperPeakPosition
            End If
        End If
    End Function

#End Region

    ''' <summary>
    ''' Saves the six view toggles so the next Load restores them.
    ''' </summary>
    Private Sub dxfrmViewShot_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'Save user settings.
        With My.Settings
            .ViewShot_ShowRawSignal = Me.ceditViewRawSignal.Checked
            .ViewShot_ShowFluidKickTrace = Me.ceditViewFluidKickFilter.Checked
            .ViewShot_ShowAGData = Me.ceditViewAveragedData.Checked
            .ViewShot_ShowCFData = Me.ceditViewCollarFilter.Checked
            .ViewShot_ShowPeaksOnlyData = Me.ceditPeaksOnlyData.Checked
            .ViewShot_ShowStartOfDataTrace = Me.ceditViewStartDataTrace.Checked
            .Save()
        End With
    End Sub

    ''' <summary>
    ''' A right double-click on the overview chart lets the user choose a collar display filter,
    ''' then rebuilds the collar-filtered and peaks-only data and replots, keeping the strip view
    ''' read before the dialog opened.
    ''' </summary>
    Private Sub cfxFull_MouseDoubleClick(ByVal sender As Object, ByVal e As ChartFX.WinForms.HitTestEventArgs) Handles cfxFull.MouseDoubleClick
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Dim ScrollPositionRight As Double, ScrollPositionLeft As Double
            Call Me.cfxStripChart.AxisX.GetScrollView(ScrollPositionLeft, ScrollPositionRight)

            Dim frm As New dxfrmChooseFilter
            frm.rgFilterChoice.EditValue = Me.SignalTrace.FilterName
            Dim result As DialogResult = frm.ShowDialog(Me)
            If result = DialogResult.OK Then
                'Setup progress form.
                Dim pf As dxfrmProgress = New dxfrmProgress
                pf.lcProgressMessage.Text = "Changing collar display filter..."
                pf.lcSubMessage.Text = ""
                pf.pbcShowProgress.Visible = False
                Application.DoEvents()
                pf.Refresh()
                pf.Show(Me)
                pf.Refresh()
                Application.DoEvents()

                Me.SignalTrace.FilterName = frm.rgFilterChoice.EditValue.ToString()

                pf.lcProgressMessage.Text = String.Format("Preparing collar filtered values...")
                Application.DoEvents()
                ' Each stage feeds the next: DataPoints is copied into AutoAveragedData so the
                ' source samples are not the ones processed, that copy is gained, band-pass
                ' filtered into CollarFilteredData, rolling-averaged and reduced to PeaksOnlyData.
                ' Reordering these calls changes what each stage reads.
                Array.Copy(Me.SignalTrace.DataPoints, 0, Me.SignalTrace.AutoAveragedData, 0, Me.SignalTrace.TotalDataPoints)
                RadioKnobGaining(32767, Me.SignalTrace.AutoAveragedData, Me.SignalTrace.TotalDataPoints, True, True, 0, False, False, False)
                ApplyBandPassFilter(Me.SignalTrace.AutoAveragedData, Me.SignalTrace.CollarFilteredData, Int16.MaxValue, Me.SignalTrace.FilterName)

                pf.lcProgressMessage.Text = String.Format("Rolling averages...")
                Application.DoEvents()
                RollingAverage(Int16.MaxValue, Me.SignalTrace.CollarFilteredData, Me.SignalTrace.TotalDataPoints)

                pf.lcProgressMessage.Text = String.Format("Preparing peaks-only data...")
                Application.DoEvents()
                MakePeaksOnlyData(Me.SignalTrace.CollarFilteredData, Me.SignalTrace.PeaksOnlyData, Me.SignalTrace.TotalDataPoints, False)

                pf.lcProgressMessage.Text = String.Format("Re-plotting charts...")
                Application.DoEvents()
                If PlotFullChart(Me.cfxFull, Me.SignalTrace, Me.strWellName, Me.strUWI, "", Me.ShotSampleRate) And PlotStripChart(Me.cfxStripChart, Me.SignalTrace, String.Format("{0:yyyy-MMM-dd  HH:mm:ss}", Convert.ToDateTime(Me.strShotDateTime)), Me.strNotes, "S2S Gauge Pressure = " & strPressure, Me.ShotSampleRate) Then
                    Call UpdateMarkersLabels()
                    Call Me.cfxStripChart.AxisX.SetScrollView(ScrollPositionLeft, ScrollPositionRight)
                Else
                    DevExpress.XtraEditors.XtraMessageBox.Show("Unable to show shot signal!", "An error occurred!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If

                pf.Close()
                pf.Dispose()
            End If

            frm.Close()
            frm.Dispose()
            GC.Collect()
            Application.DoEvents()
            ' After the dialogs close, the form is reactivated and brought forward so it keeps
            ' focus.
            Me.Activate()
            Me.BringToFront()
        End If
    End Sub

    ''' <summary>
    ''' Same rule for series 5, the start-of-data trace.
    ''' </summary>
    Private Sub ceditViewStartDataTrace_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ceditViewStartDataTrace.CheckedChanged
        With Me.cfxFull
            If Me.Enabled Then
                .Series(5).Visible = ceditViewStartDataTrace.Checked
            End If
        End With
        With Me.cfxStripChart
            If Me.Enabled Then
                .Series(5).Visible = ceditViewStartDataTrace.Checked
            End If
        End With
    End Sub
End Class
