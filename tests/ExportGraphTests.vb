Imports System.IO
Imports System.Windows.Forms
Imports GARLAVIO

''' <summary>
''' End-to-end tests that drive the main window through its real dialogs. Each test builds a fresh
''' folder of three shots, opens the main window on it and starts a job from a bar item. The modal
''' windows the job opens are answered by a DialogDriver handler. The assertions then check the
''' file, report or graph the job produced.
''' </summary>
Public Class ExportGraphTests

    ' Opens the main window on a new folder of the three hand-made shots, with the shot of 14:00 un-SELECTED.
    Private Shared Function OpenMain(ByRef folder As String, Optional ByVal prepare As Action(Of List(Of String)) = Nothing) As dxfrmStartup
        ' The new folder is handed back through the ByRef parameter. Tests that need shot paths
        ' later, such as the one that builds a path at the pressure-graph test, rely on it being
        ' set here.
        folder = ShotFiles.NewFolder()
        Dim files As List(Of String) = ShotFiles.MakeFolder(folder)
        ' prepare runs after the shot files exist but before the main window loads them. Edits
        ' made there, such as rewritten counts, are what the grid shows.
        If prepare IsNot Nothing Then prepare(files)
        ' This returns once the main window is open. SELECTED is then cleared on the 14:00 row, so
        ' exactly two of the three shots stay SELECTED: 08:00 and 20:00.
        Dim main As dxfrmStartup = MainWindow.OpenMain(files)
        Row(main, "14_00_00")("SELECTED") = False
        Return main
    End Function

    ''' <summary>
    ''' Finds the first row, in the view's current order, whose FILE NAME contains the given time
    ''' text, such as "20_00_00". First throws if no row matches, so a wrong time fails the test at
    ''' once rather than returning Nothing.
    ''' </summary>
    Private Shared Function Row(ByVal main As dxfrmStartup, ByVal time As String) As DataRow
        Dim v = main.GridView1
        Return Enumerable.Range(0, v.DataRowCount).Select(Function(i) v.GetDataRow(i)).First(Function(r) CStr(r("FILE NAME")).Contains(time))
    End Function

    ''' <summary>
    ''' Collects the parent and every descendant control, depth-first with each parent before its
    ''' children. This lets callers search nested panels and dialogs with plain LINQ.
    ''' </summary>
    Private Shared Function AllControls(ByVal parent As Control) As List(Of Control)
        Dim all As New List(Of Control)
        Dim walk As Action(Of Control) = Sub(c)
                                             all.Add(c)
                                             For Each child As Control In c.Controls : walk(child) : Next
                                         End Sub
        walk(parent)
        Return all
    End Function

    ' Picks a bar item of the main window by its designer name.
    Private Shared Sub Click(ByVal main As dxfrmStartup, ByVal item As String)
        ' The bar item is looked up by its property name, public or not, so a Theory can name it
        ' as a string. An unknown name leaves p as Nothing, and GetValue on the next line then
        ' throws.
        Dim p = GetType(dxfrmStartup).GetProperty(item, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public)
        CType(p.GetValue(main), DevExpress.XtraBars.BarItem).PerformClick()
    End Sub

    ' Types the path into the file dialog and saves.
    Private Shared Sub SaveAs(ByVal f As Form, ByVal path As String)
        ' The editable file-name box of the save dialog is taken as its first ComboBox with
        ' DropDown style. The text is set there before Save is pressed, so the dialog saves to
        ' that exact path.
        Dim box = AllControls(f).OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
        box.Text = path
        DialogDriver.Press(f, "Save")
    End Sub

    ' Answers the windows of an export: the count choice, the file dialog, the closing messages.
    Private Shared Function Answer(ByVal path As String) As Action(Of Form)
        ' The order of checks matters. The exit confirmation must get "Yes, Exit" or main.Close
        ' would stay blocked. Any title starting with "Export To " is treated as the save dialog
        ' and gets the path. Every other window falls to "OK", and Press does nothing if the
        ' window has no such button.
        Return Sub(f)
                   If TypeOf f Is dxfrmConfirmExit Then
                       DialogDriver.Press(f, "Yes, Exit")
                   ElseIf f.Text.StartsWith("Export To ") Then
                       SaveAs(f, path)
                   ElseIf f.Text = "Export To..." Then
                       DialogDriver.Press(f, "No")
                   Else
                       DialogDriver.Press(f, "OK")
                   End If
               End Sub
    End Function

    ' The SELECTED rows in the grid's current order.
    Private Shared Function SelectedRows(ByVal main As dxfrmStartup) As List(Of DataRow)
        ' The SELECTED rows are read through the view, not the table, so they come in the grid's
        ' displayed order. The DAT and graph tests compare their output against exactly this
        ' order.
        Dim v = main.GridView1
        Return Enumerable.Range(0, v.DataRowCount).Select(Function(i) v.GetDataRow(i)).Where(Function(r) CBool(r("SELECTED"))).ToList()
    End Function

    ' The analysis block of a shot file, read back through the program's own functions.

    <Fact>
    Public Sub ExportToDatWritesOneLinePerSelectedShotInGridOrder()
        Dim folder As String = Nothing
        ' The output goes into its own fresh folder, separate from the shot folder, so no shot
        ' file can be mistaken for the export.
        Dim path As String = ShotFiles.NewFolder() & "aws.dat"
        Dim expected As New Dictionary(Of String, String) From {
            {"08_00_00", "24/03/0108:00:00   500.00  1.9999    73.94 "},
            {"20_00_00", "24/03/0120:00:00   502.00  0.0000     0.00 "}}
        ' The driver is created before the main window opens, and its timer keeps ticking inside
        ' each modal dialog's message loop. Each PerformClick below returns only after the handler
        ' has answered every window the job opened.
        Using d As New DialogDriver(Answer(path))
            Dim main = OpenMain(folder)
            ' The eight characters after "[" in a file name are its time. For example, a name
            ' containing "[08_00_00" maps to the 08:00 line. The expected lines are thus listed in
            ' the grid's order of SELECTED rows.
            Dim order = SelectedRows(main).Select(Function(r) expected(CStr(r("FILE NAME")).Substring(CStr(r("FILE NAME")).IndexOf("[") + 1, 8))).ToList()
            main.bbiExportToDAT.PerformClick()
            main.Close()
            ' Only titles starting with "Which" or "Export" are kept, and they must appear in this
            ' order. "Export to .DAT File..." has a lowercase "to", so Answer presses OK on it
            ' instead of treating it as the save dialog.
            Assert.Equal({"Which Count and Pressure?", "Export To AWS Import File (.DAT)", "Export to .DAT File..."}, d.Seen.Where(Function(t) t.StartsWith("Which") OrElse t.StartsWith("Export")))
            ' The file text is normalised so that both LF and CRLF endings compare equal. The
            ' expected text is an empty first line, then one line per SELECTED shot, then a final
            ' line break.
            Assert.Equal(vbCrLf & String.Join(vbCrLf, order) & vbCrLf, File.ReadAllText(path).Replace(vbCrLf, vbLf).Replace(vbLf, vbCrLf))
            ' The first byte of the file is checked. A change to the writer's encoding that alters
            ' or drops that leading byte fails here.
            Assert.Equal(&HEF, File.ReadAllBytes(path)(0))
            Assert.Empty(d.Errors)
        End Using
    End Sub

    <Fact>
    Public Sub ExportToExcelWritesEveryRowOfTheGrid()
        Dim folder As String = Nothing
        ' The output path ends in .xls, which the test later reads back as an HSSF workbook.
        Dim path As String = ShotFiles.NewFolder() & "grid.xls"
        Using d As New DialogDriver(Answer(path))
            Dim main = OpenMain(folder)
            ' The test uses the column's caption as shown in the grid rather than its field name,
            ' because the sheet's header row holds captions.
            Dim caption As String = main.GridView1.Columns("PRESSURE (kPag)").GetCaption()
            main.bbiExportToExcel.PerformClick()
            main.Close()
            Assert.Contains("Export To...", d.Seen)
            ' The stream is opened only after main.Close, when the job and its dialogs have
            ' finished, so the file is complete.
            Using fs As New FileStream(path, FileMode.Open, FileAccess.Read)
                Dim sheet = New NPOI.HSSF.UserModel.HSSFWorkbook(fs).GetSheetAt(0)
                Dim header = sheet.GetRow(0)
                ' The pressure column is found by matching the header text to the caption. First
                ' throws if the caption was not exported, which fails the test.
                Dim col As Integer = Enumerable.Range(0, header.LastCellNum).First(Function(c) header.GetCell(c).StringCellValue = caption)
                ' All three rows, the un-SELECTED one included.
                Assert.Equal(3, sheet.LastRowNum)
                ' The three pressures are sorted before comparing, so row order in the sheet does
                ' not matter. 501 appears even though its shot is not SELECTED, which shows that
                ' the export ignores SELECTED.
                Dim values = Enumerable.Range(1, 3).Select(Function(r) sheet.GetRow(r).GetCell(col).NumericCellValue).OrderBy(Function(x) x).ToArray()
                Assert.Equal({500.0, 501.0, 502.0}, values)
            End Using
            Assert.Empty(d.Errors)
        End Using
    End Sub

    <Fact>
    Public Sub FluidLevelSheetPreviewsTheChosenColumnsWithoutPrint()
        Dim folder As String = Nothing
        Dim headers As List(Of String) = Nothing, cells As List(Of String) = Nothing
        Dim printButtons As List(Of Boolean) = Nothing, pages As Integer = 0
        Dim m As dxfrmStartup = Nothing
        ' The handler reads m, which is assigned only at the later OpenMain call. This works
        ' because the preview opens only after the FL sheet click, by which time m is set.
        Using d As New DialogDriver(Sub(f)
                                        If TypeOf f Is DevExpress.XtraPrinting.Preview.PrintPreviewFormEx Then
                                            Try
                                                ' While the preview is open, the report's columns
                                                ' and cells are read from the first DataGridView
                                                ' found under the main window's grid control.
                                                Dim grid = AllControls(m.GridControl1).OfType(Of DataGridView)().First()
                                                ' Only visible columns are kept, in DisplayIndex
                                                ' order, so headers and cells follow what the report
                                                ' shows left to right.
                                                Dim cols = grid.Columns.Cast(Of DataGridViewColumn)().Where(Function(c) c.Visible).OrderBy(Function(c) c.DisplayIndex).ToList()
                                                headers = cols.Select(Function(c) c.HeaderText).ToList()
                                                ' Each row becomes its formatted cell texts joined
                                                ' by ";". The assertions later match these strings
                                                ' after trimming each cell.
                                                cells = grid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) String.Join(";", cols.Select(Function(c) Convert.ToString(r.Cells(c.Index).FormattedValue)))).ToList()
                                                ' Every toolbar button with the tooltip "Print" is
                                                ' found and its visibility recorded. The test
                                                ' expects exactly one such button, and it must be
                                                ' hidden.
                                                printButtons = AllControls(f).OfType(Of ToolBar)().SelectMany(Function(t) t.Buttons.Cast(Of ToolBarButton)()).Where(Function(b) b.ToolTipText = "Print").Select(Function(b) b.Visible).ToList()
                                                Dim doc = CType(f, PrintPreviewDialog).Document
                                                ' The document is printed into a
                                                ' PreviewPrintController, so pages are counted
                                                ' without a printer. The number of preview pages is
                                                ' the page count.
                                                Dim pc As New Drawing.Printing.PreviewPrintController()
                                                doc.PrintController = pc
                                                doc.Print()
                                                pages = pc.GetPreviewPageInfo().Length
                                            Finally
                                                ' The preview is closed in Finally so the job can
                                                ' return even if reading it threw. Such an exception
                                                ' ends up in d.Errors.
                                                f.Close()
                                            End Try
                                        Else
                                            ' Windows other than the preview go to the shared
                                            ' answers with an empty path. That suits a job that
                                            ' saves no file.
                                            Answer("")(f)
                                        End If
                                    End Sub)
            m = OpenMain(folder)
            ' The caption and the visible field names are taken before the report runs. The final
            ' asserts compare them with the grid afterwards, to catch the report leaving its own
            ' layout behind.
            Dim caption As String = m.GridView1.Columns("PRESSURE (kPag)").GetCaption()
            Dim shown = m.GridView1.Columns.Cast(Of DevExpress.XtraGrid.Columns.GridColumn)().Where(Function(c) c.Visible).Select(Function(c) c.FieldName).ToList()
            m.bbiFLSheetReport.PerformClick()
            m.Close()
            ' The report shows U.W.I., DATE - TIME, the chosen pressure and count, and NOTES, for every row of the view.
            Assert.Equal({"U.W.I.", "DATE - TIME", "SURFACE PRESSURE (kPag)", "JOINTS-TO-FLUID", "NOTES"}, headers.Select(Function(h) h.Trim()))
            ' Each cell is trimmed so padding in formatted values does not matter. For example, "
            ' 500.00 " compares as "500.00".
            Dim rows = cells.Select(Function(c) String.Join(";", c.Split(";"c).Select(Function(x) x.Trim()))).ToList()
            Assert.Contains("100/01-02-003-04W5/00;2024-Mar-01  08:00:00;500.00;73.939;hand-made shot", rows)
            Assert.Equal(3, rows.Count)
            ' The preview's Print button is there but hidden.
            Assert.Equal({False}, printButtons)
            Assert.Equal(1, pages)
            ' Afterwards the grid's own layout is back.
            Assert.Equal(caption, m.GridView1.Columns("PRESSURE (kPag)").GetCaption())
            Assert.Equal(shown, m.GridView1.Columns.Cast(Of DevExpress.XtraGrid.Columns.GridColumn)().Where(Function(c) c.Visible).Select(Function(c) c.FieldName))
            Assert.Empty(d.Errors)
        End Using
    End Sub

    ' Each graph of the SELECTED shots: its series hold, point by point, the grid values of the SELECTED rows
    ' (series given as "column|column|...", "" for a series this test leaves out, "AV:" for count / (RT / 2)).
    <Theory>
    <InlineData("bbiPressuresGraph", "Surface Pressure vs. Time", "PRESSURE (kPag)|MANUALLY ENTERED PRESSURE")>
    <InlineData("bbiReturnTimesGraph", "Return Time vs. Time", "RETURN TIME (seconds)")>
    <InlineData("bbiFluidDepthsGraph", "Fluid Depth vs. Time", "FIXED CALLIPER COUNT|ROLLING CALLIPER COUNT|ACOUSTIC VELOCITY COUNT|MANUALLY ENTERED COUNT|PEAK-BASED COUNT|EVENT-BASED COUNT|SMART-SHOT COUNT")>
    <InlineData("bbiTemperaturesPressuresGraph", "Temperature and Surface Pressure vs. Time", "TEMPERATURE (Celsius)|PRESSURE (kPag)|MANUALLY ENTERED PRESSURE")>
    <InlineData("bbiPressuresReturnTimesGraph", "Surface Pressure and Return Time vs. Time", "PRESSURE (kPag)|MANUALLY ENTERED PRESSURE|RETURN TIME (seconds)")>
    <InlineData("bbiPressuresFluidDepthsGraph", "Surface Pressure and Fluid Depth vs. Time", "PRESSURE (kPag)|MANUALLY ENTERED PRESSURE|FIXED CALLIPER COUNT|ROLLING CALLIPER COUNT|ACOUSTIC VELOCITY COUNT|MANUALLY ENTERED COUNT|PEAK-BASED COUNT|EVENT-BASED COUNT|SMART-SHOT COUNT")>
    <InlineData("bbiReturnTimesDepthsGraph", "Return Time and Fluid Depth vs. Time", "RETURN TIME (seconds)|FIXED CALLIPER COUNT|ROLLING CALLIPER COUNT|ACOUSTIC VELOCITY COUNT|MANUALLY ENTERED COUNT|PEAK-BASED COUNT|EVENT-BASED COUNT|SMART-SHOT COUNT")>
    <InlineData("bbiAcousticVelocityGraph", "Acoustic Velocity and Fluid Depth vs. Time", "AV:FIXED CALLIPER COUNT|FIXED CALLIPER COUNT")>
    <InlineData("bbiAEventMarkersGraph", "Event Location and Fluid Depth vs. Time", "|RETURN TIME (seconds)|FIXED CALLIPER COUNT|ROLLING CALLIPER COUNT|ACOUSTIC VELOCITY COUNT|MANUALLY ENTERED COUNT|PEAK-BASED COUNT||SMART-SHOT COUNT")>
    Public Sub GraphPlotsTheSelectedShots(ByVal item As String, ByVal title As String, ByVal series As String)
        Dim folder As String = Nothing
        ' Each "|"-separated entry stands for one chart series by position. "" keeps a slot for a
        ' series the test does not check, so the AEventMarkers case yields nine entries, two of
        ' them empty.
        Dim columns() As String = series.Split("|"c)
        Dim shownTitle As String = Nothing, seriesCount As Integer = -1
        Dim plotted As New List(Of Double()), expected As New List(Of Double())
        Dim hours() As Double = Nothing
        Dim pixels As New List(Of Drawing.Point()), onChart As Drawing.Rectangle, panelShown As Boolean = False
        Dim main As dxfrmStartup = Nothing
        Using d As New DialogDriver(Sub(f)
                                        If TypeOf f Is dxfrmGraph Then
                                            Dim g = CType(f, dxfrmGraph)
                                            Try
                                                Dim chart = g.cfxGraph
                                                ' The chart is refreshed first so its axes are laid
                                                ' out before values are turned into pixels.
                                                chart.Refresh()
                                                onChart = chart.ClientRectangle
                                                Dim rows = SelectedRows(main)
                                                shownTitle = g.cfxGraph.Titles(0).Text
                                                seriesCount = g.cfxGraph.Data.Series
                                                ' X values are read from the first non-empty series
                                                ' and become the hours checked at the end. Reading
                                                ' series 0 when it is an unchecked slot could
                                                ' differ.
                                                hours = Enumerable.Range(0, g.cfxGraph.Data.Points).Select(Function(p) g.cfxGraph.Data.X(Array.FindIndex(columns, Function(c) c <> ""), p)).ToArray()
                                                For s As Integer = 0 To columns.Length - 1
                                                    ' si fixes the series index used inside the lambdas.
                                                    ' plotted, pixels and expected grow only for
                                                    ' non-empty entries, so their k-th item belongs to
                                                    ' the k-th non-empty column.
                                                    Dim col As String = columns(s), si As Integer = s
                                                    If col = "" Then Continue For
                                                    plotted.Add(Enumerable.Range(0, g.cfxGraph.Data.Points).Select(Function(p) g.cfxGraph.Data.Y(si, p)).ToArray())
                                                    ' Pixels use the series' own Y axis when it has one
                                                    ' and the chart's main Y axis otherwise. Otherwise
                                                    ' points of a second axis would be placed on the
                                                    ' wrong scale.
                                                    Dim ay = If(chart.Series(si).AxisY, chart.AxisY)
                                                    pixels.Add(Enumerable.Range(0, chart.Data.Points).Select(Function(p) New Drawing.Point(chart.AxisX.ValueToPixel(chart.Data.X(si, p)), ay.ValueToPixel(chart.Data.Y(si, p)))).ToArray())
                                                    If col.StartsWith("AV:") Then
                                                        ' For "AV:" the expected value is the count divided
                                                        ' by half the return time, and 0.0 when the return
                                                        ' time is not positive. For example, a count of 80
                                                        ' with a return time of 4 s gives 80 / 2 = 40.
                                                        expected.Add(rows.Select(Function(r) If(CDbl(r("RETURN TIME (seconds)")) > 0, CDbl(r(col.Substring(3))) / (CDbl(r("RETURN TIME (seconds)")) / 2), 0.0)).ToArray())
                                                    Else
                                                        ' The expected values follow SelectedRows order, so
                                                        ' the chart's points must be in the grid's order of
                                                        ' SELECTED rows for the comparison to pass.
                                                        expected.Add(rows.Select(Function(r) CDbl(r(col))).ToArray())
                                                    End If
                                                Next
                                                ' A click on the largest value of the first series shows that shot's info.
                                                Dim top As Drawing.Point = pixels(0)(Array.IndexOf(plotted(0), plotted(0).Max()))
                                                ' OnMouseClick is protected, so it is invoked
                                                ' through reflection to simulate a left click at the
                                                ' point's pixel. The chart then runs its own hit
                                                ' test.
                                                GetType(Control).GetMethod("OnMouseClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(chart, {New MouseEventArgs(MouseButtons.Left, 1, top.X, top.Y, 0)})
                                                panelShown = g.gcPointInfo.Visible
                                            Finally
                                                ' OK is pressed in Finally so the graph closes and
                                                ' the job returns even when reading the chart
                                                ' failed.
                                                DialogDriver.Press(f, "OK")
                                            End Try
                                        Else
                                            Answer("")(f)
                                        End If
                                    End Sub)
            main = OpenMain(folder)
            ' main.Close next raises the exit confirmation, which the shared answers accept. The
            ' handler's results are checked only after that.
            Click(main, item)
            main.Close()
            Assert.Empty(d.Errors)
            Assert.Equal(title, shownTitle)
            ' The chart must hold one series per entry in the list, skipped entries included.
            Assert.Equal(columns.Length, seriesCount)
            For s As Integer = 0 To plotted.Count - 1
                Assert.Equal(expected(s), plotted(s))
                ' Each point lies on the chart; on the (reversed) depth axes a deeper count lies lower.
                Assert.All(pixels(s), Sub(pt) Assert.True(onChart.Contains(pt), pt.ToString() & " is off the chart " & onChart.ToString()))
                ' The k-th non-empty column name is recovered to match plotted(s), because empty
                ' entries were skipped when filling it.
                Dim column As String = columns.Where(Function(col) col <> "")(s)
                ' Only plain count columns are checked, on their first two points. A larger count
                ' must give a larger pixel Y, meaning lower on screen. For example, counts 10 then
                ' 20 need pixel Y to rise, so the signs match.
                If column.EndsWith(" COUNT") AndAlso Not column.StartsWith("AV:") Then Assert.Equal(Math.Sign(plotted(s)(1) - plotted(s)(0)), Math.Sign(pixels(s)(1).Y - pixels(s)(0).Y))
            Next
            Assert.True(panelShown)
            ' Two SELECTED shots, 12 hours apart.
            Assert.Equal({0.0, 12.0}, hours.OrderBy(Function(h) h))
        End Using
    End Sub

    ' Clicking a point of the pressure graph fills the info panel; GP -> MEP and Clear MEP write the shot file.
    <Fact>
    Public Sub PressureGraphPointShowsInfoAndCopiesGaugePressureToFile()
        Dim folder As String = Nothing
        Dim info As String = Nothing, panelShown As Boolean = False
        Dim copied As Double = -1, plottedCopy As Double = -1, cleared As Double = -1
        Dim shot As String = Nothing, pressures() As Double = Nothing
        ' Both settings are written before the graph opens. The handler reads series 1 after the
        ' copy, so that second series has to be drawn.
        Global.GARLAVIO.My.Settings.Graph1_Series1_Checked = True
        Global.GARLAVIO.My.Settings.Graph1_Series2_Checked = True
        Using d As New DialogDriver(Sub(f)
                                        If TypeOf f Is dxfrmGraph Then
                                            Dim g = CType(f, dxfrmGraph)
                                            Try
                                                Dim c = g.cfxGraph
                                                c.Refresh()
                                                ' Series 0 holds the plotted pressures. The
                                                ' un-SELECTED 501 is absent, so only two values are
                                                ' expected.
                                                pressures = Enumerable.Range(0, c.Data.Points).Select(Function(p) c.Data.Y(0, p)).ToArray()
                                                ' The point of the shot of 20:00 (the second in time order).
                                                Dim x As Integer = c.AxisX.ValueToPixel(c.Data.X(0, 1)), y As Integer = c.AxisY.ValueToPixel(c.Data.Y(0, 1))
                                                GetType(Control).GetMethod("OnMouseClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(c, {New MouseEventArgs(MouseButtons.Left, 1, x, y, 0)})
                                                panelShown = g.gcPointInfo.Visible
                                                ' The three panel labels are joined with ";", giving
                                                ' for example "S2S: 502.00 kPag;20:00:00;MEP: 0.00
                                                ' kPag" for the 20:00 shot before any copy.
                                                info = g.lcPressure.Text & ";" & g.lcShotTime.Text & ";" & g.lcManuallyEnteredPressure.Text
                                                g.sbtnGPtoMEP.PerformClick()
                                                ' shot is set at the later Row call, before the
                                                ' graph button is clicked, so the path is known
                                                ' here. Reading the file back shows whether the
                                                ' button wrote to disk rather than only changing the
                                                ' screen.
                                                copied = ReadShot(shot).AnalysisInfo.ManuallyEnteredPressure
                                                plottedCopy = c.Data.Y(1, 1)
                                                ' The clear runs after the copy so that the change
                                                ' from 502 back to 0 is observed in the file.
                                                g.sbtnClearMEP.PerformClick()
                                                cleared = ReadShot(shot).AnalysisInfo.ManuallyEnteredPressure
                                            Finally
                                                DialogDriver.Press(f, "OK")
                                            End Try
                                        Else
                                            Answer("")(f)
                                        End If
                                    End Sub)
            Dim main = OpenMain(folder)
            ' The full path is the folder prefix plus the grid's FILE NAME of the 20:00 row. The
            ' handler reads this shot's analysis block after each button.
            shot = folder & CStr(Row(main, "20_00_00")("FILE NAME"))
            main.bbiPressuresGraph.PerformClick()
            main.Close()
            Assert.Empty(d.Errors)
            ' In time order; the un-SELECTED shot of 501 kPag is left out.
            Assert.Equal({500.0, 502.0}, pressures)
            Assert.True(panelShown)
            Assert.Equal("S2S: 502.00 kPag;20:00:00;MEP: 0.00 kPag", info)
            Assert.Equal(502.0, copied, 6)
            Assert.Equal(502.0, plottedCopy, 6)
            Assert.Equal(0.0, cleared)
        End Using
    End Sub

    ' On the pressure and fluid depth graph a point's PBC, EBC and SmartShot counts each go to MEC, in the shot file and the grid.
    <Fact>
    Public Sub FluidDepthGraphPointCopiesCountsToManuallyEnteredCount()
        Dim folder As String = Nothing, shot As String = Nothing
        Dim inFile As New List(Of Double), inGrid As New List(Of Double)
        Dim main As dxfrmStartup = Nothing
        Using d As New DialogDriver(Sub(f)
                                        If TypeOf f Is dxfrmGraph Then
                                            Dim g = CType(f, dxfrmGraph)
                                            Try
                                                Dim c = g.cfxGraph
                                                c.Refresh()
                                                ' The pressure point of the shot of 08:00 (each point's Tag is its grid row).
                                                Dim p As Integer = Enumerable.Range(0, c.Data.Points).First(Function(i) main.GridView1.GetDataRow(CInt(c.Points(0, i).Tag)) Is Row(main, "08_00_00"))
                                                Dim x As Integer = c.AxisX.ValueToPixel(c.Data.X(0, p)), y As Integer = c.AxisY.ValueToPixel(c.Data.Y(0, p))
                                                GetType(Control).GetMethod("OnMouseClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(c, {New MouseEventArgs(MouseButtons.Left, 1, x, y, 0)})
                                                ' The three copy buttons are pressed in order. After
                                                ' each, both the file and the grid are read, so each
                                                ' value shows which source that button copied.
                                                For Each b As DevExpress.XtraEditors.SimpleButton In {g.sbtnPBCtoMEC, g.sbtnEBCtoMEC, g.sbtnADDtoMEC}
                                                    b.PerformClick()
                                                    inFile.Add(ReadShot(shot).AnalysisInfo.ManuallyEnteredCount)
                                                    inGrid.Add(CDbl(Row(main, "08_00_00")("MANUALLY ENTERED COUNT")))
                                                Next
                                            Finally
                                                DialogDriver.Press(f, "OK")
                                            End Try
                                        Else
                                            Answer("")(f)
                                        End If
                                    End Sub)
            main = OpenMain(folder, Sub(files)
                                        ' The shot of 08:00 gets its three counts.
                                        shot = files(0)
                                        Dim s = ReadShot(shot)
                                        s.AnalysisInfo.PeakBasedCount = 71.1 : s.AnalysisInfo.EventBasedJointCount = 72.2 : s.AnalysisInfo.AutoDetectedDepthCount = 73.3
                                        ' The shot is rewritten with its analysis block included
                                        ' and the three new counts set. The main window opens
                                        ' after this and loads them.
                                        File.WriteAllBytes(shot, modBinaryFunctions.CreateBinaryFileBytesNRT(s.DeviceInfo, s.Coefficients, s.ShotHeader, s.JustShotDataBytes, s.DataSamples, True, s.AnalysisInfo, True, s.CalliperPoints))
                                    End Sub)
            main.bbiPressuresFluidDepthsGraph.PerformClick()
            main.Close()
            Assert.Empty(d.Errors)
            ' The order matters: PBC gives 71.1, EBC gives 72.2, and the SmartShot button gives
            ' 73.3, the AutoDetectedDepthCount.
            Assert.Equal({71.1, 72.2, 73.3}, inFile)
            Assert.Equal({71.1, 72.2, 73.3}, inGrid)
        End Using
    End Sub
    ' The rules these jobs rest on.

    ' With nothing SELECTED each job warns under its own title and opens nothing else.
    <Theory>
    <InlineData("bbiExportToDAT", "Export to .DAT File...")>
    <InlineData("bbiPressuresGraph", "Pressures Graph")>
    <InlineData("bbiReturnTimesGraph", "Return Times Graph")>
    <InlineData("bbiFluidDepthsGraph", "Fluid Depths Graph")>
    <InlineData("bbiTemperaturesPressuresGraph", "Temperatures and Pressures Graph")>
    <InlineData("bbiPressuresReturnTimesGraph", "Pressures and Return Times Graph")>
    <InlineData("bbiPressuresFluidDepthsGraph", "Pressures and Fluid Depths Graph")>
    <InlineData("bbiReturnTimesDepthsGraph", "Return Times and Fluid Depths Graph")>
    <InlineData("bbiAcousticVelocityGraph", "Acoustic Velocity and Fluid Depths Graph")>
    <InlineData("bbiAEventMarkersGraph", "Event Locations and Fluid Depths Graph")>
    Public Sub NothingSelectedWarnsAndOpensNothing(ByVal item As String, ByVal title As String)
        Dim folder As String = Nothing
        Dim opened As New List(Of String)
        Using d As New DialogDriver(Sub(f)
                                        ' Only graph and count-question windows are recorded. The
                                        ' warning message box is not one of them, so opened must
                                        ' stay empty.
                                        If TypeOf f Is dxfrmGraph OrElse TypeOf f Is dxfrmWhichCountAndPressure OrElse TypeOf f Is dxfrmWhichJointCount Then opened.Add(f.Text)
                                        Answer("")(f)
                                    End Sub)
            Dim main = OpenMain(folder)
            ' The remaining two SELECTED rows are cleared as well, leaving no SELECTED shot before
            ' the job starts.
            For Each r As DataRow In SelectedRows(main) : r("SELECTED") = False : Next
            Click(main, item)
            main.Close()
            ' The warning's caption must equal the job's title, which differs from the graph's own
            ' window title.
            Assert.Contains(title, d.Seen)
            Assert.Empty(opened)
            Assert.Empty(d.Errors)
        End Using
    End Sub

    ' Cancel in the first question ends the job: no file dialog, no preview, no graph.
    <Theory>
    <InlineData("bbiExportToDAT", "Which Count and Pressure?")>
    <InlineData("bbiFLSheetReport", "Which Count and Pressure?")>
    <InlineData("bbiAcousticVelocityGraph", "Which Joint Count?")>
    Public Sub CancelInTheCountQuestionEndsTheJob(ByVal item As String, ByVal question As String)
        Dim folder As String = Nothing
        Using d As New DialogDriver(Sub(f)
                                        ' Exit is confirmed, the named question is cancelled, and
                                        ' any other window except the main one is closed. A
                                        ' wrongly opened dialog therefore cannot block the test,
                                        ' and still shows up in Seen.
                                        If TypeOf f Is dxfrmConfirmExit Then
                                            DialogDriver.Press(f, "Yes, Exit")
                                        ElseIf f.Text = question Then
                                            DialogDriver.Press(f, "Cancel")
                                        ElseIf TypeOf f IsNot dxfrmStartup Then
                                            f.Close()
                                        End If
                                    End Sub)
            Dim main = OpenMain(folder)
            Click(main, item)
            main.Close()
            ' From the question onward, only it and the exit confirmation may appear. Any file
            ' dialog, preview or graph opened after Cancel would add a title here. SkipWhile drops
            ' earlier titles such as the main window's.
            Assert.Equal({question, "GARLAVIO - Confirm Exit"}, d.Seen.SkipWhile(Function(t) t <> question))
            Assert.Empty(d.Errors)
        End Using
    End Sub

    ' The .DAT file takes the pressure and count columns chosen in the question.
    <Fact>
    Public Sub ExportToDatTakesTheChosenPressureAndCount()
        Dim folder As String = Nothing
        Dim path As String = ShotFiles.NewFolder() & "aws.dat"
        Using d As New DialogDriver(Sub(f)
                                        If TypeOf f Is dxfrmWhichCountAndPressure Then
                                            Dim q = CType(f, dxfrmWhichCountAndPressure)
                                            ' Both choices are set before Answer presses OK on the
                                            ' question.
                                            q.rgPressureType.EditValue = "MANUALLY ENTERED PRESSURE"
                                            q.rgJointCountType.EditValue = "Rolling Calliper Count"
                                        End If
                                        Answer(path)(f)
                                    End Sub)
            Dim main = OpenMain(folder)
            main.bbiExportToDAT.PerformClick()
            main.Close()
            ' The same 08:00 shot gives 500.00 and 73.94 under the default choice. Here both
            ' figures are 0.00, so the line shows that the chosen manual pressure and rolling
            ' count columns were used.
            Assert.Contains("24/03/0108:00:00     0.00  1.9999     0.00 ", File.ReadAllLines(path))
            Assert.Empty(d.Errors)
        End Using
    End Sub
End Class
