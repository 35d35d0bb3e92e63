' Prints the rolling-count strip chart and keeps the spacings grid, the
' SpacingsArray/TotalSpacings pair and the chart's X-axis sections in step. The print button
' copies cfxStripChart into m_chart and prepares it. The preview then raises PrintPage once per
' page, and each call paints up to m_StripsPerPage horizontal strips using the cursor fields
' m_col, m_colCount and m_row. InitData must run before InitGridColumns, because the grid's
' columns are created from SpacingsData and then looked up by name. AddCalliperSpacing and
' RemoveAllSpacings edit SpacingsArray and SpacingsData together, then redraw the axis sections
' from the rows in grid order.
Partial Public Class dxfrmRollingCount
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Printing"


    ''' <summary>
    ''' Prints a separate copy of the on-screen chart, so the live chart's scroll view, line widths,
    ''' margins and section colours are left unchanged by printing.
    ''' </summary>
    Private Sub bbiPrint_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiPrint.ItemClick
        '''<summary>
        ''' This procedure handles the procout signal strip chart print event.
        '''</summary>

        Dim PrintOptionsForm As dxfrmStripChartPrintOptions
        Dim StripChartPrintOptions As DialogResult
        Dim myRep As xrBlankReport

        '       Open up the form that will allow us to query the user as to how many
        '       strips to a page and how many seconds of data to display on each page.
        '       The form actually queries the user for the seconds per strip.

        PrintOptionsForm = New dxfrmStripChartPrintOptions

        StripChartPrintOptions = PrintOptionsForm.ShowDialog()

        ' The dialog's editors are read before it is closed and disposed. These fields are
        ' overwritten even when the user then cancels.
        m_StripsPerPage = CType(PrintOptionsForm.seditStripsPerPage.EditValue, Int16)
        m_SecondsPerStrip = CType(PrintOptionsForm.seditSecondsPerStrip.EditValue, Double)
        m_StripOverlap = CType(PrintOptionsForm.seditOverlapSeconds.EditValue, Double)
        PrintOptionsForm.Close()
        PrintOptionsForm.Dispose()
        GC.Collect()

        ' The cancel check comes after Close and Dispose, so the dialog is released on both paths.
        If StripChartPrintOptions = DialogResult.Cancel Then Exit Sub


        m_firstPage = True
        Dim mStream As New System.IO.MemoryStream
        ' A binary export followed by an import into a new Chart gives an independent copy that
        ' can be resized and scrolled freely while printing.
        cfxStripChart.Export(ChartFX.WinForms.FileFormat.Binary, mStream)
        ' The stream is rewound, otherwise Import would start reading at the end of the exported
        ' data.
        mStream.Position = 0
        ' The copy from any earlier print run is released before it is replaced.
        If m_chart IsNot Nothing Then m_chart.Dispose()
        m_chart = New ChartFX.WinForms.Chart
        m_chart.Import(ChartFX.WinForms.FileFormat.Binary, mStream)

        m_chart.Border = New ChartFX.WinForms.Adornments.ImageBorder(ChartFX.WinForms.Adornments.ImageBorderType.SingleLine, Color.Transparent)
        ' The imported sections are recoloured by index for paper, alternating between two
        ' settings. For example, sections 0, 1 and 2 get the even, odd and even colours.
        For intX As Integer = 0 To m_chart.AxisX.Sections.Count - 1
            If intX Mod 2 = 1 Then
                m_chart.AxisX.Sections.Item(intX).BackColor = My.Settings.RollingCount_Printing_OddHighlight
            Else
                m_chart.AxisX.Sections.Item(intX).BackColor = My.Settings.RollingCount_Printing_EvenHighlight
            End If
        Next
        ' Series 0 to 2 are indexed directly, so the chart must hold at least three series at this
        ' point.
        m_chart.Series(0).Line.Width = 1
        m_chart.Series(1).Line.Width = 1
        m_chart.Series(2).Line.Width = 1
        m_chart.Titles.Clear()
        m_chart.AxisX.Title = New ChartFX.WinForms.Title

        m_chart.PlotAreaMargin.Top = 2
        m_chart.PlotAreaMargin.Bottom = 8
        m_chart.PlotAreaMargin.Left = 23
        m_chart.PlotAreaMargin.Right = 2
        m_chart.UpdateSizeNow()
        m_chart.Refresh()

        ' The first window is one strip plus its overlap wide. PrintPage reads this window on its
        ' first call to derive m_pageWidth.
        m_chart.AxisX.SetScrollView(0, m_SecondsPerStrip + m_StripOverlap)
        m_chart.AxisX.Step = 0.1

        ' The Y axis is hidden, so each printed strip shows only the traces against time.
        m_chart.AxisY.SetScrollView(0, 0)
        m_chart.AxisY.Visible = False

        m_chart.Border.Color = Color.Transparent

        m_Document = New System.Drawing.Printing.PrintDocument()

        m_chart.AxisX.Min = 0

        ' The axis runs to one whole strip past the fluid kick, rounded up to a strip boundary,
        ' plus the overlap, and is capped at 33 s. Example: a kick at 23000 samples at 10000 Hz is
        ' 2.3 s; with 1 s strips, Ceiling(3.3) = 4, and adding 0.5 s overlap gives 4.5 s.
        If SignalTrace.FluidKick > SignalTrace.DataStart Then
            Dim Seconds As Double = Math.Ceiling((SignalTrace.FluidKick / ShotSampleRate + m_SecondsPerStrip) / m_SecondsPerStrip) * m_SecondsPerStrip + m_StripOverlap
            m_chart.AxisX.Max = Math.Min(33, Seconds)
        Else
            m_chart.AxisX.Max = 33
        End If

        m_Document.DocumentName = "Strip Chart"
        ' The preview raises PrintPage for each page. PrintPage relies on m_firstPage having just
        ' been set True so that it recomputes its strip counters.
        AddHandler m_Document.PrintPage, AddressOf PrintPage

        ' The document and report are disposed only once ShowPreviewDialog returns.
        myRep = New xrBlankReport(m_Document)
        myRep.ShowPreviewDialog()
        myRep.Dispose()
        m_Document.Dispose()
        GC.Collect()
    End Sub


    ''' <summary>
    ''' Draws one page. The first call sizes m_chart to the margin area and computes the strip
    ''' count. Each call then draws the header and footer and paints the next strips, advancing
    ''' m_col across calls until every strip has been printed.
    ''' </summary>
    Private Sub PrintPage(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
        If m_firstPage = True Then
            ' The chart is sized once to the full margin area, so every strip is painted at the
            ' same scale.
            m_chart.Width = ev.MarginBounds.Width
            m_chart.Height = ev.MarginBounds.Height
            m_chart.UpdateSizeNow()

            Dim xmin As Double, xmax As Double, xminval As Double, xmaxval As Double
            Dim ystart, yend As Double

            ' Axis bounds are read after the resize. The strip count rounds its quotient to six
            ' places, so a value such as 3.0000000001 does not add an empty fourth strip.
            xmin = m_chart.AxisX.Min
            xmax = m_chart.AxisX.Max
            m_chart.AxisX.GetScrollView(xminval, xmaxval)
            m_chart.AxisY.GetScrollView(ystart, yend)

            ' This is the number of strips to print. With a 3.5 s axis, 0.5 s overlap and 1 s strips
            ' it gives Ceiling(3.5 - 0.5) = 3 strips, starting at 0, 1 and 2 s.
            m_colCount = Convert.ToInt32(Math.Ceiling(Math.Round((xmax - xmin - m_StripOverlap) / m_SecondsPerStrip, 6)))
            ' m_col is the strip cursor shared by successive calls, and it also feeds the page
            ' number in the footer.
            m_col = 0

            Dim yLow, yHigh As Double

            yLow = m_chart.AxisY.Min
            yHigh = m_chart.AxisY.Max
            ' There is a single row of strips. m_row reaching 1 is what ends the document.
            m_rowCount = 1
            m_row = 0

            ' This is the number of minor steps in the current window. For example, a 1.5 s window
            ' with a 0.1 s minor step gives 15.
            m_pageWidth = CInt(Math.Ceiling((xmaxval - xminval) / Math.Abs(m_chart.AxisX.MinorStep)))
            m_firstPage = False
        End If
        '
        ' Select the header font and header format
        '
        Dim headerSz As New SizeF
        Dim sf As New StringFormat()
        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Center

        sf.Trimming = StringTrimming.EllipsisCharacter
        '
        ' Prepare the header, draw the image
        '
        Dim header As String = strUWI
        ' "ABC" is measured only to get a line height. The well ID is drawn four lines above the
        ' top margin and the shot time two lines above it.
        headerSz = ev.Graphics.MeasureString("ABC", Me.Font)
        ev.Graphics.DrawString(header, Me.Font, Brushes.Blue, _
                               New Rectangle(ev.MarginBounds.Left, CInt(ev.MarginBounds.Top - (headerSz.Height * 4)), ev.MarginBounds.Width, CInt(headerSz.Height)), sf)

        sf.Alignment = StringAlignment.Near
        ev.Graphics.DrawString(strShotDateTime, Me.Font, Brushes.Black, _
                               New Rectangle(ev.MarginBounds.Left, CInt(ev.MarginBounds.Top - (headerSz.Height * 2)), ev.MarginBounds.Width, CInt(headerSz.Height)), sf)
        '
        ' Prepare the footer and draw it.
        '
        sf.Alignment = StringAlignment.Far

        ' The page number is derived from the cursor before this page's strips are drawn. Example:
        ' with 3 strips per page and 7 strips, the third call has m_col = 6, so 6 \ 3 + 1 = 3, and
        ' the total is Ceiling(7 / 3) = 3.
        header = String.Format("Page {0} of {1}", m_col \ m_StripsPerPage + 1, Math.Ceiling(m_colCount / m_StripsPerPage))
        ' The size is re-measured with the page text, and the pressure rectangle below is narrowed
        ' by its width. This keeps the left-aligned pressure text clear of the right-aligned page
        ' label.
        headerSz = ev.Graphics.MeasureString(header, Me.Font)
        ev.Graphics.DrawString(header, Me.Font, Brushes.Black, _
                               New Rectangle(ev.MarginBounds.Left, CInt(ev.MarginBounds.Bottom + headerSz.Height), ev.MarginBounds.Width, CInt(headerSz.Height)), sf)

        sf.Alignment = StringAlignment.Near
        header = "Pressure = " & strPressure
        ev.Graphics.DrawString(header, Me.Font, Brushes.Blue, _
                               New Rectangle(ev.MarginBounds.Left, CInt(ev.MarginBounds.Bottom + headerSz.Height), CInt(ev.MarginBounds.Width - headerSz.Width), CInt(headerSz.Height)), sf)

        Dim k As Short

        ' Stops early on the last page when fewer strips remain than fit on a page.
        For k = 1 To m_StripsPerPage
            If m_col >= m_colCount Then
                Exit For
            Else
                ' Strip n shows n*s to n*s + s + overlap. Example: with 1 s strips and 0.5 s
                ' overlap, strip 2 shows 2.0 to 3.5 s, sharing half a second with strip 3.
                m_chart.AxisX.SetScrollView(m_col * m_SecondsPerStrip, m_col * m_SecondsPerStrip + (m_SecondsPerStrip + m_StripOverlap))

                ' Band k occupies the k-th equal slice of the margin height. Example: a 900-pixel
                ' height with 3 strips puts k = 2 at top + 300, 300 pixels tall.
                m_chart.Paint(ev.Graphics, New Rectangle(ev.MarginBounds.Left, CInt(ev.MarginBounds.Top + (ev.MarginBounds.Height * (k - 1)) / m_StripsPerPage), ev.MarginBounds.Width, CInt(ev.MarginBounds.Height / m_StripsPerPage)), CType(0, ChartFX.WinForms.PaintStyles))

                m_col += 1
            End If
        Next
        ' Once every strip has printed, the row advances and the cursor rewinds. Because
        ' m_rowCount is 1, HasMorePages then becomes False.
        If m_col = m_colCount Then
            m_row += 1
            m_col = 0
        End If
        ev.HasMorePages = If(m_row < m_rowCount, True, False)

    End Sub


#End Region

    ''' <summary>
    ''' All five columns are read-only. DataColumn.ReadOnly still allows values to be set on a
    ''' detached NewRow, so rows are filled before Rows.Add, but stored rows cannot be edited
    ''' through the table afterwards.
    ''' </summary>
    Private Sub InitData()
        SpacingsData = New DataTable("SpacingsTable")
        SpacingsData.BeginInit()
        AddColumn(SpacingsData, "UNIQUE ID", System.Type.GetType("System.Int32"), True)
        AddColumn(SpacingsData, "START TEN COLLAR SPACING", System.Type.GetType("System.Int32"), True)
        AddColumn(SpacingsData, "END TEN COLLAR SPACING", System.Type.GetType("System.Int32"), True)
        AddColumn(SpacingsData, "START SPACING (seconds)", System.Type.GetType("System.Double"), True)
        AddColumn(SpacingsData, "END SPACING (seconds)", System.Type.GetType("System.Double"), True)

        SpacingsData.EndInit()
    End Sub

    ''' <summary>
    ''' This overload creates an editable column.
    ''' </summary>
    Private Sub AddColumn(ByVal SpacingsData As System.Data.DataTable, ByVal name As String, ByVal type As Type)
        AddColumn(SpacingsData, name, type, False)
    End Sub

    ''' <summary>
    ''' The caption is set to the same text as the name, which is also the key used for every later
    ''' row and grid-column lookup.
    ''' </summary>
    Private Sub AddColumn(ByVal SpacingsData As System.Data.DataTable, ByVal name As String, ByVal type As Type, ByVal ro As Boolean)
        Dim col As New DataColumn(name, type)
        col.Caption = name
        col.ReadOnly = ro
        SpacingsData.Columns.Add(col)
    End Sub

    ''' <summary>
    ''' Must follow InitData. PopulateColumns builds the grid columns from SpacingsData, so the
    ''' by-name lookups below would fail on an unbound grid.
    ''' </summary>
    Private Sub InitGridColumns()

        With GridControlSpacings
            .DataSource = SpacingsData
            .DefaultView.PopulateColumns()
        End With
        'Populate column display format.

        With GridViewSpacings.Columns("START SPACING (seconds)")
            ' Only the start seconds column gets the four-decimal format.
            .DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            .DisplayFormat.FormatString = "{0:0.0000}"
        End With

        ' Leaves only the two seconds columns visible. The ID and sample columns stay in the view
        ' for lookups and sorting.
        HideColumns(GridViewSpacings)


    End Sub


    ''' <summary>
    ''' Rebuilds the table from the first TotalSpacings entries of SpacingsArray, then sorts by the
    ''' start and end sample columns. After the sort, grid row handles follow sample order rather
    ''' than array order, and UpdateChartSections and AddCalliperSpacing work from those handles.
    ''' </summary>
    Private Sub PopulateGrid()
        Dim i As Integer

        SpacingsData.Clear()
        GridControlSpacings.BeginInit()
        For i = 0 To TotalSpacings - 1
            Dim row As DataRow = SpacingsData.NewRow
            With SpacingsArray(i)
                row("UNIQUE ID") = .UniqueID
                row("START TEN COLLAR SPACING") = .StartTenCollarSpacing
                row("END TEN COLLAR SPACING") = .EndTenCollarSpacing
                row("START SPACING (seconds)") = .StartAtSeconds
                row("END SPACING (seconds)") = .EndAtSeconds
            End With
            SpacingsData.Rows.Add(row)
        Next i
        GridControlSpacings.EndInit()

        GridControlSpacings.RefreshDataSource()

        GridViewSpacings.BeginDataUpdate()

        ' Finally pairs EndDataUpdate with BeginDataUpdate even if a column lookup throws.
        Try
            GridViewSpacings.ClearSorting()
            GridViewSpacings.Columns("START TEN COLLAR SPACING").SortOrder = DevExpress.Data.ColumnSortOrder.Ascending
            GridViewSpacings.Columns("END TEN COLLAR SPACING").SortOrder = DevExpress.Data.ColumnSortOrder.Ascending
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
    ''' Section bounds are sample indices divided by ShotSampleRate. For example, 25000 to 34999 at
    ''' 10000 Hz spans 2.5 to 3.4999 s. SpacingSectionCount holds the grid row handle of the spacing
    ''' to highlight, not a count.
    ''' </summary>
    Private Sub UpdateChartSections()
        'When Called, will clear out the Axis Sections associated with the SNR chart and re-add each visible spacing
        'Finally, highlights the selected spacing on chart only

        Dim SpacingSectionCount As System.Int32

        With cfxStripChart

            .AxisX.Sections.Clear()
            SpacingSectionCount = -1  'Keeps track of which highlight should be the active highlight on the SNR chart

            ' IsDataRow skips any non-data row handles in the view.
            For intRow As System.Int32 = 0 To GridViewSpacings.DataRowCount - 1

                'Declare Axis Section
                If GridViewSpacings.IsDataRow(intRow) Then
                    Dim ThisSpacingSection As New ChartFX.WinForms.AxisSection

                    Dim RowData As DataRow
                    RowData = GridViewSpacings.GetDataRow(intRow)

                    ThisSpacingSection.From = CDbl(RowData("START TEN COLLAR SPACING") / ShotSampleRate)
                    ThisSpacingSection.To = CDbl(RowData("END TEN COLLAR SPACING") / ShotSampleRate)
                    ThisSpacingSection.Text = String.Format("{0:0}", RowData("UNIQUE ID"))


                    'Do we add the highlight at all?
                    If (GridViewSpacings.DataRowCount = 1) Or (GridViewSpacings.DataRowCount > 1 And intRow = GridViewSpacings.FocusedRowHandle) Then
                        'only highlight if there is only one spacing in grid, or if there are multiple spacings AND 
                        'it is currently the selected spacing
                        SpacingSectionCount = intRow
                    Else
                        'don't highlight the current row
                        ThisSpacingSection.BackColor = My.Settings.RollingCount_InactiveHighlight
                        .AxisX.Sections.Add(ThisSpacingSection)
                    End If
                End If
            Next intRow

            'Add the SpacingSection Highlight LAST - IMPORTANT STEP 
            'AREA IS BEING OVERDRAWN WITH AN OPAQUE COLOR, SO THE ORDER OF HOW THE SECTIONS ARE ADDED
            'IS IMPORTANT

            If SpacingSectionCount >= 0 Then
                'then add the highlight section for the current spacing
                Dim HighlightSection As New ChartFX.WinForms.AxisSection
                ' The highlight is rebuilt from the saved row handle, so it still matches the
                ' focused row under the current sort.
                Dim HighlightRowData As DataRow = GridViewSpacings.GetDataRow(SpacingSectionCount)
                HighlightSection.From = CDbl(HighlightRowData("START TEN COLLAR SPACING") / ShotSampleRate)
                HighlightSection.To = CDbl(HighlightRowData("END TEN COLLAR SPACING") / ShotSampleRate)
                HighlightSection.Text = String.Format("{0:0}", HighlightRowData("UNIQUE ID"))
                'Set the current Spacing Highlight Color
                HighlightSection.BackColor = My.Settings.RollingCount_ActiveHighlight
                .AxisX.Sections.Add(HighlightSection)
            End If

        End With

    End Sub

    ''' <summary>
    ''' Keeps the current spacing in view after a resize. The new left edge is the spacing's centre
    ''' minus half the old window width, clamped at 0, and the window is always set 1.5 s wide.
    ''' Example: centre 3.0 s with a 2.0 s window gives 2.0 to 3.5 s; centre 0.4 s gives 0 to 1.5 s.
    ''' </summary>
    Private Sub dxfrmRollingCount_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Dim xmin As Double, xmax As Double, xminval As Double, xmaxval As Double


        cfxStripChart.AxisX.GetScrollView(xminval, xmaxval)

        Dim localXMin As Double, localXMax As Double

        'ensure that the spacing is visible
        Dim CenterOfSpacing As Double = StartTenSeconds + ((EndTenSeconds - StartTenSeconds) / 2)

        If (CenterOfSpacing - ((xmaxval - xminval) / 2)) < 0 Then
            localXMin = 0
            localXMax = localXMin + 1.5
        Else
            localXMin = CenterOfSpacing - ((xmaxval - xminval) / 2)
            localXMax = localXMin + 1.5
        End If

        cfxStripChart.AxisX.SetScrollView(localXMin, localXMax)

    End Sub


    ''' <summary>
    ''' Adds a spacing starting at the focused spacing's end sample, but only if a whole spacing
    ''' still fits before the fluid kick. Example: end 30000 with a spacing length of 10000 and the
    ''' kick at 45000 gives 40000 &lt;= 45000, so a spacing is added at 30000.
    ''' </summary>
    Private Sub bbiFlipForward_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiFlipForward.ItemClick
        'Make sure there is room to add a spacing
        If GridViewSpacings.IsDataRow(GridViewSpacings.FocusedRowHandle) And EndTen < SignalTrace.FluidKick Then

            Dim DR As DataRow = GridViewSpacings.GetDataRow(GridViewSpacings.FocusedRowHandle)

            Dim CurrentFocusEndRow As Integer = CType(DR.Item("END TEN COLLAR SPACING"), Int32)

            If (CurrentFocusEndRow + TenCollarSpacing <= SignalTrace.FluidKick) Then

                AddCalliperSpacing(CType(DR.Item("END TEN COLLAR SPACING"), Int32))

            End If

        End If
    End Sub

    ''' <summary>
    ''' Appends one spacing to SpacingsArray and SpacingsData, adds its axis section, and focuses
    ''' its grid row. TotalSpacings is incremented before the ReDim, so the new last slot is the one
    ''' filled below.
    ''' </summary>
    Private Sub AddCalliperSpacing(ByVal AddLocation As Int32)

        Dim Counter As Integer
        With SignalTrace
            TotalSpacings = TotalSpacings + 1
            ReDim Preserve SpacingsArray(TotalSpacings - 1)

            Counter = 1
            Dim Dublicate As Boolean = False
            Dim Found As Boolean = False

            If TotalSpacings > 0 Then

                ' Picks the smallest positive ID not already in the array. Example: with IDs 1, 2
                ' and 4 in use, Counter stops at 3.
                Do While Not Found

                    Dublicate = False

                    For Index2 As Integer = 0 To SpacingsArray.Length - 1

                        If CInt(SpacingsArray(Index2).UniqueID) = Counter Then
                            Dublicate = True
                            Exit For
                        End If

                    Next Index2

                    If Not Dublicate Then
                        Found = True
                    Else
                        Counter = Counter + 1
                    End If

                Loop

            End If

            With SpacingsArray(TotalSpacings - 1)

                .UniqueID = Counter
                .StartTenCollarSpacing = AddLocation

                ' With snapping on, the start moves to the nearest peak only if that peak lies
                ' within the tolerance. The tolerance is TenCollarSpacing / 10 samples times the
                ' tolerance editor's value; for example, 10000 / 10 * 2 gives 2000 samples.
                If ceditSnapToPeaks.Checked Then
                    Dim PeakLocation As Integer

                    PeakLocation = modADDCount.FindNearestPeak(SignalTrace, .StartTenCollarSpacing, "", False, 0)

                    If Math.Abs(.StartTenCollarSpacing - PeakLocation) <= (TenCollarSpacing / 10) * seditSnapToleranceCollars.EditValue Then
                        .StartTenCollarSpacing = PeakLocation
                    End If

                End If

                ' The end is measured from the possibly snapped start, TenCollarSpacing samples
                ' inclusive, and is then snapped on its own, so the final length can differ.
                .EndTenCollarSpacing = .StartTenCollarSpacing + TenCollarSpacing - 1

                If ceditSnapToPeaks.Checked Then
                    Dim PeakLocation As Integer

                    PeakLocation = modADDCount.FindNearestPeak(SignalTrace, .EndTenCollarSpacing, "", False, 0)

                    If Math.Abs(.EndTenCollarSpacing - PeakLocation) <= (TenCollarSpacing / 10) * seditSnapToleranceCollars.EditValue Then
                        .EndTenCollarSpacing = PeakLocation
                    End If

                End If

                ' The seconds values are rounded to four places, which matches the grid's display
                ' format.
                .StartAtSeconds = Math.Round(.StartTenCollarSpacing / ShotSampleRate, 4)
                .EndAtSeconds = Math.Round(.EndTenCollarSpacing / ShotSampleRate, 4)

            End With

            ' The row goes straight into the table. The grid's sort decides where it appears,
            ' which is why it is searched for below.
            Dim ThisSpacing As DataRow = SpacingsData.NewRow()
            ThisSpacing("UNIQUE ID") = SpacingsArray(TotalSpacings - 1).UniqueID
            ThisSpacing("START TEN COLLAR SPACING") = SpacingsArray(TotalSpacings - 1).StartTenCollarSpacing
            ThisSpacing("END TEN COLLAR SPACING") = SpacingsArray(TotalSpacings - 1).EndTenCollarSpacing
            ThisSpacing("START SPACING (seconds)") = SpacingsArray(TotalSpacings - 1).StartAtSeconds
            ThisSpacing("END SPACING (seconds)") = SpacingsArray(TotalSpacings - 1).EndAtSeconds
            SpacingsData.Rows.Add(ThisSpacing)

            'find the row in the grid and make it the focused row
            'Step through the grid until find a row that matches
            'the spacing data that was just added

            'ADD CHART HIGHLIGHT SECTION FOR THE NEW SPACING

            Dim ThisSpacingSection As New ChartFX.WinForms.AxisSection

            ThisSpacingSection.From = CType(ThisSpacing("START TEN COLLAR SPACING") / ShotSampleRate, Double)
            ThisSpacingSection.To = CType(ThisSpacing("END TEN COLLAR SPACING") / ShotSampleRate, Double)
            ThisSpacingSection.Text = SpacingsArray(TotalSpacings - 1).UniqueID.ToString
            cfxStripChart.AxisX.Sections.Add(ThisSpacingSection)


            ' A match on start sample, end sample and ID together finds the new row wherever the
            ' sort placed it. It is then scrolled to the top and focused.
            For intRow As System.Int32 = 0 To GridViewSpacings.DataRowCount - 1

                If GridViewSpacings.IsDataRow(intRow) Then

                    Dim RowData As DataRow = GridViewSpacings.GetDataRow(intRow)

                    If RowData("START TEN COLLAR SPACING") = SpacingsArray(TotalSpacings - 1).StartTenCollarSpacing And RowData("END TEN COLLAR SPACING") = SpacingsArray(TotalSpacings - 1).EndTenCollarSpacing And RowData("UNIQUE ID") = SpacingsArray(TotalSpacings - 1).UniqueID Then
                        GridViewSpacings.TopRowIndex = intRow
                        GridViewSpacings.FocusedRowHandle = intRow

                        Exit For 'no need to continue looking for the row data for the newly added spacing

                    End If

                End If

            Next intRow

            ' A lone spacing is always the active highlight, so the sections are rebuilt to colour
            ' it.
            If TotalSpacings = 1 Then
                UpdateChartSections()
            End If

        End With

    End Sub


    ''' <summary>
    ''' Adds a spacing centred on the middle of the current view, clamped to lie between the data
    ''' start and the fluid kick. Example: a 2.0 to 3.5 s view at 10000 Hz with a spacing length of
    ''' 10000 gives a centre of 27500 and a start of 22500.
    ''' </summary>
    Private Sub bbiAdd_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiAdd.ItemClick
        Dim xmin As Double, xmax As Double, xminval As Double, xmaxval As Double


        cfxStripChart.AxisX.GetScrollView(xminval, xmaxval)

        'ensure that the spacing is visible
        Dim CenterOfSpacing As Double = xminval + ((xmaxval - xminval) / 2)

        CenterOfSpacing *= ShotSampleRate
        CenterOfSpacing = Math.Max(Convert.ToInt32(CenterOfSpacing - TenCollarSpacing / 2), SignalTrace.DataStart)
        CenterOfSpacing = Math.Min(CenterOfSpacing, SignalTrace.FluidKick)

        AddCalliperSpacing(CInt(CenterOfSpacing))

    End Sub


    ''' <summary>
    ''' Acts only when both the grid and TotalSpacings report at least one spacing. After deletion,
    ''' SpacingsArray is rebuilt from whatever rows remain, the grid is repopulated from it, and the
    ''' chart sections are redrawn.
    ''' </summary>
    Private Sub RemoveAllSpacings()
        Dim i As Integer

        With GridViewSpacings
            If .DataRowCount >= 1 And TotalSpacings >= 1 Then
                ' SelectRows selects the whole range only while multi-select is on, so it is
                ' switched on just for the delete and then restored.
                GridViewSpacings.OptionsSelection.MultiSelect = True

                GridViewSpacings.SelectRows(0, .DataRowCount - 1)
                GridViewSpacings.DeleteSelectedRows()

                GridViewSpacings.OptionsSelection.MultiSelect = False
                TotalSpacings = .DataRowCount

                If TotalSpacings = 0 Then
                    SpacingsArray = Nothing
                Else
                    ReDim SpacingsArray(TotalSpacings - 1)
                    Dim j As Integer = 0
                    For i = 0 To .DataRowCount - 1
                        If .IsDataRow(i) Then
                            With SpacingsArray(j)
                                Dim rowData As DataRow = GridViewSpacings.GetDataRow(i)
                                .UniqueID = CInt(rowData("UNIQUE ID"))
                                .StartTenCollarSpacing = CInt(rowData("START TEN COLLAR SPACING"))
                                .EndTenCollarSpacing = CInt(rowData("END TEN COLLAR SPACING"))
                                .StartAtSeconds = CDbl(rowData("START SPACING (seconds)"))
                                .EndAtSeconds = CDbl(rowData("END SPACING (seconds)"))

                            End With
                            j += 1
                        End If
                    Next i

                End If

                ' When no rows remain, this only clears the table. The current spacing bounds and
                ' the trace's detection results are then reset to zero or empty.
                PopulateGrid()
                If .DataRowCount = 0 Then
                    StartTen = 0
                    EndTen = 0
                    SignalTrace.RollingCalliperCount = 0
                    SignalTrace.AutoDetectedDepthCount = 0
                    SignalTrace.AutoDetectedDepthSpacingCoverage = 0
                    SignalTrace.AutoDetectedDepthAverageHits = 0
                    SignalTrace.AutoDetectedDepthSpreadUniformity = 0
                    SignalTrace.AutoDetectedDepthConfidenceLevel = ""

                End If
                UpdateChartSections()
                UpdateMarkersLabels()

            End If
        End With

    End Sub


End Class
