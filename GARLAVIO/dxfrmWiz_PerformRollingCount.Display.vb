' Lets the user review and edit rolling calliper spacings, each a pair of sample indices, over an
' acoustic shot trace, and shows the collar counts derived from them. The constructor turns flat
' start/end index pairs into SpacingsArray records. DisplayCountingTraces builds SignalTrace and
' plots it. Load restores settings, adds a default spacing when none was given, fills the count
' labels and grid, and focuses the first row. Changing the focused row loads StartTen/EndTen,
' scrolls and highlights the chart, and calls UpdateMarkersLabels, which moves the collar markers
' and recomputes every count from the grid rows.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars
Imports DevExpress.Utils
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports ChartFX.WinForms
Imports ChartFX.WinForms.Markers
Imports ChartFX.WinForms.Functions
Imports ChartFX.WinForms.Statistics
Imports System.Reflection
Imports System.Drawing
Imports System.IO
Imports System.Math
Imports System.Data.SqlClient
Imports C1.Win.C1Zip
Imports DevExpress.XtraGrid.Views.Grid
Imports GARLAVIO.modRollingCalliperCount

Partial Public Class dxfrmWiz_PerformRollingCount
    Inherits DevExpress.XtraEditors.XtraForm

    Friend PreviousRowRCC As Integer = -1
    Friend NextRowRCC As Integer = -1
    Friend CurrentRow As Integer = -1
    Friend ShotFileFolder As String = ""
    Friend ShotFileName As String = ""
    ''' <summary>
    ''' Number of records in SpacingsArray; UpdateMarkersLabels also uses it to size the array it
    ''' copies grid rows into.
    ''' </summary>
    Private TotalSpacings As Integer = 0
    ''' <summary>
    ''' Sample indices of the focused spacing's first and last collar, loaded in
    ''' GridViewSpacings_FocusedRowChanged and read by UpdateMarkersLabels.
    ''' </summary>
    Private StartTen As Integer = 0
    Private EndTen As Integer = 0
    ''' <summary>
    ''' Focused spacing's ends in seconds, as stored in the grid row; EndTenSeconds is the point the
    ''' chart scroll view is centred on.
    ''' </summary>
    Private StartTenSeconds As Double = 0.0
    Private EndTenSeconds As Double = 0.0
    ''' <summary>
    ''' Length in samples of ten collars; Load estimates it from the peak count, and the focus
    ''' handler sets it to the inclusive span of the focused row.
    ''' </summary>
    Private TenCollarSpacing As Integer = 0
    Private m_StripsPerPage As Short = 4
    Private m_SecondsPerStrip As Double = 1.5
    Private m_StripOverlap As Double = 0.1

    ''' <summary>
    ''' Stores the grid view and sample rate, and converts CalliperPoints into spacing records
    ''' before anything else on the form uses them.
    ''' </summary>
    Public Sub New(ByVal CalliperPoints() As Integer, _
                   ByVal SamplingRate As Single, _
                   ByRef View As DevExpress.XtraGrid.Views.Grid.GridView, _
                   Optional ByVal MainForm As Form = Nothing, _
                   Optional ByVal data As DataTable = Nothing)
        InitializeComponent()
        gridView = View
        ShotSampleRate = SamplingRate
        ' A null array leaves the form with no spacings, so Load will create a default one.
        If CalliperPoints Is Nothing Then
            TotalSpacings = 0
        Else
            ' Points come in start/end pairs, so an odd trailing value is ignored; for example,
            ' {100, 1100, 2000, 3000} gives two spacings, and a one-element array gives none.
            TotalSpacings = CalliperPoints.Length \ 2
            If TotalSpacings > 0 Then
                ReDim SpacingsArray(TotalSpacings - 1)
                For SpacingIndex As Integer = 0 To TotalSpacings - 1
                    With SpacingsArray(SpacingIndex)
                        ' IDs are 1-based; the focus handler matches them against chart section
                        ' texts.
                        .UniqueID = SpacingIndex + 1
                        .StartTenCollarSpacing = CalliperPoints(SpacingIndex * 2)
                        .EndTenCollarSpacing = CalliperPoints(SpacingIndex * 2 + 1)
                        ' Sample index over samples per second gives seconds, rounded to 4 places;
                        ' at 1000 samples/s, index 1100 becomes 1.1 s.
                        .StartAtSeconds = Math.Round(.StartTenCollarSpacing / ShotSampleRate, 4)
                        .EndAtSeconds = Math.Round(.EndTenCollarSpacing / ShotSampleRate, 4)
                    End With

                Next
            End If
        End If
        StartupForm = MainForm
        MainData = data
    End Sub

    ''' <summary>
    ''' Updates the progress form, builds SignalTrace from the raw samples, plots it and places the
    ''' markers; either failure shows the same message box.
    ''' </summary>
    Friend Sub DisplayCountingTraces(ByVal DataSamples() As Integer, _
                                     ByVal pf As dxfrmProgress, _
                                     ByVal ShotHeader As modAcousticShot.ShotHeader_Type)
        Dim ProcessSucceeded As Boolean
        Dim StripThumbView_ToolTip As String = ""

        pf.lcProgressMessage.Text = String.Format("Preparing data...")
        pf.Refresh()
        ' DoEvents lets the progress label repaint before the long trace computation blocks the UI
        ' thread.
        Application.DoEvents()
        ProcessSucceeded = modRollingCalliperCount.GetCountingTraces(DataSamples, _
                                                                  ShotSampleRate, _
                                                                  SignalTrace, _
                                                                  StripThumbView_ToolTip, _
                                                                  pf)
        If ProcessSucceeded Then
            pf.lcProgressMessage.Text = String.Format("Plotting charts...")
            Application.DoEvents()

            ' The chart is given the well identifier, shot time and notes along with the trace,
            ' and the rate converts samples to seconds.
            If modRollingCalliperCount.PlotRollingCalliperChart(cfxStripChart, _
                                                           SignalTrace, _
                                                           ShotHeader.Well.UWI, _
                                                           ShotHeader.Time.DateTime, _
                                                           ShotHeader.DataHeader.Notes, _
                                                           ShotSampleRate) Then
                pf.lcProgressMessage.Text = String.Format("Complete!")
                pf.Refresh()
                Application.DoEvents()
                ' Markers and counts are placed only after a successful plot, since they rely on
                ' the chart's grid lines and on SignalTrace.
                UpdateMarkersLabels()

                ' Series visibility is reapplied from the check boxes after plotting: series 0
                ' averaged, 1 collar filter, 2 peaks only.
                cfxStripChart.Series(0).Visible = ceditViewAveragedData.Checked
                cfxStripChart.Series(1).Visible = ceditViewCollarFilter.Checked
                cfxStripChart.Series(2).Visible = ceditPeaksOnlyData.Checked

            Else
                DevExpress.XtraEditors.XtraMessageBox.Show( _
                                                      "Unable to show shot signal!", _
                                                      "An error occurred!", _
                                                      MessageBoxButtons.OK, _
                                                      MessageBoxIcon.Exclamation)
            End If
        Else
            DevExpress.XtraEditors.XtraMessageBox.Show( _
                                                  "Unable to show shot signal!", _
                                                  "An error occurred!", _
                                                  MessageBoxButtons.OK, _
                                                  MessageBoxIcon.Exclamation)
        End If

    End Sub

    ''' <summary>
    ''' Repositions the chart's named grid lines from the current trace and focused spacing, then
    ''' recomputes the rolling count and SmartShot quality figures from all grid rows and colours
    ''' the peaks/hits label.
    ''' </summary>
    Friend Sub UpdateMarkersLabels()

        Dim ALine As CustomGridLine
        With cfxStripChart
            ' Grid lines are recognised by their text, so lines with other texts are left alone;
            ' each value is converted from samples to seconds.
            For Each ALine In .AxisX.CustomGridLines
                Select Case ALine.Text
                    Case "Data Start"
                        ALine.Value = SignalTrace.DataStart / ShotSampleRate
                    Case "Fluid Kick"
                        ALine.Value = SignalTrace.FluidKick / ShotSampleRate
                    ' The 0 and 10 markers sit exactly on StartTen and EndTen, and are hidden when
                    ' the spacing has zero length.
                    Case "0"
                        If StartTen <> EndTen Then
                            ALine.Value = StartTen / ShotSampleRate
                            ALine.ShowLine = True
                            ALine.ShowText = True
                        Else
                            ALine.ShowLine = False
                            ALine.ShowText = False
                        End If
                    Case "10"
                        If StartTen <> EndTen Then
                            ALine.Value = EndTen / ShotSampleRate
                            ALine.ShowLine = True
                            ALine.ShowText = True
                        Else
                            ALine.ShowLine = False
                            ALine.ShowText = False
                        End If
                    ' Intermediate markers require StartTen < EndTen; a reversed spacing hides
                    ' them while still showing 0 and 10.
                    Case "1", "2", "3", "4", "5", "6", "7", "8", "9"
                        If StartTen < EndTen Then
                            ' Each collar is one tenth of the inclusive span: StartTen 1000,
                            ' EndTen 1999 at 1000 samples/s gives a span of 1000, so marker "3"
                            ' lands at (1000 + 300) / 1000 = 1.3 s.
                            ALine.Value = (StartTen + ((EndTen - StartTen) + 1) / 10 * Convert.ToDouble(ALine.Text)) / ShotSampleRate
                            ALine.ShowLine = True
                            ALine.ShowText = True
                        Else
                            ALine.ShowLine = False
                            ALine.ShowText = False
                        End If
                End Select
            Next
        End With

        '' show rolling calliper count
        Dim SpacingArray(TotalSpacings - 1) As SpacingsArrayStructure

        Dim SpaceIndex As Integer = 0
        ' Rows are copied in the view's current order, and IsDataRow skips group rows; the grid
        ' must hold no more data rows than TotalSpacings.
        For RowIndex As Integer = 0 To GridViewSpacings.DataRowCount - 1
            If GridViewSpacings.IsDataRow(RowIndex) Then
                Dim GridRow As DataRow = GridViewSpacings.GetDataRow(RowIndex)
                With SpacingArray(SpaceIndex)
                    ' These column names must match the grid's data table exactly.
                    .UniqueID = GridRow.Item("UNIQUE ID")
                    .StartTenCollarSpacing = GridRow.Item("START TEN COLLAR SPACING")
                    .EndTenCollarSpacing = GridRow.Item("END TEN COLLAR SPACING")
                    .StartAtSeconds = GridRow.Item("START SPACING (seconds)")
                    .EndAtSeconds = GridRow.Item("END SPACING (seconds)")
                End With
                SpaceIndex += 1
            End If
        Next
        '' now, calculate the rolling calliper count
        SignalTrace.RollingCalliperCount = CalculateRollingCalliperCount(SignalTrace.DataStart, _
                                                    SignalTrace.FluidKick, _
                                                    SpacingArray, _
                                                    TotalSpacings)

        lcRollingCalliperCount.Text = String.Format("Rolling Calliper Count = {0:0.0}  collar(s) / SmartShot Count = {1:0.0}  collar(s)", SignalTrace.RollingCalliperCount, SignalTrace.AutoDetectedDepthCount)

        ' Coverage, average hits and uniformity are stored on SignalTrace first because the
        ' confidence level below is computed from them together with the return time.
        SignalTrace.AutoDetectedDepthSpacingCoverage = modADDCount.GetSpacingCoveragePercentage(SignalTrace, _
                                                                                 SignalTrace.DataStart, _
                                                                                 SignalTrace.FluidKick, _
                                                                                 SpacingArray, _
                                                                                 TotalSpacings)

        SignalTrace.AutoDetectedDepthAverageHits = modADDCount.GetAverageHits(SignalTrace, _
                                                            SignalTrace.DataStart, _
                                                            SignalTrace.FluidKick, _
                                                            SpacingArray, _
                                                            TotalSpacings, _
                                                            My.Settings.SmartShotCount_PostInitial_Hit_Tolerance_Joints)

        SignalTrace.AutoDetectedDepthSpreadUniformity = modADDCount.GetSpreadUniformity(SignalTrace, _
                                                                      SignalTrace.DataStart, _
                                                                      SignalTrace.FluidKick, _
                                                                      SpacingArray, _
                                                                      TotalSpacings)

        SignalTrace.AutoDetectedDepthConfidenceLevel = modADDCount.GetConfidenceLevel(SignalTrace.AutoDetectedDepthSpacingCoverage, _
                                                         SignalTrace.AutoDetectedDepthAverageHits, _
                                                         SignalTrace.AutoDetectedDepthSpreadUniformity, _
                                                         SignalTrace.ReturnTime)

        sbtnConfidenceLevel.Text = String.Format("C. L. = ({0})...", SignalTrace.AutoDetectedDepthConfidenceLevel)

        ' Peaks, hits and the equal-size test look only at the focused interval StartTen..EndTen.
        Dim NumberOfPeaksWithinInterval As Short = modADDCount.GetPeaksWithinInterval(StartTen, _
                                                      EndTen, _
                                                      SignalTrace)

        Dim NumberOfHitsWithinInterval As Short = modADDCount.GetHitsWithinInterval(StartTen, _
                                                    EndTen, _
                                                    My.Settings.SmartShotCount_PostInitial_Hit_Tolerance_Joints, _
                                                    SignalTrace)

        Dim ContainsOnlyEquallySizedCollars As Boolean = modADDCount.OnlyContainsEquallySizedCollars(StartTen, _
                                                                                 EndTen, _
                                                                                 My.Settings.SmartShotCount_PostInitial_Equally_Sized_Collar_Tolerance_Percentage, _
                                                                                 SignalTrace)

        ' With no peaks in the interval the label is blanked and left a neutral colour instead of
        ' pass/fail.
        If NumberOfPeaksWithinInterval < 1 Then
            lcPeaksAndHits.Text = ""
            lcPeaksAndHits.BackColor = Color.PaleGoldenrod
        Else
            If ContainsOnlyEquallySizedCollars Then
                lcPeaksAndHits.Text = String.Format("Total PEAKS = {0} / Total 'HITS' = {1} / Equally-Sized", NumberOfPeaksWithinInterval, NumberOfHitsWithinInterval)
            Else
                lcPeaksAndHits.Text = String.Format("Total PEAKS = {0} / Total 'HITS' = {1} / NOT Equally-Sized", NumberOfPeaksWithinInterval, NumberOfHitsWithinInterval)
            End If

            ' And binds tighter than Or, so these are three independent checks, each active only
            ' when its setting is on: exactly 11 peaks (ten gaps between first and last collar),
            ' at least the minimum hits, and equally sized collars; any failing check turns the
            ' label red.
            If My.Settings.SmartShotCount_PostInitial_EnsureTenCollars And Not (NumberOfPeaksWithinInterval = 11) Or _
               My.Settings.SmartShotCount_PostInitial_EnsureMinimumHits And NumberOfHitsWithinInterval < My.Settings.SmartShotCount_PostInitial_MinimumHitsRequired Or _
               My.Settings.SmartShotCount_PostInitial_Ensure_Equally_Sized_Collars And Not ContainsOnlyEquallySizedCollars Then
                '' show red
                lcPeaksAndHits.BackColor = Color.PaleVioletRed
            Else
                '' show green
                lcPeaksAndHits.BackColor = Color.PaleGreen
            End If
        End If
    End Sub

    ''' <summary>
    ''' Hides rather than closes, so the caller can read DialogResult and the form's data
    ''' afterwards.
    ''' </summary>
    Private Sub bbiCancel_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiCancel.ItemClick
        DialogResult = Windows.Forms.DialogResult.Cancel
        Hide()
    End Sub

    ''' <summary>
    ''' Only Accept saves the zoom factor; Cancel leaves the saved value unchanged.
    ''' </summary>
    Private Sub bbiAccept_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiAccept.ItemClick
        My.Settings.RollingCalliperCount_ZoomFactor = ztbcZoomFactor.Value
        My.Settings.Save()
        DialogResult = Windows.Forms.DialogResult.OK
        Hide()
    End Sub

    ''' <summary>
    ''' The Enabled check stops the chart series being toggled while the form is disabled.
    ''' </summary>
    Private Sub ceditViewAveragedData_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ceditViewAveragedData.CheckedChanged
        With (cfxStripChart)
            If Me.Enabled Then
                .Series(0).Visible = ceditViewAveragedData.Checked
            End If

        End With
    End Sub

    Private Sub ceditViewCollarFilter_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ceditViewCollarFilter.CheckedChanged
        With (cfxStripChart)
            If Me.Enabled Then
                .Series(1).Visible = ceditViewCollarFilter.Checked
            End If

        End With
    End Sub

    ''' <summary>
    ''' Also handles the snap check box, which simply reapplies the peaks-only series visibility.
    ''' </summary>
    Private Sub ceditPeaksOnlyData_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ceditPeaksOnlyData.CheckedChanged, ceditSnapToPeaks.CheckedChanged
        With (cfxStripChart)
            If Me.Enabled Then
                .Series(2).Visible = ceditPeaksOnlyData.Checked
            End If
        End With
    End Sub

    ''' <summary>
    ''' Sets the title, restores display and snap settings, makes sure at least one spacing exists,
    ''' fills the count labels, rebuilds the grid and chart sections, then focuses the first row and
    ''' places the markers.
    ''' </summary>
    Private Sub dxfrmRollingCount_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim defaultName As String
        If My.Application.Info.Title <> "" Then
            defaultName = My.Application.Info.Title
        Else
            defaultName = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        Text = String.Format("{0} - Edit Calliper Count", defaultName)

        With My.Settings
            ceditViewAveragedData.Checked = .RollingCount_ShowAGData
            ceditViewCollarFilter.Checked = .RollingCount_ShowCFData
            ceditPeaksOnlyData.Checked = .RollingCount_ShowPeaksOnlyData
            ceditSnapToPeaks.Checked = .RollingCount_SnapToPeaks
            seditSnapToleranceCollars.EditValue = .RollingCount_CollarTolerance
        End With

        ' With no spacings passed in, a valid ten-collar spacing already on the trace becomes the
        ' single default record.
        If TotalSpacings = 0 And SignalTrace.EndTenCollarSpacing > SignalTrace.StartTenCollarSpacing Then
            TotalSpacings += 1
            ReDim SpacingsArray(TotalSpacings - 1)
            With SpacingsArray(0)
                .UniqueID = 1
                .StartTenCollarSpacing = SignalTrace.StartTenCollarSpacing
                .EndTenCollarSpacing = SignalTrace.EndTenCollarSpacing
                .StartAtSeconds = Math.Round(.StartTenCollarSpacing / ShotSampleRate, 4)
                .EndAtSeconds = Math.Round(.EndTenCollarSpacing / ShotSampleRate, 4)
            End With
        End If

        ' Still no spacing: estimate ten collars from the peak count, e.g. DataStart 500,
        ' FluidKick 10499 and 50 peaks give 10000 / 50 * 10 = 2000 samples.
        If TotalSpacings = 0 Then
            Dim PeakBasedCount As Double = modADDCount.GetPeakBasedCount(SignalTrace)
            If PeakBasedCount > 0.0 Then
                TenCollarSpacing = Abs(Convert.ToDouble(SignalTrace.FluidKick - SignalTrace.DataStart + 1) / PeakBasedCount * 10)
            Else
                ' A zero peak count leaves a zero-length estimate, so the end below falls one
                ' sample before the start.
                TenCollarSpacing = 0
            End If
            TotalSpacings += 1
            ReDim SpacingsArray(TotalSpacings - 1)
            With SpacingsArray(0)
                .UniqueID = 1

                Dim ReturnTime As Double = SignalTrace.ReturnTime
                ' The default start skips part of the early signal by return time: over 1.25 s
                ' starts at 0.5 s, over 0.75 s at 0.25 s, otherwise at sample 0.
                If ReturnTime > 1.25 Then
                    .StartTenCollarSpacing = 0.5 * ShotSampleRate
                ElseIf ReturnTime > 0.75 Then
                    .StartTenCollarSpacing = 0.25 * ShotSampleRate
                Else
                    .StartTenCollarSpacing = 0
                End If
                ' This local shadows the StartTen field, so snapping here does not change the
                ' marker fields.
                Dim StartTen As Integer
                If ceditSnapToPeaks.Checked Then
                    ' snap to peaks
                    StartTen = modADDCount.FindNearestPeak(SignalTrace, _
                                                           .StartTenCollarSpacing, _
                                                           "", _
                                                           False, _
                                                           0)
                    ' A snap is accepted only within the tolerance in collars times one collar
                    ' length; with 2000 samples per ten collars and a tolerance of 0.5, the peak
                    ' must lie within 100 samples.
                    If Convert.ToDouble(Math.Abs(.StartTenCollarSpacing - StartTen)) <= (Convert.ToDouble(TenCollarSpacing) / 10) * seditSnapToleranceCollars.EditValue Then
                        .StartTenCollarSpacing = StartTen
                    End If
                End If

                ' The end is inclusive, so ten collars of 2000 samples starting at 500 end at
                ' 2499.
                .EndTenCollarSpacing = .StartTenCollarSpacing + TenCollarSpacing - 1
                If ceditSnapToPeaks.Checked Then
                    Dim EndTen As Integer = modADDCount.FindNearestPeak(SignalTrace, _
                                                           .EndTenCollarSpacing, _
                                                           "", _
                                                           False, _
                                                           0)
                    If Convert.ToDouble(Math.Abs(.EndTenCollarSpacing - EndTen)) <= (Convert.ToDouble(TenCollarSpacing) / 10) * seditSnapToleranceCollars.EditValue Then
                        .EndTenCollarSpacing = EndTen
                    End If

                End If
                .StartAtSeconds = Math.Round(.StartTenCollarSpacing / ShotSampleRate, 4)
                .EndAtSeconds = Math.Round(.EndTenCollarSpacing / ShotSampleRate, 4)
            End With
        End If
        '' set the fixed calliper count
        If SignalTrace.StartTenCollarSpacing <> SignalTrace.EndTenCollarSpacing Then
            SignalTrace.FixedCalliperCount = ((SignalTrace.FluidKick - SignalTrace.DataStart) / Math.Abs(SignalTrace.EndTenCollarSpacing - SignalTrace.StartTenCollarSpacing)) * 10
            lcTenCollarCount.Text = "10-Collar Count = " & String.Format("{0:0.0}", SignalTrace.FixedCalliperCount) & " collar(s)"
        Else
            lcTenCollarCount.Text = "10-Collar Count = 0.0 collar(s)"
        End If
        lcAcousticVelocityCount.Text = "Acoustic Velocity Count = " & String.Format("{0:0.0}", SignalTrace.AcousticVelocityCount) & " collar(s)"
        lcManuallyEnteredCount.Text = "Manually Entered Count = " & String.Format("{0:0.0}", SignalTrace.ManuallyEnteredCount) & " collar(s)"
        lcPeakBasedCount.Text = "Peak Based Count = " & String.Format("{0:0.0}", SignalTrace.PeakBasedCount) & " collar(s)"

        lcEventBasedCount.Text = "Event Based Count = " & String.Format("{0:0.0}", SignalTrace.EventBasedJointCount) & " collar(s)"

        ' The grid is cleared and refilled before the chart sections are drawn and the first row
        ' is focused.
        InitData()
        SpacingsData.Clear()

        InitGridColumns()
        PopulateGrid()

        UpdateChartSections()
        GridViewSpacings.MoveFirst()

        ' Previous/Next are set directly here as well as in the focus handler, so they match the
        ' first row even if the handler did not run.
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
        UpdateMarkersLabels()

    End Sub

    ''' <summary>
    ''' Opens the marking help showing only the rolling calliper page, disposes it, then brings this
    ''' form back to the front.
    ''' </summary>
    Private Sub bbiHelp_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiHelp.ItemClick
        Dim HelpForm As New dxfrmMarkingHelp
        With HelpForm
            .xtpDataStart.PageVisible = False
            .xtpFluidKick.PageVisible = False
            .xtpTenSpacing.PageVisible = False
            .xtpUntethered.PageVisible = False
            .xtpRollingCallipers.PageVisible = True
            .ShowDialog(Me)
            .Close()
            .Dispose()
        End With

        GC.Collect()
        Activate()
        BringToFront()
    End Sub

    ''' <summary>
    ''' Persists the display and snap settings; Accept and Cancel only hide the form, so this runs
    ''' only when it actually closes.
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

    ''' <summary>
    ''' Any exception raised while moving to the next row is ignored.
    ''' </summary>
    Private Sub bbiNext_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiNext.ItemClick
        Try
            GridViewSpacings.MoveNext()

        Catch
        End Try
    End Sub

    Private Sub bbiPrevious_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiPrevious.ItemClick
        GridViewSpacings.MovePrev()
    End Sub

    ''' <summary>
    ''' Runs only for data rows while the form is visible; otherwise Remove and Flip Forward are
    ''' disabled.
    ''' </summary>
    Private Sub GridViewSpacings_FocusedRowChanged(ByVal sender As System.Object, ByVal e As FocusedRowChangedEventArgs) Handles GridViewSpacings.FocusedRowChanged
        'update the prev/next row values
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

            Dim aXMin As Double
            Dim aXMax As Double
            Dim ScrollLeft As Double
            Dim ScrollRight As Double

            Dim GridRow As DataRow = GridViewSpacings.GetDataRow(GridViewSpacings.FocusedRowHandle)
            StartTen = GridRow.Item("START TEN COLLAR SPACING")
            EndTen = GridRow.Item("END TEN COLLAR SPACING")
            ' Inclusive span: StartTen 1000 and EndTen 2999 give 2000 samples.
            TenCollarSpacing = Abs(EndTen - StartTen) + 1
            ' Flip Forward is offered only when another spacing of the same length fits before the
            ' fluid kick, e.g. 2999 + 2000 = 4999 must not exceed FluidKick.
            If EndTen + TenCollarSpacing <= SignalTrace.FluidKick Then
                bbiFlipForward.Enabled = True
            Else
                bbiFlipForward.Enabled = False
            End If
            StartTenSeconds = GridRow.Item("START SPACING (seconds)")
            EndTenSeconds = GridRow.Item("END SPACING (seconds)")

            ' center the current marked seconds
            ' with the horizontal scrollbar
            cfxStripChart.AxisX.GetScrollView(aXMin, aXMax)
            ' The view is centred on the spacing's end but always set 1.5 s wide, and the current
            ' width only sets the offset; for example, a view of 0–1.5 with the end at 3.0 s
            ' scrolls to 2.25–3.75, and an end before 0.75 s pins the view to 0–1.5.
            Dim CenterX As Double = EndTenSeconds
            If CenterX - (aXMax - aXMin) / 2 < 0 Then
                ScrollLeft = 0.0
                ScrollRight = ScrollLeft + 1.5
            Else
                ScrollLeft = CenterX - (aXMax - aXMin) / 2
                ScrollRight = ScrollLeft + 1.5
            End If
            cfxStripChart.AxisX.SetScrollView(ScrollLeft, ScrollRight)

            With GridViewSpacings
                ' Sections are matched by the numeric value of their text against the row's unique
                ' ID, and only the matching section gets the active colour.
                Dim SectionID As Integer = GridRow.Item("UNIQUE ID")
                For SectionIndex As Integer = 0 To cfxStripChart.AxisX.Sections.Count - 1
                    If SectionID >= 1 And TotalSpacings > 0 Then
                        If SectionID = Val(cfxStripChart.AxisX.Sections(SectionIndex).Text) Then
                            cfxStripChart.AxisX.Sections(SectionIndex).BackColor = My.Settings.RollingCount_ActiveHighlight
                        Else
                            cfxStripChart.AxisX.Sections(SectionIndex).BackColor = My.Settings.RollingCount_InactiveHighlight
                        End If
                    Else
                        cfxStripChart.AxisX.Sections(SectionIndex).BackColor = My.Settings.RollingCount_InactiveHighlight
                    End If
                Next
            End With
            ' Sections and markers are redrawn last, once StartTen/EndTen hold the new row's
            ' values.
            UpdateChartSections()
            UpdateMarkersLabels()

        Else
            bbiRemove.Enabled = False
            bbiFlipForward.Enabled = False
        End If

    End Sub

End Class
