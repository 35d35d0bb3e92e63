Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports GARLAVIO

''' <summary>
''' The print previews of a graph, of the shot viewer's strips and of the pressure compensation:
''' each opens under its own title, and its first page holds a picture.
''' </summary>
Public Class PrintPreviewTests

    ''' <summary>Opens the main window on a new folder of the three hand-made shots.</summary>
    Private Shared Function OpenMain() As dxfrmStartup
        ' Each test builds a fresh folder of shot files, so no test sees files another test made;
        ' MainWindow.OpenMain then points the shared settings at that folder and shows the window.
        Return MainWindow.OpenMain(ShotFiles.MakeFolder(ShotFiles.NewFolder()))
    End Function

    ''' <summary>Prints the preview's document to a PreviewPrintController: the count of inked pixels on each page
    ''' (and, into reach, how far to the right its ink goes, as a share of the page's width).</summary>
    Private Shared Function InkPerPage(ByVal preview As Form, ByVal reach As List(Of Double)) As Integer()
        ' The cast throws unless the form derives from PrintPreviewDialog; the page pictures come
        ' from printing its Document again here, not from the preview's own display.
        Dim doc = CType(preview, PrintPreviewDialog).Document
        ' A PreviewPrintController makes Print render every page into an image held in memory
        ' instead of sending it to a printer, and Print returns only after all pages are rendered.
        Dim pc As New PreviewPrintController()
        doc.PrintController = pc
        doc.Print()
        ' GetPreviewPageInfo yields one entry per page in order, so the returned array's length is
        ' the page count and its first element is the first page.
        Return pc.GetPreviewPageInfo().Select(Function(p)
                                                   Using bmp As New Bitmap(p.Image)
                                                       Dim n As Integer = 0, right As Integer = 0
                                                       ' Only every second row and column is read, a
                                                       ' quarter of the pixels, so counts run about a
                                                       ' quarter of the true inked area; the 1500
                                                       ' thresholds in the tests are in these sampled
                                                       ' units.
                                                       For y As Integer = 0 To bmp.Height - 1 Step 2
                                                           For x As Integer = 0 To bmp.Width - 1 Step 2
                                                               Dim c = bmp.GetPixel(x, y)
                                                               ' A pixel counts as ink when it is not fully
                                                               ' transparent and any channel is below 200, so white
                                                               ' and near-white paper is ignored: (199,255,255)
                                                               ' counts, (210,210,210) does not; right keeps the
                                                               ' largest sampled x that had ink.
                                                               If c.A > 0 AndAlso (c.R < 200 OrElse c.G < 200 OrElse c.B < 200) Then n += 1 : right = Math.Max(right, x)
                                                           Next
                                                       Next
                                                       ' Reach is the share of the width up to the last
                                                       ' ink: on a 1100-pixel page with ink last at x =
                                                       ' 1000 it is 1001/1100, about 0.91; a blank page
                                                       ' gives 1/width, not 0, and every page of every
                                                       ' preview is appended to one flat list.
                                                       reach.Add((right + 1) / bmp.Width)
                                                       Return n
                                                   End Using
                                               End Function).ToArray()
    End Function

    ''' <summary>Answers the preview (its title and ink are kept, then it is closed) and the common windows.</summary>
    Private Shared Function Answer(ByVal title As List(Of String), ByVal ink As List(Of Integer()), ByVal reach As List(Of Double), ByVal other As Action(Of Form)) As Action(Of Form)
        ' The returned handler takes each form the DialogDriver passes it and checks the preview
        ' first, then the exit confirmation and the settings prompt, leaving the main and progress
        ' windows alone and handing anything else to the test's own handler.
        Return Sub(f)
                   If TypeOf f Is DevExpress.XtraPrinting.Preview.PrintPreviewFormEx Then
                       ' The Finally closes the preview even when measuring throws, so a failed
                       ' measurement still releases the modal preview.
                       Try
                           title.Add(f.Text)
                           ink.Add(InkPerPage(f, reach))
                       Finally
                           f.Close()
                       End Try
                   ElseIf TypeOf f Is dxfrmConfirmExit Then
                       ' Closing the main window at the end of each test brings up this
                       ' confirmation; answering Yes lets main.Close complete.
                       DialogDriver.Press(f, "Yes, Exit")
                   ElseIf f.Text = "Update/Save SELECTED Settings" Then
                       DialogDriver.Press(f, "Ignore")
                   ElseIf TypeOf f Is dxfrmStartup OrElse TypeOf f Is dxfrmProgress Then
                   Else
                       ' Forms of the main window and progress types fall into the empty branch
                       ' above and are left untouched; only the remaining forms reach the test's
                       ' handler.
                       other(f)
                   End If
               End Sub
    End Function

    <Fact>
    Public Sub GraphPreviewShowsTheChartPicture()
        Dim title As New List(Of String), ink As New List(Of Integer()), reach As New List(Of Double)
        ' BeginInvoke queues the preview click and the OK on the graph window's thread to run
        ' after this handler returns, instead of running them inside it; every other form is
        ' answered with OK.
        Using d As New DialogDriver(Answer(title, ink, reach, Sub(f)
                                                            If TypeOf f Is dxfrmGraph Then
                                                                Dim g = CType(f, dxfrmGraph)
                                                                f.BeginInvoke(New Action(Sub()
                                                                                             g.sbtnPrintPreview.PerformClick()
                                                                                             DialogDriver.Press(f, "OK")
                                                                                         End Sub))
                                                            Else
                                                                DialogDriver.Press(f, "OK")
                                                            End If
                                                        End Sub))
            Dim main = OpenMain()
            ' The pressures graph button opens the dxfrmGraph handled above; its preview is
            ' measured and closed by Answer before OK closes the graph.
            main.bbiPressuresGraph.PerformClick()
            main.Close()
            ' DoEvents lets the queued clicks and the closing of the main window run before the
            ' asserts read the collected lists.
            Application.DoEvents()
            Assert.Empty(d.Errors)
            ' Exactly one preview must have opened, under this title.
            Assert.Equal({"GARLAVIO Chart"}, title)
            ' The preview must have from one to ten pages.
            Assert.InRange(ink(0).Length, 1, 10)
            ' More than 1500 sampled ink pixels on the first page, so a blank or nearly blank page
            ' fails.
            Assert.True(ink(0)(0) > 1500, "the page holds no picture: " & ink(0)(0))
            ' The chart reaches across the landscape page (its right axis and legend are not cut off).
            Assert.True(reach(0) > 0.85, "the picture ends at " & reach(0).ToString("P0") & " of the page")
        End Using
    End Sub
    <Fact>
    Public Sub ShotViewerPrintPreviewsTheStrips()
        Dim title As New List(Of String), ink As New List(Of Integer()), reach As New List(Of Double)
        ' The shot viewer's print and accept clicks are queued on its thread; the start and kick
        ' detection dialogs are run with Go!, and everything else, including the strip printing
        ' options, gets OK.
        Using d As New DialogDriver(Answer(title, ink, reach, Sub(f)
                                                            If TypeOf f Is dxfrmViewShot Then
                                                                Dim vs = CType(f, dxfrmViewShot)
                                                                f.BeginInvoke(New Action(Sub()
                                                                                             vs.bbiPrint.PerformClick()
                                                                                             vs.bbiAccept.PerformClick()
                                                                                         End Sub))
                                                            ElseIf TypeOf f Is dxfrmDetectStartOptions OrElse TypeOf f Is dxfrmDetectKickOptions Then
                                                                DialogDriver.Press(f, "Go!")
                                                            Else
                                                                DialogDriver.Press(f, "OK")
                                                            End If
                                                        End Sub))
            Dim main = OpenMain()
            Dim v = main.GridView1
            ' Focuses the first grid row whose file name contains "08_00_00"; First throws if no
            ' such shot was made, failing the test before any button is pressed.
            v.FocusedRowHandle = Enumerable.Range(0, v.DataRowCount).First(Function(i) CStr(v.GetRowCellValue(i, "FILE NAME")).Contains("08_00_00"))
            Application.DoEvents()
            main.bbiViewShotSignal.PerformClick()
            main.Close()
            Application.DoEvents()
            Assert.Empty(d.Errors)
            ' The strip printing options dialog must appear on the way to the preview; the default
            ' branch answers it with OK.
            Assert.Contains("Strip Chart Printing Options", d.Seen)
            Assert.Equal({"Strip Chart"}, title)
            Assert.InRange(ink(0).Length, 1, 10)
            Assert.True(ink(0)(0) > 1500, "the page holds no strips: " & ink(0)(0))
        End Using
    End Sub

    <Fact>
    Public Sub PressureCompensationPreviewShowsThePlot()
        Dim title As New List(Of String), ink As New List(Of Integer()), reach As New List(Of Double)
        ' The fit order lives in the shared application settings, so it is fixed before the main
        ' window opens and the smoothing dialog starts from a known value whatever an earlier test
        ' left there.
        Global.GARLAVIO.My.Settings.PressureSmoothing_FitOrder = 1
        Using d As New DialogDriver(Answer(title, ink, reach, Sub(f)
                                                            If TypeOf f Is dxfrmWhichPressure Then
                                                                ' The kPag pressure type is chosen before OK, so the
                                                                ' smoothing works on that column.
                                                                CType(f, dxfrmWhichPressure).rgPressureType.EditValue = "PRESSURE (kPag)"
                                                                DialogDriver.Press(f, "OK")
                                                            ElseIf TypeOf f Is dxfrmPressureSmoothing Then
                                                                ' Print Preview and then Cancel are queued on the
                                                                ' smoothing dialog's thread, so the preview opens
                                                                ' and is measured before the dialog is cancelled.
                                                                f.BeginInvoke(New Action(Sub()
                                                                                             DialogDriver.Press(f, "Print Preview...")
                                                                                             DialogDriver.Press(f, "Cancel")
                                                                                         End Sub))
                                                            Else
                                                                DialogDriver.Press(f, "OK")
                                                            End If
                                                        End Sub))
            Dim main = OpenMain()
            ' Every row is marked SELECTED, so the smoothing command has all three shots to work
            ' on.
            For i As Integer = 0 To main.GridView1.DataRowCount - 1
                main.GridView1.GetDataRow(i)("SELECTED") = True
            Next
            Dim item = main.nbiSmoothPressures
            ' Raises the link through reflection, as MainWindow.PressLink does, but without its
            ' check that the item is enabled.
            item.GetType().GetMethod("RaiseLinkPressed", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(item, New Object() {Nothing})
            Application.DoEvents()
            main.Close()
            Application.DoEvents()
            Assert.Empty(d.Errors)
            Assert.Equal({"Pressure Compensation for Temperature Chart"}, title)
            Assert.InRange(ink(0).Length, 1, 10)
            Assert.True(ink(0)(0) > 1500, "the page holds no plot: " & ink(0)(0))
            ' The chart reaches across the landscape page (its right axis and legend are not cut off).
            Assert.True(reach(0) > 0.85, "the picture ends at " & reach(0).ToString("P0") & " of the page")
        End Using
    End Sub

    <Fact>
    Public Sub RollingCountPrintsTheLastStripWithoutOverlap()
        ' The shot's kick is at 4.1 s, so 1 s strips with no overlap print 6 s: six strips, one more
        ' than the first page's five.
        Dim title As New List(Of String), ink As New List(Of Integer()), reach As New List(Of Double)
        ' The rolling count window's print and accept clicks are queued on its thread; the strip
        ' options are set in its dialog before OK.
        Using d As New DialogDriver(Answer(title, ink, reach, Sub(f)
                                                            If TypeOf f Is dxfrmRollingCount Then
                                                                Dim rc = CType(f, dxfrmRollingCount)
                                                                f.BeginInvoke(New Action(Sub()
                                                                                             rc.bbiPrint.PerformClick()
                                                                                             rc.bbiAccept.PerformClick()
                                                                                         End Sub))
                                                            ElseIf TypeOf f Is dxfrmStripChartPrintOptions Then
                                                                Dim o = CType(f, dxfrmStripChartPrintOptions)
                                                                ' Five strips per page, one second per strip and no
                                                                ' overlap: the six seconds to print make six strips,
                                                                ' and ceiling(6 / 5) gives the two pages asserted
                                                                ' below.
                                                                o.seditStripsPerPage.EditValue = 5D
                                                                o.seditSecondsPerStrip.EditValue = 1D
                                                                o.seditOverlapSeconds.EditValue = 0D
                                                                DialogDriver.Press(f, "OK")
                                                            Else
                                                                DialogDriver.Press(f, "OK")
                                                            End If
                                                        End Sub))
            Dim main = OpenMain()
            Dim v = main.GridView1
            v.FocusedRowHandle = Enumerable.Range(0, v.DataRowCount).First(Function(i) CStr(v.GetRowCellValue(i, "FILE NAME")).Contains("08_00_00"))
            Application.DoEvents()
            main.bbiRollingCount.PerformClick()
            main.Close()
            Application.DoEvents()
            Assert.Empty(d.Errors)
            ' A single preview under the strip chart title.
            Assert.Equal({"Strip Chart"}, title)
            ' Five strips fill the first page; the sixth starts a second.
            Assert.Equal(2, ink(0).Length)
        End Using
    End Sub
End Class
