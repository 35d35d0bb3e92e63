' Drives the batch fluid-kick review form. It builds a read-only table of the shots marked
' SELECTED in MainGridView, shows it in GridViewBatch, and plots each data row's return time
' against hours since the earliest shot. Clicking a plotted point focuses the matching grid row,
' and each focus change on a data row calls DisplaySelectedShotBK and updates the previous and
' next buttons. GetAcousticSignalBK turns an integer sample array into the processed traces of an
' acoustic signal structure, and detects start-of-data and fluid-kick positions when none were
' supplied; the two Plot functions then draw those traces against time. Display options, dock
' panel states and split percentages are written to My.Settings when the form closes.
Imports System.IO
Imports C1.C1Zip
Imports DevExpress.XtraBars.Docking
Imports ChartFX.WinForms.Adornments
Imports ChartFX.WinForms

Partial Public Class dxfrmBatchKicks
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Private Variables"


#End Region

    ''' <summary>
    ''' Stores the chart option check boxes, dock panel states and splitter percentages in
    ''' My.Settings so they can be restored next time the form opens.
    ''' </summary>
    Private Sub dxfrmBatchKicks_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        With My.Settings

            .BatchKicks_ShowRawSignal = ceditViewRawSignal.Checked
            .BatchKicks_ShowFluidKickTrace = ceditViewFluidKickFilter.Checked
            .BatchKicks_ShowAGData = ceditViewAveragedData.Checked
            .BatchKicks_ShowStartOfDataTrace = ceditStartDataTrace.Checked
            .BatchKicks_AntiAliasing = ceditAntiAliasing.Checked

            .BatchKicks_OptionsPanel = bciOptionsPanel.Checked
            .BatchKicks_DataGridPanel = bciDataGridPanel.Checked

            ' Dock state is stored as text, and any state other than Visible or Hidden is saved as
            ' AutoHide.
            Select Case dpOptions.Visibility
                Case DockVisibility.Visible
                    .BatchKicks_OptionsPanel = "Visible"
                Case DockVisibility.Hidden
                    .BatchKicks_OptionsPanel = "Hidden"
                Case Else
                    .BatchKicks_OptionsPanel = "AutoHide"
            End Select

            ' Same three-way mapping as the options panel, applied to the grid panel.
            Select Case dpGrid.Visibility
                Case DockVisibility.Visible
                    .BatchKicks_DataGridPanel = "Visible"
                Case DockVisibility.Hidden
                    .BatchKicks_DataGridPanel = "Hidden"
                Case Else
                    .BatchKicks_DataGridPanel = "AutoHide"
            End Select

            .BatchKicks_Split1_Percentage = Split1_Percentage
            .BatchKicks_Split2_Percentage = Split2_Percentage
            .BatchKicks_Split3_Percentage = Split3_Percentage

            ' Save writes all the values assigned above to the user settings store.
            .Save()
        End With
    End Sub

    ''' <summary>
    ''' One check box drives anti-aliasing on all three signal charts together; the choice itself is
    ''' only stored when the form closes.
    ''' </summary>
    Private Sub ceditAntiAliasing_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ceditAntiAliasing.CheckedChanged
        With cfxFull
            .Antialiasing = ceditAntiAliasing.Checked
        End With

        With cfxStripChart
            .Antialiasing = ceditAntiAliasing.Checked
        End With

        With cfxStripChartOther
            .Antialiasing = ceditAntiAliasing.Checked
        End With
    End Sub

    ''' <summary>
    ''' Loads the four traces of SignalTrace into thisChart as series 0 to 3 (data points,
    ''' fluid-kick filtered, auto-averaged, start-of-data filtered) on one shared time axis, then
    ''' replaces the chart's titles with whichever title strings are non-empty. It returns False if
    ''' any step raises an error, and the chart may then be left partly filled.
    ''' </summary>
    Private Function PlotFullChartBK(ByVal thisChart As ChartFX.WinForms.Chart, ByVal SignalTrace As modViewSignals.structAcousticSignal, _
                                   ByVal strMainTitle As String, ByVal strSubTitle As String, ByVal strSubSubTitle As String, _
                                   ByVal ShotSampleRate As Single) As Boolean
        ' Any runtime error, such as a trace array shorter than TotalDataPoints, jumps to
        ' ErrorHandler and the function reports False instead of throwing.
        On Error GoTo ErrorHandler

        Dim nDataSets As Integer
        Dim nPoints As Integer
        Dim nPoint As Integer

        Dim thisTitle As ChartFX.WinForms.TitleDockable
        Dim thisSubTitle As ChartFX.WinForms.TitleDockable
        Dim thisSubSubTitle As ChartFX.WinForms.TitleDockable

        With thisChart
            'Initialize the number of planned data traces and points in our chart...
            nDataSets = 4
            nPoints = SignalTrace.TotalDataPoints

            'Setup the Plot Chart's point series and number of points
            .Data.Series = nDataSets
            ' The point count has to be set before the loop writes X and Y by index.
            .Data.Points = SignalTrace.TotalDataPoints

            ' X is time in seconds with the first sample counted as 1: at a ShotSampleRate of
            ' 1000, index 0 plots at 0.001 s and index 999 at 1.0 s. A ShotSampleRate of zero
            ' gives Infinity from the Single division rather than an error.
            For nPoint = 0 To nPoints - 1
                'Populate the chart's data series and plot the points

                .Data.X(0, nPoint) = (nPoint + 1) / ShotSampleRate
                .Data.Y(0, nPoint) = SignalTrace.DataPoints(nPoint)

                .Data.X(1, nPoint) = (nPoint + 1) / ShotSampleRate
                .Data.Y(1, nPoint) = SignalTrace.StartKickFilteredData(nPoint)

                .Data.X(2, nPoint) = (nPoint + 1) / ShotSampleRate
                .Data.Y(2, nPoint) = SignalTrace.AutoAveragedData(nPoint)

                .Data.X(3, nPoint) = (nPoint + 1) / ShotSampleRate
                .Data.Y(3, nPoint) = SignalTrace.StartFilteredData(nPoint)
            Next

            'Add the title to the list of Chart Titles(if it exists)
            .Titles.Clear()
            ' The titles are cleared first, so calling this again does not stack them. An empty
            ' string skips that title, and a Nothing string raises an error that sends the
            ' function to ErrorHandler.
            If strMainTitle.Length > 0 Then
                thisTitle = New ChartFX.WinForms.TitleDockable
                thisTitle.Text = strMainTitle
                .Titles.Add(thisTitle)
                ' The bold font is built from the title's current font, so only the style changes.
                thisTitle.Font = New Font(thisTitle.Font, FontStyle.Bold)
                thisTitle.Dock = DockArea.LeftFloat
            End If

            If strSubTitle.Length > 0 Then
                thisSubTitle = New ChartFX.WinForms.TitleDockable
                thisSubTitle.Text = strSubTitle
                .Titles.Add(thisSubTitle)
                thisSubTitle.Font = New Font(thisSubTitle.Font, FontStyle.Bold)
                thisSubTitle.Dock = DockArea.LeftFloat
            End If

            If strSubSubTitle.Length > 0 Then
                thisSubSubTitle = New ChartFX.WinForms.TitleDockable
                thisSubSubTitle.Text = strSubSubTitle
                .Titles.Add(thisSubSubTitle)
                thisSubSubTitle.Font = New Font(thisSubSubTitle.Font, FontStyle.Bold)
                thisSubSubTitle.Dock = DockArea.LeftFloat
            End If
        End With 'thisChart

        ' Returning here keeps the normal path from running into ErrorHandler.
        Return True

ErrorHandler:
        Return False

    End Function

    ''' <summary>
    ''' Plots the same four series and titles as PlotFullChartBK. It also makes the X axis
    ''' scrollable and opens it on a short window, so the chart works as a strip view of the signal.
    ''' </summary>
    Private Function PlotStripChartBK(ByVal thisChart As ChartFX.WinForms.Chart, ByVal SignalTrace As modViewSignals.structAcousticSignal, _
                                  ByVal strMainTitle As String, ByVal strSubTitle As String, ByVal strSubSubTitle As String, _
                                  ByVal ShotSampleRate As Single) As Boolean
        On Error GoTo ErrorHandler

        Dim nDataSets As Integer
        Dim nPoints As Integer
        Dim nPoint As Integer

        Dim thisTitle As ChartFX.WinForms.TitleDockable
        Dim thisSubTitle As ChartFX.WinForms.TitleDockable
        Dim thisSubSubTitle As ChartFX.WinForms.TitleDockable

        With thisChart
            'Initialize the number of planned data traces and points in our chart...
            nDataSets = 4
            nPoints = SignalTrace.TotalDataPoints

            'Setup the Plot Chart's point series and number of points
            .Data.Series = nDataSets
            .Data.Points = SignalTrace.TotalDataPoints

            .AxisX.AutoScroll = True
            ' With X in seconds, this shows 0 to 1.5 s first. At 1000 samples per second that is
            ' the first 1500 samples, and the rest is reached by scrolling.
            .AxisX.SetScrollView(0, 1.5)

            ' The sample-to-seconds mapping matches PlotFullChartBK, so a given X value means the
            ' same time on both charts.
            For nPoint = 0 To nPoints - 1
                .Data.X(0, nPoint) = (nPoint + 1) / ShotSampleRate
                .Data.Y(0, nPoint) = SignalTrace.DataPoints(nPoint)

                .Data.X(1, nPoint) = (nPoint + 1) / ShotSampleRate
                .Data.Y(1, nPoint) = SignalTrace.StartKickFilteredData(nPoint)

                .Data.X(2, nPoint) = (nPoint + 1) / ShotSampleRate
                .Data.Y(2, nPoint) = SignalTrace.AutoAveragedData(nPoint)

                .Data.X(3, nPoint) = (nPoint + 1) / ShotSampleRate
                .Data.Y(3, nPoint) = SignalTrace.StartFilteredData(nPoint)
            Next

            'Add the title to the list of Chart Titles(if it exists)
            .Titles.Clear()
            If strMainTitle.Length > 0 Then
                thisTitle = New ChartFX.WinForms.TitleDockable
                thisTitle.Text = strMainTitle
                .Titles.Add(thisTitle)
                thisTitle.Font = New Font(thisTitle.Font, FontStyle.Bold)
                thisTitle.Dock = DockArea.LeftFloat
            End If

            If strSubTitle.Length > 0 Then
                thisSubTitle = New ChartFX.WinForms.TitleDockable
                thisSubTitle.Text = strSubTitle
                .Titles.Add(thisSubTitle)
                thisSubTitle.Font = New Font(thisSubTitle.Font, FontStyle.Bold)
                thisSubTitle.Dock = DockArea.LeftFloat
            End If

            If strSubSubTitle.Length > 0 Then
                thisSubSubTitle = New ChartFX.WinForms.TitleDockable
                thisSubSubTitle.Text = strSubSubTitle
                .Titles.Add(thisSubSubTitle)
                thisSubSubTitle.Font = New Font(thisSubSubTitle.Font, FontStyle.Bold)
                thisSubSubTitle.Dock = DockArea.LeftFloat
            End If

        End With 'thisChart

        Return True

ErrorHandler:
        Return False

    End Function

    ''' <summary>
    ''' Fills SignalTrace from raw integer samples in four processing stages, with progress text
    ''' shown on pf between stages. When SignalTrace arrives with DataStart, FluidKick and both
    ''' ten-collar spacing fields all zero, it also detects DataStart and FluidKick. On any runtime
    ''' error it returns False with the error text in strErrorMessage; because SignalTrace is ByRef,
    ''' the caller still sees whatever was filled before the failure.
    ''' </summary>
    Private Function GetAcousticSignalBK(ByVal DataSamples() As Integer, ByVal ShotSampleRate As Single, ByRef SignalTrace As modViewSignals.structAcousticSignal, _
                                  ByRef strErrorMessage As String, _
                                  ByVal pf As dxfrmProgress) As Boolean

        On Error GoTo ErrorHandler

        strErrorMessage = ""

        Dim intJunk As Short
        Dim nPoint As Integer
        Dim n    As Integer
        Dim nPoints               As Integer
        Dim intArraySize          As Integer

        Dim blnNoTenCollarDetected As Boolean
        '===========================================================

        'Ensure that our data trace variables are empty to start with
        Erase SignalTrace.OriginalPoints
        Erase SignalTrace.DataPoints
        Erase SignalTrace.StartKickFilteredData
        Erase SignalTrace.AutoAveragedData
        Erase SignalTrace.CollarFilteredData
        Erase SignalTrace.PeaksOnlyData
        Erase SignalTrace.StartFilteredData

        intJunk = 0
        nPoint = 0
        nPoints = 0

        ' Each ReDim gives upper bound cstMaximumSignalPoints, that is cstMaximumSignalPoints + 1
        ' elements, whatever the input length. A DataSamples array longer than that raises an
        ' index error in the copy loop and the function returns False.
        ReDim SignalTrace.OriginalPoints(cstMaximumSignalPoints)
        ReDim SignalTrace.DataPoints(cstMaximumSignalPoints)
        ReDim SignalTrace.StartKickFilteredData(cstMaximumSignalPoints)
        ReDim SignalTrace.AutoAveragedData(cstMaximumSignalPoints)
        ReDim SignalTrace.CollarFilteredData(cstMaximumSignalPoints)
        ReDim SignalTrace.PeaksOnlyData(cstMaximumSignalPoints)
        ReDim SignalTrace.StartFilteredData(cstMaximumSignalPoints)

        intArraySize = cstMaximumSignalPoints

        'Detect if the ten collar pointers have been set at all, just in case...
        blnNoTenCollarDetected = False
        ' This flag has to be taken before DataStart is overwritten below. Otherwise a detected
        ' start would look like a supplied pointer, and fluid-kick detection would be skipped.
        If SignalTrace.DataStart = 0 And _
           SignalTrace.FluidKick = 0 And _
           SignalTrace.StartTenCollarSpacing = 0 And _
           SignalTrace.EndTenCollarSpacing = 0 Then blnNoTenCollarDetected = True

        ''******************************************************************************************************

        pf.lcProgressMessage.Text = String.Format("Preparing data...examining data samples")
        ' DoEvents lets the progress form repaint between the long processing steps.
        pf.pbcShowProgress.Position = 0
        Application.DoEvents()
        ' The point count comes from the input length, not the array size; an empty DataSamples
        ' makes the copy loop run zero times.
        SignalTrace.TotalDataPoints = DataSamples.Length

        For nPoint = 0 To SignalTrace.TotalDataPoints - 1
            'Load data into our plot array
            SignalTrace.OriginalPoints(nPoint) = Convert.ToDouble(DataSamples(nPoint))
        Next nPoint

        'STAGE 1 ============ RAW SIGNAL ===========================================================================================================================================================
        pf.lcProgressMessage.Text = String.Format("Preparing data... Raw Signal")
        pf.Refresh()
        Application.DoEvents()

        ' Each stage uses OriginalPoints as its source and writes a different target array,
        ' labelled with the method name stored in My.Settings for that trace. Stages 1 to 3
        ' receive DataStart as supplied, which is zero when no pointers were set.
        VisualizeData(SignalTrace.OriginalPoints, SignalTrace.DataPoints, SignalTrace.TotalDataPoints, "Raw Signal - " & My.Settings.DataMassageMethod_RawSignal, _
                      ShotSampleRate, SignalTrace.DataStart, "")

        'STAGE 2============= AUTO-GAINED DATA =======================================================================================================================================================
        pf.lcProgressMessage.Text = String.Format("Preparing data... Auto-Gained Data")
        pf.Refresh()
        Application.DoEvents()

        VisualizeData(SignalTrace.OriginalPoints, SignalTrace.AutoAveragedData, SignalTrace.TotalDataPoints, "Auto Averaged - " & My.Settings.DataMassageMethod_AutoAveraged, _
            ShotSampleRate, SignalTrace.DataStart, "")

        'STAGE 3 =============== START OF DATA TRACE VALUES ===========================================================================================================================================
        pf.lcProgressMessage.Text = String.Format("Preparing data... Start-of-Data trace values")
        pf.Refresh()
        Application.DoEvents()
        ' Start-of-data detection just after this stage reads DataPoints and StartFilteredData, so
        ' stages 1 and 3 must be finished before it runs.
        VisualizeData(SignalTrace.OriginalPoints, SignalTrace.StartFilteredData, SignalTrace.TotalDataPoints, "Start of Data - " & My.Settings.DataMassageMethod_StartOfData, _
                      ShotSampleRate, SignalTrace.DataStart, "")

        'If we didn't set any ten-collar pointers from a file, let's try and auto-detect them here...
        If blnNoTenCollarDetected Then SignalTrace.DataStart = DetermineStartOfData(ShotSampleRate, SignalTrace.DataPoints, SignalTrace.StartFilteredData, SignalTrace.TotalDataPoints)


        'STAGE 4 ====================== FLUID KICK TRACE VALUES ===========================================================================================================================================
        pf.lcProgressMessage.Text = String.Format("Preparing data... Fluid-Kick trace values")
        pf.Refresh()
        Application.DoEvents()
        ' This stage runs after start-of-data detection, so it receives the detected DataStart
        ' rather than zero.
        VisualizeData(SignalTrace.OriginalPoints, SignalTrace.StartKickFilteredData, SignalTrace.TotalDataPoints, "Fluid Kick - " & My.Settings.DataMassageMethod_FluidKick, _
                       ShotSampleRate, SignalTrace.DataStart, "")

        'If we didn't set any ten-collar pointers from a file, let's try and auto-detect them here...
        'Get the FLUID KICK call...
        If blnNoTenCollarDetected Then

            Dim strDetection_Method As String
            Dim strZeroCrossingTypeSK As String
            Dim strZeroCrossingTypeAG As String

            Dim dblIgnoreAfterStartSK As Double
            Dim dblBoundaryAfterStartSK As Double
            Dim dblPercentOfMaxSK As Double
            Dim blnCheckForStartRepeatsSK As Boolean
            Dim dblRepeatSearchRadiusSecondsSK As Double
            Dim dblRepeatSensitivitySK As Double
            Dim dblLookAheadSK As Double
            Dim sngZeroLineElevationPercentageSK As Single
            Dim sngMaxSignalToleranceSK As Single

            Dim dblIgnoreAfterStartAG As Double
            Dim dblBoundaryAfterStartAG As Double
            Dim dblPercentOfMaxAG As Double
            Dim shtMultipleAG As Short
            Dim dblSignificantPeakPercentAG As Double
            Dim dblLookAheadAG As Double

            Dim blnWorkBackwardsSK As Boolean
            Dim blnWorkBackwardsAG As Boolean


            ' The value is compared case-sensitively with SKFILTER and AUTOGAINED. Any other value
            ' leaves FluidKick at the zero it had when the flag was set.
            strDetection_Method = My.Settings.KickDetect_DetectionMethod 'Load the Fluid Kick detection algorithm to use

            Select Case strDetection_Method
                Case "SKFILTER"
                    ' The SK parameters are read from My.Settings on every call, so a settings
                    ' change applies to the next signal processed.
                    dblIgnoreAfterStartSK = My.Settings.KickDetect_IgnoreAfterStartSK
                    dblBoundaryAfterStartSK = My.Settings.KickDetect_BoundaryAfterStartSK
                    dblPercentOfMaxSK = My.Settings.KickDetect_PercentOfMaxSK
                    blnWorkBackwardsSK = My.Settings.KickDetect_WorkBackwardsSK
                    strZeroCrossingTypeSK = My.Settings.KickDetect_ZeroCrossingTypeSK
                    sngZeroLineElevationPercentageSK = My.Settings.KickDetect_ZeroLineElevationPercentageSK
                    sngMaxSignalToleranceSK = My.Settings.KickDetect_MaxSignalToleranceSK
                    blnCheckForStartRepeatsSK = My.Settings.KickDetect_CheckForRepeats
                    dblRepeatSearchRadiusSecondsSK = My.Settings.KickDetect_RepeatSearchRadiusSecondsSK
                    dblRepeatSensitivitySK = My.Settings.KickDetect_RepeatSensitivitySK
                    dblLookAheadSK = My.Settings.KickDetect_LookAheadSK

                    'Retrieve for end of FLUID KICK section
                    SignalTrace.FluidKick = DetermineFluidKickViaSKFilter(SignalTrace.StartKickFilteredData, SignalTrace.DataStart, ShotSampleRate, _
                                                                           dblIgnoreAfterStartSK, dblBoundaryAfterStartSK, dblPercentOfMaxSK, blnWorkBackwardsSK, _
                                                                           strZeroCrossingTypeSK, SignalTrace.DataPoints, SignalTrace.AutoAveragedData, _
                                                                           SignalTrace.TotalDataPoints, sngZeroLineElevationPercentageSK, _
                                                                           sngMaxSignalToleranceSK, blnCheckForStartRepeatsSK, dblRepeatSearchRadiusSecondsSK, _
                                                                           dblRepeatSensitivitySK, dblLookAheadSK)

                ' This path works from the data points and auto-averaged trace only; unlike the
                ' SKFILTER path it does not use StartKickFilteredData.
                Case "AUTOGAINED"
                    dblIgnoreAfterStartAG = My.Settings.KickDetect_IgnoreAfterStartAG
                    dblBoundaryAfterStartAG = My.Settings.KickDetect_BoundaryAfterStartAG
                    dblPercentOfMaxAG = My.Settings.KickDetect_PercentofMaxAG
                    blnWorkBackwardsAG = My.Settings.KickDetect_WorkBackwardsAG
                    strZeroCrossingTypeAG = My.Settings.KickDetect_ZeroCrossingTypeAG
                    shtMultipleAG = My.Settings.KickDetect_MultipleAG
                    dblSignificantPeakPercentAG = My.Settings.KickDetect_SignificantPeakPercentAG
                    dblLookAheadAG = My.Settings.KickDetect_LookAheadAG

                    'Retrieve for end of FLUID KICK section
                    SignalTrace.FluidKick = DetermineFluidKickViaAutogainedData(SignalTrace.DataStart, ShotSampleRate, dblIgnoreAfterStartAG, dblBoundaryAfterStartAG, _
                                                                           dblPercentOfMaxAG, blnWorkBackwardsAG, strZeroCrossingTypeAG, SignalTrace.DataPoints, _
                                                                           SignalTrace.AutoAveragedData, SignalTrace.TotalDataPoints, shtMultipleAG, dblSignificantPeakPercentAG, dblLookAheadAG)
            End Select

        End If

        Return True

        '=====================================================================================

ErrorHandler:
        ' Err.Description carries the runtime error text back to the caller.
        strErrorMessage = Err.Description
        Return False

    End Function

#Region "Batch Kicks Population"

    ''' <summary>
    ''' Replaces BatchData with a new ten-column table in which every column is read-only. Values
    ''' can still be set on a new row before Rows.Add, as PopulateGrid does, but not changed once
    ''' the row is in the table.
    ''' </summary>
    Private Sub InitData()
        'Sets up the Data Table for the Grid
        BatchData = New DataTable("BatchTable")
        BatchData.BeginInit()
        AddColumn(BatchData, "MODIFIED", Type.GetType("System.Boolean"), True)
        AddColumn(BatchData, "GRID ROW", Type.GetType("System.Int32"), True)
        AddColumn(BatchData, "FILE NAME", Type.GetType("System.String"), True)
        AddColumn(BatchData, "U.W.I.", Type.GetType("System.String"), True)
        AddColumn(BatchData, "DATE - TIME", Type.GetType("System.DateTime"), True)
        AddColumn(BatchData, "NOTES", Type.GetType("System.String"), True)
        AddColumn(BatchData, "PRESSURE (kPag)", Type.GetType("System.Double"), True)
        AddColumn(BatchData, "START OF DATA", Type.GetType("System.Int32"), True)
        AddColumn(BatchData, "FLUID KICK", Type.GetType("System.Int32"), True)
        AddColumn(BatchData, "RETURN TIME", Type.GetType("System.Double"), True)
        BatchData.EndInit()
    End Sub

    ''' <summary>
    ''' Columns added through this overload are editable.
    ''' </summary>
    Private Sub AddColumn(ByVal BatchData As DataTable, ByVal name As String, ByVal type As Type)
        AddColumn(BatchData, name, type, False)
    End Sub

    ''' <summary>
    ''' The caption is set to the column name, so grid headers show the same text used for lookups.
    ''' </summary>
    Private Sub AddColumn(ByVal BatchData As DataTable, ByVal name As String, ByVal type As Type, ByVal ro As Boolean)
        Dim dc As DataColumn = New DataColumn(name, type)
        dc.Caption = name
        dc.ReadOnly = ro
        BatchData.Columns.Add(dc)
    End Sub

    ''' <summary>
    ''' Must run after InitData: PopulateColumns creates one grid column per table column, and the
    ''' lookups by field name below need those names to exist.
    ''' </summary>
    Private Sub InitGridColumns()
        GridControlBatch.DataSource = BatchData 'GridTable
        GridControlBatch.DefaultView.PopulateColumns()

        GridViewBatch.Columns.Item("DATE - TIME").DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        ' Shows year, abbreviated month name and day, then 24-hour time.
        GridViewBatch.Columns.Item("DATE - TIME").DisplayFormat.FormatString = "{0:yyyy-MMM-dd  HH:mm:ss}"

        GridViewBatch.Columns.Item("MODIFIED").Width = 10
        GridViewBatch.Columns.Item("DATE - TIME").Width = 100
        ' After hiding, only MODIFIED and DATE - TIME remain visible.
        HideColumns(GridViewBatch)
    End Sub
    '================
    Private Sub PopulateGrid()
        Dim row As DataRow
        Dim rowMain As DataRow

        Dim i As Integer

        ' Rebuilds the batch table from scratch. Only rows of MainGridView whose SELECTED field is
        ' True are copied; each gets MODIFIED reset to False and GRID ROW set to its row index i
        ' in MainGridView.
        BatchData.Clear()
        GridControlBatch.BeginInit()
        ' Rows are read by row handle, so the batch follows MainGridView's current sort order.
        For i = 0 To MainGridView.DataRowCount - 1 Step 1

            If MainGridView.IsDataRow(i) Then
                rowMain = MainGridView.GetDataRow(i)
                If rowMain("SELECTED") = True Then
                    row = BatchData.NewRow()
                    row("MODIFIED") = False
                    row("GRID ROW") = i
                    row("FILE NAME") = rowMain("FILE NAME")
                    row("U.W.I.") = rowMain("U.W.I.")
                    row("DATE - TIME") = rowMain("DATE - TIME")
                    row("NOTES") = rowMain("NOTES")
                    row("PRESSURE (kPag)") = rowMain("PRESSURE (kPag)")
                    row("START OF DATA") = rowMain("START OF DATA")
                    row("FLUID KICK") = rowMain("FLUID KICK")
                    ' The source column is named RETURN TIME (seconds), while the batch table
                    ' column drops the unit from its name.
                    row("RETURN TIME") = rowMain("RETURN TIME (seconds)")
                    BatchData.Rows.Add(row)
                End If
            End If
        Next

        ' The grid is redrawn with the new rows once the bulk add is finished.
        GridControlBatch.EndInit()
        GridControlBatch.RefreshDataSource()

    End Sub

    ''' <summary>
    ''' Columns are looked up by field name, so this depends on the names created in InitData.
    ''' </summary>
    Private Sub HideColumns(ByVal gv As DevExpress.XtraGrid.Views.Grid.GridView)
        gv.Columns.Item("GRID ROW").Visible = False
        gv.Columns.Item("FILE NAME").Visible = False
        gv.Columns.Item("U.W.I.").Visible = False
        gv.Columns.Item("NOTES").Visible = False
        gv.Columns.Item("PRESSURE (kPag)").Visible = False
        gv.Columns.Item("START OF DATA").Visible = False
        gv.Columns.Item("FLUID KICK").Visible = False
        gv.Columns.Item("RETURN TIME").Visible = False
    End Sub
    '---------------------------
    Private Sub UpdateReturnTimesGraph(ByVal cfx As ChartFX.WinForms.Chart, ByVal GridView1 As DevExpress.XtraGrid.Views.Grid.GridView)

        Dim FirstDataTime As Date
        '=============================================
        Dim i As Integer
        Dim row As DataRow
        Dim cnt As UInt16

        ' First pass: finds the earliest DATE - TIME among GridView1's data rows, which becomes
        ' time zero for the X axis. With no rows, the value stays at Now and only shows in the
        ' axis title.
        cnt = 0
        FirstDataTime = Now

        For i = 0 To GridView1.DataRowCount - 1 Step 1
            If GridView1.IsDataRow(i) Then
                row = GridView1.GetDataRow(i)
                cnt += 1
                If cnt = 1 Then
                    FirstDataTime = row("DATE - TIME")
                ElseIf row("DATE - TIME") < FirstDataTime Then
                    FirstDataTime = row("DATE - TIME")
                End If
            End If
        Next

        '=============================================
        Dim cnDisplayPoints As Integer  'Loop control variable
        Dim cnDisplayDatasets As Integer
        Dim cnSeries As Integer

        'Used to count the non-filtered-out points we find
        Dim cnPoints As Integer
        Dim cntPointCounter As Integer

        Dim curDateDiff As Double

        Dim minReturnTime As Double
        Dim maxReturnTime As Double

        Dim DateMarkCollar As ChartFX.WinForms.TitleDockable
        With cfx
            'Initialize the number of planned data traces and points in our chart...
            cnDisplayDatasets = 1
            cnDisplayPoints = cnt

            'Setup the Plot Chart's point series and number of points
            .Data.Series = 0
            ' One point per data row counted in the first pass. cnt is UInt16, so a count above
            ' 65535 raises an overflow error.
            .Data.Points = cnt

            cnPoints = 0
            minReturnTime = 0
            maxReturnTime = 0

            For cntPointCounter = 0 To GridView1.DataRowCount - 1 Step 1
                If GridView1.IsDataRow(cntPointCounter) Then
                    row = GridView1.GetDataRow(cntPointCounter)

                    cnPoints = cnPoints + 1

                    ' X is whole seconds since the earliest shot divided by 3600, which gives
                    ' hours: a shot taken 90 minutes after the first gets 5400 / 3600 = 1.5.
                    curDateDiff = DateDiff(DateInterval.Second, FirstDataTime, row("DATE - TIME")) / 3600

                    .Data.X(0, cnPoints - 1) = curDateDiff
                    .Data.Y(0, cnPoints - 1) = row("RETURN TIME")
                    ' The tag holds this row's handle in GridView1, so a click handler can read it
                    ' back, as cfxGraph_MouseClick does.
                    .Points(0, cnPoints - 1).Tag = cntPointCounter  'Load the pointer to the grid's datarow into the Tag

                    ' The first plotted row sets both the minimum and the maximum, and later rows
                    ' widen that range.
                    If cnPoints = 1 Then
                        minReturnTime = row("RETURN TIME")
                        maxReturnTime = row("RETURN TIME")
                    Else
                        If row("RETURN TIME") < minReturnTime Then
                            minReturnTime = row("RETURN TIME")
                        End If

                        If row("RETURN TIME") > maxReturnTime Then
                            maxReturnTime = row("RETURN TIME")
                        End If
                    End If

                End If
            Next

            .AxisX.Title.Text = String.Format("Hours Since {0}", FirstDataTime)
            .AxisX.Min = 0
            ' When there are rows, the axis ends at the offset of the last data row in view order;
            ' with no rows it spans 0 to 1.
            If GridView1.DataRowCount > 0 Then
                .AxisX.Max = curDateDiff
            Else
                .AxisX.Max = 1
            End If

            ' Adds half a second of padding on each side: return times from 2.1 to 3.4 give a Y
            ' range of 1.6 to 3.9, and no rows give -0.5 to 0.5.
            .AxisY.Max = maxReturnTime + 0.5
            .AxisY.Min = minReturnTime - 0.5
            .AxisY.LabelsFormat.Decimals = 4
            .AxisY.Title.Text = "Seconds"

            ' Clearing first leaves a single RETURN TIMES title however often the graph is
            ' updated.
            .Titles.Clear()

            DateMarkCollar = New ChartFX.WinForms.TitleDockable
            DateMarkCollar.Text = "RETURN TIMES"
            .Titles.Add(DateMarkCollar)
            DateMarkCollar.Font = New Font(DateMarkCollar.Font, FontStyle.Bold)
            DateMarkCollar.Dock = DockArea.LeftFloat

        End With 'cfx
    End Sub
    '----------------------------------------

#End Region

    ''' <summary>
    ''' Only clicks on a data point act. The point's tag is the grid row handle stored by
    ''' UpdateReturnTimesGraph, and focusing that row raises GridViewBatch_FocusedRowChanged, which
    ''' displays the shot.
    ''' </summary>
    Private Sub cfxGraph_MouseClick(ByVal sender As Object, ByVal e As ChartFX.WinForms.HitTestEventArgs) Handles cfxGraph.MouseClick
        Dim Index As Integer

        Select Case e.HitType
            Case HitType.Point
                Index = Convert.ToInt32(Me.cfxGraph.Points(e.Series, e.Point).Tag)

                Me.GridViewBatch.FocusedRowHandle = Index
                ' Scrolls the grid so the focused row is at the top of the visible area.
                Me.GridViewBatch.TopRowIndex = Index

        End Select
    End Sub

    ''' <summary>
    ''' The button is disabled on the last row by GridViewBatch_FocusedRowChanged.
    ''' </summary>
    Private Sub bbiMoveNext_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiMoveNext.ItemClick

        Try
            GridViewBatch.MoveNext()
        Catch
            ' Ignore this exception
        End Try

    End Sub

    ''' <summary>
    ''' The button is disabled on the first row by GridViewBatch_FocusedRowChanged.
    ''' </summary>
    Private Sub bbiMovePrevious_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiMovePrevious.ItemClick
        GridViewBatch.MovePrev()
    End Sub

    ''' <summary>
    ''' Acts only on data rows while the form is visible, so focus changes made while loading the
    ''' grid before it is shown do not display a shot. Apart from displaying the shot, it disables
    ''' the previous button on the first row and the next button on the last row.
    ''' </summary>
    Private Sub GridViewBatch_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridViewBatch.FocusedRowChanged

        If GridViewBatch.IsDataRow(GridViewBatch.FocusedRowHandle) And Me.Visible = True Then
            Me.DisplaySelectedShotBK(GridViewBatch)
            If GridViewBatch.IsFirstRow Then
                Me.bbiMovePrevious.Enabled = False
            Else
                Me.bbiMovePrevious.Enabled = True
            End If

            If GridViewBatch.IsLastRow Then
                Me.bbiMoveNext.Enabled = False
            Else
                Me.bbiMoveNext.Enabled = True
            End If

        End If
    End Sub

    ''' <summary>
    ''' Copies cfxStripChartOther's scroll position onto cfxStripChart, so both strip charts show
    ''' the same stretch of the X axis.
    ''' </summary>
    Private Sub bbiSynchronize_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiSynchronize.ItemClick
        If cfxStripChartOther.Tag >= 0 Then 'The extra line of code keeps the event from firing twice
            cfxStripChart.AxisX.ScrollPosition = cfxStripChartOther.AxisX.ScrollPosition
        End If
    End Sub

End Class
