' Lets the user fit a Lowess curve to the return times of the selected shots and review the
' compensated values on a chart before accepting them. The caller builds the form with the grid
' view and start time, loads the points with InitValues and, after an OK result, reads them back
' with CopyValuesBack. UpdatePlot counts the selected grid rows, fits the curve through the points
' flagged as waypoints, writes SmoothedValue into DrawArray and then calls DrawSmoothedData to
' redraw both series. Waypoints are flagged by clicking single points or by dragging a box made of
' the chart's custom gridlines, and the chart can be cloned into a landscape print preview.
Imports System.IO
Imports DevExpress.XtraEditors
Imports DevExpress.XtraReports.UI


Public Class dxfrmReturnTimeSmoothing

  ''' <summary>
  ''' Grid the shot rows come from; chart point tags are row handles into this view, used by
  ''' UpdateInfo and UpdatePlot.
  ''' </summary>
  Private gridView As DevExpress.XtraGrid.Views.Grid.GridView
  Private FluidLevelsTable As DataTable
  Private MainForm As dxfrmStartup
  ''' <summary>
  ''' Origin of the chart's X axis in hours; UpdatePlot resets it to the earliest selected shot, so
  ''' that shot plots at 0.
  ''' </summary>
  Private StartDateTime As DateTime
  ''' <summary>
  ''' Gate for replotting: the update paths run only when this is 3 or more; UpdatePlot recounts it
  ''' from the grid's SELECTED column.
  ''' </summary>
  Private TotalShotsSelected As Integer

  ''' <summary>
  ''' Working set of points edited by this form; WayPoint flags and SmoothedValue are changed here
  ''' and returned through CopyValuesBack.
  ''' </summary>
  Private DrawArray() As modSmoothReturnTimes.structReturnTimeSmoothing
  Dim ShotStartDateTime As DateTime
  Private strUWI As String
  Private strWellName As String

  ''' <summary>
  ''' Stores the caller's grid, table and start time, then restores the last saved smoothing
  ''' percentage and shot-note options from My.Settings.
  ''' </summary>
  Public Sub New(ByRef f As dxfrmStartup, ByRef View As DevExpress.XtraGrid.Views.Grid.GridView, Table As DataTable, Start As DateTime, NumShots As Integer, ByVal strUniqueWellIdentifier As String, ByVal strThisWellName As String)

    ' This call is required by the Windows Form Designer.
    InitializeComponent()

    ' Add any initialization after the InitializeComponent() call.
    Me.MainForm = f
    Me.gridView = View
    Me.FluidLevelsTable = Table
    StartDateTime = Start
    TotalShotsSelected = NumShots

    ' The setting holds a fraction while the spin edit shows a percentage, so 0.25 displays as 25.
    seditSmoothingPercentage.Value = My.Settings.ReturnTimeSmoothing_MinPointsToUseFraction * 100
    ceditModifyShotNotes.Checked = My.Settings.ReturnTimeSmoothing_ModifyShotNotes
    teditNotes.Text = My.Settings.ReturnTimeSmoothing_ShotNotesText
    rgNotePosition.EditValue = My.Settings.ReturnTimeSmoothing_ShotNotesPosition

    strUWI = strUniqueWellIdentifier
    strWellName = strThisWellName
    teditNotes.Properties.MaxLength = 100


  End Sub

  ''' <summary>
  ''' Sizes DrawArray to PointsArray and fills it entry by entry from index 0, so DrawArray has the
  ''' same length as the caller's array.
  ''' </summary>
  Friend Sub InitValues(ByVal PointsArray() As modSmoothReturnTimes.structReturnTimeSmoothing)
    Dim intNumRows As Integer

    intNumRows = PointsArray.Length - 1
    ReDim DrawArray(intNumRows)
    Array.Copy(PointsArray, 0, DrawArray, 0, intNumRows + 1)
  End Sub

  ''' <summary>
  ''' Writes DrawArray back into the caller's array; the count comes from the caller's array length,
  ''' so that array must not be longer than DrawArray or Array.Copy throws.
  ''' </summary>
  Friend Sub CopyValuesBack(ByRef PointsArray() As modSmoothReturnTimes.structReturnTimeSmoothing)
    Dim intNumRows As Integer

    intNumRows = PointsArray.Length - 1

    Array.Copy(DrawArray, 0, PointsArray, 0, intNumRows + 1)

  End Sub


  ''' <summary>
  ''' Sets landscape printing on the chart and turns off 3D view.
  ''' </summary>
  Private Sub dxfrmGraph_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    cfxGraph.Printer.Orientation = ChartFX.WinForms.PageOrientation.Landscape
    cfxGraph.View3D.Enabled = False
  End Sub


  ''' <summary>
  ''' Accepts the result and saves the dialog's options; the spin edit's percentage is stored back
  ''' as a fraction, e.g. 35 becomes 0.35.
  ''' </summary>
  Private Sub sbtnSave_Click(sender As System.Object, e As System.EventArgs) Handles sbtnSave.Click
    Me.DialogResult = Windows.Forms.DialogResult.OK

    My.Settings.ReturnTimeSmoothing_MinPointsToUseFraction = CDbl(seditSmoothingPercentage.Value) / 100
    My.Settings.ReturnTimeSmoothing_ModifyShotNotes = ceditModifyShotNotes.Checked
    My.Settings.ReturnTimeSmoothing_ShotNotesText = teditNotes.Text
    My.Settings.ReturnTimeSmoothing_ShotNotesPosition = rgNotePosition.EditValue
    My.Settings.Save()

    ' Hiding rather than closing leaves the form and DrawArray in place for CopyValuesBack after
    ' the caller's dialog returns.
    Me.Hide()
  End Sub

  ''' <summary>
  ''' A click on any data point shows that shot's details; a click elsewhere hides the details
  ''' panel.
  ''' </summary>
  Private Sub cfxGraph_MouseClick(sender As Object, e As ChartFX.WinForms.HitTestEventArgs) Handles cfxGraph.MouseClick
    Dim intRow As Integer

    Select Case e.HitType
      Case Is = ChartFX.WinForms.HitType.DataPoint
        ' Each point's Tag holds the grid row handle set by DrawSmoothedData, so both series lead
        ' back to the same grid row.
        intRow = cfxGraph.Points(e.Series, e.Point).Tag
        UpdateInfo(intRow)
        ' Only series 0 (the raw return times) can be toggled as waypoints; clicks on the
        ' compensated series only show details.
        If e.Series = 0 Then
          Select Case rgWaypoints.EditValue.ToString
            Case "None"

            Case "Toggle"
              Dim i As Short
              Dim RowNum As Integer
              Dim WayPoint As Boolean


              RowNum = cfxGraph.Points(e.Series, e.Point).Tag
              WayPoint = False
              ' Finds the DrawArray entry for the clicked row by GridRow and flips its flag; the
              ' colours match those DrawSmoothedData uses for waypoints and other points.
              For i = 0 To DrawArray.Length - 1
                If DrawArray(i).GridRow = RowNum Then
                  DrawArray(i).WayPoint = Not DrawArray(i).WayPoint
                  If DrawArray(i).WayPoint Then
                    cfxGraph.Points(e.Series, e.Point).Color = Color.LightGreen
                  Else
                    cfxGraph.Points(e.Series, e.Point).Color = Color.LightYellow
                  End If
                  Exit For
                End If
              Next

              ' The toggle changes only the flag and colour; the fit is not rerun until the user
              ' presses Update Plot.
              sbtnUpdatePlot.Enabled = True

          End Select
        End If
      Case Else
        gcPointInfo.Visible = False
    End Select
  End Sub

  ''' <summary>
  ''' Fills the details panel from the grid row at handle i; the column names must match the grid's
  ''' data table exactly.
  ''' </summary>
  Private Sub UpdateInfo(i As Integer)
    Dim drShot As DataRow

    drShot = gridView.GetDataRow(i)
    lcUWI.Text = drShot("U.W.I.")
    lcShotDate.Text = String.Format("{0:yyyy-MMM-dd}", drShot("DATE - TIME"))
    lcShotTime.Text = String.Format("{0:HH:mm:ss}", drShot("DATE - TIME"))
    ' Example: a pressure of 1234.56 shows as "1,234.6 kPag".
    lcPressure.Text = String.Format("{0:###,##0.0} kPag", drShot("PRESSURE (kPag)"))
    lcTemperature.Text = String.Format("{0:0.0} ° Celsius", drShot("TEMPERATURE (Celsius)"))
    lcReturnTime.Text = String.Format("RT: {0:0.0000} sec.", drShot("RETURN TIME (seconds)"))
    lcFixedCalliperCount.Text = String.Format("FCC: {0:0.000} jts.", drShot("FIXED CALLIPER COUNT"))
    lcRollingCalliperCount.Text = String.Format("RCC: {0:0.000} jts.", drShot("ROLLING CALLIPER COUNT"))
    lcAcousticVelocityCount.Text = String.Format("AVC: {0:0.000} jts.", drShot("ACOUSTIC VELOCITY COUNT"))
    lcManuallyEnteredCount.Text = String.Format("MEC: {0:0.000} jts.", drShot("MANUALLY ENTERED COUNT"))
    lcNotes.Text = drShot("NOTES")
    gcPointInfo.Visible = True
  End Sub

  Private Sub sbtnCancel_Click(sender As System.Object, e As System.EventArgs) Handles sbtnCancel.Click
    Me.DialogResult = Windows.Forms.DialogResult.Cancel
    Me.Hide()
  End Sub

  ''' <summary>
  ''' Shows or hides the raw return-time series; the Me.Enabled check keeps the change from applying
  ''' while the form is disabled.
  ''' </summary>
  Private Sub ceditViewSeries1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ceditViewSeries1.CheckedChanged
    With cfxGraph
      If .Series.Count >= 1 Then
        If Me.Enabled Then
          .Series(0).Visible = ceditViewSeries1.Checked
        End If
      End If
    End With
  End Sub

  ''' <summary>
  ''' Same as the series 1 box, for the compensated series.
  ''' </summary>
  Private Sub ceditViewSeries2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ceditViewSeries2.CheckedChanged
    With cfxGraph
      If .Series.Count >= 2 Then
        If Me.Enabled Then
          .Series(1).Visible = ceditViewSeries2.Checked
        End If
      End If
    End With
  End Sub


  ''' <summary>
  ''' Rebuilds both chart series from PointsArray: series 0 is CurrentValue, coloured by waypoint
  ''' flag, and series 1 is SmoothedValue, both at the same X. The chart is sized from
  ''' TotalShotsSelected, so PointsArray is expected to hold one entry per selected shot.
  ''' </summary>
  Private Sub DrawSmoothedData(ByVal cfx As ChartFX.WinForms.Chart, ByVal GridView1 As DevExpress.XtraGrid.Views.Grid.GridView, ByVal TotalShotsSelected As Integer, ByVal StartDateTime As DateTime, ByVal strMainTitle As String, ByVal strSubTitle As String, ByVal strSubSubTitle As String, ByVal PointsArray() As modSmoothReturnTimes.structReturnTimeSmoothing)
    Dim intRowIndex As Integer
    Dim dblPlotTime As Double
    Dim XPt As Integer
    Dim MaxYPt As Double
    Dim MinYPt As Double


    With cfx
      .Data.InitializeHidden = True


      Dim intSeries As Integer = 2
      Dim intPoints As Integer = TotalShotsSelected
      .Data.Series = intSeries
      .Data.Points = intPoints

      'initialize plot


      XPt = 0
      ' Sentinels for the Y range; the first value seen replaces them, and the final range covers
      ' both series.
      MinYPt = 100000.0#
      MaxYPt = -1.0#
      For intRowIndex = 0 To PointsArray.Length - 1

        XPt += 1
        ' X is hours since StartDateTime: a shot 90 minutes after the start gives 5400 seconds /
        ' 3600 = 1.5.
        dblPlotTime = DateDiff(DateInterval.Second, StartDateTime, PointsArray(XPt - 1).ShotDateTime) / 3600
        .Data.X(0, XPt - 1) = dblPlotTime
        .Data.Y(0, XPt - 1) = PointsArray(XPt - 1).CurrentValue
        ' Tags let click and rubber-band code map a chart point back to its grid row and DrawArray
        ' entry.
        .Points(0, XPt - 1).Tag = PointsArray(XPt - 1).GridRow
        If PointsArray(XPt - 1).CurrentValue < MinYPt Then
          MinYPt = PointsArray(XPt - 1).CurrentValue
        End If
        If PointsArray(XPt - 1).CurrentValue > MaxYPt Then
          MaxYPt = PointsArray(XPt - 1).CurrentValue
        End If
        If PointsArray(XPt - 1).WayPoint Then
          .Points(0, XPt - 1).Color = Color.LightGreen
        Else
          .Points(0, XPt - 1).Color = Color.LightYellow
        End If

        .Data.X(1, XPt - 1) = dblPlotTime
        .Data.Y(1, XPt - 1) = PointsArray(XPt - 1).SmoothedValue
        .Points(1, XPt - 1).Tag = PointsArray(XPt - 1).GridRow
        If PointsArray(XPt - 1).SmoothedValue < MinYPt Then
          MinYPt = PointsArray(XPt - 1).SmoothedValue
        End If
        If PointsArray(XPt - 1).SmoothedValue > MaxYPt Then
          MaxYPt = PointsArray(XPt - 1).SmoothedValue
        End If

      Next intRowIndex

      .Series(0).Text = "RETURN TIME (seconds)"
      .Series(1).Text = "COMPENSATED RETURN TIME"

      ' Custom gridlines 0 and 1 on each axis draw the rubber-band box; they are kept out of the
      ' legend and hidden here so a redraw clears any box left on screen.
      .LegendBox.ItemAttributes(.AxisX.CustomGridLines).Visible = False
      .LegendBox.ItemAttributes(.AxisY.CustomGridLines).Visible = False
      .AxisX.CustomGridLines.Item(0).ShowLine = False
      .AxisX.CustomGridLines.Item(0).ShowText = False
      .AxisX.CustomGridLines.Item(1).ShowLine = False
      .AxisX.CustomGridLines.Item(1).ShowText = False
      .AxisY.CustomGridLines.Item(0).ShowLine = False
      .AxisY.CustomGridLines.Item(0).ShowText = False
      .AxisY.CustomGridLines.Item(1).ShowLine = False
      .AxisY.CustomGridLines.Item(1).ShowText = False

      .LegendBox.Visible = True



      .AxisX.Title.Text = String.Format("Hours Since {0}", StartDateTime)
      ' The Y axis is fixed to the exact data range of both series, with no padding.
      .AxisY.Min = MinYPt
      .AxisY.Max = MaxYPt
      .AxisY.LabelsFormat.Decimals = 2
      .AxisY.Title.Text = "Seconds"


      ' Titles are rebuilt on each draw and only non-empty ones are added; UpdatePlot passes just
      ' the main title.
      .Titles.Clear()
      If strMainTitle.Length > 0 Then
        Dim titleMain As ChartFX.WinForms.TitleDockable = New ChartFX.WinForms.TitleDockable()
        titleMain.Text = strMainTitle
        .Titles.Add(titleMain)
        titleMain.Font = New Font(titleMain.Font, FontStyle.Bold)
        titleMain.Dock = ChartFX.WinForms.DockArea.Top
      End If
      If strSubTitle.Length > 0 Then
        Dim titleSub As ChartFX.WinForms.TitleDockable = New ChartFX.WinForms.TitleDockable()
        titleSub.Text = strSubTitle
        .Titles.Add(titleSub)
        titleSub.Font = New Font(titleSub.Font, FontStyle.Bold)
        titleSub.Dock = ChartFX.WinForms.DockArea.Top
      End If
      If strSubSubTitle.Length > 0 Then
        Dim titleSubSub As ChartFX.WinForms.TitleDockable = New ChartFX.WinForms.TitleDockable()
        titleSubSub.Text = strSubSubTitle
        .Titles.Add(titleSubSub)
        titleSubSub.Font = New Font(titleSubSub.Font, FontStyle.Bold)
        titleSubSub.Dock = ChartFX.WinForms.DockArea.Top
      End If

      ' The series checkboxes take their captions from the series names set above.
      ceditViewSeries1.Text = cfxGraph.Series(0).Text
      ceditViewSeries2.Text = cfxGraph.Series(1).Text

    End With

  End Sub


  ''' <summary>
  ''' Recomputes the compensated curve and redraws it. It first scans the grid's selected rows to
  ''' recount shots, find the earliest shot time and choose an offset, then fits the waypoints and
  ''' fills SmoothedValue for every DrawArray entry.
  ''' </summary>
  Friend Sub UpdatePlot()
    Dim i As Integer
    Dim dblOffset As Double = 0
    Dim dblMinValue As Double
    Dim dblMaxValue As Double
    ' These counters are UInt16, so more than 65535 matching rows would raise an
    ' OverflowException.
    Dim uintRowsAboveOffsetTop As UInt16
    Dim uintRowsAtOffset As UInt16
    Dim uintRowsBelowOffsetBottom As UInt16
    Dim drShots As DataRow
    Dim Lowess As SRS1Regression.Lowess
    Dim uintWayPointCount As UInt16

    'initial setup
    uintRowsAboveOffsetTop = 0
    uintRowsAtOffset = 0
    uintRowsBelowOffsetBottom = 0
    TotalShotsSelected = 0
    For i = 0 To gridView.DataRowCount - 1
      ' Group rows are not data rows and are skipped.
      If gridView.IsDataRow(i) Then   'skip the column heading rows
        drShots = gridView.GetDataRow(i)
        If drShots("SELECTED") = True Then
          TotalShotsSelected += 1
          If drShots("RETURN TIME (seconds)") = 0 Then
            uintRowsAtOffset += 1
          ElseIf drShots("RETURN TIME (seconds)") > 0 Then  'not normally one would expect this
            uintRowsAboveOffsetTop += 1
          Else
            uintRowsBelowOffsetBottom += 1
          End If
          If TotalShotsSelected = 1 Then
            dblMaxValue = drShots("RETURN TIME (seconds)")
            dblMinValue = drShots("RETURN TIME (seconds)")
          Else
            ' As written, dblMaxValue keeps the lowest return time seen and dblMinValue the
            ' highest.
            If drShots("RETURN TIME (seconds)") < dblMaxValue Then
              dblMaxValue = drShots("RETURN TIME (seconds)")
            End If
            If drShots("RETURN TIME (seconds)") > dblMinValue Then
              dblMinValue = drShots("RETURN TIME (seconds)")
            End If
          End If

          If TotalShotsSelected = 1 Then
            ' The earliest selected shot becomes the X origin for both the fit and the plot.
            StartDateTime = drShots("DATE - TIME")
          Else
            If drShots("DATE - TIME") < StartDateTime Then
              StartDateTime = drShots("DATE - TIME")
            End If
          End If
        End If
      End If
    Next i

    ' If any selected return time is negative, the data is shifted so the lowest value (held in
    ' dblMaxValue) lands at 1: a lowest value of -3.2 gives an offset of 4.2. The offset is added
    ' before fitting and subtracted from each estimate.
    If uintRowsBelowOffsetBottom >= 1 Then
      dblOffset = -1 * dblMaxValue + 1
    Else
      dblOffset = 0
    End If

    Try

      Lowess = New SRS1Regression.Lowess
      With Lowess

        .SetPassword("YOUR-LOWESS-LICENSE-PASSWORD")
        .FitOrder = My.Settings.ReturnTimeSmoothing_FitOrder
        .SigmaAtWindowEnd = My.Settings.ReturnTimeSmoothing_SigmaAtWindowEnd
        .MinWindowSizeFraction = My.Settings.ReturnTimeSmoothing_MinWindowSizeFraction
        .MinWindowSizeRange = My.Settings.ReturnTimeSmoothing_MinWindowSizeRange
        .MinPointsToUseFraction = CDbl(seditSmoothingPercentage.Value) / 100
        ' The point-count setting is clamped to 0..TotalShotsSelected; a setting of 50 with 20
        ' shots selected gives 20.
        If My.Settings.ReturnTimeSmoothing_MinPointsToUseCount < 0.0# Then
          .MinPointsToUseCount = 0
        ElseIf My.Settings.ReturnTimeSmoothing_MinPointsToUseCount > TotalShotsSelected Then
          .MinPointsToUseCount = TotalShotsSelected
        Else
          .MinPointsToUseCount = CInt(My.Settings.ReturnTimeSmoothing_MinPointsToUseCount)
        End If
        .ForceEqualNumSourcePtsOnEachSise = My.Settings.ReturnTimeSmoothing_ForceEqualNumSourcePtsOnEachSide

        Dim XSource() As Double
        Dim YSource() As Double
        Dim dblTimeInHours As Double
        ' Starts with empty arrays; each qualifying point grows them by one.
        ReDim XSource(-1)
        ReDim YSource(-1)
        uintWayPointCount = 0
        For i = 0 To DrawArray.Length - 1
          ' Only waypoints with a non-zero CurrentValue feed the fit, so the curve passes through
          ' the points the user has flagged.
          If (DrawArray(i).CurrentValue <> 0.0#) And (DrawArray(i).WayPoint = True) Then
            uintWayPointCount = uintWayPointCount + 1
            ReDim Preserve XSource(uintWayPointCount - 1)
            ReDim Preserve YSource(uintWayPointCount - 1)
            dblTimeInHours = DateDiff(DateInterval.Second, StartDateTime, DrawArray(i).ShotDateTime) / 3600
            XSource(uintWayPointCount - 1) = dblTimeInHours
            YSource(uintWayPointCount - 1) = DrawArray(i).CurrentValue + dblOffset
          End If
        Next i


        .SetSourceData(XSource, YSource)


        ' Every point, waypoint or not, is given an estimate at its own time; the estimate is
        ' rounded to 4 decimals before the offset is removed.
        For i = 0 To DrawArray.Length - 1
          dblTimeInHours = DateDiff(DateInterval.Second, StartDateTime, DrawArray(i).ShotDateTime) / 3600
          If ceditCompensateWaypointsAsWell.Checked Then
            DrawArray(i).SmoothedValue = Math.Round(.GetLowessEst(dblTimeInHours), 4) - dblOffset
          Else
            ' With the compensate-waypoints box cleared, waypoints keep their measured value and
            ' only the other points are replaced by the fit.
            If DrawArray(i).WayPoint Then
              DrawArray(i).SmoothedValue = DrawArray(i).CurrentValue
            Else
              DrawArray(i).SmoothedValue = Math.Round(.GetLowessEst(dblTimeInHours), 4) - dblOffset
            End If
          End If
        Next i

      End With

    Catch ex As Exception
      ' On a fit error the message is shown and execution continues, so DrawArray may hold partly
      ' updated values when the chart is redrawn below.
      XtraMessageBox.Show(ex.Message, "Compensation Calculation Error!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End Try


    DrawSmoothedData(cfxGraph, gridView, TotalShotsSelected, StartDateTime, "Return Time vs. Time", "", "", DrawArray)

    ' After a recompute the plot is current, so Update is disabled and Save becomes available.
    sbtnUpdatePlot.Enabled = False

    sbtnSave.Enabled = True
  End Sub

  ''' <summary>
  ''' Replots only when the chart has series, the form is enabled and at least 3 shots are selected.
  ''' </summary>
  Private Sub sbtnUpdatePlot_Click(sender As System.Object, e As System.EventArgs) Handles sbtnUpdatePlot.Click
    With cfxGraph
      If .Series.Count >= 1 Then
        If Me.Enabled Then
          If TotalShotsSelected >= 3 Then
            UpdatePlot()
          End If
        End If
      End If
    End With
  End Sub

  ''' <summary>
  ''' Changing the percentage makes the plot stale, so Save is blocked until the user updates the
  ''' plot.
  ''' </summary>
  Private Sub seditSmoothingPercentage_ValueChanged(sender As System.Object, e As System.EventArgs) Handles seditSmoothingPercentage.ValueChanged
    sbtnUpdatePlot.Enabled = True
    sbtnSave.Enabled = False
  End Sub

  ''' <summary>
  ''' Printable copy of the chart, created by the print preview and read by PrintPage; it must stay
  ''' alive until the preview dialog closes.
  ''' </summary>
  Private m_chart As ChartFX.WinForms.Chart
  Private m_pageWidth As Integer
  Private m_pageHeight As Integer
  Private m_Document As System.Drawing.Printing.PrintDocument

  ''' <summary>
  ''' Draws one page: the chart is resized to the margin bounds, header text is drawn above the top
  ''' margin and footer text below the bottom margin, then the chart is painted into the margins.
  ''' </summary>
  Private Sub PrintPage(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs)

    'fit the chart to the entire page
    'scale up the chart
    m_chart.Width = ev.MarginBounds.Width
    m_chart.Height = ev.MarginBounds.Height
    m_chart.UpdateSizeNow()

    'judge page width to get from-to range
    Dim dXMin As Double
    Dim dXMax As Double
    Dim dYMin As Double
    Dim dYMax As Double
    Dim dCurrentXMin As Double
    Dim dCurrentXMax As Double
    Dim dCurrentYMin As Double
    Dim dCurrentYMax As Double

    dXMin = m_chart.AxisX.Min
    dXMax = m_chart.AxisX.Max

    'determine current from-to range
    m_chart.AxisX.GetScrollView(dCurrentXMin, dCurrentXMax)
    m_chart.AxisY.GetScrollView(dCurrentYMin, dCurrentYMax)
    dYMin = m_chart.AxisY.Min
    dYMax = m_chart.AxisY.Max

    'determine X page count
    m_pageWidth = CInt(Math.Ceiling((dCurrentXMax - dCurrentXMin) / Math.Abs(m_chart.AxisX.MinorStep)))

    Dim pagenumSize As Drawing.SizeF = New Drawing.SizeF()
    Dim sf As Drawing.StringFormat = New Drawing.StringFormat()
    sf.Alignment = Drawing.StringAlignment.Center
    sf.LineAlignment = Drawing.StringAlignment.Center
    sf.Trimming = Drawing.StringTrimming.EllipsisCharacter
    Dim st As String = "Poor Acoustic Response Compensation Chart"
    pagenumSize = ev.Graphics.MeasureString(st, Me.Font)
    ' Title is placed four text heights above the top margin and the start date two heights above,
    ' so the two lines do not overlap.
    ev.Graphics.DrawString(st, Me.Font, Drawing.Brushes.Blue, New Drawing.Rectangle(ev.MarginBounds.Left, CInt(ev.MarginBounds.Top - pagenumSize.Height * 4.0F), ev.MarginBounds.Width, CInt(pagenumSize.Height)), sf)

    ev.Graphics.DrawString(String.Format("Start Date-Time:  {0:yyyy-MMM-dd  HH:mm:ss}", StartDateTime), Me.Font, Drawing.Brushes.Black, New Drawing.Rectangle(ev.MarginBounds.Left, CInt(ev.MarginBounds.Top - pagenumSize.Height * 2.0F), ev.MarginBounds.Width, CInt(pagenumSize.Height)), sf)


    sf.Alignment = Drawing.StringAlignment.Center
    ' The footer's three strings share one rectangle one line below the margin: percentage
    ' centred, well identifier at the left, well name at the right.
    st = String.Format("Compensation:  {0:0}%", seditSmoothingPercentage.Value)
    pagenumSize = ev.Graphics.MeasureString(st, Me.Font)
    ev.Graphics.DrawString(st, Me.Font, Drawing.Brushes.Black, New Drawing.Rectangle(ev.MarginBounds.Left, CInt(ev.MarginBounds.Bottom + pagenumSize.Height), ev.MarginBounds.Width, CInt(pagenumSize.Height)), sf)

    sf.Alignment = Drawing.StringAlignment.Near
    st = strUWI
    pagenumSize = ev.Graphics.MeasureString(st, Me.Font)
    ev.Graphics.DrawString(st, Me.Font, Drawing.Brushes.Black, New Drawing.Rectangle(ev.MarginBounds.Left, CInt(ev.MarginBounds.Bottom + pagenumSize.Height), ev.MarginBounds.Width, CInt(pagenumSize.Height)), sf)

    sf.Alignment = Drawing.StringAlignment.Far
    st = strWellName
    pagenumSize = ev.Graphics.MeasureString(st, Me.Font)
    ev.Graphics.DrawString(st, Me.Font, Drawing.Brushes.Black, New Drawing.Rectangle(ev.MarginBounds.Left, CInt(ev.MarginBounds.Bottom + pagenumSize.Height), ev.MarginBounds.Width, CInt(pagenumSize.Height)), sf)

    ' The chart is painted last, inside the margin bounds, so the header and footer sit outside
    ' the plot area.
    m_chart.Paint(ev.Graphics, New Rectangle(ev.MarginBounds.Left, ev.MarginBounds.Top, ev.MarginBounds.Width, ev.MarginBounds.Height), ChartFX.WinForms.PaintStyles.Screen)

  End Sub

  ''' <summary>
  ''' Builds a separate chart for printing, shows a preview built around a PrintDocument, then
  ''' disposes everything once the preview closes.
  ''' </summary>
  Private Sub sbtnPrintPreview_Click(sender As System.Object, e As System.EventArgs) Handles sbtnPrintPreview.Click
    Dim ProgressForm As dxfrmProgress
    Dim ReportGraph As xrBlankPressureSmoothingChart
    Dim ms As MemoryStream



    'check to make sure that there is at least one default printer installed
    If Printing.PrinterSettings.InstalledPrinters.Count = 0 Then
      'print error message
      XtraMessageBox.Show("Unable to preview the plot because there is no default printer installed." & vbCrLf & vbCrLf & "Please make sure that there's a default printer installed before re-accessing this function." & vbCrLf & vbCrLf, "Print Preview Plot - Failed!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
      Exit Sub
    End If

    'display progress form
    ProgressForm = New dxfrmProgress()
    With ProgressForm
      .sbtnAbort.Visible = False
      .picWait.Image = My.Resources.Hourglass
      .lcProgressMessage.Text = "Preparing print preview..."
      .lcSubMessage.Text = ""
      .pbcShowProgress.Visible = False
      ' DoEvents before and after Show lets the progress form paint before the export work blocks
      ' the UI thread.
      Application.DoEvents()
      .Show(Me)
      .Refresh()
      Application.DoEvents()
    End With

    ms = New MemoryStream
    ' Exporting to a binary stream and importing into a new Chart gives a copy, so the print
    ' styling below leaves the on-screen chart untouched.
    cfxGraph.Export(ChartFX.WinForms.FileFormat.Binary, ms)
    ' The stream must be rewound so Import reads from the start of the exported data.
    ms.Position = 0
    m_chart = New ChartFX.WinForms.Chart
    m_chart.Import(ChartFX.WinForms.FileFormat.Binary, ms)

    m_chart.Border = New ChartFX.WinForms.Adornments.ImageBorder(ChartFX.WinForms.Adornments.ImageBorderType.Outer, Color.Transparent)

    m_chart.Series(0).Line.Width = 1
    m_chart.Series(1).Line.Width = 2
    m_chart.PlotAreaMargin.Top = 2
    m_chart.PlotAreaMargin.Bottom = 8
    m_chart.PlotAreaMargin.Left = 23
    m_chart.PlotAreaMargin.Right = 2
    m_chart.AxisX.Title.Text = "Delta-Time (Hours)"
    m_chart.AxisY.Title.Text = "Return Time"
    m_chart.Titles.Clear()

    m_chart.UpdateSizeNow()
    m_chart.Refresh()
    m_chart.AxisX.SetScrollView(0, 0)
    m_chart.AxisY.SetScrollView(0, 0)

    m_chart.Border.Color = Color.Transparent


    m_Document = New Printing.PrintDocument()
    m_Document.DefaultPageSettings.Landscape = True
    m_Document.DocumentName = "Poor Acoustic Response Compensation Chart"
    ' PrintPage draws every page of this document and relies on m_chart being set above.
    AddHandler m_Document.PrintPage, AddressOf PrintPage

    ReportGraph = New xrBlankPressureSmoothingChart(m_Document, "Poor Acoustic Response Compensation Chart")

    'close progress form
    ProgressForm.Close()
    ProgressForm.Dispose()

    ' The preview is modal; disposal happens only after it closes, because PrintPage still needs
    ' m_chart and m_Document until then.
    ReportGraph.ShowPreviewDialog()
    ReportGraph.Dispose()
    m_Document.Dispose()
    m_chart.Dispose()
    GC.Collect()

  End Sub

  ''' <summary>
  ''' Opens the advanced Lowess options with the current settings and, on OK, saves them and
  ''' recomputes the plot.
  ''' </summary>
  Private Sub sbtnAdvancedSmoothingOptions_Click(sender As System.Object, e As System.EventArgs) Handles sbtnAdvancedSmoothingOptions.Click
    Dim SmoothingOptionsForm As New dxfrmSmoothingOptions
    With SmoothingOptionsForm
      .Text = "Poor Acoustic Response Compensation - Advanced Options"
      .seditFitOrder.Value = My.Settings.ReturnTimeSmoothing_FitOrder
      .seditSigmaAtWindowEnd.Value = My.Settings.ReturnTimeSmoothing_SigmaAtWindowEnd
      .seditMinWindowSizeFraction.Value = My.Settings.ReturnTimeSmoothing_MinWindowSizeFraction
      .seditMinWindowSizeRange.Value = My.Settings.ReturnTimeSmoothing_MinWindowSizeRange
      ' The fraction field is seeded from the visible percentage, not the stored setting, so
      ' unsaved edits carry over.
      .seditMinFitPointsFraction.Value = CDbl(seditSmoothingPercentage.Value) / 100
      .seditMinFitPointsCount.Value = My.Settings.ReturnTimeSmoothing_MinPointsToUseCount
      .ceditForceEqual.Checked = My.Settings.ReturnTimeSmoothing_ForceEqualNumSourcePtsOnEachSide
      If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
        My.Settings.ReturnTimeSmoothing_FitOrder = .seditFitOrder.Value
        My.Settings.ReturnTimeSmoothing_SigmaAtWindowEnd = .seditSigmaAtWindowEnd.Value
        My.Settings.ReturnTimeSmoothing_MinWindowSizeFraction = .seditMinWindowSizeFraction.Value
        My.Settings.ReturnTimeSmoothing_MinWindowSizeRange = .seditMinWindowSizeRange.Value
        My.Settings.ReturnTimeSmoothing_MinPointsToUseFraction = .seditMinFitPointsFraction.Value
        ' Converts back to a percentage, e.g. 0.35 becomes 35; this raises ValueChanged, which
        ' disables Save until the UpdatePlot call below enables it again.
        seditSmoothingPercentage.Value = CShort(CDbl(.seditMinFitPointsFraction.Value) * 100)
        My.Settings.ReturnTimeSmoothing_MinPointsToUseCount = .seditMinFitPointsCount.Value
        My.Settings.ReturnTimeSmoothing_ForceEqualNumSourcePtsOnEachSide = .ceditForceEqual.Checked
        My.Settings.Save()

        ' This call skips the three-shot check used by the other update paths.
        UpdatePlot()
      End If
      .Close()
      .Dispose()
    End With
    GC.Collect()
  End Sub

  ''' <summary>
  ''' In Toggle mode the chart shows a hand cursor to signal that clicks and drags change waypoints.
  ''' </summary>
  Private Sub rgWaypoints_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles rgWaypoints.EditValueChanged
    Select Case rgWaypoints.EditValue.ToString
      Case "None"
        cfxGraph.Cursor = Cursors.Default
      Case "Toggle"
        cfxGraph.Cursor = Cursors.Hand
    End Select
  End Sub

  ''' <summary>
  ''' Flags every point as a waypoint, then replots through the Update button handler so its guards
  ''' apply.
  ''' </summary>
  Private Sub sbtnAllWaypoints_Click(sender As System.Object, e As System.EventArgs) Handles sbtnAllWaypoints.Click
    Dim i As Int16

    For i = 0 To DrawArray.Length - 1
      DrawArray(i).WayPoint = True
    Next i

    sbtnUpdatePlot.Enabled = True
    sbtnUpdatePlot.PerformClick()
  End Sub

  ''' <summary>
  ''' Clears every waypoint flag and replots the same way.
  ''' </summary>
  Private Sub sbtnRemoveWaypoints_Click(sender As System.Object, e As System.EventArgs) Handles sbtnRemoveWaypoints.Click
    Dim i As Int16

    For i = 0 To DrawArray.Length - 1
      DrawArray(i).WayPoint = False
    Next i

    sbtnUpdatePlot.Enabled = True
    sbtnUpdatePlot.PerformClick()
  End Sub


  ''' <summary>
  ''' Makes the plot stale like the percentage editor does: Update on, Save off.
  ''' </summary>
  Private Sub seditLinearOffset_EditValueChanged(sender As System.Object, e As System.EventArgs)
    sbtnUpdatePlot.Enabled = True
    sbtnSave.Enabled = False
  End Sub

  ''' <summary>
  ''' Changing whether waypoints are also replaced by the fit triggers an immediate recompute when 3
  ''' or more shots are selected.
  ''' </summary>
  Private Sub ceditCompensateWaypointsAsWell_CheckedChanged(sender As Object, e As EventArgs) Handles ceditCompensateWaypointsAsWell.CheckedChanged
    With cfxGraph
      If Me.Enabled Then
        If TotalShotsSelected >= 3 Then
          UpdatePlot()
        End If
      End If
    End With
  End Sub

  ''' <summary>
  ''' The shot-note controls are enabled only while notes are being modified.
  ''' </summary>
  Private Sub ceditModifyShotNotes_CheckedChanged(sender As Object, e As EventArgs) Handles ceditModifyShotNotes.CheckedChanged
    pcShotNotes.Enabled = ceditModifyShotNotes.Checked
  End Sub
#Region "Rubber Band Box for Waypoint Selection/Deselection"
  ''' <summary>
  ''' True while a drag is in progress, from MouseDown on a chart background area until MouseUp.
  ''' </summary>
  Private boolRubberBandBox As Boolean = False
  ''' <summary>
  ''' x1 and y1 are the anchor corner and x2 and y2 the moving corner, all in axis units (hours and
  ''' seconds); they stay set after the box is hidden, so the popup menu handler can still use them.
  ''' </summary>
  Private x1 As Double
  Private y1 As Double
  Private x2 As Double
  Private y2 As Double

  ''' <summary>
  ''' Draws the box by turning on gridline 0 (anchor) and gridline 1 (moving corner) on each axis.
  ''' Each corner is clamped to the visible scroll range so the lines stay on screen: with X visible
  ''' from 0 to 10, x1 = 12 becomes 10.
  ''' </summary>
  Private Sub ShowRubberBandBox()
    boolRubberBandBox = True

    Dim minXview As Double
    Dim maxXview As Double
    Dim minYview As Double
    Dim maxYview As Double

    cfxGraph.AxisX.GetScrollView(minXview, maxXview)
    cfxGraph.AxisY.GetScrollView(minYview, maxYview)
    With cfxGraph
      x1 = Math.Min(Math.Max(x1, minXview), maxXview)
      .AxisX.CustomGridLines(0).Value = CDbl(x1)
      .AxisX.CustomGridLines(0).ShowLine = True
      x2 = Math.Min(Math.Max(x2, minXview), maxXview)
      .AxisX.CustomGridLines.Item(1).Value = CDbl(x2)
      .AxisX.CustomGridLines.Item(1).ShowLine = True
      y1 = Math.Min(Math.Max(y1, minYview), maxYview)
      .AxisY.CustomGridLines(0).Value = CDbl(y1)
      .AxisY.CustomGridLines(0).ShowLine = True
      y2 = Math.Min(Math.Max(y2, minYview), maxYview)
      .AxisY.CustomGridLines.Item(1).Value = CDbl(y2)
      .AxisY.CustomGridLines.Item(1).ShowLine = True
    End With
  End Sub

  ''' <summary>
  ''' Hides all four box lines and their labels and ends the drag state.
  ''' </summary>
  Private Sub HideRubberBandBox()
    With cfxGraph
      .AxisX.CustomGridLines(0).ShowLine = False
      .AxisX.CustomGridLines(0).ShowText = False
      .AxisX.CustomGridLines(1).ShowLine = False
      .AxisX.CustomGridLines(1).ShowText = False
      .AxisY.CustomGridLines(0).ShowLine = False
      .AxisY.CustomGridLines(0).ShowText = False
      .AxisY.CustomGridLines(1).ShowLine = False
      .AxisY.CustomGridLines(1).ShowText = False
    End With
    boolRubberBandBox = False
  End Sub

  ''' <summary>
  ''' Moves only the second gridline on each axis, so the anchor stays fixed while the opposite
  ''' corner follows the mouse, clamped to the view.
  ''' </summary>
  Private Sub MoveRubberBandBox(NewX As Double, NewY As Double)

    If boolRubberBandBox Then
      Dim minXview As Double
      Dim maxXview As Double
      Dim minYview As Double
      Dim maxYview As Double

      cfxGraph.AxisX.GetScrollView(minXview, maxXview)
      cfxGraph.AxisY.GetScrollView(minYview, maxYview)
      With cfxGraph
        x2 = Math.Min(Math.Max(NewX, minXview), maxXview)
        .AxisX.CustomGridLines.Item(1).Value = CDbl(x2)
        y2 = Math.Min(Math.Max(NewY, minYview), maxYview)
        .AxisY.CustomGridLines.Item(1).Value = CDbl(y2)
      End With
    End If
  End Sub


  ''' <summary>
  ''' Starts a box only for a left or middle press, with the raw series visible, in Toggle mode, and
  ''' on an axis, label, gridline or title hit; presses on data points are left to the click
  ''' handler.
  ''' </summary>
  Private Sub cfxGraph_MouseDown(sender As Object, e As ChartFX.WinForms.HitTestEventArgs) Handles cfxGraph.MouseDown
    If e.Button = Windows.Forms.MouseButtons.Right Then
      Exit Sub
    End If


    If ceditViewSeries1.Checked = False Then
      Exit Sub
    End If

    If rgWaypoints.EditValue.ToString = "Toggle" Then
      Select Case e.HitType
        Case Is = ChartFX.WinForms.HitType.Axis, _
                  ChartFX.WinForms.HitType.AxisLabel, _
                  ChartFX.WinForms.HitType.AxisTitle, _
                  ChartFX.WinForms.HitType.Gridline, _
                  ChartFX.WinForms.HitType.GridlineLabel, _
                  ChartFX.WinForms.HitType.Title
          x1 = cfxGraph.AxisX.PixelToValue(e.X)
          ' Both corners start at the press point, so the box begins with zero size.
          x2 = x1
          y1 = cfxGraph.AxisY.PixelToValue(e.Y)
          y2 = y1
          ShowRubberBandBox()

      End Select
    End If

  End Sub

  ''' <summary>
  ''' While dragging, converts the mouse pixels to axis values and moves the box's second corner.
  ''' </summary>
  Private Sub cfxGraph_MouseMove(sender As Object, e As ChartFX.WinForms.HitTestEventArgs) Handles cfxGraph.MouseMove
    If boolRubberBandBox Then
      Dim NewX As Double
      Dim NewY As Double

      NewX = cfxGraph.AxisX.PixelToValue(e.X)
      NewY = cfxGraph.AxisY.PixelToValue(e.Y)
      MoveRubberBandBox(NewX, NewY)

    End If
  End Sub

  ''' <summary>
  ''' Highlights the series 0 points inside the box, inclusive on all edges, in orange for existing
  ''' waypoints and orange-red for others. Each point is matched to its DrawArray entry by GridRow,
  ''' and its X is recomputed in hours since StartDateTime. The caller must pass the lower corner
  ''' first.
  ''' </summary>
  Private Sub MarkPointsWithinRubberBandBox(x1 As Double, y1 As Double, x2 As Double, y2 As Double)
    Dim idx As Integer
    Dim i As Integer
    Dim k As Short
    Dim ShotDateTime As Double
    Dim ReturnTimeValue As Double

    If ceditViewSeries1.Checked = False Then
      Exit Sub
    End If

    With cfxGraph
      For i = 0 To .Data.Points - 1
        idx = .Points(0, i).Tag
        For k = 0 To DrawArray.Length - 1
          If DrawArray(k).GridRow = idx Then
            ShotDateTime = DateDiff(DateInterval.Second, StartDateTime, DrawArray(k).ShotDateTime) / 3600
            ' The box test uses the entry's ReturnTime field.
            ReturnTimeValue = DrawArray(k).ReturnTime
            If ReturnTimeValue >= y1 And ReturnTimeValue <= y2 And ShotDateTime >= x1 And ShotDateTime <= x2 Then
              If DrawArray(k).WayPoint Then
                .Points(0, i).Color = Color.Orange
              Else
                .Points(0, i).Color = Color.OrangeRed
              End If
            End If
            Exit For
          End If
        Next k

      Next i
    End With

  End Sub
  ''' <summary>
  ''' Ends the drag, normalises the corners so either drag direction works, highlights the enclosed
  ''' points, then opens the action menu at the mouse position.
  ''' </summary>
  Private Sub cfxGraph_MouseUp(sender As Object, e As ChartFX.WinForms.HitTestEventArgs) Handles cfxGraph.MouseUp
    If boolRubberBandBox = True Then
      boolRubberBandBox = False
      MarkPointsWithinRubberBandBox(Math.Min(x1, x2), Math.Min(y1, y2), Math.Max(x1, x2), Math.Max(y1, y2))
      PopupMenuRubberBandBox.ShowPopup(Cursor.Position)
    End If
  End Sub

  ''' <summary>
  ''' Whatever the menu choice, closing it removes the box and replots, which also recolours the
  ''' points and clears the orange highlights.
  ''' </summary>
  Private Sub PopupMenuRubberBandBox_CloseUp(sender As Object, e As EventArgs) Handles PopupMenuRubberBandBox.CloseUp
    HideRubberBandBox()

    If TotalShotsSelected >= 3 Then
      UpdatePlot()
    End If

  End Sub

  ''' <summary>
  ''' Applies the chosen menu action to every DrawArray entry inside the box, using the same
  ''' inclusive test as the highlighting with the corners normalised here. Cancel changes nothing,
  ''' and the colours are refreshed by the replot when the menu closes.
  ''' </summary>
  Private Sub PopUpMenu_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiCancelRubberBand.ItemClick, bbiToggleWaypoints.ItemClick, bbiUnmarkAsWaypoints.ItemClick, bbiMarkAsWaypoints.ItemClick

    If e.Item.Name = "bbiCancelRubberBand" Then
      Exit Sub
    End If

    If ceditViewSeries1.Checked = False Then
      Exit Sub
    End If

    Dim idx As Integer
    Dim i As Integer
    Dim k As Short
    Dim ShotDateTime As Double
    Dim ReturnTimeValue As Double

    With cfxGraph
      For i = 0 To .Data.Points - 1
        idx = .Points(0, i).Tag
        For k = 0 To DrawArray.Length - 1
          If DrawArray(k).GridRow = idx Then
            ShotDateTime = DateDiff(DateInterval.Second, StartDateTime, DrawArray(k).ShotDateTime) / 3600
            ReturnTimeValue = DrawArray(k).ReturnTime
            If ReturnTimeValue >= Math.Min(y1, y2) And ReturnTimeValue <= Math.Max(y1, y2) And ShotDateTime >= Math.Min(x1, x2) And ShotDateTime <= Math.Max(x1, x2) Then
              Select Case e.Item.Name
                Case "bbiMarkAsWaypoints"
                  DrawArray(k).WayPoint = True
                Case "bbiUnmarkAsWaypoints"
                  DrawArray(k).WayPoint = False
                Case "bbiToggleWaypoints"
                  DrawArray(k).WayPoint = Not (DrawArray(k).WayPoint)
              End Select
            End If
            Exit For
          End If
        Next k
      Next i
    End With

  End Sub


#End Region


End Class
