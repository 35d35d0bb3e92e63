' Lets the user re-detect where a shot's signal starts, recompute the collar counts, print the
' strip chart as paged time strips, enter an acoustic velocity count, switch the collar filter and
' read counts at a clicked point. Most handlers change fields of the shared SignalTrace, then call
' UpdateMarkersLabels and, where traces change, PlotFullChart and PlotStripChart, putting the
' strip chart's scroll view back afterwards. Printing is split in two: bbiPrint_ItemClick fills
' the m_ fields and sets m_firstPage, and only then do PrintPage calls from the preview read them.
' SpacingsArray and TotalSpacings feed the rolling calliper count at a clicked point, and
' Split3_Percentage is saved on close.
Imports DevExpress.XtraBars
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraReports.UI
Imports ChartFX.WinForms
Imports ChartFX.WinForms.Adornments
Imports System.Drawing.Printing
Imports System.Math
Imports System.IO

Partial Public Class dxfrmViewShot
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub bbiDetectStart_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiDetectStart.ItemClick
        Dim DetectStartOptionsDialog As New dxfrmDetectStartOptions
        DetectStartOptionsDialog.Text = "Start Detection Options - This Shot Only!"
        Dim dgchoice As DialogResult = DetectStartOptionsDialog.ShowDialog(Me)

        If dgchoice = Windows.Forms.DialogResult.OK Then

            ' DataStart is a sample index. The return time and the fixed calliper count below are
            ' both measured from it, so it has to be set first.
            SignalTrace.DataStart = modDetect.DetermineStartOfData(ShotSampleRate, SignalTrace.DataPoints, SignalTrace.StartKickFilteredData, SignalTrace.TotalDataPoints)
            ' The return time is only set when the fluid kick comes after the data start.
            ' Otherwise it is 0, which also turns off the point-info double-click on the strip
            ' chart.
            If SignalTrace.FluidKick > SignalTrace.DataStart Then
                SignalTrace.ReturnTime = CalcReturnTime(SignalTrace.DataStart, SignalTrace.FluidKick, ShotSampleRate)
            Else
                SignalTrace.ReturnTime = 0
            End If

            ' Equal ten-collar spacings would make the divisor zero, so the count is set to 0
            ' instead.
            If SignalTrace.StartTenCollarSpacing <> SignalTrace.EndTenCollarSpacing Then
                ' Example: FluidKick 5000, DataStart 1000, spacings 400 and 800 give (4000 / 400)
                ' * 10 = 10 * 10 = 100.
                SignalTrace.FixedCalliperCount = Round(((SignalTrace.FluidKick - SignalTrace.DataStart) / System.Math.Abs(SignalTrace.EndTenCollarSpacing - SignalTrace.StartTenCollarSpacing)) * 10, 3)
            Else
                SignalTrace.FixedCalliperCount = 0
            End If

            ' Counts that relied on the old start are cleared. Only the peak-based count is
            ' recomputed here.
            SignalTrace.AcousticVelocityCount = 0
            SignalTrace.RollingCalliperCount = 0
            SignalTrace.PeakBasedCount = CalcPeakBasedCount(SignalTrace)
            SignalTrace.EventBasedJointCount = 0
            SignalTrace.AutoDetectedDepthCount = 0
            SignalTrace.AutoDetectedDepthSpacingCoverage = 0
            SignalTrace.AutoDetectedDepthAverageHits = 0
            SignalTrace.AutoDetectedDepthSpreadUniformity = 0
            SignalTrace.AutoDetectedDepthConfidenceLevel = ""

            ' Empties the spacing list, so a rolling calliper count taken after re-detection
            ' starts from no spacings.
            ReDim SpacingsArray(-1)
            TotalSpacings = 0

            UpdateMarkersLabels()

            Dim DataStartSeconds As Double = SignalTrace.DataStart / ShotSampleRate
            Dim VisibleMin As Double
            Dim VisibleMax As Double
            cfxStripChart.AxisX.GetScrollView(VisibleMin, VisibleMax)

            Dim NewMin, NewMax As Double

            ' Centres the current view width on the new start but never scrolls before 0. Example:
            ' view 2–6 s (width 4) with the start at 1 s gives 0–4; a start at 10 s gives 8–12.
            If DataStartSeconds - (VisibleMax - VisibleMin) / 2 < 0 Then
                NewMin = 0
                NewMax = 0 + (VisibleMax - VisibleMin)
            Else
                NewMin = DataStartSeconds - (VisibleMax - VisibleMin) / 2
                NewMax = DataStartSeconds + (VisibleMax - VisibleMin) / 2
            End If
            cfxStripChart.AxisX.SetScrollView(NewMin, NewMax)

            ' For these three fluid-kick labels nothing is re-plotted. Any other label rebuilds
            ' the visualised data and both charts.
            Select Case lcLocal_FluidKick.Text
                Case "Minimal", "1 (Newer Method)", "2 (Original Method)"
                Case Else
                    ' The view is read after the recentring above, so the re-plot keeps the new
                    ' centre.
                    Dim CurrentMin, CurrentMax As Double
                    cfxStripChart.AxisX.GetScrollView(CurrentMin, CurrentMax)

                    Dim ProgressChartsDialog As New dxfrmProgress
                    ProgressChartsDialog.lcProgressMessage.Text = "Changing data treatments..."
                    ProgressChartsDialog.lcSubMessage.Text = ""
                    ProgressChartsDialog.pbcShowProgress.Visible = False
                    Application.DoEvents()
                    ProgressChartsDialog.Refresh()

                    ProgressChartsDialog.Show(Me)
                    ProgressChartsDialog.Refresh()
                    Application.DoEvents()

                    ProgressChartsDialog.lcProgressMessage.Text = String.Format("Preparing data... Fluid-Kick trace values")
                    ProgressChartsDialog.Refresh()
                    Application.DoEvents()

                    VisualizeData(SignalTrace.OriginalPoints, SignalTrace.StartKickFilteredData, SignalTrace.TotalDataPoints, "Fluid Kick - " & lcLocal_FluidKick.Text,
                                  ShotSampleRate, SignalTrace.DataStart, "")

                    ProgressChartsDialog.lcProgressMessage.Text = String.Format("Re-plotting charts...")
                    Application.DoEvents()

                    ' Both plot calls are joined with And rather than AndAlso, so the strip chart
                    ' is plotted even when the full chart fails.
                    If PlotFullChart(cfxFull, SignalTrace, strWellName, strUWI, "", ShotSampleRate) And
                      PlotStripChart(cfxStripChart, SignalTrace, String.Format("{0:yyyy-MMM-dd  HH:mm:ss}", Convert.ToDateTime(strShotDateTime)), strNotes, "S2S Gauge Pressure = " & strPressure, ShotSampleRate) Then

                        UpdateMarkersLabels()

                        cfxStripChart.AxisX.SetScrollView(CurrentMin, CurrentMax)

                    Else
                        XtraMessageBox.Show("Unable to show shot signal!", "An error occurred!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If

                    ProgressChartsDialog.Close()
                    ProgressChartsDialog.Dispose()
                    GC.Collect()
            End Select

        End If

        ' The options dialog is disposed on every path, whether or not OK was chosen.
        DetectStartOptionsDialog.Close()
        DetectStartOptionsDialog.Dispose()

        GC.Collect()
    End Sub

    Private Sub bbiPrint_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiPrint.ItemClick
        Dim PrintStripOptions As New dxfrmStripChartPrintOptions
        Dim dgchoice As DialogResult
        Dim ProgressChartsDialog As dxfrmProgress
        Dim GARLAVIOBlankReport As xrBlankReport
        ' The three strip settings are read before the Cancel check, so they are stored even when
        ' printing is cancelled.
        dgchoice = PrintStripOptions.ShowDialog()
        m_StripsPerPage = PrintStripOptions.seditStripsPerPage.EditValue
        m_SecondsPerStrip = PrintStripOptions.seditSecondsPerStrip.EditValue
        m_StripOverlap = PrintStripOptions.seditOverlapSeconds.EditValue

        PrintStripOptions.Close()
        PrintStripOptions.Dispose()
        GC.Collect()
        If dgchoice = Windows.Forms.DialogResult.Cancel Then Exit Sub

        ProgressChartsDialog = New dxfrmProgress
        ProgressChartsDialog.sbtnAbort.Visible = False
        ProgressChartsDialog.picWait.Image = My.Resources.Hourglass
        ProgressChartsDialog.lcProgressMessage.Text = "Preparing print preview..."
        ProgressChartsDialog.lcSubMessage.Text = ""
        ProgressChartsDialog.pbcShowProgress.Visible = False
        Application.DoEvents()

        ProgressChartsDialog.Show(Me)
        ProgressChartsDialog.Refresh()
        Application.DoEvents()

        m_firstPage = True

        ' Copies the on-screen chart through a binary export and import. Width, margin, title and
        ' scroll changes for printing then apply only to the copy.
        Dim ms As New MemoryStream
        cfxStripChart.Export(FileFormat.Binary, ms)
        ms.Position = 0

        m_chart = New Chart
        m_chart.Import(FileFormat.Binary, ms)

        m_chart.Border = New ImageBorder(ImageBorderType.Solid, Color.Transparent)
        ' Expects the strip chart to have at least four series. Each one is thinned to a 1-pixel
        ' line for print.
        m_chart.Series(0).Line.Width = 1
        m_chart.Series(1).Line.Width = 1
        m_chart.Series(2).Line.Width = 1
        m_chart.Series(3).Line.Width = 1

        m_chart.Titles.Clear()
        m_chart.AxisX.Title = New Title

        m_chart.PlotAreaMargin.Top = 2
        m_chart.PlotAreaMargin.Bottom = 8
        m_chart.PlotAreaMargin.Left = 23
        m_chart.PlotAreaMargin.Right = 2

        m_chart.UpdateSizeNow()
        m_chart.Refresh()

        ' The first view is one strip plus its overlap. PrintPage sets each strip's own view
        ' later.
        m_chart.AxisX.SetScrollView(0, m_SecondsPerStrip + m_StripOverlap)
        m_chart.AxisX.Step = 0.1
        ' Only the time axis is printed.
        m_chart.AxisY.SetScrollView(0, 0)
        m_chart.AxisY.Visible = False

        m_chart.Border.Color = Color.Transparent

        m_Document = New PrintDocument

        m_chart.AxisX.Min = 0
        If SignalTrace.FluidKick > SignalTrace.DataStart Then
            ' Ends the printed range on the strip boundary at least one strip past the fluid kick,
            ' plus the overlap, and caps it at 33 s. Example: kick 20 s, 2 s strips, 0.5 s overlap
            ' gives Ceiling(22 / 2) * 2 + 0.5 = 22.5.
            Dim desired_strip_start As Double = Ceiling(((SignalTrace.FluidKick / ShotSampleRate) + m_SecondsPerStrip) / m_SecondsPerStrip) * m_SecondsPerStrip + m_StripOverlap
            m_chart.AxisX.Max = Min(33, desired_strip_start)
        Else
            m_chart.AxisX.Max = 33
        End If
        m_Document.DocumentName = "Strip Chart"

        ' PrintPage is called once per page while the preview builds. It reads the m_ fields set
        ' above.
        AddHandler m_Document.PrintPage, AddressOf PrintPage

        GARLAVIOBlankReport = New xrBlankReport(m_Document)

        ProgressChartsDialog.Close()
        ProgressChartsDialog.Dispose()
        ' After the preview closes, the document and the chart copy are disposed, so no later page
        ' request can use them.
        GARLAVIOBlankReport.ShowPreviewDialog()
        GARLAVIOBlankReport.Dispose()
        m_Document.Dispose()
        m_chart.Dispose()
        GC.Collect()

    End Sub

    Private Sub PrintPage(sender As Object, ev As PrintPageEventArgs)

        ' The layout and strip counts are worked out once per print job. bbiPrint_ItemClick sets
        ' m_firstPage back to True for each new job.
        If m_firstPage Then
            ' The chart copy is sized to the printable area, so each strip is drawn at the full
            ' margin width.
            m_chart.Width = ev.MarginBounds.Width
            m_chart.Height = ev.MarginBounds.Height

            m_chart.UpdateSizeNow()

            Dim minX As Double = m_chart.AxisX.Min
            Dim maxX As Double = m_chart.AxisX.Max

            Dim vMin, vMax As Double
            m_chart.AxisX.GetScrollView(vMin, vMax)

            Dim minY As Double
            Dim vMinY, vMaxY As Double
            m_chart.AxisY.GetScrollView(vMinY, vMaxY)

            ' This is the number of strips to print. Example: range 0 to 8.5 with 0.5 s overlap and
            ' 2 s strips gives Ceiling(4) = 4 strips, and the page footer shows
            ' Ceiling(4 / StripsPerPage) pages.
            m_colCount = Convert.ToInt32(Ceiling(Math.Round((maxX - minX - m_StripOverlap) / m_SecondsPerStrip, 6)))
            m_col = 0
            minY = m_chart.AxisY.Min
            Dim maxY As Double = m_chart.AxisY.Max

            ' A single row means one pass across all strips. The job ends when m_col wraps back to
            ' 0.
            m_rowCount = 1
            m_row = 0

            ' Number of minor steps in the current view. Abs keeps the value positive whatever the
            ' sign of MinorStep.
            m_pageWidth = Ceiling((vMax - vMin) / Abs(m_chart.AxisX.MinorStep))

            m_firstPage = False
        End If

        Dim area As New SizeF

        Dim sf As New StringFormat()
        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Center

        sf.Trimming = StringTrimming.EllipsisCharacter

        'draw the page title
        Dim heading As String = strUWI
        ' "ABC" is measured only to get one line height. The UWI is placed 4 line heights above
        ' the top margin and the shot time 2 above.
        area = ev.Graphics.MeasureString("ABC", Font)
        ev.Graphics.DrawString(heading, Font, Brushes.Blue, New Rectangle(ev.MarginBounds.Left, ev.MarginBounds.Top - area.Height * 4, ev.MarginBounds.Width, area.Height), sf)

        ev.Graphics.DrawString(strShotDateTime, Font, Brushes.Black, New Rectangle(ev.MarginBounds.Left, ev.MarginBounds.Top - area.Height * 2, ev.MarginBounds.Width, area.Height), sf)

        sf.Alignment = StringAlignment.Far
        ' Uses m_col before this page's strips are drawn. Example: 4 strips at 3 per page gives
        ' page 1 at m_col 0 and page 2 at m_col 3, each "of Ceiling(1.33) = 2".
        heading = String.Format("Page {0} of {1}", (m_col \ m_StripsPerPage) + 1, Math.Ceiling(m_colCount / m_StripsPerPage))
        area = ev.Graphics.MeasureString(heading, Font)
        ev.Graphics.DrawString(heading, Font, Brushes.Black, New Rectangle(ev.MarginBounds.Left, ev.MarginBounds.Bottom + area.Height, ev.MarginBounds.Width, area.Height), sf)

        sf.Alignment = StringAlignment.Near
        heading = "Pressure = " & strPressure

        ' area now holds the size of the page label, so the pressure text is left-aligned in the
        ' width that remains and does not run into the label.
        ev.Graphics.DrawString(heading, Font, Brushes.Blue, New Rectangle(ev.MarginBounds.Left, ev.MarginBounds.Bottom + area.Height, ev.MarginBounds.Width - area.Width, area.Height), sf)

        ' Each page stacks up to StripsPerPage strips, each taking 1/StripsPerPage of the margin
        ' height. It stops early once all strips are drawn.
        For i As Short = 1 To m_StripsPerPage
            If m_col >= m_colCount Then Exit For
            ' Strip m_col covers m_col * SecondsPerStrip plus one strip and the overlap, so
            ' neighbouring strips share the overlap seconds. Example: strip 2 with 2 s strips and
            ' 0.5 s overlap shows 4–6.5 s.
            m_chart.AxisX.SetScrollView((m_col * m_SecondsPerStrip), (((m_col * m_SecondsPerStrip) + (m_SecondsPerStrip + m_StripOverlap))))

            m_chart.Paint(ev.Graphics, New Rectangle(ev.MarginBounds.Left, CInt(ev.MarginBounds.Top + (ev.MarginBounds.Height * (i - 1)) / m_StripsPerPage), ev.MarginBounds.Width, CInt(((ev.MarginBounds.Height) / m_StripsPerPage))), PaintStyles.PaintEverything)

            m_col += 1
        Next
        ' When all strips are drawn, the row count rises and HasMorePages becomes False. If
        ' m_colCount is 0, one page with only headings is printed.
        If m_col = m_colCount Then
            m_row += 1
            m_col = 0
        End If

        ev.HasMorePages = (m_row < m_rowCount)
    End Sub

    Private Sub bbiAcousticVelocityCount_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiAcousticVelocityCount.ItemClick
        Dim AcousticVelocityDialog As New dxfrmAVelCalc

        ' The dialog starts from the trace's pressure and return time. The count is copied back
        ' only on OK.
        AcousticVelocityDialog.GaugePressure = SignalTrace.Pressure
        AcousticVelocityDialog.ManuallyEnteredPressure = SignalTrace.ManuallyEnteredPressure
        AcousticVelocityDialog.seditReturnTime.EditValue = SignalTrace.ReturnTime
        AcousticVelocityDialog.seditWellheadPressure.EditValue = Round(SignalTrace.Pressure, 2)
        Dim dgchoice As DialogResult = AcousticVelocityDialog.ShowDialog(Me)
        If dgchoice = Windows.Forms.DialogResult.OK Then
            SignalTrace.AcousticVelocityCount = AcousticVelocityDialog.AcousticVelocityCount
            UpdateMarkersLabels()
        End If

        AcousticVelocityDialog.Close()
        AcousticVelocityDialog.Dispose()
        GC.Collect()

        Me.Activate()
        Me.BringToFront()
    End Sub

    ''' <summary>
    ''' Returns the index of the nearest sample whose PeaksOnlyData is above 0. A tie goes to the
    ''' right-hand peak, and with no peak at all the input index is returned. Example: at 100 with
    ''' peaks at 90 and 110, 10 &lt; 10 fails and 110 is returned. CurrentPosition must lie within
    ''' the data.
    ''' </summary>
    Private Function FindNearestPeak(ByVal CurrentPosition As Int32) As Int32
        Dim LeftPeaks As Int32
        Dim LeftPeakFound As Boolean = False
        Dim RightPkValue As Int32
        Dim RightPeakFound As Boolean = False

        If SignalTrace.PeaksOnlyData(CurrentPosition) > 0 Then
            Return CurrentPosition
        End If

        ' Scans outward from the position, so the first hit on each side is the closest peak on
        ' that side.
        For i As Int32 = CurrentPosition - 1 To 0 Step -1
            If SignalTrace.PeaksOnlyData(i) > 0 Then
                LeftPeaks = i
                LeftPeakFound = True
                Exit For
            End If
        Next

        For i As Int32 = CurrentPosition + 1 To SignalTrace.TotalDataPoints - 1
            If SignalTrace.PeaksOnlyData(i) > 0 Then
                RightPkValue = i
                RightPeakFound = True
                Exit For
            End If
        Next

        If Not LeftPeakFound And Not RightPeakFound Then
            Return CurrentPosition
        End If

        If LeftPeakFound And Not RightPeakFound Then
            Return LeftPeaks
        End If

        If RightPeakFound And Not LeftPeakFound Then
            Return RightPkValue
        End If

        If (CurrentPosition - LeftPeaks) < RightPkValue - CurrentPosition Then
            Return LeftPeaks
        Else
            Return RightPkValue
        End If

    End Function

    ''' <summary>
    ''' The help dialog is modal. Focus returns to this form once it closes.
    ''' </summary>
    Private Sub bbiHelp_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiHelp.ItemClick
        Dim HelpForm As New dxfrmMarkingHelp
        HelpForm.ShowDialog(Me)

        HelpForm.Close()
        HelpForm.Dispose()
        GC.Collect()
        Me.Activate()
        Me.BringToFront()
    End Sub

    ''' <summary>
    ''' Saves which traces are shown and the splitter percentage, so the next view of a shot opens
    ''' the same way.
    ''' </summary>
    Private Sub dxfrmViewShot_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim s As My.MySettings = My.Settings

        s.ViewShot_ShowRawSignal = ceditViewRawSignal.Checked
        s.ViewShot_ShowFluidKickTrace = ceditViewFluidKickFilter.Checked
        s.ViewShot_ShowAGData = ceditViewAveragedData.Checked
        s.ViewShot_ShowCFData = ceditViewCollarFilter.Checked
        s.ViewShot_ShowPeaksOnlyData = ceditPeaksOnlyData.Checked
        s.ViewShot_ShowStartOfDataTrace = ceditStartDataTrace.Checked
        s.ViewShots_Split3_Percentage = Split3_Percentage

        s.Save()
        s = Nothing
    End Sub

    Private Sub cfxStripChart_MouseDoubleClick(sender As Object, e As HitTestEventArgs) Handles cfxStripChart.MouseDoubleClick
        ' Point info needs no marking mode and a positive return time, because the fraction below
        ' divides by ReturnTime.
        If rgMarkingMode.EditValue.ToString = "Marking Mode = None" And SignalTrace.ReturnTime > 0 Then

            Select Case e.HitType
                Case HitType.PlotArea, HitType.MajorGridLineX, HitType.MajorGridLineY, HitType.MinorGridLineY, HitType.MinorGridLineX, HitType.Point, HitType.Line, HitType.Area, HitType.Point

                    Dim i As Integer
                    Dim seconds As Double = cfxStripChart.AxisX.PixelToValue(e.X)
                    ' Converts the clicked time to a sample index. Convert.ToInt32 rounds halves
                    ' to even.
                    i = Convert.ToInt32(seconds * ShotSampleRate)

                    ' Only clicks at or after the data start and inside the axis maximum give
                    ' info.
                    If i >= SignalTrace.DataStart And seconds <= cfxStripChart.AxisX.Max Then

                        Dim fraction_along As Double
                        Dim TempFixedCount As Double
                        Dim TempAcousticCount As Double
                        Dim TempRollingCount As Double
                        Dim TempManuallyEnteredCount As Double
                        Dim mgl As CustomGridLine

                        ' Fraction of the return time that has passed at the click. Example:
                        ' DataStart 1000, i 3000, 1000 samples/s, ReturnTime 4 s gives 2 / 4 =
                        ' 0.5, so a fixed count of 100 shows as 50.
                        fraction_along = (i - SignalTrace.DataStart) / ShotSampleRate / SignalTrace.ReturnTime

                        TempFixedCount = SignalTrace.FixedCalliperCount * fraction_along

                        TempAcousticCount = SignalTrace.AcousticVelocityCount * fraction_along

                        ' Unlike the linear ratios, this count comes from the marked spacings
                        ' between the data start and the clicked sample.
                        TempRollingCount = CalculateRollingCalliperCount(SignalTrace.DataStart, i, SpacingsArray, TotalSpacings)
                        TempManuallyEnteredCount = SignalTrace.ManuallyEnteredCount * fraction_along

                        Dim messageboxstring As String
                        messageboxstring = String.Format("Time = {0:0.0###} second(s).", seconds) & vbNewLine & vbNewLine

                        messageboxstring = messageboxstring & String.Format("Fixed Calliper Count = {0:0.0} collar(s) (using linear ratio).", TempFixedCount) & vbNewLine & vbNewLine
                        messageboxstring = messageboxstring & String.Format("Acoustic Velocity Count = {0:0.0} collar(s) (using linear ratio).", TempAcousticCount) & vbNewLine & vbNewLine

                        messageboxstring = messageboxstring & String.Format("Rolling Calliper Count = {0:0.0} collar(s) (calculated).", TempRollingCount) & vbNewLine & vbNewLine

                        messageboxstring = messageboxstring & String.Format("Manual Count = {0:0.0} collar(s) (using linear ratio).", TempManuallyEnteredCount) & vbNewLine & vbNewLine

                        ' A temporary grid line marks the clicked time while the message box is
                        ' open.
                        mgl = New CustomGridLine
                        With mgl
                            .Text = "Current Point"
                            .Value = seconds
                            .Width = 2
                            .Color = Color.DarkGreen
                            .TextColor = Color.Chocolate
                        End With
                        cfxStripChart.AxisX.CustomGridLines.Add(mgl)

                        XtraMessageBox.Show(messageboxstring, "View Shot Signal - Current Point Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

                        ' Removes only the first grid line named "Current Point", the one just
                        ' added.
                        For a As Integer = 0 To cfxStripChart.AxisX.CustomGridLines.Count - 1
                            If cfxStripChart.AxisX.CustomGridLines(a).Text = "Current Point" Then
                                cfxStripChart.AxisX.CustomGridLines.RemoveAt(a)
                                Exit For
                            End If
                        Next

                    End If
            End Select

        End If
    End Sub

    Private Sub cfxFull_MouseDoubleClick(sender As Object, e As ChartFX.WinForms.HitTestEventArgs) Handles cfxFull.MouseDoubleClick
        ' Only a right-button double-click with no marking mode opens the filter choice.
        If Not rgMarkingMode.EditValue.ToString = "Marking Mode = None" Or Not e.Button = Windows.Forms.MouseButtons.Right Then Exit Sub

        Dim VisibleMin, VisibleMax As Double
        Dim ChooseFilterDialog As dxfrmChooseFilter

        Dim dgchoice As DialogResult

        ' The strip view is saved first so the re-plot can put it back.
        cfxStripChart.AxisX.GetScrollView(VisibleMin, VisibleMax)

        ChooseFilterDialog = New dxfrmChooseFilter
        ChooseFilterDialog.rgFilterChoice.EditValue = SignalTrace.FilterName
        dgchoice = ChooseFilterDialog.ShowDialog(Me)

        If dgchoice = Windows.Forms.DialogResult.OK Then
            Dim ProgressChartsDialog As New dxfrmProgress
            ProgressChartsDialog.lcProgressMessage.Text = "Changing collar display filter..."
            ProgressChartsDialog.lcSubMessage.Text = ""
            ProgressChartsDialog.pbcShowProgress.Visible = False

            Application.DoEvents()
            ProgressChartsDialog.Refresh()

            ProgressChartsDialog.Show(Me)
            ProgressChartsDialog.Refresh()
            Application.DoEvents()

            ' The chosen name is stored before filtering because the band-pass step is given
            ' SignalTrace.FilterName. It stays stored even if the re-plot fails.
            SignalTrace.FilterName = ChooseFilterDialog.rgFilterChoice.EditValue.ToString

            ProgressChartsDialog.lcProgressMessage.Text = String.Format("Preparing collar filtered values...")
            Application.DoEvents()

            ' Each step reads the output of the step before: raw points are copied, gained in
            ' place, band-passed into CollarFilteredData, rolling-averaged, then reduced to peaks
            ' only. Changing the order changes the plotted traces.
            Array.Copy(SignalTrace.DataPoints, 0, SignalTrace.AutoAveragedData, 0, SignalTrace.TotalDataPoints)
            RadioKnobGaining(32767, SignalTrace.AutoAveragedData, SignalTrace.TotalDataPoints, True, True, 0, False, False, False)
            ApplyBandPassFilter(SignalTrace.AutoAveragedData, SignalTrace.CollarFilteredData, 32767, SignalTrace.FilterName)

            ProgressChartsDialog.lcProgressMessage.Text = String.Format("Rolling averages...")
            Application.DoEvents()
            RollingAverage(32767, SignalTrace.CollarFilteredData, SignalTrace.TotalDataPoints)

            ProgressChartsDialog.lcProgressMessage.Text = String.Format("Preparing peaks-only data...")
            Application.DoEvents()
            MakePeaksOnlyData(SignalTrace.CollarFilteredData, SignalTrace.PeaksOnlyData, SignalTrace.TotalDataPoints, False)

            ProgressChartsDialog.lcProgressMessage.Text = String.Format("Re-plotting charts...")
            Application.DoEvents()

            If PlotFullChart(cfxFull, SignalTrace, strWellName, strUWI, "", ShotSampleRate) And
              PlotStripChart(cfxStripChart, SignalTrace, String.Format("{0:yyyy-MMM-dd  HH:mm:ss}", Convert.ToDateTime(strShotDateTime)), strNotes, "S2S Gauge Pressure = " & strPressure, ShotSampleRate) Then

                UpdateMarkersLabels()

                cfxStripChart.AxisX.SetScrollView(VisibleMin, VisibleMax)

            Else
                XtraMessageBox.Show("Unable to show shot signal!", "An error occurred!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If

            ProgressChartsDialog.Close()
            ProgressChartsDialog.Dispose()

        End If

        ChooseFilterDialog.Close()
        ChooseFilterDialog.Dispose()
        GC.Collect()
        Application.DoEvents()

        Me.Activate()
        Me.BringToFront()

    End Sub

    ''' <summary>
    ''' Clears every event field at once, so the labels show no event marker or event-based counts.
    ''' </summary>
    Private Sub bbiRemoveEvent_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiRemoveEvent.ItemClick
        SignalTrace.EventLocation = 0
        SignalTrace.EventName = ""
        SignalTrace.EventBasedJointCount = 0
        SignalTrace.EventJointCount = 0
        SignalTrace.EventDepth = 0
        UpdateMarkersLabels()
    End Sub

    ''' <summary>
    ''' Runs whatever bbiCancel's click does, so both controls behave the same.
    ''' </summary>
    Private Sub sbtnQuit_Click(sender As Object, e As EventArgs)
        bbiCancel.PerformClick()
    End Sub

    ''' <summary>
    ''' Stores the top panel's share of the container height. Example: 300 of 600 px gives 50.
    ''' Updates are skipped while the form is below its minimum width or the container is 10 px tall
    ''' or less, which also avoids dividing by zero.
    ''' </summary>
    Private Sub SplitContainerControl3_SplitterPositionChanged(sender As Object, e As EventArgs) Handles SplitContainerControl3.SplitterPositionChanged
        If Me.Size.Width >= Me.MinimumSize.Width Then
            If SplitContainerControl3.Size.Height > 10 Then
                Split3_Percentage = CDbl(SplitContainerControl3.Panel1.Size.Height) * 100 / CDbl(SplitContainerControl3.Size.Height)
            End If
        End If

    End Sub

End Class
