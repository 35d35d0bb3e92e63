' Handles startup-form toolbar and navigation actions that graph the selected shots, run
' return-time smoothing, and open two PDF guides. The graph handler scans GridView1 for rows
' flagged SELECTED, counting them and keeping the earliest timestamp. It passes both to dxfrmGraph
' and modGraphs.DrawEventMarkerGraph, then shows the graph modally. The guide handlers build a
' path under the application's Guides folder and stop with a warning if the file is absent.
' Otherwise they pass the path and a time-derived numeric key to clsQuaveDor.DisplayDocument.
Imports QuaveDor
Imports GARLAVIO.clsDataMethods
Imports GARLAVIO.modExperiment
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars
Imports GARLAVIO.modSerialCom
Imports DevExpress.XtraGrid.Views.Grid
Imports GARLAVIO.clsLog
Imports System.Text
Imports SynthConfig
Imports GARLAVIO.modCoreUtilities
Imports GARLAVIO.modGraphs
Imports GARLAVIO.modSmoothReturnTimes
Imports DevExpress.XtraNavBar
Imports GARLAVIO.clsS2SAudioClass
Imports GARLAVIO.clsFluidDepthTable
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Base

Partial Public Class dxfrmStartup
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Class level variables used to control the datagrid form - operations, data, etc."

#End Region

#Region "Sub-Routine Pieces (will move to better locations as form is cleaned up)"
    Private Sub bbiEventMarkersGraph_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) _
        Handles bbiAEventMarkersGraph.ItemClick
        ' The first selected row seeds datStartDate, and later rows replace it only if earlier.
        ' Rows at 10:05, 09:40 and 11:00 give a count of 3 and a start of 09:40.
        Dim intSelectedShots As Integer = 0
        Dim datStartDate As DateTime = Now
        For intCounter As Integer = 0 To GridView1.DataRowCount - 1
            ' Skips non-data rows such as group rows, which have no DataRow to read.
            If GridView1.IsDataRow(intCounter) Then
                Dim drRow As DataRow = GridView1.GetDataRow(intCounter)
                If drRow("SELECTED") = True Then
                    intSelectedShots = intSelectedShots + 1
                    If intSelectedShots = 1 Then
                        datStartDate = drRow("DATE - TIME")
                    Else
                        If drRow("DATE - TIME") < datStartDate Then datStartDate = drRow("DATE - TIME")
                    End If
                End If
            End If
        Next intCounter
        ' Without a selected shot there is no start time to plot, so the graph form is never
        ' built.
        If intSelectedShots = 0 Then
            XtraMessageBox.Show("There are no Shots that are SELECTED!", _
                                "Event Locations and Fluid Depths Graph", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' The 9 matches the number of series names in the array that follows.
        Dim dxfrmAGraph As New dxfrmGraph(IsSmartShotFeatureEnabled, IsWizardFeatureEnabled, Me, GridView1, data, datStartDate, intSelectedShots, 9, _
                                          New String() {"Event Locations", "Return Times", "Fixed Calliper Counts", "Rolling Calliper Counts", _
                                                        "Acoustic Velocity Counts", "Manually Entered Counts", "Peak-Based Counts", _
                                                        "Event-Based Counts", "SmartShot Counts"}, _
                                          "Event Location and Fluid Depth vs. Time", "")
        ' The graph is drawn into the new form's chart and picture controls before the form is
        ' shown.
        modGraphs.DrawEventMarkerGraph(dxfrmAGraph.cfxGraph, GridView1, intSelectedShots, datStartDate, "Event Location and Fluid Depth vs. Time", "", "", _
                                       dxfrmAGraph.picGraph, dxfrmAGraph.imagesGraphs, dxfrmAGraph)
        ' ShowDialog blocks until the graph is closed, and a form shown this way is not disposed
        ' on close, so Dispose is called explicitly.
        dxfrmAGraph.ShowDialog(Me)
        dxfrmAGraph.Close()
        dxfrmAGraph.Dispose()
        GC.Collect()
        Me.Activate()
        Me.BringToFront()
    End Sub
#End Region

    Private Sub nbiSmoothReturnTimes_LinkPressed(ByVal sender As Object, ByVal e As NavBarLinkEventArgs) _
        Handles nbiSmoothReturnTimes.LinkPressed
        ' The startup form stays hidden while smoothing works on the shared grid and data. It is
        ' shown again once DoReturnTimeSmoothing returns.
        Me.Visible = False
        modSmoothReturnTimes.DoReturnTimeSmoothing(Me, data, GridView1, lcCurrentFolderPath.Text)
        Me.Visible = True
        Me.Activate()
        Me.BringToFront()
    End Sub

    Private Sub bbiSmartShotGuide_ItemClick(sender As Object, e As ItemClickEventArgs) Handles bbiSmartShotGuide.ItemClick
        Dim strOMName As String = My.Application.Info.DirectoryPath
        ' A separator is added only when the application folder lacks a trailing backslash, so the
        ' path never gets a doubled one.
        If strOMName.EndsWith("\") Then
            strOMName = strOMName & "Guides\"
        Else
            strOMName = strOMName & "\Guides\"
        End If
        strOMName = strOMName & "SS OM V1.pdf"
        If Not My.Computer.FileSystem.FileExists(strOMName) Then
            XtraMessageBox.Show(strOMName & " - does not exist!" & vbNewLine, "Unable to locate PDF file!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' The key adds the current year, month and day, plus the minutes elapsed since a fixed
        ' reference date, to a constant. It therefore changes every minute and is passed with the
        ' path to DisplayDocument.
        Dim KeyValue As Double
        KeyValue = 1330988.2088
        KeyValue = KeyValue + DateAndTime.Now.Year
        KeyValue = KeyValue + DateAndTime.Now.Month
        KeyValue = KeyValue + DateAndTime.Now.Day
        KeyValue = KeyValue + DateAndTime.DateDiff(DateInterval.Minute, System.Convert.ToDateTime("January 01, 2006"), DateAndTime.Now)
        Dim dlg As New clsQuaveDor
        dlg.DisplayDocument(Me, strOMName, KeyValue)
        Me.Activate()
        Me.BringToFront()
    End Sub
    Private Sub bbiDataLoggerGuide_ItemClick(sender As Object, e As ItemClickEventArgs) Handles bbiDataLoggerGuide.ItemClick
        ' Same steps as the SmartShot guide, differing only in the PDF file name.
        Dim strOMName As String = My.Application.Info.DirectoryPath
        If strOMName.EndsWith("\") Then
            strOMName = strOMName & "Guides\"
        Else
            strOMName = strOMName & "\Guides\"
        End If
        strOMName = strOMName & "DL BOSG V1.pdf"
        If Not My.Computer.FileSystem.FileExists(strOMName) Then
            XtraMessageBox.Show(strOMName & " - does not exist!" & vbNewLine, "Unable to locate PDF file!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        Dim KeyValue As Double
        KeyValue = 1330988.2088
        KeyValue = KeyValue + DateAndTime.Now.Year
        KeyValue = KeyValue + DateAndTime.Now.Month
        KeyValue = KeyValue + DateAndTime.Now.Day
        KeyValue = KeyValue + DateAndTime.DateDiff(DateInterval.Minute, System.Convert.ToDateTime("January 01, 2006"), DateAndTime.Now)
        Dim dlg As New clsQuaveDor
        dlg.DisplayDocument(Me, strOMName, KeyValue)
        Me.Activate()
        Me.BringToFront()
    End Sub
End Class
