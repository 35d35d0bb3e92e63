' Lets the user review a well's selected pressure shots against time, fit a LOWESS curve through
' the shots flagged as waypoints, and mark or unmark waypoints before accepting the result. The
' caller builds the form and loads a copy of the points with InitValues, and can read the edited
' points back with CopyValuesBack. Save and Cancel only set DialogResult and hide the form, so
' DrawArray stays readable afterwards. UpdatePlot recounts the selected grid rows, fits the curve
' from DrawArray, writes SmoothedValue into each point and hands DrawArray to DrawSmoothedData,
' which fills the three chart series. The mouse handlers toggle single points or drag a box whose
' corners live in x1, y1, x2 and y2. Every waypoint change reaches the curve only on the next
' UpdatePlot.
Imports SRS1Regression
Imports ChartFX.WinForms
Imports ChartFX.WinForms.Adornments
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid

Public Class dxfrmPressureSmoothing
    Private gridView As GridView
    Private FluidLevelsTable As DataTable
    Private MainForm As dxfrmStartup
    ''' <summary>
    ''' Earliest DATE - TIME among the selected rows. Every X value in the chart and in the fit is
    ''' the number of hours elapsed since this moment, and UpdatePlot recomputes it from the grid.
    ''' </summary>
    Private StartDateTime As DateTime
    ''' <summary>
    ''' Starts as the caller's count and is recounted by UpdatePlot. Replots through the buttons and
    ''' popups are skipped while it is below 3, and it also caps the minimum point count passed to
    ''' the fit.
    ''' </summary>
    Private TotalShotsSelected As Integer
    ''' <summary>
    ''' Working copy of the points. The WayPoint flags edited here decide which shots feed the fit,
    ''' and UpdatePlot writes each shot's SmoothedValue back into it.
    ''' </summary>
    Private DrawArray() As structPressureSmoothing
    Private ShotStartDateTime As Date
    Private strUWI As String
    Private strWellName As String
    Private strPlotPressureType As String
    ''' <summary>
    ''' True while a drag box is being drawn. It is set on a mouse down away from any point and
    ''' cleared on mouse up or when the box is hidden.
    ''' </summary>
    Private boolRubberBandBox As Boolean = False
    ''' <summary>
    ''' Drag-box corners in chart units, hours on X and pressure on Y. The x1, y1 pair is the anchor
    ''' and x2, y2 follows the mouse, so either pair may hold the smaller values.
    ''' </summary>
    Private x1 As Double
    Private y1 As Double
    Private x2 As Double
    Private y2 As Double
    ''' <summary>
    ''' Separate chart rebuilt from an export of cfxGraph for each print preview, so print-only
    ''' sizing and titles never alter the on-screen chart.
    ''' </summary>
    Dim m_chart As Chart
    Dim m_pageWidth As Integer, m_pageHeight As Integer
    ''' <summary>
    ''' Print document whose PrintPage event draws m_chart; each one is created and disposed within
    ''' a single preview.
    ''' </summary>
    Dim m_Document As Printing.PrintDocument

    Public Sub New(ByRef f As dxfrmStartup, ByRef View As GridView, ByVal Table As DataTable, ByVal Start As DateTime, _
                   ByVal NumShots As Integer, ByVal strUniqueWellIdentifier As String, ByVal strThisWellName As String, _
                   ByVal strPressureType As String)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        MainForm = f
        gridView = View
        FluidLevelsTable = Table
        StartDateTime = Start
        TotalShotsSelected = NumShots
        ' Seeds the spin edit from the saved fraction on a 0 to 100 scale, so a stored 0.3 shows
        ' as 30. The grid view and shot count kept above are read later by UpdatePlot and
        ' UpdateInfo.
        seditSmoothingPercentage.Value = CDbl(My.Settings.PressureSmoothing_MinPointsToUseFraction * 100)
        strUWI = strUniqueWellIdentifier
        strWellName = strThisWellName
        strPlotPressureType = strPressureType
    End Sub

    ''' <summary>
    ''' Call this subroutine from the client to initialize the values that'll be drawn on the graph...
    ''' </summary>
    ''' <param name="PointsArray">Array of data points that'll be loaded and shown...</param>
    ''' <remarks></remarks>
    Friend Sub InitValues(ByVal PointsArray() As structPressureSmoothing)
        Dim i As Integer

        ' An empty input gives i = -1, and ReDim DrawArray(-1) then yields a zero-length array.
        i = PointsArray.Length - 1
        ReDim DrawArray(i)

        ' Copies every element into the newly sized DrawArray that all other methods read and
        ' edit.
        Array.Copy(PointsArray, 0, DrawArray, 0, i + 1)
    End Sub

    ''' <summary>
    ''' Call this subroutine from the client to recover the values that were set for draw on the graph...
    ''' </summary>
    ''' <param name="PointsArray">Array of data points array that'll be updated...</param>
    ''' <remarks></remarks>
    Friend Sub CopyValuesBack(ByRef PointsArray() As structPressureSmoothing)
        Dim i As Integer

        ' The caller's array length sets the count. It must not exceed DrawArray's length, or
        ' Array.Copy throws.
        i = PointsArray.Length - 1
        Array.Copy(DrawArray, 0, PointsArray, 0, i + 1)
    End Sub

    Private Sub dxfrmGraph_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Printing defaults to landscape and the chart is drawn flat.
        cfxGraph.Printer.Orientation = PageOrientation.Landscape
        cfxGraph.View3D.Enabled = False
    End Sub

    Private Sub sbtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnSave.Click
        DialogResult = Windows.Forms.DialogResult.OK
        ' Stores the percentage back as a fraction, so 25 becomes 0.25, the same scale the
        ' constructor reads. Hiding rather than closing leaves DrawArray available to
        ' CopyValuesBack.
        My.Settings.PressureSmoothing_MinPointsToUseFraction = CDbl(Me.seditSmoothingPercentage.Value) / 100
        My.Settings.Save()
        Hide()
    End Sub

    Private Sub cfxGraph_MouseClick(sender As System.Object, e As ChartFX.WinForms.HitTestEventArgs) Handles cfxGraph.MouseClick
        Dim ShotIndex, PointIndex As Integer
        Dim Found As Boolean
        Dim index As Short

        Select Case e.HitType
            Case HitType.Point
                ' Each plotted point's Tag holds its grid row handle, so the info panel shows the
                ' row behind whichever series was clicked.
                ShotIndex = CType(cfxGraph.Points(e.Series, e.Point).Tag, Integer)
                UpdateInfo(ShotIndex)

                ' Only the raw pressure series can change waypoints. In Toggle mode the DrawArray
                ' entry whose GridRow matches the Tag is found, its flag is flipped and the point
                ' is recolored with the scheme DrawSmoothedData uses.
                If e.Series = 0 Then
                    Select Case rgWaypoints.EditValue.ToString
                        Case "None"
                            'Bummer.... no action for this one...
                        Case "Toggle"
                            PointIndex = CType(cfxGraph.Points(e.Series, e.Point).Tag, Integer)
                            Found = False
                            For index = 0 To DrawArray.Length - 1
                                If DrawArray(index).GridRow = PointIndex Then
                                    DrawArray(index).WayPoint = Not (DrawArray(index).WayPoint)
                                    ' Strong colors mark waypoints and pale ones mark
                                    ' non-waypoints. In AMALGAMATED mode the red pair marks shots
                                    ' with a positive manually entered pressure and the purple
                                    ' pair marks the rest.
                                    Select Case strPlotPressureType.ToUpper
                                        Case "PRESSURE (KPAG)"
                                            If DrawArray(index).WayPoint Then
                                                cfxGraph.Points(e.Series, e.Point).Color = Color.MediumOrchid
                                            Else
                                                cfxGraph.Points(e.Series, e.Point).Color = Color.Thistle
                                            End If
                                        Case "MANUALLY ENTERED PRESSURE"
                                            If DrawArray(index).WayPoint Then
                                                cfxGraph.Points(e.Series, e.Point).Color = Color.Red
                                            Else
                                                cfxGraph.Points(e.Series, e.Point).Color = Color.MistyRose
                                            End If
                                        Case "AMALGAMATED"
                                            If DrawArray(index).WayPoint Then
                                                If DrawArray(index).ManuallyEnteredPressure > 0 Then
                                                    cfxGraph.Points(e.Series, e.Point).Color = Color.Red
                                                Else
                                                    cfxGraph.Points(e.Series, e.Point).Color = Color.MediumOrchid
                                                End If
                                            Else
                                                If DrawArray(index).ManuallyEnteredPressure > 0 Then
                                                    cfxGraph.Points(e.Series, e.Point).Color = Color.MistyRose
                                                Else
                                                    cfxGraph.Points(e.Series, e.Point).Color = Color.Thistle
                                                End If
                                            End If
                                    End Select

                                    Exit For
                                End If
                            Next

                            ' The fit is not rerun here; enabling Update Plot leaves the refit
                            ' with the new waypoint set to the user.
                            sbtnUpdatePlot.Enabled = True
                    End Select
                End If

            Case Else
                ' Clicking anywhere other than a point hides the info panel.
                gcPointInfo.Visible = False
        End Select
    End Sub

    Private Sub UpdateInfo(ByVal i As Integer)
        Dim DataRow As DataRow

        ' i is the grid row handle taken from a point's Tag, not a chart index.
        DataRow = Me.gridView.GetDataRow(i)

        lcUWI.Text = CType(DataRow("U.W.I."), String)
        lcShotDate.Text = String.Format("{0:yyyy-MMM-dd}", DataRow("DATE - TIME"))
        lcShotTime.Text = String.Format("{0:HH:mm:ss}", DataRow("DATE - TIME"))
        ' Example: a pressure of 1234.56 shows as 1,234.6 kPag, and a return time of 2.5 shows as
        ' RT: 2.5000 sec.
        lcPressure.Text = String.Format("{0:###,##0.0} kPag", DataRow("PRESSURE (kPag)"))
        lcTemperature.Text = String.Format("{0:0.0} ° Celsius", DataRow("TEMPERATURE (Celsius)"))
        lcReturnTime.Text = String.Format("RT: {0:0.0000} sec.", DataRow("RETURN TIME (seconds)"))
        lcFixedCalliperCount.Text = String.Format("FCC: {0:0.000} jts.", DataRow("FIXED CALLIPER COUNT"))
        lcRollingCalliperCount.Text = String.Format("RCC: {0:0.000} jts.", DataRow("ROLLING CALLIPER COUNT"))
        lcAcousticVelocityCount.Text = String.Format("AVC: {0:0.000} jts.", DataRow("ACOUSTIC VELOCITY COUNT"))
        lcManuallyEnteredCount.Text = String.Format("MEC: {0:0.000} jts.", DataRow("MANUALLY ENTERED COUNT"))
        lcNotes.Text = CType(DataRow("NOTES"), String)

        gcPointInfo.Visible = True
    End Sub

    Private Sub sbtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnCancel.Click
        ' DrawArray keeps any waypoint toggles made so far. Only the DialogResult differs from
        ' Save, and no settings are written.
        DialogResult = Windows.Forms.DialogResult.Cancel
        Hide()
    End Sub

    Private Sub ceditViewSeries1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ceditViewSeries1.CheckedChanged
        With cfxGraph
            ' The series count guard skips the change before the chart has been filled, and the
            ' Enabled check ignores it while the form is disabled.
            If .Series.Count >= 1 Then
                If Me.Enabled Then
                    .Series(0).Visible = ceditViewSeries1.Checked
                End If
            End If
        End With
    End Sub

    Private Sub ceditViewSeries2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ceditViewSeries2.CheckedChanged
        With cfxGraph
            If .Series.Count >= 2 Then
                If Me.Enabled Then
                    .Series(1).Visible = ceditViewSeries2.Checked
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Fills three series from PointsArray: series 0 holds the current pressure colored by waypoint
    ''' state, series 1 the smoothed value, and series 2 the absolute gap between them on the
    ''' secondary Y axis. The main Y axis spans the lowest and highest values of series 0 and 1
    ''' together, and the secondary axis spans the gap values.
    ''' </summary>
    Private Sub DrawSmoothedData(ByVal cfx As ChartFX.WinForms.Chart, ByVal GridView1 As DevExpress.XtraGrid.Views.Grid.GridView, _
                                 ByVal TotalShotsSelected As Integer, ByVal StartDateTime As DateTime, ByVal strMainTitle As String, _
                                 ByVal strSubTitle As String, ByVal strSubSubTitle As String, ByVal PointsArray() As structPressureSmoothing)
        Dim DeltaTimeHours As Double
        Dim i, j, YValIndex, PointsCount As Integer
        Dim MinYval, MaxYval, MinVarianceYval, MaxVarianceYval As Double
        Dim Title As TitleDockable
        Dim SubTitle As TitleDockable
        Dim SubSubTitle As TitleDockable
        Dim MaxAbsYextent As Double

        With cfx
            'Set up the data points (x, y) collection...
            .Data.InitializeHidden = True
            ' Three series and TotalShotsSelected points are allocated, but the loop writes one
            ' point per PointsArray element, so the two counts are expected to agree.
            YValIndex = 3
            PointsCount = TotalShotsSelected
            .Data.Series = YValIndex
            .Data.Points = PointsCount

            i = 0
            'Find the biggest difference between any 2 points so we can figure out the range we'll need...
            MinYval = 100000
            MaxYval = -1
            MinVarianceYval = 100000
            MaxVarianceYval = -1
            ' i always runs one ahead of j, so i - 1 is simply the current element.
            For j = 0 To PointsArray.Length - 1
                i += 1
                ' X is hours since StartDateTime: a shot 5400 seconds after it plots at 1.5.
                ' DateDiff counts whole seconds, so sub-second parts are dropped.
                DeltaTimeHours = CDbl(DateDiff(DateInterval.Second, StartDateTime, PointsArray(i - 1).ShotDateTime)) / 3600
                .Data.X(0, i - 1) = DeltaTimeHours
                .Data.Y(0, i - 1) = PointsArray(i - 1).CurrentValue
                ' The Tag carries the grid row so that clicks, the info panel and the box
                ' selection can find the matching DrawArray entry.
                .Points(0, i - 1).Tag = PointsArray(i - 1).GridRow
                If PointsArray(i - 1).CurrentValue < MinYval Then
                    MinYval = PointsArray(i - 1).CurrentValue
                End If
                If PointsArray(i - 1).CurrentValue > MaxYval Then
                    MaxYval = PointsArray(i - 1).CurrentValue
                End If
                ' Uses the same color scheme as the click handler, so a redraw and a single toggle
                ' agree.
                Select Case strPlotPressureType.ToUpper
                    Case "PRESSURE (KPAG)"
                        If PointsArray(i - 1).WayPoint Then
                            .Points(0, i - 1).Color = Color.MediumOrchid
                        Else
                            .Points(0, i - 1).Color = Color.Thistle
                        End If
                    Case "MANUALLY ENTERED PRESSURE"
                        If PointsArray(i - 1).WayPoint Then
                            .Points(0, i - 1).Color = Color.Red
                        Else
                            .Points(0, i - 1).Color = Color.MistyRose
                        End If
                    Case "AMALGAMATED"
                        If PointsArray(i - 1).WayPoint Then
                            If PointsArray(i - 1).ManuallyEnteredPressure > 0 Then
                                .Points(0, i - 1).Color = Color.Red
                            Else
                                .Points(0, i - 1).Color = Color.MediumOrchid
                            End If
                        Else
                            If PointsArray(i - 1).ManuallyEnteredPressure > 0 Then
                                .Points(0, i - 1).Color = Color.MistyRose
                            Else
                                .Points(0, i - 1).Color = Color.Thistle
                            End If
                        End If
                End Select

                .Data.X(1, i - 1) = DeltaTimeHours
                .Data.Y(1, i - 1) = PointsArray(i - 1).SmoothedValue
                .Points(1, i - 1).Tag = PointsArray(i - 1).GridRow
                If PointsArray(i - 1).SmoothedValue < MinYval Then
                    MinYval = PointsArray(i - 1).SmoothedValue
                End If
                If PointsArray(i - 1).SmoothedValue > MaxYval Then
                    MaxYval = PointsArray(i - 1).SmoothedValue
                End If

                .Data.X(2, i - 1) = DeltaTimeHours
                ' Example: a current value of 410 and a smoothed value of 402.5 give a gap of 7.5.
                .Data.Y(2, i - 1) = Math.Abs(PointsArray(i - 1).CurrentValue - PointsArray(i - 1).SmoothedValue)
                .Points(2, i - 1).Tag = PointsArray(i - 1).GridRow
                If .Data.Y(2, i - 1) < MinVarianceYval Then
                    MinVarianceYval = .Data.Y(2, i - 1)
                End If
                If .Data.Y(2, i - 1) > MaxVarianceYval Then
                    MaxVarianceYval = .Data.Y(2, i - 1)
                End If
            Next

            'Setup... we always track ALL available data points... checkboxes on the front formname allow for selecting which series aren't "visible"...
            .Series(0).Text = strPlotPressureType
            .Series(1).Text = "COMPENSATED PRESSURE -> MANUALLY ENTERED PRESSURE"
            .Series(2).Text = "VARIANCE (ABSOLUTE) FROM ORIGINAL VALUE"
            ' The gap series uses AxisY2, so its small values are not flattened against the
            ' pressure scale.
            .Series(2).AxisY = .AxisY2
            .AxisY2.Title.Text = "Variance (kPa)"

            'Remove the "custom grid-lines" (vertical and horizontal) that the Y1 & Y2 (and X1 & X2) axes display from being listed in the chart's legend...
            .LegendBox.ItemAttributes(.AxisX.CustomGridLines).Visible = False
            .LegendBox.ItemAttributes(.AxisY.CustomGridLines).Visible = False

            'Remove and text, or lines for all "custom grid-lines" (vertical and horizontal) from the chart...
            .AxisX.CustomGridLines(0).ShowLine = False
            .AxisX.CustomGridLines(0).ShowText = False
            .AxisX.CustomGridLines(1).ShowLine = False
            .AxisX.CustomGridLines(1).ShowText = False
            .AxisY.CustomGridLines(0).ShowLine = False
            .AxisY.CustomGridLines(0).ShowText = False
            .AxisY.CustomGridLines(1).ShowLine = False
            .AxisY.CustomGridLines(1).ShowText = False

            ' In Percentage mode the gaps are rescaled against the full pressure span. With
            ' MaxYval 500 and MinYval 300 the span is 200, so a gap of 10 becomes 5. A span of
            ' zero sets every gap to 0 instead of dividing.
            If rgVarianceType.EditValue = "Percentage" Then
                i = 0
                MinVarianceYval = 100000
                MaxVarianceYval = -1
                MaxAbsYextent = Math.Abs(MaxYval - MinYval)
                For j = 0 To PointsArray.Length - 1
                    i += 1
                    DeltaTimeHours = CDbl(DateDiff(DateInterval.Second, StartDateTime, PointsArray(i - 1).ShotDateTime)) / 3600
                    .Data.X(2, i - 1) = DeltaTimeHours
                    If MaxAbsYextent = 0 Then
                        .Data.Y(2, i - 1) = 0
                    Else
                        .Data.Y(2, i - 1) = Math.Abs(PointsArray(i - 1).CurrentValue - PointsArray(i - 1).SmoothedValue) / MaxAbsYextent * 100
                    End If
                    .Points(2, i - 1).Tag = PointsArray(i - 1).GridRow
                    If .Data.Y(2, i - 1) < MinVarianceYval Then
                        MinVarianceYval = .Data.Y(2, i - 1)
                    End If
                    If .Data.Y(2, i - 1) > MaxVarianceYval Then
                        MaxVarianceYval = .Data.Y(2, i - 1)
                    End If
                Next
                .AxisY2.Title.Text = "Variance (% of Total Scale)"
            End If

            'Make sure the variance (3rd series) axis is above the points & drawn by itself...
            .AxisY2.LabelsFormat.Decimals = 2
            ' The secondary axis limits are the smallest and largest gap from whichever mode ran
            ' last, and its visibility follows the third checkbox.
            .AxisY2.Min = MinVarianceYval
            .AxisY2.Max = MaxVarianceYval
            .AxisY2.Visible = ceditViewSeries3.Checked
            .Series(2).Visible = ceditViewSeries3.Checked

            .LegendBox.Visible = True

            'Set the X-Axis Title...
            .AxisX.Title.Text = String.Format("Hours Since {0}", StartDateTime)

            'Set the Y-Axis min/max to match the data we're feeding the graph...
            .AxisY.Min = MinYval
            .AxisY.Max = MaxYval
            .AxisY.LabelsFormat.Decimals = 2
            .AxisY.Title.Text = "Pressures (kPag)"

            'Throw a couple of titles on an already cleared collection, then 
            .Titles.Clear()
            If (strMainTitle.Length > 0) Then
                Title = New TitleDockable
                Title.Text = strMainTitle
                .Titles.Add(Title)
                Title.Font = New Font(Title.Font, FontStyle.Bold)
                Title.Dock = DockArea.Top
            End If
            If (strSubTitle.Length > 0) Then
                SubTitle = New TitleDockable
                SubTitle.Text = strSubTitle
                .Titles.Add(SubTitle)
                SubTitle.Font = New Font(SubTitle.Font, FontStyle.Bold)
                SubTitle.Dock = DockArea.Top
            End If
            If (strSubSubTitle.Length > 0) Then
                SubSubTitle = New TitleDockable
                SubSubTitle.Text = strSubSubTitle
                .Titles.Add(SubSubTitle)
                SubSubTitle.Font = New Font(SubSubTitle.Font, FontStyle.Bold)
                SubSubTitle.Dock = DockArea.Top
            End If

            ' The checkbox captions are copied from the series names, so they always match the
            ' legend.
            ceditViewSeries1.Text = cfxGraph.Series(0).Text
            ceditViewSeries2.Text = cfxGraph.Series(1).Text
            ceditViewSeries3.Text = cfxGraph.Series(2).Text
        End With
    End Sub

    ''' <summary>
    ''' Requires InitValues to have filled DrawArray first, because DrawArray is read without a null
    ''' check. The grid rows are used only for counting, for the sign and range of the plotted
    ''' column, and for the start time. The fitted values come from DrawArray.
    ''' </summary>
    Friend Sub UpdatePlot()
        Dim i As Integer
        Dim LowestOffset As Double = 0
        Dim OffsetValue, maxvalue, minValue As Double
        Dim NumPositive, NumNegative, NumZero As UShort
        NumZero = 0
        NumNegative = 0
        NumPositive = 0

        'Find "SMALLEST" (furthest from 0) VALUE & IF/HOW MANY points in the selected set are NEGATIVE then determine an offset factor for the range...
        ' Counted afresh on every update, from the first selected row.
        TotalShotsSelected = 0
        ' Only selected data rows count; group rows are skipped by IsDataRow.
        For i = 0 To GridView.DataRowCount - 1
            If GridView.IsDataRow(i) Then
                Dim DataRow As DataRow
                DataRow = GridView.GetDataRow(i)

                If DataRow("SELECTED") = True Then
                    TotalShotsSelected += 1
                    ' AMALGAMATED reads the manually entered pressure when it is non-zero and
                    ' falls back to PRESSURE (kPag) otherwise, while any other type names the
                    ' column directly. In this branch minValue and maxvalue start at 0 rather than
                    ' at the first row, so minValue drops below 0 only once a negative value
                    ' appears.
                    Select Case strPlotPressureType
                        Case "AMALGAMATED"
                            If DataRow("MANUALLY ENTERED PRESSURE") <> 0 Then
                                If DataRow("MANUALLY ENTERED PRESSURE") > 0 Then
                                    NumPositive = NumPositive + 1
                                Else
                                    NumNegative = NumNegative + 1
                                End If
                                If DataRow("MANUALLY ENTERED PRESSURE") < minValue Then
                                    minValue = DataRow("MANUALLY ENTERED PRESSURE")
                                End If
                                If DataRow("MANUALLY ENTERED PRESSURE") > maxvalue Then
                                    maxvalue = DataRow("MANUALLY ENTERED PRESSURE")
                                End If
                            Else
                                If DataRow("PRESSURE (kPag)") = 0 Then
                                    NumZero = NumZero + 1
                                ElseIf DataRow("PRESSURE (kPag)") > 0 Then
                                    NumPositive = NumPositive + 1
                                Else
                                    NumNegative = NumNegative + 1
                                End If
                                If DataRow("PRESSURE (kPag)") < minValue Then
                                    minValue = DataRow("PRESSURE (kPag)")
                                End If
                                If DataRow("PRESSURE (kPag)") > maxvalue Then
                                    maxvalue = DataRow("PRESSURE (kPag)")
                                End If
                            End If
                        Case Else
                            If DataRow(strPlotPressureType) = 0 Then
                                NumZero = NumZero + 1
                            ElseIf DataRow(strPlotPressureType) > 0 Then
                                NumPositive = NumPositive + 1
                            Else
                                NumNegative = NumNegative + 1
                            End If
                            ' The first selected row seeds the minimum and maximum, so an
                            ' all-positive set keeps a positive minimum.
                            If TotalShotsSelected = 1 Then
                                minValue = DataRow(strPlotPressureType)
                                maxvalue = DataRow(strPlotPressureType)
                            Else
                                If DataRow(strPlotPressureType) < minValue Then
                                    minValue = DataRow(strPlotPressureType)
                                End If
                                If DataRow(strPlotPressureType) > maxvalue Then
                                    maxvalue = DataRow(strPlotPressureType)
                                End If
                            End If
                    End Select

                    ' StartDateTime becomes the earliest selected shot, the zero point of every X
                    ' value below.
                    If TotalShotsSelected = 1 Then
                        StartDateTime = DataRow("DATE - TIME")
                    ElseIf DataRow("DATE - TIME") < StartDateTime Then
                        StartDateTime = DataRow("DATE - TIME")
                    End If
                End If
            End If
        Next

        ' Offsetting by the absolute value of the MOST NEGATIVE pressure point will cause all plot data to be positive with a 
        '   MINIMUM value of 0.  A divide-by-zero occurs (or a 'tiny' divisor scenario) when all presssures are explicitly set to 0.

        If NumNegative >= 1 Then
            LowestOffset = -1 * minValue + 1
        Else
            LowestOffset = 0
        End If

        'Add the "consumer" supplied offset factor into the calc...
        OffsetValue = 0.0#
        ' The user's linear offset is added only when its checkbox is ticked, and it shifts every
        ' smoothed value by the same amount.
        If ceditLinearOffset.Checked Then
            OffsetValue = CType(seditLinearOffset.EditValue, Double)
        End If

        'Now we are ready to run the Lowess function... 
        Try
            Dim lobj As New SRS1Regression.Lowess
            With lobj
                .SetPassword("YOUR-LOWESS-LICENSE-KEY")  'Comment-out this line to play around with Lowess in Demo Mode (only 6 source points)...
                ' The fit settings come from the saved settings, except the fraction of points,
                ' which comes from the spin edit. An unsaved percentage therefore still applies:
                ' 25 becomes 0.25.
                .FitOrder = My.Settings.PressureSmoothing_FitOrder
                .SigmaAtWindowEnd = My.Settings.PressureSmoothing_SigmaAtWindowEnd
                .MinWindowSizeFraction = My.Settings.PressureSmoothing_MinWindowSizeFraction
                .MinWindowSizeRange = My.Settings.PressureSmoothing_MinWindowSizeRange
                .MinPointsToUseFraction = CDbl(seditSmoothingPercentage.Value) / 100
                ' The saved minimum point count is clamped to the range 0 to TotalShotsSelected. A
                ' stored 50 with 20 selected shots passes 20, and a stored -3 passes 0.
                If My.Settings.PressureSmoothing_MinPointsToUseCount < 0 Then
                    .MinPointsToUseCount = 0
                ElseIf My.Settings.PressureSmoothing_MinPointsToUseCount > TotalShotsSelected Then
                    .MinPointsToUseCount = TotalShotsSelected
                Else
                    .MinPointsToUseCount = CInt(My.Settings.PressureSmoothing_MinPointsToUseCount)
                End If
                .ForceEqualNumSourcePtsOnEachSise = My.Settings.PressureSmoothing_ForceEqualNumSourcePtsOnEachSide

                Dim tx() As Double
                Dim ty() As Double
                Dim InstanceCount As UShort
                Dim delta_time As Double

                'We flag a shot as likely erroneous (& to be ignored) by setting its
                'PressureValue column value (notice the field name, not the pressure's source) 
                'to Missing.Value.  The CurrentValue column is a "live" copy of the source value
                'the we allow the user to "adjust" or "compensate" one-by-one).  The SmoothedValue
                'column is where our work is placed to share the answer with the app as well.

                'We ignore any shot wiith CurrentValue at 0 (or better,  not negaitve) for a plethora
                'of reasons (just think about the silly charge on a 0 pressure just to mention a few).

                'ty (the "Y" or pressures) is a copy of the CurrentValue column of our PointsArray()...

                InstanceCount = 0
                ' Both arrays start empty and grow by one for each shot used, so tx and ty always
                ' hold InstanceCount elements.
                ReDim tx(0 To -1)   'Start fresh
                ReDim ty(0 To -1)   'Start fresh
                For i = 0 To DrawArray.Length - 1
                    ' Only waypoints with a non-zero CurrentValue feed the fit. The offset is
                    ' applied to Y here and removed again after estimation.
                    If Not (DrawArray(i).CurrentValue = 0.0#) And DrawArray(i).WayPoint Then
                        InstanceCount += 1
                        ReDim Preserve tx(0 To InstanceCount - 1)
                        ReDim Preserve ty(0 To InstanceCount - 1)
                        delta_time = CDbl(DateDiff(DateInterval.Second, StartDateTime, DrawArray(i).ShotDateTime)) / 3600
                        tx(InstanceCount - 1) = delta_time
                        ty(InstanceCount - 1) = DrawArray(i).CurrentValue + LowestOffset
                    End If
                Next
                .SetSourceData(tx, ty)

                ' Every shot, waypoint or not, gets an estimate at its own time. Example: an
                ' estimate of 113.51234 rounds to 113.5123; adding an offset of 2 and subtracting
                ' a LowestOffset of 13.5 gives 102.0123.
                For i = 0 To DrawArray.Length - 1
                    delta_time = CDbl(DateDiff(DateInterval.Second, StartDateTime, DrawArray(i).ShotDateTime)) / 3600
                    DrawArray(i).SmoothedValue = (System.Math.Round(.GetLowessEst(delta_time), 4) + OffsetValue) - LowestOffset
                Next
            End With
        Catch ex As Exception
            ' A failure in the fit is reported to the user, and the chart below is still redrawn
            ' from DrawArray as it stands.
            DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message, "Compensation Calculation Error!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

        ' Passes the freshly recounted shot count and start time, so the X values and point count
        ' match this pass.
        DrawSmoothedData(cfxGraph, Me.gridView, Me.TotalShotsSelected, StartDateTime, "Surface Pressure vs. Time", "", "", DrawArray)

        'Update the buttons so that a change MUST be updated first before saved...
        sbtnUpdatePlot.Enabled = False
        sbtnSave.Enabled = True
    End Sub

    Private Sub sbtnUpdatePlot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnUpdatePlot.Click

        With cfxGraph
            If .Series.Count >= 1 Then
                If Me.Enabled Then
                    ' Refits only when the chart already has series, the form is enabled and at
                    ' least 3 shots are selected.
                    If TotalShotsSelected >= 3 Then
                        UpdatePlot()
                    End If
                End If
            End If
        End With
    End Sub

    Private Sub seditSmoothingPercentage_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles seditSmoothingPercentage.ValueChanged
        ' A changed percentage makes the current curve stale, so Save stays off until UpdatePlot
        ' runs and re-enables it.
        Me.sbtnUpdatePlot.Enabled = True
        Me.sbtnSave.Enabled = False
    End Sub

    Private Sub PrintPage(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs)

        Dim StringFmt As StringFormat
        Dim FlMins, FlMaxs As Double
        Dim TextString As String
        Dim SizeF As SizeF
        Dim Xx1, Xx2, Yy1, Yy2 As Double

        ' The chart is resized to the page's margin box before anything is measured or painted.
        m_chart.Width = ev.MarginBounds.Width
        m_chart.Height = ev.MarginBounds.Height
        m_chart.UpdateSizeNow()

        'We want to adjust the axis min/max so as to show as much of the graph
        'as we can using the least number of pixels per hour and per fluid depth.
        'the pageWidth and pageHeight translates to pixels per hour and pixels 
        'per unit of range for the y-axis.

        FlMins = m_chart.AxisX.Min
        FlMaxs = m_chart.AxisX.Max
        m_chart.AxisX.GetScrollView(Xx1, Xx2)
        m_chart.AxisY.GetScrollView(Yy1, Yy2)
        FlMins = m_chart.AxisY.Min
        FlMaxs = m_chart.AxisY.Max

        m_pageWidth = Math.Ceiling((Xx2 - Xx1) / Math.Abs(m_chart.AxisX.MinorStep))

        SizeF = New SizeF
        StringFmt = New StringFormat()
        StringFmt.Alignment = StringAlignment.Center
        StringFmt.LineAlignment = StringAlignment.Center
        StringFmt.Trimming = StringTrimming.EllipsisCharacter
        TextString = "Pressure Compensation for Temperature Chart"

        ' The heading sits four text heights above the top margin and the start time two heights
        ' above it. Each is one line tall and centered across the margin width.
        SizeF = ev.Graphics.MeasureString(TextString, Me.Font)
        ev.Graphics.DrawString(TextString, _
            Me.Font, _
            Brushes.Blue, _
            New Rectangle(ev.MarginBounds.Left, _
               CType(ev.MarginBounds.Top - (SizeF.Height * 4), Integer), _
            ev.MarginBounds.Width, CType((SizeF.Height), Integer)), StringFmt)

        ev.Graphics.DrawString(String.Format("Start Date-Time:  {0:yyyy-MMM-dd  HH:mm:ss}", StartDateTime), _
            Me.Font, _
            Brushes.Black, _
            New Rectangle(ev.MarginBounds.Left, _
               CType(ev.MarginBounds.Top - (SizeF.Height * 2), Integer), _
            ev.MarginBounds.Width, CType((SizeF.Height), Integer)), StringFmt)

        StringFmt.Alignment = StringAlignment.Center
        TextString = String.Format("Compensation:  {0:0}%", Me.seditSmoothingPercentage.Value)
        SizeF = ev.Graphics.MeasureString(TextString, Me.Font)

        ' The compensation percent, the UWI and the well name share one line a text height below
        ' the bottom margin. Switching StringFmt.Alignment between draws places them centered,
        ' left and right.
        ev.Graphics.DrawString(TextString, _
           Me.Font, _
           Brushes.Black, _
           New Rectangle(ev.MarginBounds.Left, _
              CType(ev.MarginBounds.Bottom + SizeF.Height, Integer), _
           ev.MarginBounds.Width, CType((SizeF.Height), Integer)), StringFmt)

        StringFmt.Alignment = StringAlignment.Near
        TextString = strUWI
        SizeF = ev.Graphics.MeasureString(TextString, Me.Font)

        ev.Graphics.DrawString(TextString, _
           Me.Font, _
           Brushes.Black, _
           New Rectangle(ev.MarginBounds.Left, _
              CType(ev.MarginBounds.Bottom + SizeF.Height, Integer), _
           ev.MarginBounds.Width, CType((SizeF.Height), Integer)), StringFmt)

        StringFmt.Alignment = StringAlignment.Far
        TextString = strWellName
        SizeF = ev.Graphics.MeasureString(TextString, Me.Font)

        ev.Graphics.DrawString(TextString, _
           Me.Font, _
           Brushes.Black, _
           New Rectangle(ev.MarginBounds.Left, _
              CType(ev.MarginBounds.Bottom + SizeF.Height, Integer), _
           ev.MarginBounds.Width, CType((SizeF.Height), Integer)), StringFmt)

        '* Draw chart
        m_chart.Paint(ev.Graphics, New Rectangle(ev.MarginBounds.Left, _
                      ev.MarginBounds.Top, ev.MarginBounds.Width, _
                      ev.MarginBounds.Height), PaintStyles.Default)
    End Sub


    Private Sub sbtnPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnPrintPreview.Click
        Dim r As IO.MemoryStream
        Dim xrSingleWellProductionChart As xrBlankPressureSmoothingChart
        Dim PrintProgress As dxfrmProgress

        ' At least one printer must be installed; otherwise the user is warned and the method
        ' returns before anything is built.
        If System.Drawing.Printing.PrinterSettings.InstalledPrinters.Count = 0 Then
            DevExpress.XtraEditors.XtraMessageBox.Show("Unable to preview the plot because there is no default printer installed." & ControlChars.NewLine & ControlChars.NewLine & _
                                                       "Please make sure that there's a default printer installed before re-accessing this function." & ControlChars.NewLine & ControlChars.NewLine, _
                                                       "Print Preview Plot - Failed!", _
                                                       MessageBoxButtons.OK, _
                                                       MessageBoxIcon.Exclamation)
            Exit Sub
        Else
            PrintProgress = New dxfrmProgress
        End If

        'Initialize chart properties about the progress dialog
        PrintProgress.sbtnAbort.Visible = False
        PrintProgress.picWait.Image = My.Resources.Hourglass
        PrintProgress.lcProgressMessage.Text = "Preparing print preview..."
        PrintProgress.lcSubMessage.Text = ""
        PrintProgress.pbcShowProgress.Visible = False
        Application.DoEvents()

        'Now show the progress dialog form...
        PrintProgress.Show(Me)
        PrintProgress.Refresh()
        Application.DoEvents()

        ' The on-screen chart is exported to memory and imported into a new Chart. The stream is
        ' rewound to 0 so Import reads from the start, and any previous print chart is disposed
        ' first.
        r = New IO.MemoryStream()
        cfxGraph.Export(FileFormat.NativeBinary, r)
        r.Position = 0
        If m_chart IsNot Nothing Then m_chart.Dispose()
        m_chart = New ChartFX.WinForms.Chart
        m_chart.Import(FileFormat.NativeBinary, r)

        m_chart.Border = New ChartFX.WinForms.Adornments.ImageBorder(ChartFX.WinForms.Adornments.ImageBorderType.TopLeftCorner, Color.Transparent)

        ' Print line widths: a thin raw series and a thicker smoothed curve.
        m_chart.Series(0).Line.Width = 1
        m_chart.Series(1).Line.Width = 2

        ' Set Margins
        m_chart.PlotAreaMargin.Top = 2
        m_chart.PlotAreaMargin.Bottom = 8
        m_chart.PlotAreaMargin.Left = 23
        m_chart.PlotAreaMargin.Right = 2

        m_chart.AxisX.Title.Text = "Delta-Time (Hours)"
        m_chart.AxisY.Title.Text = "Pressure"
        m_chart.Titles.Clear()
        m_chart.UpdateSizeNow()
        m_chart.Refresh()

        m_chart.AxisX.SetScrollView(0, 0)
        m_chart.AxisY.SetScrollView(0, 0)
        m_chart.Border.Color = Color.Transparent

        m_Document = New System.Drawing.Printing.PrintDocument()
        m_Document.DefaultPageSettings.Landscape = True
        m_Document.DocumentName = "Pressure Compensation for Temperature Chart"
        ' PrintPage is attached here, so m_chart must be fully set up before the report below
        ' renders pages.
        AddHandler m_Document.PrintPage, AddressOf Me.PrintPage

        ' The report wraps the print document so it can be shown in the DevExpress preview.
        xrSingleWellProductionChart = New xrBlankPressureSmoothingChart(m_Document, "Pressure Compensation for Temperature Chart")

        'Now kill the progress dialog form...
        PrintProgress.Close()
        PrintProgress.Dispose()

        'Now show the report preview modally...
        DevExpress.XtraReports.UI.XtraReportExtensions.ShowPreviewDialog(xrSingleWellProductionChart)

        ' The preview is modal, so the report and document are disposed only after the user closes
        ' it.
        xrSingleWellProductionChart.Dispose()
        m_Document.Dispose()

        System.GC.Collect()
    End Sub

    ''' <summary>
    ''' The dialog starts from the saved settings, except the fraction, which is the spin edit's
    ''' value divided by 100. On OK every value is saved and the curve is refitted.
    ''' </summary>
    Private Sub sbtnAdvancedSmoothingOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnAdvancedSmoothingOptions.Click
        Dim dxfrmSmoothingOpt As New dxfrmSmoothingOptions
        With dxfrmSmoothingOpt
            dxfrmSmoothingOpt.Text = "Pressure Compensation for Temperature - Advanced Options"
            .seditFitOrder.Value = CType(My.Settings.PressureSmoothing_FitOrder, Decimal)
            .seditSigmaAtWindowEnd.Value = CType(My.Settings.PressureSmoothing_SigmaAtWindowEnd, Decimal)
            .seditMinWindowSizeFraction.Value = CType(My.Settings.PressureSmoothing_MinWindowSizeFraction, Decimal)
            .seditMinWindowSizeRange.Value = CType(My.Settings.PressureSmoothing_MinWindowSizeRange, Decimal)
            .seditMinFitPointsFraction.Value = CDec(CDbl(seditSmoothingPercentage.Value) / 100)
            .seditMinFitPointsCount.Value = CType(My.Settings.PressureSmoothing_MinPointsToUseCount, Decimal)
            .ceditForceEqual.Checked = My.Settings.PressureSmoothing_ForceEqualNumSourcePtsOnEachSide

            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                'Update the my.applicationserttings with the new values.. and update the lowess calc...
                My.Settings.PressureSmoothing_FitOrder = CType(.seditFitOrder.Value, Integer)
                My.Settings.PressureSmoothing_SigmaAtWindowEnd = CType(.seditSigmaAtWindowEnd.Value, Double)
                My.Settings.PressureSmoothing_MinWindowSizeFraction = CType(.seditMinWindowSizeFraction.Value, Double)
                My.Settings.PressureSmoothing_MinWindowSizeRange = CType(.seditMinWindowSizeRange.Value, Double)
                My.Settings.PressureSmoothing_MinPointsToUseFraction = CType(.seditMinFitPointsFraction.Value, Double)
                ' The fraction returns to the spin edit times 100, so 0.35 shows as 35. If this
                ' changes the value, its ValueChanged handler disables Save, and UpdatePlot below
                ' turns Save back on.
                seditSmoothingPercentage.Value = CShort(CDbl(.seditMinFitPointsFraction.Value) * 100)
                My.Settings.PressureSmoothing_MinPointsToUseCount = CType(.seditMinFitPointsCount.Value, Double)
                My.Settings.PressureSmoothing_ForceEqualNumSourcePtsOnEachSide = .ceditForceEqual.Checked
                My.Settings.Save()
                ' Unlike the button path, this refit runs without the three-shot check.
                UpdatePlot()
            End If
            .Close()
            .Dispose()
        End With
        GC.Collect()
    End Sub

    Private Sub ceditViewSeries3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ceditViewSeries3.CheckedChanged
        With cfxGraph
            If .Series.Count >= 3 Then
                If Me.Enabled Then
                    ' The variance type selector and the secondary axis are shown only together
                    ' with the variance series.
                    .Series(2).Visible = ceditViewSeries3.Checked
                    rgVarianceType.Visible = ceditViewSeries3.Checked
                    .AxisY2.Visible = ceditViewSeries3.Checked
                End If
            End If
        End With
    End Sub

    Private Sub rgVarianceType_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rgVarianceType.EditValueChanged
        With cfxGraph
            If .Series.Count >= 3 Then
                If Me.Enabled Then
                    ' Switching between absolute and percentage reruns the whole fit, not just the
                    ' variance series.
                    If TotalShotsSelected >= 3 Then UpdatePlot()
                End If
            End If
        End With
    End Sub

    Private Sub rgWaypoints_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rgWaypoints.EditValueChanged
        Select Case rgWaypoints.EditValue.ToString
            Case "None"
                ' A hand cursor signals that clicks on points toggle waypoints.
                cfxGraph.Cursor = Cursors.Default
            Case "Toggle"
                cfxGraph.Cursor = Cursors.Hand
        End Select
    End Sub

    Private Sub sbtnAllWaypoints_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnAllWaypoints.Click
        Dim index As Short

        ' Marks every shot as a waypoint, then clicks Update Plot in code, so the refit runs
        ' through sbtnUpdatePlot_Click and its checks.
        For index = 0 To DrawArray.Length - 1
            DrawArray(index).WayPoint = True
        Next

        sbtnUpdatePlot.Enabled = True
        sbtnUpdatePlot.PerformClick()
    End Sub

    Private Sub sbtnRemoveWaypoints_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnRemoveWaypoints.Click
        Dim index As Short

        ' Clears every waypoint flag and replots through sbtnUpdatePlot_Click. With no waypoints
        ' the fit receives empty source arrays.
        For index = 0 To DrawArray.Length - 1
            DrawArray(index).WayPoint = False
        Next

        sbtnUpdatePlot.Enabled = True
        sbtnUpdatePlot.PerformClick()
    End Sub

    Private Sub ceditLinearOffset_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ceditLinearOffset.CheckedChanged
        ' The offset box is editable only while its checkbox is ticked, and any change requires a
        ' replot before Save.
        seditLinearOffset.Enabled = ceditLinearOffset.Checked
        sbtnUpdatePlot.Enabled = True
        sbtnSave.Enabled = False
    End Sub

    Private Sub seditLinearOffset_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles seditLinearOffset.EditValueChanged
        ' Same rule as the smoothing percentage: a new offset makes the curve stale until Update
        ' Plot runs.
        sbtnUpdatePlot.Enabled = True
        sbtnSave.Enabled = False
    End Sub

    Private Sub ShowRubberBandBox()
        Dim MinX, MaxX, MinY, MaxY As Double

        boolRubberBandBox = True

        cfxGraph.AxisX.GetScrollView(MinX, MaxX)
        cfxGraph.AxisY.GetScrollView(MinY, MaxY)

        x1 = Math.Min(Math.Max(x1, MinX), MaxX)
        cfxGraph.AxisX.CustomGridLines(0).Value = x1
        cfxGraph.AxisX.CustomGridLines(0).ShowLine = True
        x2 = Math.Min(Math.Max(x2, MinX), MaxX)
        cfxGraph.AxisX.CustomGridLines(1).Value = x2
        cfxGraph.AxisX.CustomGridLines(1).ShowLine = True

        y1 = Math.Min(Math.Max(y1, MinY), MaxY)
        cfxGraph.AxisY.CustomGridLines(0).Value = y1
        cfxGraph.AxisY.CustomGridLines(0).ShowLine = True
        y2 = Math.Min(Math.Max(y2, MinY), MaxY)
        cfxGraph.AxisY.CustomGridLines(1).Value = y2
        cfxGraph.AxisY.CustomGridLines(1).ShowLine = True
    End Sub

    Private Sub HideRubberBandBox()
        ' Hides both edge lines and their labels on each axis and ends the drag state.
        cfxGraph.AxisX.CustomGridLines(0).ShowLine = False
        cfxGraph.AxisX.CustomGridLines(0).ShowText = False
        cfxGraph.AxisX.CustomGridLines(1).ShowLine = False
        cfxGraph.AxisX.CustomGridLines(1).ShowText = False

        cfxGraph.AxisY.CustomGridLines(0).ShowLine = False
        cfxGraph.AxisY.CustomGridLines(0).ShowText = False
        cfxGraph.AxisY.CustomGridLines(1).ShowLine = False
        cfxGraph.AxisY.CustomGridLines(1).ShowText = False

        boolRubberBandBox = False
    End Sub

    Private Sub MoveRubberBandBox(ByVal NewX As Double, ByVal NewY As Double)
        Dim MinX, MaxX, MinY, MaxY As Double

        ' Moves only the second corner, clamped to the visible range, while a drag is active; the
        ' anchor lines stay put.
        If boolRubberBandBox Then
            cfxGraph.AxisX.GetScrollView(MinX, MaxX)
            cfxGraph.AxisY.GetScrollView(MinY, MaxY)

            x2 = Math.Min(Math.Max(NewX, MinX), MaxX)
            cfxGraph.AxisX.CustomGridLines(1).Value = x2
            y2 = Math.Min(Math.Max(NewY, MinY), MaxY)
            cfxGraph.AxisY.CustomGridLines(1).Value = y2
        End If
    End Sub

    Private Sub cfxGraph_MouseDown(ByVal sender As Object, ByVal e As ChartFX.WinForms.HitTestEventArgs) Handles cfxGraph.MouseDown
        ' The right button never starts a box, and neither does a press while the raw series is
        ' hidden.
        If e.Button = Windows.Forms.MouseButtons.Right Then Exit Sub

        If Not (ceditViewSeries1.Checked) Then Exit Sub

        Select Case rgWaypoints.EditValue.ToString
            Case "Toggle"
                Select Case e.HitType
                    ' Only hits on axes, bars or the space between points start a box; a press on
                    ' a point is left to the click handler.
                    Case HitType.LineAxis, HitType.Axis, HitType.AxisLine, HitType.AxisValue, _
                         HitType.Bar, HitType.Between
                        ' The press position becomes both corners in chart units.
                        x1 = cfxGraph.AxisX.PixelToValue(e.X)
                        x2 = x1
                        y1 = cfxGraph.AxisY.PixelToValue(e.Y)
                        y2 = y1

                        ShowRubberBandBox()
                End Select
        End Select

    End Sub

    Private Sub cfxGraph_MouseMove(ByVal sender As Object, ByVal e As ChartFX.WinForms.HitTestEventArgs) Handles cfxGraph.MouseMove
        Dim screenx As Double
        Dim screeny As Double

        If boolRubberBandBox Then
            ' Converts the mouse pixels into chart units before moving the free corner.
            screenx = cfxGraph.AxisX.PixelToValue(e.X)
            screeny = cfxGraph.AxisY.PixelToValue(e.Y)

            MoveRubberBandBox(screenx, screeny)
        End If
    End Sub

    ''' <summary>
    ''' Takes the box already ordered from minimum to maximum; these parameters hide the fields of
    ''' the same names. Shots of series 0 inside the box are previewed in orange for waypoints and
    ''' orange-red for others, and their flags are not changed.
    ''' </summary>
    Private Sub MarkPointsWithinRubberBandBox(ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double)
        Dim ShotIndex, point_index As Integer
        Dim index As Short
        Dim YValue, TimeValue As Double

        If Not (ceditViewSeries1.Checked) Then Exit Sub

        With cfxGraph
            For point_index = 0 To .Data.Points - 1
                ShotIndex = CType(.Points(0, point_index).Tag, Integer)
                For index = 0 To DrawArray.Length - 1
                    If DrawArray(index).GridRow = ShotIndex Then
                        TimeValue = CDbl(DateDiff(DateInterval.Second, StartDateTime, DrawArray(index).ShotDateTime)) / 3600
                        YValue = DrawArray(index).CurrentValue
                        ' Each point's time and CurrentValue are tested against the box edges
                        ' inclusively, after matching the point to DrawArray through its Tag.
                        If YValue >= y1 And YValue <= y2 And TimeValue >= x1 And TimeValue <= x2 Then
                            If DrawArray(index).WayPoint Then
                                .Points(0, point_index).Color = Color.Orange
                            Else
                                .Points(0, point_index).Color = Color.OrangeRed
                            End If
                        End If

                        Exit For
                    End If
                Next
            Next
        End With
    End Sub

    Private Sub cfxGraph_MouseUp(ByVal sender As Object, ByVal e As ChartFX.WinForms.HitTestEventArgs) Handles cfxGraph.MouseUp
        If boolRubberBandBox Then
            boolRubberBandBox = False
            ' Ends the drag and sorts the corners, so a box dragged in any direction works, then
            ' previews the enclosed points and opens the popup at the cursor.
            MarkPointsWithinRubberBandBox(Math.Min(x1, x2), Math.Min(y1, y2), Math.Max(x1, x2), Math.Max(y1, y2))
            PopupMenuRubberBandBox.ShowPopup(Cursor.Position)
        End If
    End Sub

    Private Sub PopupMenuRubberBandBox_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles PopupMenuRubberBandBox.CloseUp
        ' Closing the popup by any route hides the box lines. It also refits when at least 3 shots
        ' are selected, which redraws every point in its waypoint color and clears the orange
        ' preview.
        HideRubberBandBox()

        If TotalShotsSelected >= 3 Then UpdatePlot()
    End Sub

    Private Sub PopUpMenu_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiMarkAsWaypoints.ItemClick, bbiUnmarkAsWaypoints.ItemClick, bbiToggleWaypoints.ItemClick, bbiCancelRubberBand.ItemClick
        Dim ShotIndex, PointIndex As Integer
        Dim index As Short
        Dim YValue, TimeValue As Double

        ' Cancel changes nothing here and leaves the cleanup to the popup's CloseUp handler.
        If e.Item.Name = "bbiCancelRubberBand" Then Exit Sub

        If Not (ceditViewSeries1.Checked) Then Exit Sub

        With cfxGraph
            For PointIndex = 0 To .Data.Points - 1
                ShotIndex = CType(.Points(0, PointIndex).Tag, Integer)
                For index = 0 To DrawArray.Length - 1
                    If DrawArray(index).GridRow = ShotIndex Then
                        TimeValue = CDbl(DateDiff(DateInterval.Second, StartDateTime, DrawArray(index).ShotDateTime)) / 3600
                        YValue = DrawArray(index).CurrentValue
                        ' Uses the stored corners sorted with Min and Max, so the same shots the
                        ' preview highlighted are marked, unmarked or toggled.
                        If YValue >= Math.Min(y1, y2) And YValue <= Math.Max(y1, y2) And TimeValue >= Math.Min(x1, x2) And TimeValue <= Math.Max(x1, x2) Then
                            Select Case e.Item.Name
                                Case "bbiMarkAsWaypoints"
                                    DrawArray(index).WayPoint = True
                                Case "bbiUnmarkAsWaypoints"
                                    DrawArray(index).WayPoint = False
                                Case "bbiToggleWaypoints"
                                    DrawArray(index).WayPoint = Not DrawArray(index).WayPoint
                            End Select
                        End If

                        Exit For
                    End If
                Next
            Next
        End With
    End Sub
End Class
