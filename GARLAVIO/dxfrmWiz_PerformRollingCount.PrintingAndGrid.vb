' Prints the strip chart as a multi-page preview and manages a list of calliper spacings, shown
' both in a grid and as highlighted X-axis sections of the chart. For printing, the click handler
' copies the on-screen chart through a binary stream into m_chart and sets the strip length,
' overlap and X range. The PrintPage handler then walks m_col across that range, painting
' m_StripsPerPage strips on each page. Spacings live in SpacingsArray (TotalSpacings entries) and
' are copied into the SpacingsData table behind the grid. Positions are sample indexes, divided by
' ShotSampleRate to get seconds. Adding or removing a spacing updates the array, the table and the
' chart sections together, and UpdateChartSections rebuilds the sections from the grid's sorted
' rows.
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Data
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars
Imports DevExpress.XtraReports.UI
Imports System.IO
Imports System.ComponentModel
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports System.Math
Imports System.GC
Imports C1.C1Zip
Imports ChartFX.WinForms
Imports ChartFX.WinForms.Adornments
Imports GARLAVIO.modEnums
Imports GARLAVIO.modGARLAVIODataTables
Imports GARLAVIO.modWzd_ExcludedIntervals
Imports GARLAVIO.modAllWizards

Partial Public Class dxfrmWiz_PerformRollingCount
    Inherits DevExpress.XtraEditors.XtraForm


    ' Current page, col and row indexes
    ' Row and col count
    ' Width of a page

    Private Sub bbiPrint_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiPrint.ItemClick
        Dim frmPrintOptions As New dxfrmStripChartPrintOptions
        Dim dr As DialogResult

        ' The three print settings are read before the Cancel check, so m_StripsPerPage,
        ' m_SecondsPerStrip and m_StripOverlap take the dialog's values even when printing is
        ' cancelled.
        dr = frmPrintOptions.ShowDialog()

        m_StripsPerPage = CShort(frmPrintOptions.seditStripsPerPage.EditValue)
        m_SecondsPerStrip = CDbl(frmPrintOptions.seditSecondsPerStrip.EditValue)
        m_StripOverlap = CDbl(frmPrintOptions.seditOverlapSeconds.EditValue)


        frmPrintOptions.Close()
        frmPrintOptions.Dispose()
        Collect()

        If dr = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If

        m_firstPage = True
        Dim mStream As New System.IO.MemoryStream
        ' Exporting to a binary stream and importing into a new chart gives a separate chart to
        ' resize and scroll for printing, leaving the on-screen chart's size and scroll view as
        ' they were. The stream position is reset to 0 so Import reads from the start.
        cfxStripChart.Export(ChartFX.WinForms.FileFormat.Binary, mStream)
        mStream.Position = 0

        If m_chart IsNot Nothing Then
            m_chart.Dispose()
        End If
        m_chart = New ChartFX.WinForms.Chart
        m_chart.Import(ChartFX.WinForms.FileFormat.Binary, mStream)
        m_chart.Border = New ChartFX.WinForms.Adornments.ImageBorder(CType(10, ImageBorderType), Color.Transparent)

        Dim intX As Integer
        ' Sections alternate between the odd and even print colours by index, replacing the
        ' on-screen active and inactive colours.
        For intX = 0 To m_chart.AxisX.Sections.Count - 1
            If intX Mod 2 = 1 Then
                m_chart.AxisX.Sections(intX).BackColor = My.Settings.RollingCount_Printing_OddHighlight
            Else
                m_chart.AxisX.Sections(intX).BackColor = My.Settings.RollingCount_Printing_EvenHighlight
            End If
        Next

        m_chart.Series(0).Line.Width = 1
        m_chart.Series(1).Line.Width = 1
        m_chart.Series(2).Line.Width = 1
        m_chart.Titles.Clear()
        m_chart.AxisX.Title = New Title
        m_chart.PlotAreaMargin.Top = 2
        m_chart.PlotAreaMargin.Bottom = 8
        m_chart.PlotAreaMargin.Left = 23
        m_chart.PlotAreaMargin.Right = 2
        ' Force calculate the layout
        m_chart.UpdateSizeNow()
        m_chart.Refresh()

        ' The view starts as the first strip, one strip length plus the overlap wide; PrintPage
        ' later moves it one strip at a time.
        m_chart.AxisX.SetScrollView(0, m_SecondsPerStrip + m_StripOverlap)
        m_chart.AxisX.Step = 0.1
        m_chart.AxisY.SetScrollView(0, 0)
        m_chart.AxisY.Visible = False
        m_chart.Border.Color = Color.Transparent
        ' Configure the PrintDocument
        m_Document = New PrintDocument()
        m_chart.AxisX.Min = 0
        If SignalTrace.FluidKick > SignalTrace.DataStart Then
            ' The range is rounded up to a whole number of strips reaching at least one full strip
            ' past the fluid kick, plus the trailing overlap, and is capped at 33 s. Example: kick
            ' at 2.2 s, 1.5 s strips and 0.25 s overlap give Ceiling(3.7 / 1.5) = 3, so the range
            ' is 3 * 1.5 + 0.25 = 4.75 s.
            Dim dblXMax As Double = Ceiling((SignalTrace.FluidKick / ShotSampleRate + m_SecondsPerStrip) / m_SecondsPerStrip) * m_SecondsPerStrip + m_StripOverlap
            m_chart.AxisX.Max = Min(33, dblXMax)
        Else
            m_chart.AxisX.Max = 33
        End If

        ' Set a name for the document
        m_Document.DocumentName = "Strip Chart"
        ' Attach the PrintPage event handler
        AddHandler m_Document.PrintPage, AddressOf PrintPage
        ' The blank report wraps m_Document, and showing its preview raises PrintPage for each
        ' page; m_firstPage being True makes the first call set up the page counters.
        Dim rptBlank As New xrBlankReport(m_Document)
        rptBlank.ShowPreviewDialog()
        rptBlank.Dispose()

        m_Document.Dispose()
        Collect()
    End Sub

    ''' <summary>
    ''' Draws one page: a header and footer around the margin area, then up to m_StripsPerPage
    ''' horizontal strips stacked inside the margin bounds, each one a scroll view of m_chart.
    ''' m_col, m_colCount and m_row carry over between calls, so pages must be printed in order,
    ''' starting from a call with m_firstPage True.
    ''' </summary>
    Private Sub PrintPage(ByVal sender As Object, ByVal ev As PrintPageEventArgs)

        If m_firstPage Then
            ' First click - set intial zoom level
            ' for just one column of data
            m_chart.Width = ev.MarginBounds.Width
            m_chart.Height = ev.MarginBounds.Height
            ' Force calculate the layout 
            ' and initialize the current printing area
            m_chart.UpdateSizeNow()
            Dim dblMin As Double
            Dim dblMax As Double
            Dim dblEndMin As Double
            Dim dblEndMax As Double
            Dim dblYEndMin As Double
            Dim dblYEndMax As Double
            dblMin = m_chart.AxisX.Min
            dblMax = m_chart.AxisX.Max

            m_chart.AxisX.GetScrollView(dblEndMin, dblEndMax)
            m_chart.AxisY.GetScrollView(dblYEndMin, dblYEndMax)
            ' The trailing overlap is not a strip of its own. Example: (4.75 - 0.25) / 1.5 gives 3,
            ' so 3 strips start at 0, 1.5 and 3.0 s, and each shows 1.75 s, ending at 4.75 s.
            m_colCount = Convert.ToInt32(System.Math.Ceiling(System.Math.Round((dblMax - dblMin - m_StripOverlap) / m_SecondsPerStrip, 6)))

            m_col = 0
            Dim dblYMin As Double
            Dim dblYMax As Double
            dblYMin = m_chart.AxisY.Min
            dblYMax = m_chart.AxisY.Max
            ' Only one row of pages is used, so paging ends once m_col has covered every column.
            m_rowCount = 1
            m_row = 0

            ' Calculate the approximate column width
            m_pageWidth = CInt(System.Math.Ceiling((dblEndMax - dblEndMin) / System.Math.Abs(m_chart.AxisX.MinorStep)))

            m_firstPage = False
        End If

        Dim rect As SizeF = New SizeF()
        Dim sf As StringFormat = New StringFormat()

        ' Align the text to the center of the page
        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Center
        sf.Trimming = StringTrimming.EllipsisCharacter

        ' Draw a header
        Dim str As String = strUWI

        ' The height of a sample string gives one text line height. The title goes four lines
        ' above the top margin and the shot time two lines above it, both centred.
        rect = ev.Graphics.MeasureString("ABC", Me.Font)
        ev.Graphics.DrawString(str, Me.Font, Brushes.Blue, New Rectangle(ev.MarginBounds.Left, CInt(ev.MarginBounds.Top - (rect.Height * 4)), (ev.MarginBounds).Width, CInt(rect.Height)), sf)
        ev.Graphics.DrawString(strShotDateTime, Me.Font, Brushes.Black, New Rectangle(ev.MarginBounds.Left, CInt(ev.MarginBounds.Top - (rect.Height * 2)), ev.MarginBounds.Width, CInt(rect.Height)), sf)
        ' Draw a footer below the chart printing area
        sf.Alignment = StringAlignment.Far
        ' The page number comes from the strip index. With 3 strips and 2 per page, m_col 0 gives
        ' Page 1 of 2 and m_col 2 gives Page 2 of 2.
        str = String.Format("Page {0} of {1}", m_col \ m_StripsPerPage + 1, Math.Ceiling(m_colCount / m_StripsPerPage))
        rect = ev.Graphics.MeasureString(str, Me.Font)
        ev.Graphics.DrawString(str, Me.Font, Brushes.Black, New Rectangle(ev.MarginBounds.Left, CInt(ev.MarginBounds.Bottom + rect.Height), ev.MarginBounds.Width, CInt(rect.Height)), sf)

        sf.Alignment = StringAlignment.Near
        str = "Pressure = " & strPressure
        ' rect now holds the size of the page text, so the left-aligned pressure text is narrowed
        ' by that width to keep it clear of the right-aligned page number.
        ev.Graphics.DrawString(str, Me.Font, Brushes.Blue, New Rectangle(ev.MarginBounds.Left, CInt(ev.MarginBounds.Bottom + rect.Height), CInt(ev.MarginBounds.Width - rect.Width), CInt(rect.Height)), sf)

        Dim intStrip As Short
        For intStrip = 1 To m_StripsPerPage
            If m_col >= m_colCount Then
                Exit For
            End If
            ' Strip m_col runs from m_col times the strip length to that point plus the strip
            ' length and the overlap. With 1.5 s strips and 0.25 s overlap, m_col 2 shows 3.0 to
            ' 4.75 s.
            m_chart.AxisX.SetScrollView(m_col * m_SecondsPerStrip, m_col * m_SecondsPerStrip + (m_SecondsPerStrip + m_StripOverlap))

            ' Paint the viewed area on the current page
            m_chart.Paint(ev.Graphics, New Rectangle(ev.MarginBounds.Left, CInt(ev.MarginBounds.Top + ev.MarginBounds.Height * (intStrip - 1) / m_StripsPerPage), ev.MarginBounds.Width, CInt(ev.MarginBounds.Height / m_StripsPerPage)), CType(0, ChartFX.WinForms.PaintStyles))
            m_col += 1
        Next

        ' Once every strip has been printed the counters wrap, m_row reaches the m_rowCount of 1,
        ' and HasMorePages becomes False.
        If m_col = m_colCount Then
            m_row += 1
            m_col = 0
        End If

        ' If we need to print more data, stop here
        ev.HasMorePages = (m_row < m_rowCount)
    End Sub

    ''' <summary>
    ''' Builds the empty SpacingsData table with five columns, all marked read-only; rows are filled
    ''' on NewRow before Rows.Add in PopulateGrid and AddCalliperSpacing.
    ''' </summary>
    Private Sub InitData()
        SpacingsData = New DataTable("SpacingsTable")

        SpacingsData.BeginInit()

        AddColumn(SpacingsData, "UNIQUE ID", GetType(System.Int32), True)
        AddColumn(SpacingsData, "START TEN COLLAR SPACING", GetType(System.Int32), True)
        AddColumn(SpacingsData, "END TEN COLLAR SPACING", GetType(System.Int32), True)
        AddColumn(SpacingsData, "START SPACING (seconds)", GetType(System.Double), True)
        AddColumn(SpacingsData, "END SPACING (seconds)", GetType(System.Double), True)

        SpacingsData.EndInit()
    End Sub
    'Add a column
    Private Sub AddColumn(ByVal SpacingsData As DataTable, ByVal name As String, ByVal colType As Type)
        ' This overload defaults to an editable column.
        AddColumn(SpacingsData, name, colType, False)
    End Sub

    Private Sub AddColumn(ByVal SpacingsData As DataTable, ByVal name As String, ByVal colType As Type, ByVal ro As Boolean)
        Dim column As DataColumn = New DataColumn(name, colType)
        column.Caption = name
        column.ReadOnly = ro
        SpacingsData.Columns.Add(column)
    End Sub

    'Initialize the grid columns when the data is set
    Private Sub InitGridColumns()
        ' PopulateColumns creates the grid columns now, so the lookups by field name below have
        ' columns to find.
        GridControlSpacings.DataSource = SpacingsData
        ' Ensure the columns are created immediately
        GridControlSpacings.DefaultView.PopulateColumns()

        ' Only the start time gets a four-decimal format; the end time column keeps the default
        ' display.
        GridViewSpacings.Columns("START SPACING (seconds)").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        GridViewSpacings.Columns("START SPACING (seconds)").DisplayFormat.FormatString = "{0:0.0000}"
        ' Only the two seconds columns stay visible. The hidden ID and sample columns remain in
        ' the view for row lookups and sorting.
        HideColumns(GridViewSpacings)
    End Sub

    ''' <summary>
    ''' Rebuilds the table from the first TotalSpacings entries of SpacingsArray, then sorts the
    ''' view. With TotalSpacings 0 the loop does not run, so the array is not read.
    ''' </summary>
    Private Sub PopulateGrid()
        SpacingsData.Clear()
        GridControlSpacings.BeginInit()

        Dim I As Integer

        For I = 0 To TotalSpacings - 1
            Dim row As DataRow = SpacingsData.NewRow()
            row("UNIQUE ID") = SpacingsArray(I).UniqueID
            row("START TEN COLLAR SPACING") = SpacingsArray(I).StartTenCollarSpacing
            row("END TEN COLLAR SPACING") = SpacingsArray(I).EndTenCollarSpacing
            row("START SPACING (seconds)") = SpacingsArray(I).StartAtSeconds
            row("END SPACING (seconds)") = SpacingsArray(I).EndAtSeconds
            SpacingsData.Rows.Add(row)
        Next I

        GridControlSpacings.EndInit()
        GridControlSpacings.RefreshDataSource()

        ' The Try/Finally pairs EndDataUpdate with BeginDataUpdate even if a column lookup throws.
        GridViewSpacings.BeginDataUpdate()
        Try
            GridViewSpacings.ClearSorting()

            ' Sorting by start sample, then end sample, means row handles follow position rather
            ' than array order; UpdateChartSections, AddCalliperSpacing and RemoveAllSpacings walk
            ' rows in this sorted order.
            GridViewSpacings.Columns("START TEN COLLAR SPACING").SortOrder = ColumnSortOrder.Ascending
            GridViewSpacings.Columns("END TEN COLLAR SPACING").SortOrder = ColumnSortOrder.Ascending

        Finally
            GridViewSpacings.EndDataUpdate()
            GridViewSpacings.RefreshData()
        End Try
    End Sub

    Private Sub HideColumns(ByVal gv As DevExpress.XtraGrid.Views.Grid.GridView)
        gv.Columns("UNIQUE ID").Visible = False
        gv.Columns("START TEN COLLAR SPACING").Visible = False
        gv.Columns("END TEN COLLAR SPACING").Visible = False
    End Sub

    ''' <summary>
    ''' Recreates every X-axis section from the grid's data rows, converting sample indexes to
    ''' seconds: at 1000 samples per second, sample 2000 starts at 2.0 s.
    ''' </summary>
    Private Sub UpdateChartSections()
        With cfxStripChart
            .AxisX.Sections.Clear()
        End With
        Dim row As Integer
        Dim drSpacing As DataRow
        Dim SpacingAreaX As AxisSection
        Dim FocusedRowHandle As Integer = -1
        For row = 0 To GridViewSpacings.DataRowCount - 1
            If GridViewSpacings.IsDataRow(row) Then
                SpacingAreaX = New AxisSection
                drSpacing = GridViewSpacings.GetDataRow(row)
                SpacingAreaX.From = drSpacing("START TEN COLLAR SPACING") / ShotSampleRate
                SpacingAreaX.To = drSpacing("END TEN COLLAR SPACING") / ShotSampleRate
                SpacingAreaX.Text = String.Format("{0:0}", drSpacing("UNIQUE ID"))
                ' When there is only one row, that row is treated as focused. Otherwise only the
                ' focused row is held back, and the rest get the inactive colour and are added in
                ' row order.
                If GridViewSpacings.DataRowCount = 1 Or (GridViewSpacings.DataRowCount > 1 And row = GridViewSpacings.FocusedRowHandle) Then
                    FocusedRowHandle = row
                Else
                    SpacingAreaX.BackColor = My.Settings.RollingCount_InactiveHighlight
                    With cfxStripChart
                        .AxisX.Sections.Add(SpacingAreaX)
                    End With
                End If
            End If
        Next
        ' The focused spacing is added after all the others with the active colour. If no data row
        ' matched, for example when nothing is focused, no section is marked active.
        If FocusedRowHandle >= 0 Then
            SpacingAreaX = New AxisSection
            drSpacing = GridViewSpacings.GetDataRow(FocusedRowHandle)
            SpacingAreaX.From = drSpacing("START TEN COLLAR SPACING") / ShotSampleRate
            SpacingAreaX.To = drSpacing("END TEN COLLAR SPACING") / ShotSampleRate
            SpacingAreaX.Text = String.Format("{0:0}", drSpacing("UNIQUE ID"))
            SpacingAreaX.BackColor = My.Settings.RollingCount_ActiveHighlight
            With cfxStripChart
                .AxisX.Sections.Add(SpacingAreaX)
            End With
        End If
    End Sub

    ''' <summary>
    ''' Re-centres the on-screen chart on the midpoint of StartTenSeconds to EndTenSeconds, using
    ''' the old view width for the left edge and clamping that edge at 0. The view is then set 1.5 s
    ''' wide, whatever its earlier width. Example: a spacing of 2.0 to 3.0 s with a 1.5 s view gives
    ''' 1.75 to 3.25 s.
    ''' </summary>
    Private Sub dxfrmRollingCount_Resize(sender As Object, e As System.EventArgs) Handles Me.Resize
        Dim dblAxisXMin As Double
        Dim dblAxisXMax As Double
        cfxStripChart.AxisX.GetScrollView(dblAxisXMin, dblAxisXMax)
        Dim dblCenterAxisX As Double
        Dim dblMinValue As Double
        Dim dblMaxValue As Double
        dblCenterAxisX = StartTenSeconds + ((EndTenSeconds - StartTenSeconds) / 2)
        If (dblCenterAxisX - ((dblAxisXMax - dblAxisXMin) / 2)) < 0 Then
            dblMinValue = 0
            dblMaxValue = dblMinValue + 1.5
        Else
            dblMinValue = dblCenterAxisX - ((dblAxisXMax - dblAxisXMin) / 2)
            dblMaxValue = dblMinValue + 1.5
        End If
        cfxStripChart.AxisX.SetScrollView(dblMinValue, dblMaxValue)
    End Sub

    ''' <summary>
    ''' Adds a spacing starting on the sample where the focused spacing ends. This happens only when
    ''' EndTen is before the fluid kick and a whole TenCollarSpacing fits before it. Example: an end
    ''' of 5000 with a spacing of 1200 reaches 6200, so with the kick at 6000 nothing is added.
    ''' </summary>
    Private Sub bbiFlipForward_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiFlipForward.ItemClick
        If GridViewSpacings.IsDataRow(GridViewSpacings.FocusedRowHandle) And EndTen < SignalTrace.FluidKick Then
            Dim drSpacing As DataRow
            Dim intEndSpacing As Integer
            drSpacing = GridViewSpacings.GetDataRow(GridViewSpacings.FocusedRowHandle)
            intEndSpacing = CInt(drSpacing("END TEN COLLAR SPACING"))
            If intEndSpacing + TenCollarSpacing <= SignalTrace.FluidKick Then
                'New Calliper Spacing
                AddCalliperSpacing(CInt(drSpacing("END TEN COLLAR SPACING")))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Appends one spacing starting at sample AddLocation to SpacingsArray, SpacingsData and the
    ''' chart, then focuses its grid row.
    ''' </summary>
    Private Sub AddCalliperSpacing(ByVal AddLocation As Integer)
        TotalSpacings = TotalSpacings + 1
        ' ReDim Preserve keeps the existing entries. The new last slot starts with default values,
        ' so its UniqueID of 0 never matches the IDs searched below.
        ReDim Preserve SpacingsArray(0 To TotalSpacings - 1)

        With SpacingsArray(TotalSpacings - 1)
            Dim ItemInArray As Integer = 1
            Dim AlreadyInArray As Boolean = False
            Dim Done As Boolean = False
            Dim I As Integer

            If TotalSpacings > 0 Then

                ' Finds the smallest ID from 1 up that is not already in use; with IDs 1, 2 and 4
                ' present, 3 is chosen.
                While Done = False
                    AlreadyInArray = False
                    For I = 0 To SpacingsArray.Length - 1
                        If SpacingsArray(I).UniqueID = ItemInArray Then
                            AlreadyInArray = True
                            Exit For
                        End If
                    Next
                    If AlreadyInArray = False Then
                        Done = True
                    Else
                        ItemInArray += 1
                    End If
                End While
            End If
            .UniqueID = ItemInArray
            .StartTenCollarSpacing = AddLocation
            'Find the nearest peak on start
            Dim NewStart As Integer
            If ceditSnapToPeaks.Checked Then

                NewStart = modADDCount.FindNearestPeak(SignalTrace, .StartTenCollarSpacing, String.Empty, False, 0)
                ' The tolerance is one tenth of TenCollarSpacing times the spinner value. A
                ' spacing of 1200 with a tolerance of 2 allows a snap of up to 240 samples, and a
                ' peak farther away is ignored.
                If Convert.ToDouble(Math.Abs(.StartTenCollarSpacing - NewStart)) <= (Convert.ToDouble(TenCollarSpacing) / 10) * seditSnapToleranceCollars.EditValue Then
                    .StartTenCollarSpacing = NewStart
                End If
            End If
            ' The end is set TenCollarSpacing - 1 samples after the start, which may already have
            ' snapped, so an unsnapped spacing covers exactly TenCollarSpacing samples. The end
            ' then snaps on its own with the same tolerance.
            .EndTenCollarSpacing = .StartTenCollarSpacing + TenCollarSpacing - 1
            'Find the nearest peak End
            If ceditSnapToPeaks.Checked Then
                Dim NewEnd As Integer
                NewEnd = modADDCount.FindNearestPeak(SignalTrace, .EndTenCollarSpacing, String.Empty, False, 0)
                If Convert.ToDouble(Math.Abs(.EndTenCollarSpacing - NewEnd)) <= (Convert.ToDouble(TenCollarSpacing) / 10) * seditSnapToleranceCollars.EditValue Then
                    .EndTenCollarSpacing = NewEnd
                End If
            End If
            ' Seconds are stored rounded to 4 decimals, while the chart section below is computed
            ' from the unrounded sample values.
            .StartAtSeconds = System.Math.Round(.StartTenCollarSpacing / ShotSampleRate, 4)
            .EndAtSeconds = System.Math.Round(.EndTenCollarSpacing / ShotSampleRate, 4)

            Dim row As DataRow = SpacingsData.NewRow
            row("UNIQUE ID") = .UniqueID
            row("START TEN COLLAR SPACING") = .StartTenCollarSpacing
            row("END TEN COLLAR SPACING") = .EndTenCollarSpacing
            row("START SPACING (seconds)") = .StartAtSeconds
            row("END SPACING (seconds)") = .EndAtSeconds
            SpacingsData.Rows.Add(row)

            Dim SpacingAreaX As New AxisSection

            SpacingAreaX.From = row("START TEN COLLAR SPACING") / ShotSampleRate
            SpacingAreaX.To = row("END TEN COLLAR SPACING") / ShotSampleRate
            SpacingAreaX.Text = .UniqueID.ToString

            ' The section gets no colour here. Only when this is the first spacing does
            ' UpdateChartSections rebuild all the sections, giving this one the active colour.
            With cfxStripChart
                .AxisX.Sections.Add(SpacingAreaX)
            End With
            Dim rowIndex As Integer

            ' Because the view is sorted, the new row is found by matching its start, end and ID,
            ' then scrolled to the top and focused.
            For rowIndex = 0 To GridViewSpacings.DataRowCount - 1
                If GridViewSpacings.IsDataRow(rowIndex) Then
                    Dim r As DataRow = GridViewSpacings.GetDataRow(rowIndex)

                    If r("START TEN COLLAR SPACING") = SpacingsArray(TotalSpacings - 1).StartTenCollarSpacing And _
                       r("END TEN COLLAR SPACING") = SpacingsArray(TotalSpacings - 1).EndTenCollarSpacing And _
                       r("UNIQUE ID") = SpacingsArray(TotalSpacings - 1).UniqueID Then

                        GridViewSpacings.TopRowIndex = rowIndex
                        GridViewSpacings.FocusedRowHandle = rowIndex

                        Exit For
                    End If
                End If
            Next rowIndex
            If TotalSpacings = 1 Then
                UpdateChartSections()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Places a new spacing centred on the visible part of the chart. Example: a view of 2.0 to 3.5
    ''' s at 1000 samples per second gives centre sample 2750. Subtracting half of a 1200-sample
    ''' spacing gives 2150, which is then clamped to no earlier than DataStart and no later than
    ''' FluidKick.
    ''' </summary>
    Private Sub bbiAdd_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiAdd.ItemClick
        Dim dblAxisXMin As Double
        Dim dblAxisXMax As Double
        cfxStripChart.AxisX.GetScrollView(dblAxisXMin, dblAxisXMax)
        'Center point;
        Dim dblCenterPoint As Double
        dblCenterPoint = dblAxisXMin + ((dblAxisXMax - dblAxisXMin) / 2)
        dblCenterPoint = dblCenterPoint * ShotSampleRate
        dblCenterPoint = Max(Convert.ToInt32(dblCenterPoint - (TenCollarSpacing / 2)), SignalTrace.DataStart)
        dblCenterPoint = Min(dblCenterPoint, SignalTrace.FluidKick)

        AddCalliperSpacing(dblCenterPoint)
    End Sub

    ''' <summary>
    ''' Deletes every grid row, then re-syncs SpacingsArray and TotalSpacings from any rows that
    ''' remain, rebuilds the grid and chart sections, and refreshes the markers.
    ''' </summary>
    Private Sub RemoveAllSpacings()
        With GridViewSpacings
            If .DataRowCount >= 1 And TotalSpacings >= 1 Then

                ' Multi-select is switched on only long enough to select and delete all rows, then
                ' set back to single selection.
                .OptionsSelection.MultiSelect = True
                .SelectRows(0, .DataRowCount - 1)
                .DeleteSelectedRows()
                .OptionsSelection.MultiSelect = False

                TotalSpacings = .DataRowCount

                ' An empty list leaves the array as Nothing; PopulateGrid then runs its loop zero
                ' times and never reads it.
                If TotalSpacings = 0 Then
                    SpacingsArray = Nothing
                Else
                    ReDim SpacingsArray(0 To TotalSpacings - 1)
                    Dim counter As Integer = 0

                    ' Any remaining rows are copied back in sorted view order, so array order
                    ' follows the grid rather than the old array.
                    For rowIndex As Integer = 0 To GridViewSpacings.DataRowCount - 1
                        If GridViewSpacings.IsDataRow(rowIndex) Then
                            With SpacingsArray(counter)
                                Dim r As DataRow = GridViewSpacings.GetDataRow(rowIndex)

                                .UniqueID = r("UNIQUE ID")
                                .StartTenCollarSpacing = r("START TEN COLLAR SPACING")
                                .EndTenCollarSpacing = r("END TEN COLLAR SPACING")
                                .StartAtSeconds = r("START SPACING (seconds)")
                                .EndAtSeconds = r("END SPACING (seconds)")

                                counter += 1
                            End With
                        End If
                    Next rowIndex

                End If

                PopulateGrid()
                ' With no spacings left, the current spacing bounds and the auto-detected count
                ' results on SignalTrace are reset to zero or an empty string.
                If GridViewSpacings.DataRowCount = 0 Then
                    StartTen = 0
                    EndTen = 0
                    SignalTrace.RollingCalliperCount = 0
                    SignalTrace.AutoDetectedDepthCount = 0
                    SignalTrace.AutoDetectedDepthSpacingCoverage = 0
                    SignalTrace.AutoDetectedDepthAverageHits = 0
                    SignalTrace.AutoDetectedDepthSpreadUniformity = 0
                    SignalTrace.AutoDetectedDepthConfidenceLevel = String.Empty
                End If

                UpdateChartSections()
                UpdateMarkersLabels()
            End If
        End With
    End Sub

End Class
