' Plots fluid-level shots over time against their curve-fit values, reduces noise in those
' curve-fit values with a Lowess estimate, and lets the user print a preview or accept the result.
' InitValues fills the working array DrawArray, UpdatePlot rewrites each point's SmoothedValue and
' redraws through DrawCurveFittedPoints, and CopyValuesBack returns the array's contents to the
' caller. The smoothing options live in My.Settings, which the constructor, Save, UpdatePlot and
' the advanced options dialog all read or write. Printing clones the on-screen chart into m_chart,
' which the PrintPage handler sizes and paints under a drawn header and footer.
Imports Microsoft.Speech
Imports S2SAudio

Imports DevExpress.XtraEditors
Imports DevExpress.XtraGauges
Imports DevExpress.XtraReports
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Utils


Imports System.ComponentModel
Imports System.Drawing.Printing
Imports System.Data
Imports System.Data.OleDb
Imports System.Drawing
Imports System.IO
Imports System.Diagnostics

Imports SRS1Regression

Public Class dxfrmCurveFit

    ''' <summary>
    ''' Grid holding the shot details; every chart point's Tag stores a row handle into this view,
    ''' and UpdateInfo reads that row back.
    ''' </summary>
    Private gvShots As GridView
    Private FluidLevelsTable As DataTable

    Private MainForm As dxfrmStartup
    Private StartDateTime As DateTime
    Private TotalShotsSelected As Integer

    ''' <summary>
    ''' Working copy of the points made by InitValues; UpdatePlot overwrites each element's
    ''' SmoothedValue, and CopyValuesBack hands the contents back.
    ''' </summary>
    Private DrawArray() As structCurveFit

    Private ShotStartDateTime As DateTime

    Private strJointType As String

    Private strUWI As String
    Private strWellName As String

    ' For handling the strange case
    ' when the user wants to print 
    ' a preview of the graph...
    Private m_chart As ChartFX.WinForms.Chart
    ''' <summary>
    ''' m_pageWidth is computed in PrintPage as the number of minor X steps in the current scroll
    ''' view.
    ''' </summary>
    Private m_pageWidth As Integer
    Private m_pageHeight As Integer
    ''' <summary>
    ''' m_chart and m_Document are fields rather than locals because PrintPage, raised during the
    ''' preview, reads m_chart after sbtnPrintPreview_Click has built it.
    ''' </summary>
    Private m_Document As PrintDocument

    Public Sub New(ByRef f As dxfrmStartup, ByRef View As GridView, Table As DataTable, Start As DateTime, NumShots As Integer, strJointCountType As String, strUniqueWellIdentifier As String, strThisWellName As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        MainForm = f
        gvShots = View

        FluidLevelsTable = Table
        StartDateTime = Start
        TotalShotsSelected = NumShots

        ' Store the passed type of jointCount measurement
        strJointType = strJointCountType

        ' Set our smoothing options to our persistent ones...
        seditSmoothingPercentage.Value = CDec(My.Settings.CurveFit_MinPointsToUseFraction * 100)
        ceditUseSmoothedValues.Checked = My.Settings.CurveFit_SmoothValues

        ' Store the unique well identifier
        strUWI = strUniqueWellIdentifier

        ' Store the well name
        strWellName = strThisWellName

    End Sub

    ''' <summary>
    ''' Sizes DrawArray to the incoming array and copies every element; an empty array gives Length
    ''' - 1 = -1, so ReDim makes an empty DrawArray and nothing is copied.
    ''' </summary>
    Friend Sub InitValues(ByVal PointsArray() As structCurveFit)

        Dim i As Integer
        i = PointsArray.Length - 1
        ReDim DrawArray(i)
        Array.Copy(PointsArray, 0, DrawArray, 0, i + 1)

    End Sub

    ''' <summary>
    ''' Copies PointsArray.Length elements from DrawArray into the caller's existing array, so that
    ''' array must not be longer than DrawArray or Array.Copy throws; the array reference itself is
    ''' never replaced.
    ''' </summary>
    Friend Sub CopyValuesBack(ByRef PointsArray() As structCurveFit)

        Dim i As Integer
        i = PointsArray.Length - 1
        Array.Copy(DrawArray, 0, PointsArray, 0, i + 1)

    End Sub

    Private Sub dxfrmGraph_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Landscape applies to the chart's own printer settings; the print preview below builds a
        ' separate landscape PrintDocument.
        cfxGraph.Printer.Orientation = ChartFX.WinForms.PageOrientation.Landscape
    End Sub

    Private Sub sbtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnSave.Click

        Me.DialogResult = Windows.Forms.DialogResult.OK

        ' Save the increasingly curve-fitted values option...
        My.Settings.CurveFit_SmoothValues = ceditUseSmoothedValues.Checked
        ' The spin editor holds a percentage, so 30 is stored as 0.3 and restored as 30 by the
        ' constructor next time.
        My.Settings.CurveFit_MinPointsToUseFraction = CDbl(seditSmoothingPercentage.Value) / 100
        My.Settings.Save()

        ' Hide leaves the form object alive, so DrawArray stays readable through CopyValuesBack
        ' after the dialog returns.
        Me.Hide()

    End Sub

    Private Sub cfxGraph_MouseClick(ByVal sender As Object, ByVal e As ChartFX.WinForms.HitTestEventArgs) Handles cfxGraph.MouseClick

        Dim i As Integer

        ' All four series tag their points with the same GridRow, so a click on any series maps
        ' back to the same grid row; a click on anything other than a point hides the info panel.
        Select Case e.HitType
            Case ChartFX.WinForms.HitType.Point
                i = CInt(cfxGraph.Points(e.Series, e.Point).Tag)
                UpdateInfo(i)
            Case Else
                gcPointInfo.Visible = False
        End Select

    End Sub

    ''' <summary>
    ''' Fills the info panel from the grid row whose handle is i, using the shot table's fixed
    ''' column names; each label gets a unit or a prefix such as RT or FCC, and the panel is shown
    ''' only after every label is set.
    ''' </summary>
    Private Sub UpdateInfo(ByVal i As Integer)

        Dim dR As DataRow

        dR = gvShots.GetDataRow(i)
        lcUWI.Text = dR.Item("U.W.I.")

        ' Date and time come from the same column and are split into two labels by the two format
        ' strings.
        lcShotDate.Text = String.Format("{0:yyyy-MMM-dd}", dR.Item("DATE - TIME"))
        lcShotTime.Text = String.Format("{0:HH:mm:ss}", dR.Item("DATE - TIME"))

        lcPressure.Text = String.Format("{0:###,##0.0} kPag", dR.Item("PRESSURE (kPag)"))
        lcTemperature.Text = String.Format("{0:0.0} ° Celsius", dR.Item("TEMPERATURE (Celsius)"))

        lcReturnTime.Text = String.Format("RT: {0:0.0000} sec.", dR.Item("RETURN TIME (seconds)"))

        lcFixedCalliperCount.Text = String.Format("FCC: {0:0.000} jts.", dR.Item("FIXED CALLIPER COUNT"))
        lcRollingCalliperCount.Text = String.Format("RCC: {0:0.000} jts.", dR.Item("ROLLING CALLIPER COUNT"))
        lcAcousticVelocityCount.Text = String.Format("AVC: {0:0.000} jts.", dR.Item("ACOUSTIC VELOCITY COUNT"))
        lcManuallyEnteredCount.Text = String.Format("MEC: {0:0.000} jts.", dR.Item("MANUALLY ENTERED COUNT"))

        lcNotes.Text = dR.Item("NOTES")

        gcPointInfo.Visible = True

    End Sub

    Private Sub sbtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnCancel.Click

        ' Cancel leaves My.Settings untouched, unlike Save.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Hide()

    End Sub

    ''' <summary>
    ''' The toggle is ignored while the form is disabled or before the chart has a series; the Count
    ''' check avoids indexing a series that DrawCurveFittedPoints has not yet created.
    ''' </summary>
    Private Sub ceditViewSeries1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ceditViewSeries1.CheckedChanged

        With cfxGraph

            If .Series.Count >= 1 Then
                If Me.Enabled Then
                    .Series(0).Visible = ceditViewSeries1.Checked
                End If
            End If

        End With

    End Sub

    ''' <summary>
    ''' Same guard as the first checkbox, here requiring at least two series before touching index
    ''' 1.
    ''' </summary>
    Private Sub ceditViewSeries2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ceditViewSeries2.CheckedChanged

        With cfxGraph

            If .Series.Count >= 2 Then
                If Me.Enabled Then
                    .Series(1).Visible = ceditViewSeries2.Checked
                End If
            End If

        End With

    End Sub

    ''' <summary>
    ''' Series index 2 holds the noise-reduced values, so this checkbox also follows
    ''' ceditUseSmoothedValues.
    ''' </summary>
    Private Sub ceditViewSeries3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ceditViewSeries3.CheckedChanged

        With cfxGraph

            If .Series.Count >= 3 Then
                If Me.Enabled Then
                    .Series(2).Visible = ceditViewSeries3.Checked
                End If
            End If

        End With

    End Sub

    ''' <summary>
    ''' Loads four series from PointsArray, all sharing one X value per point (hours since
    ''' StartDateTime): measured value, curve-fit value, smoothed value, and the absolute gap
    ''' between curve-fit and smoothed. One min/max pair spans the first three series for the left
    ''' axis and a second pair covers the variance on AxisY2; titles are then rebuilt.
    ''' </summary>
    Friend Sub DrawCurveFittedPoints(ByVal cfx As ChartFX.WinForms.Chart, ByVal GridView1 As GridView, ByVal TotalShotsSelected As Integer, ByVal StartDateTime As Date, ByVal strMainTitle As String, ByVal strSubTitle As String, ByVal strSubSubTitle As String, ByVal PointsArray() As structCurveFit, ByVal strJointCountType As String)

        Dim dblHoursSinceBeginning As Double
        Dim dblMaxJointsToFluid As Double
        Dim dblMinJointsToFluid As Double
        Dim dblMaxVariance As Double
        Dim dblMinVariance As Double
        Dim intNumSeries As Integer
        Dim intNumPointsPerSeries As Integer
        Dim intPointCounter As Integer
        Dim intPointsLooper As Integer


        Dim dblVarianceMax As Double

        With cfx

            ' Disable refreshes in the chart.
            .Data.InitializeHidden = True

            ' Four series: the data points, the curve-fit points, the smoothed data points and the variance.
            intNumSeries = 4
            ' The per-series point count comes from TotalShotsSelected, while the loops below
            ' write one point per PointsArray entry.
            intNumPointsPerSeries = TotalShotsSelected

            .Data.Series = intNumSeries
            .Data.Points = intNumPointsPerSeries

            ' Set up some counters
            intPointCounter = 0
            ' Sentinels: any value below 100000 lowers the minimum and any above -1 raises the
            ' maximum; with an empty PointsArray they stay 100000 and -1 and go straight onto the
            ' axes.
            dblMinJointsToFluid = 100000
            dblMaxJointsToFluid = -1
            dblMinVariance = 100000
            dblMaxVariance = -1

            ' For the first series, assign the x and y values from the measured values of each point.
            For intPointsLooper = 0 To (PointsArray.Length - 1)
                ' intPointCounter runs one ahead of intPointsLooper, so intPointCounter - 1 is the
                ' same array index as the loop variable.
                intPointCounter = intPointCounter + 1
                ' DateDiff returns whole seconds, so fractions of a second are dropped; a shot
                ' 5400 seconds after the start plots at X = 1.5 hours.
                dblHoursSinceBeginning = DateDiff(DateInterval.Second, StartDateTime, PointsArray(intPointCounter - 1).ShotDateTime) / 3600

                ' Measured values of zero or less are neither written to series 0 nor counted in
                ' the axis range, while the other three series are filled for every point.
                If PointsArray(intPointCounter - 1).CurrentValue > 0 Then
                    .Data.X(0, intPointCounter - 1) = dblHoursSinceBeginning
                    .Data.Y(0, intPointCounter - 1) = PointsArray(intPointCounter - 1).CurrentValue
                    .Points(0, intPointCounter - 1).Tag = PointsArray(intPointCounter - 1).GridRow
                    If PointsArray(intPointCounter - 1).CurrentValue < dblMinJointsToFluid Then
                        dblMinJointsToFluid = PointsArray(intPointCounter - 1).CurrentValue
                    End If
                    If PointsArray(intPointCounter - 1).CurrentValue > dblMaxJointsToFluid Then
                        dblMaxJointsToFluid = PointsArray(intPointCounter - 1).CurrentValue
                    End If
                End If

                'For the second series, read the X values and associated y values from points at array position 0 and up...
                .Data.X(1, intPointCounter - 1) = dblHoursSinceBeginning
                .Data.Y(1, intPointCounter - 1) = PointsArray(intPointCounter - 1).CurveFitValue
                .Points(1, intPointCounter - 1).Tag = PointsArray(intPointCounter - 1).GridRow
                ' Curve-fit and smoothed values feed the same min/max as the measured values, so
                ' all three share one left-axis scale.
                If PointsArray(intPointCounter - 1).CurveFitValue < dblMinJointsToFluid Then
                    dblMinJointsToFluid = PointsArray(intPointCounter - 1).CurveFitValue
                End If
                If PointsArray(intPointCounter - 1).CurveFitValue > dblMaxJointsToFluid Then
                    dblMaxJointsToFluid = PointsArray(intPointCounter - 1).CurveFitValue
                End If

                'For the third series, read the X values and associated y values from points at array position 0 and up...
                .Data.X(2, intPointCounter - 1) = dblHoursSinceBeginning
                .Data.Y(2, intPointCounter - 1) = PointsArray(intPointCounter - 1).SmoothedValue
                .Points(2, intPointCounter - 1).Tag = PointsArray(intPointCounter - 1).GridRow
                If PointsArray(intPointCounter - 1).SmoothedValue < dblMinJointsToFluid Then
                    dblMinJointsToFluid = PointsArray(intPointCounter - 1).SmoothedValue
                End If
                If PointsArray(intPointCounter - 1).SmoothedValue > dblMaxJointsToFluid Then
                    dblMaxJointsToFluid = PointsArray(intPointCounter - 1).SmoothedValue
                End If

                'And for the fourth series, read the X values and associated y values from the variance values at points at array position 0 and up...
                .Data.X(3, intPointCounter - 1) = dblHoursSinceBeginning
                ' The gap is absolute, so curve fit 120.5 and smoothed 118.0 give 2.5 joints; it
                ' gets its own min/max because it is plotted on AxisY2.
                .Data.Y(3, intPointCounter - 1) = Math.Abs(PointsArray(intPointCounter - 1).CurveFitValue - PointsArray(intPointCounter - 1).SmoothedValue)
                .Points(3, intPointCounter - 1).Tag = PointsArray(intPointCounter - 1).GridRow
                If .Data.Y(3, intPointCounter - 1) < dblMinVariance Then
                    dblMinVariance = .Data.Y(3, intPointCounter - 1)
                End If
                If .Data.Y(3, intPointCounter - 1) > dblMaxVariance Then
                    dblMaxVariance = .Data.Y(3, intPointCounter - 1)
                End If
            Next intPointsLooper

            .Series(0).Text = strJointCountType
            .Series(1).Text = "CURVE FIT VALUE"
            .Series(2).Text = "NOISE REDUCED VALUE"
            .Series(3).Text = "VARIANCE (ABSOLUTE) FROM CURVE FIT VALUE"

            ' Moving series 3 to the secondary axis lets its range be set independently of the
            ' joints-to-fluid scale.
            .Series(3).AxisY = .AxisY2

            .AxisY2.Title.Text = "Variance of Noise Reduced Value" & vbNewLine & "From Curve Fit Value" & vbNewLine & "(Joints-to-Fluid / Collars)"
            ' In percentage mode series 3 is rebuilt with fresh min/max, dividing each gap by the
            ' largest value found across the first three series: a gap of 2.5 with a maximum of
            ' 150 gives 1.667%. A maximum of 0 yields 0 instead of dividing by zero; any EditValue
            ' other than "Percentage" keeps absolute joints.
            If rgVarianceType.EditValue = "Percentage" Then

                intPointCounter = 0
                dblMinVariance = 100000
                dblMaxVariance = -1
                dblVarianceMax = dblMaxJointsToFluid

                ' Loop through the variance values again and express them as a percentage of the maximum joints.
                For intPointsLooper = 0 To (PointsArray.Length - 1)
                    intPointCounter = intPointCounter + 1
                    dblHoursSinceBeginning = DateDiff(DateInterval.Second, StartDateTime, PointsArray(intPointCounter - 1).ShotDateTime) / 3600
                    .Data.X(3, intPointCounter - 1) = dblHoursSinceBeginning
                    If dblVarianceMax = 0 Then
                        .Data.Y(3, intPointCounter - 1) = 0
                    Else
                        .Data.Y(3, intPointCounter - 1) = (Math.Abs(PointsArray(intPointCounter - 1).CurveFitValue - PointsArray(intPointCounter - 1).SmoothedValue) / dblVarianceMax) * 100
                    End If
                    .Points(2, intPointCounter - 1).Tag = PointsArray(intPointCounter - 1).GridRow
                    If .Data.Y(3, intPointCounter - 1) < dblMinVariance Then
                        dblMinVariance = .Data.Y(3, intPointCounter - 1)
                    End If
                    If .Data.Y(3, intPointCounter - 1) > dblMaxVariance Then
                        dblMaxVariance = .Data.Y(3, intPointCounter - 1)
                    End If
                Next intPointsLooper
                .AxisY2.Title.Text = "Variance of Noise Reduced Value" & vbNewLine & "From Curve Fit Value" & vbNewLine & "(% of Maximum Joints)"
            End If


            .AxisY2.LabelsFormat.Decimals = 2
            ' Secondary axis limits follow whichever variance values were written last, absolute
            ' or percentage.
            .AxisY2.Min = dblMinVariance
            .AxisY2.Max = dblMaxVariance

            ' The variance axis and series follow the fourth checkbox, so a redraw keeps the
            ' user's visibility choice.
            .AxisY2.Visible = ceditViewSeries4.Checked
            .Series(3).Visible = ceditViewSeries4.Checked

            ' Enable the legend.
            .LegendBox.Visible = True

            .AxisX.Title.Text = String.Format("Hours Since {0}", StartDateTime)

            ' Set up the drawing scale
            .AxisY.Min = dblMaxJointsToFluid
            .AxisY.Max = dblMinJointsToFluid
            .AxisY.LabelsFormat.Decimals = 2

            .AxisY.Title.Text = "Joints-To-Fluid / Collars"

            ' Clearing first keeps repeated redraws from stacking titles; each non-empty string
            ' adds one bold title docked at the top, and an empty string adds none.
            .Titles.Clear()

            If strMainTitle.Length > 0 Then
                Dim TitleDock As New ChartFX.WinForms.TitleDockable
                TitleDock.Text = strMainTitle
                .Titles.Add(TitleDock)

                TitleDock.Font = New System.Drawing.Font(TitleDock.Font, FontStyle.Bold)
                TitleDock.Dock = ChartFX.WinForms.DockArea.Top
            End If

            If strSubTitle.Length > 0 Then
                Dim TitleDock As New ChartFX.WinForms.TitleDockable
                TitleDock.Text = strSubTitle
                .Titles.Add(TitleDock)

                TitleDock.Font = New System.Drawing.Font(TitleDock.Font, FontStyle.Bold)
                TitleDock.Dock = ChartFX.WinForms.DockArea.Top
            End If

            If strSubSubTitle.Length > 0 Then
                Dim TitleDock As New ChartFX.WinForms.TitleDockable
                TitleDock.Text = strSubSubTitle
                .Titles.Add(TitleDock)

                TitleDock.Font = New System.Drawing.Font(TitleDock.Font, FontStyle.Bold)
                TitleDock.Dock = ChartFX.WinForms.DockArea.Top
            End If

        End With

    End Sub
     
    ''' <summary>
    ''' Recomputes the smoothed values and redraws. X is hours since StartDateTime and Y is each
    ''' point's CurveFitValue; the Lowess estimate at each X, rounded to 4 decimals, replaces
    ''' SmoothedValue in DrawArray. Fit options come from My.Settings except the points fraction,
    ''' which is read from the on-screen percentage so an unsaved change still takes effect.
    ''' </summary>
    Friend Sub UpdatePlot()

        Dim dblHoursSinceBeginning As Double
        Dim intCounter As Integer
        Dim dblX() As Double
        Dim dblY() As Double
        Dim mLowess As Lowess

        Try

            mLowess = New Lowess
            With mLowess
                .SetPassword("YOUR-LOWESS-PASSWORD")

                ' The order/exponent on the best-fitted line. (1=linear, 2=quandratic, 3=cubic, etc.)
                .FitOrder = My.Settings.CurveFit_FitOrder

                ' Curvature factor at the right end of each range (0.3 .. 10.0).
                .SigmaAtWindowEnd = My.Settings.CurveFit_SigmaAtWindowEnd

                ' Minimum percent of X values to be included in single fit (1 .. 100)
                .MinWindowSizeFraction = My.Settings.CurveFit_MinWindowSizeFraction

                ' Minimum range of X values to be included in single fit (0 .. 100)
                .MinWindowSizeRange = My.Settings.CurveFit_MinWindowSizeRange

                ' For example 30 on the spin editor becomes 0.3.
                .MinPointsToUseFraction = CDbl(seditSmoothingPercentage.Value) / 100

                ' The stored count is clamped to 0..TotalShotsSelected; with 20 shots a stored 50
                ' becomes 20 and -5 becomes 0.
                If My.Settings.CurveFit_MinPointsToUseCount < 0 Then
                    .MinPointsToUseCount = 0
                ElseIf My.Settings.CurveFit_MinPointsToUseCount > TotalShotsSelected Then
                    .MinPointsToUseCount = TotalShotsSelected
                Else
                    .MinPointsToUseCount = My.Settings.CurveFit_MinPointsToUseCount
                End If

                .ForceEqualNumSourcePtsOnEachSise = My.Settings.CurveFit_ForceEqualNumSourcePtsOnEachSide

                ReDim dblX(-1)
                ReDim dblY(-1)

                ReDim dblX(DrawArray.Length - 1)
                ReDim dblY(DrawArray.Length - 1)

                ' Pre-load the smoothed values (for the plot) preserving the old values...
                For intCounter = 0 To DrawArray.Length - 1
                    dblHoursSinceBeginning = DateDiff(DateInterval.Second, StartDateTime, DrawArray(intCounter).ShotDateTime) / 3600
                    dblX(intCounter) = dblHoursSinceBeginning
                    dblY(intCounter) = DrawArray(intCounter).CurveFitValue
                Next intCounter

                ' Source data must be set before GetLowessEst is called in the next loop, which
                ' evaluates the fit at the same X values used as input.
                .SetSourceData(dblX, dblY)

                For intCounter = 0 To DrawArray.Length - 1

                    dblHoursSinceBeginning = DateDiff(DateInterval.Second, StartDateTime, DrawArray(intCounter).ShotDateTime) / 3600

                    ' In the actual array of points, preload the smoothed values, preserving the old values...
                    DrawArray(intCounter).SmoothedValue = Math.Round(.GetLowessEst(dblHoursSinceBeginning), 4)

                Next

            End With

        Catch ex As Exception

            ' A failure while setting options or fitting is only reported; drawing still runs
            ' below with whatever SmoothedValue each point holds, so a failed run can leave some
            ' points updated and others not.
            XtraMessageBox.Show(ex.Message, "Noise Reduction Error!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        End Try

        ' Draw the curve-fitted points (if necessary).
        DrawCurveFittedPoints(cfxGraph, gvShots, TotalShotsSelected, StartDateTime, "Fluid Depth vs. Time", "", "", DrawArray, strJointType)

        ' After a redraw the plot matches the current percentage, so Update is disabled and Save
        ' enabled; seditSmoothingPercentage_ValueChanged reverses this when the percentage
        ' changes.
        sbtnUpdatePlot.Enabled = False
        sbtnSave.Enabled = True

    End Sub

    Private Sub sbtnUpdatePlot_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles sbtnUpdatePlot.Click
        With cfxGraph

            If .Series.Count >= 1 Then
                If Me.Enabled Then
                    ' Smoothing is only attempted with at least 3 shots selected; with fewer the
                    ' click does nothing.
                    If TotalShotsSelected >= 3 Then
                        UpdatePlot()
                    End If
                End If
            End If

        End With
    End Sub

    Private Sub seditSmoothingPercentage_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles seditSmoothingPercentage.ValueChanged

        ' Require the user to update the plot before
        ' attempting re-save...
        sbtnUpdatePlot.Enabled = True
        sbtnSave.Enabled = False

    End Sub

    Private Sub ceditUseSmoothedValues_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ceditUseSmoothedValues.CheckedChanged

        ' Enabling smoothing also checks the third view checkbox, whose handler shows series 2,
        ' the noise-reduced values; disabling hides them.
        If ceditUseSmoothedValues.Checked Then
            pcSmoothingOptions.Enabled = True
            ceditViewSeries3.Checked = True
        Else
            pcSmoothingOptions.Enabled = False
            ceditViewSeries3.Checked = False
        End If

    End Sub

    ''' <summary>
    ''' Prints one page: sizes m_chart to the page margins, draws a title and start time above the
    ''' margin box and a footer row below it, then paints the chart into the margin rectangle.
    ''' m_chart must already have been built by sbtnPrintPreview_Click when the preview requests the
    ''' page.
    ''' </summary>
    Private Sub PrintPage(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs)

        ' There's no way for a chart to span several pages,
        ' the print process always renders the current chart view.
        ' So, we must control view and scroll position to get
        ' several pages on the printout... 

        m_chart.Width = ev.MarginBounds.Width
        m_chart.Height = ev.MarginBounds.Height

        ' Update chart sizes now, this is required
        ' to have current values on scroll view, etc..
        m_chart.UpdateSizeNow()

        ' Read the current x and y axis limits and scroll values...
        Dim saveX0, saveY0, minX, maxX, minY, maxY As Double
        Dim saveX1, saveY1 As Double
        minX = m_chart.AxisX.Min
        maxX = m_chart.AxisX.Max
        m_chart.AxisX.GetScrollView(saveX0, saveX1)
        m_chart.AxisY.GetScrollView(saveY0, saveY1)
        minY = m_chart.AxisY.Min
        maxY = m_chart.AxisY.Max

        ' Calculate the number of pages to print at current
        ' page width without header.
        m_pageWidth = Math.Ceiling((saveX1 - saveX0) / Math.Abs(m_chart.AxisX.MinorStep))

        Dim headerSize As New SizeF(0, 0)

        ' Draw the header
        Dim strFormat As New StringFormat()
        strFormat.Alignment = StringAlignment.Center
        strFormat.LineAlignment = StringAlignment.Center
        strFormat.Trimming = StringTrimming.EllipsisCharacter

        Dim txt As String = ("Fluid-Level Curve-Fit Chart")

        headerSize = ev.Graphics.MeasureString(txt, Me.Font)

        ' The header sits above the margin box: with the top margin at 100 and a text height of
        ' 15, the title band starts at 40 and the start-time band at 70, each one text height
        ' tall.
        ev.Graphics.DrawString(txt, Me.Font, Brushes.Blue, New Rectangle(ev.MarginBounds.Left, CType(ev.MarginBounds.Top - headerSize.Height * 4, Integer), ev.MarginBounds.Width, CType(headerSize.Height, Integer)), strFormat)


        ev.Graphics.DrawString(String.Format("Start Date-Time:  {0:yyyy-MMM-dd  HH:mm:ss}", StartDateTime), Me.Font, Brushes.Black, New Rectangle(ev.MarginBounds.Left, CType(ev.MarginBounds.Top - headerSize.Height * 2, Integer), ev.MarginBounds.Width, CType(headerSize.Height, Integer)), strFormat)
        strFormat.Alignment = StringAlignment.Center

        ' When smoothing is off, N/A replaces the percentage in the footer.
        If ceditUseSmoothedValues.Checked Then
            txt = String.Format("Noise Reduction:  {0:0}%", seditSmoothingPercentage.Value)
        Else
            txt = ("Noise Reduction:  N/A")
        End If

        headerSize = ev.Graphics.MeasureString(txt, Me.Font)

        ' The footer band starts one text height below the bottom margin; the noise-reduction
        ' text, UWI and well name share that band, kept apart by centre, near and far alignment.
        ev.Graphics.DrawString(txt, Me.Font, Brushes.Black, New Rectangle(ev.MarginBounds.Left, CType(ev.MarginBounds.Bottom + headerSize.Height, Integer), ev.MarginBounds.Width, CType(headerSize.Height, Integer)), strFormat)
        strFormat.Alignment = StringAlignment.Near
        txt = (strUWI)
        headerSize = ev.Graphics.MeasureString(txt, Me.Font)

        ev.Graphics.DrawString(txt, Me.Font, Brushes.Black, New Rectangle(ev.MarginBounds.Left, CType(ev.MarginBounds.Bottom + headerSize.Height, Integer), ev.MarginBounds.Width, CType(headerSize.Height, Integer)), strFormat)
        strFormat.Alignment = StringAlignment.Far
        txt = strWellName
        headerSize = ev.Graphics.MeasureString(txt, Me.Font)

        ev.Graphics.DrawString(txt, Me.Font, Brushes.Black, New Rectangle(ev.MarginBounds.Left, CType(ev.MarginBounds.Bottom + headerSize.Height, Integer), ev.MarginBounds.Width, CType(headerSize.Height, Integer)), strFormat)

        ' Paint Chart
        m_chart.Paint(ev.Graphics, New Rectangle(ev.MarginBounds.Left,
        ev.MarginBounds.Top, ev.MarginBounds.Width,
        ev.MarginBounds.Height), ChartFX.WinForms.PaintStyles.Default)

    End Sub

    Private Sub sbtnPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnPrintPreview.Click

        ' Check if the system has at least one printer installed...
        If PrinterSettings.InstalledPrinters.Count = 0 Then

            XtraMessageBox.Show("Unable to preview the plot because there is no default printer installed." & vbNewLine & vbNewLine & "Please make sure that there's a default printer installed before re-accessing this function." & vbNewLine & vbNewLine, "Print Preview Plot - Failed!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return

        End If

        ' Show a "Hourglass" Progress Dialog FIRST, since the printing preview
        ' can take a while...
        Dim dxfrmProgressBox As dxfrmProgress = New dxfrmProgress

        dxfrmProgressBox.sbtnAbort.Visible = False
        dxfrmProgressBox.picWait.Image = My.Resources.Hourglass
        dxfrmProgressBox.lcProgressMessage.Text = "Preparing print preview..."
        dxfrmProgressBox.lcSubMessage.Text = ""
        dxfrmProgressBox.pbcShowProgress.Visible = False
        Application.DoEvents()

        ' Display the "Hourglass" dialog and then immediately continue...
        dxfrmProgressBox.Show(Me)
        dxfrmProgressBox.Refresh()
        ' DoEvents lets the progress dialog paint before the export and import below keep the UI
        ' thread busy.
        Application.DoEvents()

        Dim m_report As xrBlankCurveFitChart

        ' Clone the current chart and revert it to a non-3D style for printer output...
        ' Clone the chart...
        Dim ms As New IO.MemoryStream()

        ' The chart is cloned through a CFX export into memory; the stream is rewound to position
        ' 0 so Import reads from its start.
        cfxGraph.Export(ChartFX.WinForms.FileFormat.CFX, ms)
        ms.Position = 0

        m_chart = New ChartFX.WinForms.Chart()

        m_chart.Import(ChartFX.WinForms.FileFormat.CFX, ms)

        m_chart.Border = New ChartFX.WinForms.Adornments.ImageBorder(ChartFX.WinForms.Adornments.ImageBorderType.Etched, System.Drawing.Color.Transparent)

        ' Only the first three series get new line widths; the variance series keeps its on-screen
        ' width.
        m_chart.Series(0).Line.Width = 1
        m_chart.Series(1).Line.Width = 1
        m_chart.Series(2).Line.Width = 2

        ' Reduce the margins a bit...
        m_chart.PlotAreaMargin.Top = 2
        m_chart.PlotAreaMargin.Bottom = 8
        m_chart.PlotAreaMargin.Left = 23
        m_chart.PlotAreaMargin.Right = 2

        ' Adjust some of the axis titles...
        m_chart.AxisX.Title.Text = "Delta-Time (Hours)"
        m_chart.AxisY.Title.Text = "Joints-To-Fluid / Collars"

        ' Clear out any old titles...
        m_chart.Titles.Clear()

        m_chart.UpdateSizeNow()
        m_chart.Refresh()

        ' Set the scroll view to the entire X-axis...
        m_chart.AxisX.SetScrollView(0, 0)
        m_chart.AxisY.SetScrollView(0, 0)

        ' Turn-off the border BEFORE the chart is LOADED...
        m_chart.Border.Color = Color.Transparent

        ' Landscape matches the orientation set on the chart at load. PrintPage is attached before
        ' the report is created so every page request reaches it.
        m_Document = New PrintDocument()
        m_Document.DefaultPageSettings.Landscape = True
        m_Document.DocumentName = "Fluid-Level Curve-Fit Chart"

        ' Tell the document what method to call to print its pages 
        AddHandler m_Document.PrintPage, New PrintPageEventHandler(AddressOf PrintPage)

        ' The report is built around m_Document; the disposals below run only after
        ' ShowPreviewDialog returns.
        m_report = New xrBlankCurveFitChart(m_Document)

        ' Close the progress...
        dxfrmProgressBox.Close()
        dxfrmProgressBox.Dispose()

        ' Preview the blank report...
        m_report.ShowPreviewDialog()

        ' m_chart is disposed here but the field keeps its reference; the next preview replaces it
        ' before PrintPage can run again.
        m_report.Dispose()

        m_Document.Dispose()
        m_chart.Dispose()

        GC.Collect()

    End Sub

    ''' <summary>
    ''' Loads the current settings into the options dialog and, on OK, writes them back, mirrors the
    ''' fraction in the percentage spin editor, saves and re-runs UpdatePlot. Cancel leaves both
    ''' settings and plot unchanged.
    ''' </summary>
    Private Sub sbtnAdvancedSmoothingOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnAdvancedSmoothingOptions.Click

        Dim dxfrmSmoothingOptionsBox As dxfrmSmoothingOptions

        dxfrmSmoothingOptionsBox = New dxfrmSmoothingOptions

        With dxfrmSmoothingOptionsBox
            ' Load all the current options from the user's persistent settings...
            .Text = "Noise Reduction - Advanced Options"

            .seditFitOrder.Value = My.Settings.CurveFit_FitOrder
            .seditSigmaAtWindowEnd.Value = My.Settings.CurveFit_SigmaAtWindowEnd
            .seditMinWindowSizeFraction.Value = My.Settings.CurveFit_MinWindowSizeFraction
            .seditMinWindowSizeRange.Value = My.Settings.CurveFit_MinWindowSizeRange

            ' The fraction comes from the on-screen percentage rather than the stored setting, so
            ' an unsaved spin-editor change carries into the dialog: 25 becomes 0.25.
            .seditMinFitPointsFraction.Value = CDbl(seditSmoothingPercentage.Value) / 100
            .seditMinFitPointsCount.Value = My.Settings.CurveFit_MinPointsToUseCount

            .ceditForceEqual.Checked = My.Settings.CurveFit_ForceEqualNumSourcePtsOnEachSide

            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then

                ' Update the persistent settings ONLY if the user says "OK"...
                ' (The method of exiting should match the dialog result...)
                My.Settings.CurveFit_FitOrder = CInt(.seditFitOrder.Value)
                My.Settings.CurveFit_SigmaAtWindowEnd = CDbl(.seditSigmaAtWindowEnd.Value)
                My.Settings.CurveFit_MinWindowSizeFraction = CDbl(.seditMinWindowSizeFraction.Value)
                My.Settings.CurveFit_MinWindowSizeRange = CDbl(.seditMinWindowSizeRange.Value)

                My.Settings.CurveFit_MinPointsToUseFraction = CDbl(.seditMinFitPointsFraction.Value)
                ' Show it as a percentage...
                seditSmoothingPercentage.Value = CShort(CDbl(.seditMinFitPointsFraction.Value) * 100)

                My.Settings.CurveFit_MinPointsToUseCount = CInt(.seditMinFitPointsCount.Value)

                My.Settings.CurveFit_ForceEqualNumSourcePtsOnEachSide = .ceditForceEqual.Checked

                My.Settings.Save()

                UpdatePlot()

            End If

        End With

        ' The dialog is closed and disposed whether or not OK was chosen.
        dxfrmSmoothingOptionsBox.Close()
        dxfrmSmoothingOptionsBox.Dispose()
        dxfrmSmoothingOptionsBox = Nothing

        GC.Collect()

    End Sub

    ''' <summary>
    ''' The series, the variance-type choice and the secondary axis are shown or hidden together, so
    ''' the percentage/absolute option is only visible while the variance is plotted.
    ''' </summary>
    Private Sub ceditViewSeries4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ceditViewSeries4.CheckedChanged
        With cfxGraph

            If .Series.Count >= 4 Then
                If Me.Enabled Then
                    .Series(3).Visible = ceditViewSeries4.Checked
                    rgVarianceType.Visible = ceditViewSeries4.Checked
                    .AxisY2.Visible = ceditViewSeries4.Checked
                End If
            End If

        End With
    End Sub

    ''' <summary>
    ''' Switching between absolute and percentage variance re-runs the whole UpdatePlot, which also
    ''' refits the smoothing, under the same guards as the Update button.
    ''' </summary>
    Private Sub rgVarianceType_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rgVarianceType.EditValueChanged
        With cfxGraph

            If .Series.Count >= 4 Then
                If Me.Enabled Then
                    If TotalShotsSelected >= 3 Then
                        UpdatePlot()
                    End If
                End If
            End If

        End With
    End Sub
End Class
