' Lets the user step through ten-collar spacings of an acoustic shot on a strip chart and see the
' collar counts and quality indicators that follow from them. The constructor turns flat pairs of
' sample indexes into spacing records, and Load adds a single default spacing when none exist,
' fills the count labels and builds the grid and chart sections. DisplayCountingTraces prepares
' and plots the trace. Focusing a grid row sets StartTen and EndTen, scrolls the chart and
' highlights the matching section; UpdateMarkersLabels then moves the 0–10 markers and recomputes
' every count from the grid rows. SignalTrace, SpacingsArray, TotalSpacings and the
' StartTen/EndTen pair are shared by all these steps.
Imports Microsoft.VisualBasic.ControlChars
Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports System.Math
Imports System.Convert
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Base
Imports ChartFX.WinForms
Imports System.Linq

Partial Public Class dxfrmRollingCount
    Inherits DevExpress.XtraEditors.XtraForm

    Friend PreviousRowRCC As Integer = -1
    Friend NextRowRCC As Integer = -1
    Friend CurrentRow As Integer = -1
    Friend ShotFileFolder As String = ""
    Friend ShotFileName As String = ""
    ''' <summary>
    ''' Sample indexes of the focused spacing, set in GridViewSpacings_FocusedRowChanged; while both
    ''' are equal (as at start, 0 and 0) the "0" and "10" markers stay hidden.
    ''' </summary>
    Private StartTen As Integer = 0
    Private EndTen As Integer = 0
    ''' <summary>
    ''' The focused spacing's bounds in seconds, read from the grid row and used to centre the chart
    ''' view.
    ''' </summary>
    Private StartTenSeconds As Double = 0R
    Private EndTenSeconds As Double = 0R
    ''' <summary>
    ''' Inclusive length in samples (End - Start + 1) of the focused spacing; Load also uses it for
    ''' the estimated default spacing.
    ''' </summary>
    Private TenCollarSpacing As Integer = 0I
    Private m_StripsPerPage As Int16 = 4
    Private m_SecondsPerStrip As Double = 1.5
    Private m_StripOverlap As Double = 0.1

    ''' <summary>
    ''' CalliperPoints is read as consecutive start/end sample pairs, so {100, 1100, 2000, 3000} at
    ''' 1000 samples per second gives spacing 1 at 0.1–1.1 s and spacing 2 at 2.0–3.0 s.
    ''' </summary>
    Public Sub New(ByVal CalliperPoints() As Int32, ByVal SamplingRate As Single, ByRef View As DevExpress.XtraGrid.Views.Grid.GridView, Optional ByVal MainForm As dxfrmStartup = Nothing, Optional ByVal data As DataTable = Nothing)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        gridView = View
        ' Stored before the loop because every seconds value below is derived from it.
        ShotSampleRate = SamplingRate
        If CalliperPoints Is Nothing Then
            TotalSpacings = 0
        Else
            ' Integer division drops an unpaired trailing point; a length of 5 yields 2 spacings.
            TotalSpacings = CalliperPoints.Length \ 2
            If TotalSpacings > 0 Then
                ReDim SpacingsArray(TotalSpacings - 1)
                For Counter As Integer = 0 To TotalSpacings - 1
                    With SpacingsArray(Counter)
                        ' IDs are 1-based and are later matched against the numeric text of chart
                        ' sections.
                        .UniqueID = Counter + 1
                        .StartTenCollarSpacing = CalliperPoints(Counter * 2)
                        .EndTenCollarSpacing = CalliperPoints((Counter * 2) + 1)
                        .StartAtSeconds = Round(.StartTenCollarSpacing / ShotSampleRate, 4)
                        .EndAtSeconds = Round(.EndTenCollarSpacing / ShotSampleRate, 4)
                    End With
                Next
            End If
        End If
        StartupForm = MainForm
        MainData = data
    End Sub

    ''' <summary>
    ''' Progress text is pushed through DoEvents so the progress form repaints during the long
    ''' preparation and plotting calls.
    ''' </summary>
    Friend Sub DisplayCountingTraces(ByVal DataSamples() As Integer, ByVal pf As dxfrmProgress, ByVal ShotHeader As modAcousticShot.ShotHeader_Type)
        Dim CountingTracesReady As Boolean
        Dim ShotLabel As String = ""
        pf.lcProgressMessage.Text = String.Format("Preparing data...")
        pf.Refresh()
        Application.DoEvents()
        CountingTracesReady = GetCountingTraces(DataSamples, ShotSampleRate, SignalTrace, ShotLabel, pf)
        ' Either failure, in preparing the traces or in plotting them, shows the same message and
        ' leaves markers and series visibility untouched.
        If CountingTracesReady Then
            pf.lcProgressMessage.Text = String.Format("Plotting charts...")
            Application.DoEvents()
            If PlotRollingCalliperChart(cfxStripChart, SignalTrace, ShotHeader.Well.UWI, CStr(ShotHeader.Time.DateTime), ShotHeader.DataHeader.Notes, ShotSampleRate) Then
                pf.lcProgressMessage.Text = String.Format("Complete!")
                pf.Refresh()
                Application.DoEvents()
                UpdateMarkersLabels()
                ' Series 0, 1 and 2 follow the averaged, collar-filter and peaks-only check boxes,
                ' the same mapping the CheckedChanged handlers use.
                Me.cfxStripChart.Series(0).Visible = ceditViewAveragedData.Checked
                Me.cfxStripChart.Series(1).Visible = ceditViewCollarFilter.Checked
                Me.cfxStripChart.Series(2).Visible = ceditPeaksOnlyData.Checked
            Else
                DevExpress.XtraEditors.XtraMessageBox.Show("Unable to show shot signal!", "An error occurred!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        Else
            DevExpress.XtraEditors.XtraMessageBox.Show("Unable to show shot signal!", "An error occurred!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    Friend Sub UpdateMarkersLabels()
        With cfxStripChart
            ' Markers are found by their text rather than by position, so each label must appear
            ' exactly as matched here.
            For Each CustomLine As ChartFX.WinForms.CustomGridLine In .AxisX.CustomGridLines

                Select Case CustomLine.Text

                    Case "Data Start"

                        CustomLine.Value = CDbl(SignalTrace.DataStart / ShotSampleRate)

                    Case "Fluid Kick"

                        CustomLine.Value = CDbl(SignalTrace.FluidKick / ShotSampleRate)

                    Case "0"

                        ' "0" and "10" only need the bounds to differ, so a reversed spacing still
                        ' shows them, while "1" to "9" need StartTen strictly below EndTen.
                        If StartTen <> EndTen Then
                            CustomLine.Value = CDbl(StartTen / ShotSampleRate)
                            CustomLine.ShowLine = True
                            CustomLine.ShowText = True
                        Else
                            CustomLine.ShowLine = False
                            CustomLine.ShowText = False
                        End If

                    Case "10"

                        If StartTen <> EndTen Then
                            CustomLine.Value = CDbl(EndTen / ShotSampleRate)
                            CustomLine.ShowLine = True
                            CustomLine.ShowText = True
                        Else
                            CustomLine.ShowLine = False
                            CustomLine.ShowText = False
                        End If

                    Case "1", "2", "3", "4", "5", "6", "7", "8", "9"

                        If StartTen < EndTen Then
                            ' Each intermediate marker sits n tenths along the inclusive span:
                            ' StartTen 1000, EndTen 1999, rate 1000 puts "5" at (1000 + 1000 / 10
                            ' * 5) / 1000 = 1.5 s.
                            CustomLine.Value = (CDbl(StartTen) + (CDbl(EndTen - StartTen + 1) / 10.0R * ToDouble(CustomLine.Text))) / ShotSampleRate
                            CustomLine.ShowLine = True
                            CustomLine.ShowText = True
                        Else
                            CustomLine.ShowLine = False
                            CustomLine.ShowText = False
                        End If

                End Select

            Next
        End With

        ' Sized from TotalSpacings, so the grid is expected to hold at most that many data rows;
        ' with zero spacings this is an empty array.
        Dim Spacings(TotalSpacings - 1) As modRollingCalliperCount.SpacingsArrayStructure
        Dim SpacingCounter As Integer = 0
        Dim SpacingRow As DataRow

        ' Counts are rebuilt from the grid rows in grid order, so they reflect what is shown there
        ' rather than SpacingsArray.
        For RowCounter As Integer = 0 To GridViewSpacings.DataRowCount - 1
            If GridViewSpacings.IsDataRow(RowCounter) Then
                With Spacings(SpacingCounter)
                    SpacingRow = GridViewSpacings.GetDataRow(RowCounter)
                    .UniqueID = CInt(SpacingRow.Item("UNIQUE ID"))
                    .StartTenCollarSpacing = CInt(SpacingRow.Item("START TEN COLLAR SPACING"))
                    .EndTenCollarSpacing = CInt(SpacingRow.Item("END TEN COLLAR SPACING"))
                    .StartAtSeconds = CDbl(SpacingRow.Item("START SPACING (seconds)"))
                    .EndAtSeconds = CDbl(SpacingRow.Item("END SPACING (seconds)"))
                End With
                SpacingCounter += 1
            End If
        Next
        ' The rolling count and the coverage, hits and uniformity figures are all taken over the
        ' DataStart to FluidKick span against every spacing.
        SignalTrace.RollingCalliperCount = CalculateRollingCalliperCount(SignalTrace.DataStart, SignalTrace.FluidKick, Spacings, TotalSpacings)
        lcRollingCalliperCount.Text = String.Format("Rolling Calliper Count = {0:0.0}  collar(s) / SmartShot Count = {1:0.0}  collar(s)", SignalTrace.RollingCalliperCount, SignalTrace.AutoDetectedDepthCount)
        SignalTrace.AutoDetectedDepthSpacingCoverage = GetSpacingCoveragePercentage(SignalTrace, SignalTrace.DataStart, SignalTrace.FluidKick, Spacings, TotalSpacings)
        SignalTrace.AutoDetectedDepthAverageHits = _
            GetAverageHits(SignalTrace, SignalTrace.DataStart, SignalTrace.FluidKick, Spacings, TotalSpacings, My.Settings.SmartShotCount_PostInitial_Hit_Tolerance_Joints)
        SignalTrace.AutoDetectedDepthSpreadUniformity = GetSpreadUniformity(SignalTrace, SignalTrace.DataStart, SignalTrace.FluidKick, Spacings, TotalSpacings)
        ' The confidence level combines the three figures above with the shot's return time.
        SignalTrace.AutoDetectedDepthConfidenceLevel = _
            GetConfidenceLevel(CSng(SignalTrace.AutoDetectedDepthSpacingCoverage), CSng(SignalTrace.AutoDetectedDepthAverageHits), CSng(SignalTrace.AutoDetectedDepthSpreadUniformity), SignalTrace.ReturnTime)
        sbtnConfidenceLevel.Text = String.Format("C. L. = ({0})...", SignalTrace.AutoDetectedDepthConfidenceLevel)
        Dim BlnEquallySizedCollars As Boolean
        Dim PeaksFound As Int16
        Dim HitsFound As Int16
        ' Peaks, hits and equal sizing are judged only inside the focused spacing, StartTen to
        ' EndTen.
        PeaksFound = GetPeaksWithinInterval(StartTen, EndTen, SignalTrace)
        HitsFound = GetHitsWithinInterval(StartTen, EndTen, My.Settings.SmartShotCount_PostInitial_Hit_Tolerance_Joints, SignalTrace)
        BlnEquallySizedCollars = OnlyContainsEquallySizedCollars(StartTen, EndTen, My.Settings.SmartShotCount_PostInitial_Equally_Sized_Collar_Tolerance_Percentage, SignalTrace)
        ' No peaks in the interval blanks the label, whatever the settings.
        If PeaksFound < 1 Then
            lcPeaksAndHits.Text = ""
            lcPeaksAndHits.BackColor = Color.PaleGoldenrod
        Else
            If BlnEquallySizedCollars Then
                lcPeaksAndHits.Text = String.Format("Total PEAKS = {0} / Total 'HITS' = {1} / Equally-Sized", PeaksFound, HitsFound)
            Else
                lcPeaksAndHits.Text = String.Format("Total PEAKS = {0} / Total 'HITS' = {1} / NOT Equally-Sized", PeaksFound, HitsFound)
            End If
            ' Red if any enabled check fails: exactly 11 peaks in the interval, at least the
            ' minimum hits, or equally-sized collars; green only when all enabled checks pass.
            If (My.Settings.SmartShotCount_PostInitial_EnsureTenCollars And (PeaksFound <> 11)) Or
                                    (My.Settings.SmartShotCount_PostInitial_EnsureMinimumHits And (HitsFound < My.Settings.SmartShotCount_PostInitial_MinimumHitsRequired)) Or
                                    (My.Settings.SmartShotCount_PostInitial_Ensure_Equally_Sized_Collars And Not (BlnEquallySizedCollars)) Then
                lcPeaksAndHits.BackColor = Color.PaleVioletRed
            Else
                lcPeaksAndHits.BackColor = Color.PaleGreen
            End If
        End If
    End Sub

    Private Sub bbiCancel_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiCancel.ItemClick
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        ' The form is hidden, not closed, so the caller can still read DialogResult and the form's
        ' data.
        Me.Hide()
    End Sub

    Private Sub bbiAccept_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiAccept.ItemClick
        ' Only Accept stores the zoom factor; Cancel leaves the saved value unchanged.
        My.Settings.RollingCalliperCount_ZoomFactor = CUInt(Me.ztbcZoomFactor.Value)
        My.Settings.Save()
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Hide()
    End Sub

    Private Sub ceditViewAveragedData_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ceditViewAveragedData.CheckedChanged

        With cfxStripChart
            ' Applied only while the form is enabled; DisplayCountingTraces reapplies all three
            ' series from the check boxes after plotting.
            If Me.Enabled Then .Series(0).Visible = ceditViewAveragedData.Checked
        End With

    End Sub

    Private Sub ceditViewCollarFilter_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ceditViewCollarFilter.CheckedChanged

        With cfxStripChart
            If Me.Enabled Then .Series(1).Visible = ceditViewCollarFilter.Checked
        End With

    End Sub

    ''' <summary>
    ''' Also wired to the snap check box, which only re-applies the peaks-only series visibility and
    ''' does not change snapping.
    ''' </summary>
    Private Sub ceditPeaksOnlyData_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ceditPeaksOnlyData.CheckedChanged, ceditSnapToPeaks.CheckedChanged

        With cfxStripChart
            If Me.Enabled Then .Series(2).Visible = ceditPeaksOnlyData.Checked
        End With

    End Sub

    Private Sub dxfrmRollingCount_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ProgramName As String
        ' An empty assembly title falls back to the assembly name without extension.
        If My.Application.Info.Title <> "" Then
            ProgramName = My.Application.Info.Title
        Else
            ProgramName = IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        Me.Text = String.Format("{0} - Perform Rolling Calliper Count", ProgramName)
        With My.Settings
            ceditViewAveragedData.Checked = .RollingCount_ShowAGData
            ceditViewCollarFilter.Checked = .RollingCount_ShowCFData
            ceditPeaksOnlyData.Checked = .RollingCount_ShowPeaksOnlyData
            ceditSnapToPeaks.Checked = .RollingCount_SnapToPeaks
            seditSnapToleranceCollars.EditValue = .RollingCount_CollarTolerance
        End With
        Dim PeakBasedCount As Double
        Dim StartTenPeakSample As Int32
        Dim EndTenPeakSample As Int32

        ' With no spacings passed in but a valid ten-collar spacing on the trace, that spacing
        ' becomes the single grid entry.
        If (TotalSpacings = 0) And (SignalTrace.EndTenCollarSpacing > SignalTrace.StartTenCollarSpacing) Then
            TotalSpacings += 1
            ReDim SpacingsArray(TotalSpacings - 1)
            With SpacingsArray(0)
                .UniqueID = 1
                .StartTenCollarSpacing = SignalTrace.StartTenCollarSpacing
                .EndTenCollarSpacing = SignalTrace.EndTenCollarSpacing
                .StartAtSeconds = Round(.StartTenCollarSpacing / ShotSampleRate, 4)
                .EndAtSeconds = Round(.EndTenCollarSpacing / ShotSampleRate, 4)
            End With
        End If

        ' Still no spacing: one is estimated from the peak-based count so the grid always has at
        ' least one row.
        If TotalSpacings = 0 Then
            'Get this estimated from the peaks count
            PeakBasedCount = GetPeakBasedCount(SignalTrace)
            If PeakBasedCount > 0 Then
                ' Samples per ten collars across the span: DataStart 500 and FluidKick 20499 give
                ' 20000 samples; 40 peaks give 5000.
                TenCollarSpacing = CInt(Abs(ToDouble(SignalTrace.FluidKick - SignalTrace.DataStart + 1) / PeakBasedCount * 10))
            Else
                TenCollarSpacing = 0
            End If
            TotalSpacings += 1
            ReDim SpacingsArray(TotalSpacings - 1)
            With SpacingsArray(0)
                .UniqueID = 1
                ' Longer returns start further in: at 1000 samples per second a 2.0 s return
                ' starts at sample 500, 1.0 s at 250, anything up to 0.75 s at 0.
                Select Case SignalTrace.ReturnTime
                    Case Is > 1.25
                        .StartTenCollarSpacing = CInt(0.5R * ShotSampleRate)
                    Case Is > 0.75
                        .StartTenCollarSpacing = CInt(0.25R * ShotSampleRate)
                    Case Else
                        .StartTenCollarSpacing = 0
                End Select
                If ceditSnapToPeaks.Checked Then
                    StartTenPeakSample = FindNearestPeak(SignalTrace, .StartTenCollarSpacing, "", False, 0)
                    ' Snaps only when the nearest peak lies within the tolerance, in collars, of
                    ' one collar length: 5000 / 10 = 500 samples per collar, so 0.5 collars allows
                    ' 250 samples.
                    If ToDouble(Abs(.StartTenCollarSpacing - StartTenPeakSample)) <= (ToDouble(TenCollarSpacing) / 10 * seditSnapToleranceCollars.EditValue) Then
                        .StartTenCollarSpacing = StartTenPeakSample
                    End If
                End If
                ' The end follows from the possibly snapped start and is inclusive; a zero
                ' TenCollarSpacing puts it one sample before the start.
                .EndTenCollarSpacing = .StartTenCollarSpacing + TenCollarSpacing - 1
                If ceditSnapToPeaks.Checked Then
                    EndTenPeakSample = FindNearestPeak(SignalTrace, .EndTenCollarSpacing, "", False, 0)
                    If ToDouble(Abs(.EndTenCollarSpacing - EndTenPeakSample)) <= (ToDouble(TenCollarSpacing) / 10 * seditSnapToleranceCollars.EditValue) Then
                        .EndTenCollarSpacing = EndTenPeakSample
                    End If
                End If
                .StartAtSeconds = Round(.StartTenCollarSpacing / ShotSampleRate, 4)
                .EndAtSeconds = Round(.EndTenCollarSpacing / ShotSampleRate, 4)
            End With
        End If

        ' Uses the trace's own ten-collar spacing, not the grid: span 20000 over spacing 5000
        ' gives 20000 / 5000 * 10 = 40.0; equal bounds show 0.0 instead of dividing by zero.
        If SignalTrace.StartTenCollarSpacing <> SignalTrace.EndTenCollarSpacing Then
            SignalTrace.FixedCalliperCount = CDbl(SignalTrace.FluidKick - SignalTrace.DataStart) / Abs(SignalTrace.EndTenCollarSpacing - SignalTrace.StartTenCollarSpacing) * 10
            lcTenCollarCount.Text = "10-Collar Count = " & String.Format("{0:0.0}", SignalTrace.FixedCalliperCount) & " collar(s)"
        Else
            lcTenCollarCount.Text = "10-Collar Count = 0.0 collar(s)"
        End If
        lcAcousticVelocityCount.Text = "Acoustic Velocity Count = " & String.Format("{0:0.0}", SignalTrace.AcousticVelocityCount) & " collar(s)"
        lcManuallyEnteredCount.Text = "Manually Entered Count = " & String.Format("{0:0.0}", SignalTrace.ManuallyEnteredCount) & " collar(s)"
        lcPeakBasedCount.Text = "Peak Based Count = " & String.Format("{0:0.0}", SignalTrace.PeakBasedCount) & " collar(s)"
        lcEventBasedCount.Text = "Event Based Count = " & String.Format("{0:0.0}", SignalTrace.EventBasedJointCount) & " collar(s)"
        ' Data, grid and chart sections are rebuilt before moving to the first row, and markers
        ' are updated last because UpdateMarkersLabels reads the grid rows.
        InitData()
        SpacingsData.Clear()
        InitGridColumns()
        PopulateGrid()
        UpdateChartSections()
        ' The navigation buttons are set here directly from the first row's position.
        Me.GridViewSpacings.MoveFirst()
        If Me.GridViewSpacings.IsFirstRow Then
            Me.bbiPrevious.Enabled = False
        Else
            Me.bbiPrevious.Enabled = True
        End If
        If Me.GridViewSpacings.IsLastRow Then
            Me.bbiNext.Enabled = False
        Else
            Me.bbiNext.Enabled = True
        End If
        UpdateMarkersLabels()
    End Sub

    Private Sub bbiHelp_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiHelp.ItemClick

        ' Only the rolling-calliper page of the help form is shown; the dialog is disposed
        ' afterwards and this form is brought back to the front.
        Dim ShowHelp As New dxfrmMarkingHelp
        ShowHelp.xtpDataStart.PageVisible = False
        ShowHelp.xtpFluidKick.PageVisible = False
        ShowHelp.xtpTenSpacing.PageVisible = False
        ShowHelp.xtpUntethered.PageVisible = False
        ShowHelp.xtpRollingCallipers.PageVisible = True
        ShowHelp.ShowDialog(Me)
        ShowHelp.Close()
        ShowHelp.Dispose()
        GC.Collect()
        Me.Activate()
        Me.BringToFront()

    End Sub

    ''' <summary>
    ''' Display preferences are saved on every close; the zoom factor is saved only by Accept.
    ''' </summary>
    Private Sub dxfrmRollingCount_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        With My.Settings
            .RollingCount_ShowAGData = ceditViewAveragedData.Checked
            .RollingCount_ShowCFData = ceditViewCollarFilter.Checked
            .RollingCount_ShowPeaksOnlyData = ceditPeaksOnlyData.Checked
            .RollingCount_SnapToPeaks = ceditSnapToPeaks.Checked
            .RollingCount_CollarTolerance = seditSnapToleranceCollars.EditValue
            .Save()
        End With
    End Sub

    Private Sub bbiNext_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiNext.ItemClick
        ' Any exception from MoveNext is discarded.
        Try
            GridViewSpacings.MoveNext()
        Catch
        End Try
    End Sub

    Private Sub bbiPrevious_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiPrevious.ItemClick
        GridViewSpacings.MovePrev()
    End Sub

    Private Sub GridViewSpacings_FocusedRowChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridViewSpacings.FocusedRowChanged
        ' Runs only for a real data row while the form is visible; otherwise remove and
        ' flip-forward are disabled.
        If GridViewSpacings.IsDataRow(GridViewSpacings.FocusedRowHandle) And Me.Visible Then
            bbiRemove.Enabled = True
            If GridViewSpacings.IsFirstRow Then
                bbiPrevious.Enabled = False
            Else
                bbiPrevious.Enabled = True
            End If
            If GridViewSpacings.IsLastRow Then
                bbiNext.Enabled = False
            Else
                bbiNext.Enabled = True
            End If
            Dim ChartEnd As Double
            Dim ChartStart As Double
            Dim NewChartEnd As Double
            Dim NewChartStart As Double
            Dim SpacingRow As DataRow = GridViewSpacings.GetDataRow(GridViewSpacings.FocusedRowHandle)
            StartTen = CInt(SpacingRow.Item("START TEN COLLAR SPACING"))
            EndTen = CInt(SpacingRow.Item("END TEN COLLAR SPACING"))
            ' Inclusive length: StartTen 1000 and EndTen 1999 give 1000 samples.
            TenCollarSpacing = Abs(EndTen - StartTen) + 1
            ' Flip forward is offered only if a further spacing of the same length still ends by
            ' FluidKick, e.g. 1999 + 1000 = 2999 must not exceed it.
            If EndTen + TenCollarSpacing <= SignalTrace.FluidKick Then
                bbiFlipForward.Enabled = True
            Else
                bbiFlipForward.Enabled = False
            End If
            StartTenSeconds = CDbl(SpacingRow.Item("START SPACING (seconds)"))
            EndTenSeconds = CDbl(SpacingRow.Item("END SPACING (seconds)"))
            ' The view is centred on the spacing's end using the current view's half-width,
            ' clamped at zero, and then always made 1.5 s wide: view 0–1.5 with end 2.0 s becomes
            ' 1.25–2.75.
            Me.cfxStripChart.AxisX.GetScrollView(ChartStart, ChartEnd)
            Dim DataSeconds As Double = EndTenSeconds
            If DataSeconds - ((ChartEnd - ChartStart) / 2.0R) < 0 Then
                NewChartStart = 0
                NewChartEnd = NewChartStart + 1.5R
            Else
                NewChartStart = DataSeconds - ((ChartEnd - ChartStart) / 2.0R)
                NewChartEnd = NewChartStart + 1.5R
            End If
            Me.cfxStripChart.AxisX.SetScrollView(NewChartStart, NewChartEnd)
            With GridViewSpacings
                Dim RCC_Spacing_ID As Integer
                RCC_Spacing_ID = CInt(SpacingRow.Item("UNIQUE ID"))
                ' Sections whose text parses by Val to the row's ID get the active colour and all
                ' others the inactive one; IDs below 1 or an empty spacing list leave every
                ' section inactive.
                For Counter As Integer = 0 To cfxStripChart.AxisX.Sections.Count - 1
                    If RCC_Spacing_ID >= 1 And TotalSpacings > 0 Then
                        If RCC_Spacing_ID = Val(cfxStripChart.AxisX.Sections(Counter).Text) Then
                            cfxStripChart.AxisX.Sections(Counter).BackColor = My.Settings.RollingCount_ActiveHighlight
                        Else
                            cfxStripChart.AxisX.Sections(Counter).BackColor = My.Settings.RollingCount_InactiveHighlight
                        End If
                    Else
                        cfxStripChart.AxisX.Sections(Counter).BackColor = My.Settings.RollingCount_InactiveHighlight
                    End If
                Next ' Counter
            End With
            ' Run after StartTen and EndTen change so the sections and markers follow the newly
            ' focused spacing.
            UpdateChartSections()
            UpdateMarkersLabels()
        Else
            bbiRemove.Enabled = False
            bbiFlipForward.Enabled = False
        End If
    End Sub
End Class
