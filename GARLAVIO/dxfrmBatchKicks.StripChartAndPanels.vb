' Lets the user mark a shot's start of data and fluid kick by clicking on the strip chart, writes
' those marks back into a shot file, and keeps the docking-panel menu items, splitter positions
' and one trace's visibility in step with the form. A click reads the keyboard modifiers and the
' marking mode, moves the SignalTrace markers, redraws them through UpdateMarkersLabelsBK and
' copies the new values into the batch grid row whose handle is held in cfxStripChart.Tag. It then
' refreshes the return-times graph and raises boolDataModified. UpdateShotDataBK is the separate
' step that saves one shot's marks to its file on disk. The panel handlers make each group of
' three check items behave as a single choice.
Imports System.Math
Imports Srs1Regression.clsRegression
Imports ChartFX.WinForms
Imports System.Runtime.InteropServices
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo

Partial Public Class dxfrmBatchKicks
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Codejock Docking Panes"
    
#Region "FluidMarker cfxStripChart"
    ''' <summary>
    ''' Handles every click on the strip chart. Alt alone pages between shots, and Ctrl in "Starts
    ''' and Kicks" mode zooms to a marker. Otherwise the mode and the hit area decide whether
    ''' DataStart or FluidKick moves. The click position is converted from pixels to seconds once,
    ''' before any branch runs.
    ''' </summary>
    Private Sub cfxStripChart_MouseClick(ByVal sender As Object, ByVal e As ChartFX.WinForms.HitTestEventArgs) Handles cfxStripChart.MouseClick
        Dim intIndex As Integer
        Dim intTemp As Integer
        Dim intEnd As Integer
        Dim sngStartTemp As Double
        Dim sngEndTemp As Double
        Dim sngCenter As Double
        Dim dblXMouseValue As Double

        Dim XAxis As ChartFX.WinForms.Axis

        Dim drBatch As DataRow
        XAxis = cfxStripChart.AxisX
        dblXMouseValue = XAxis.PixelToValue(e.X)
        ' Alt with no other modifier only pages: a left click presses the previous-shot button and
        ' a right click presses the next-shot button, and only while that button is enabled. No
        ' marker changes.
        If My.Computer.Keyboard.AltKeyDown = True And My.Computer.Keyboard.ShiftKeyDown = False And My.Computer.Keyboard.CtrlKeyDown = False Then
            If e.Button = Windows.Forms.MouseButtons.Left Then
                If bbiMovePrevious.Enabled Then bbiMovePrevious.PerformClick()
            ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
                If bbiMoveNext.Enabled Then bbiMoveNext.PerformClick()
            End If
        Else
            ' With Ctrl alone in "Starts and Kicks" mode, the click zooms instead of marking.
            ' Control still falls through to the Select below, but that case requires Ctrl to be
            ' up, so no marker is moved.
            If My.Computer.Keyboard.AltKeyDown = False And My.Computer.Keyboard.ShiftKeyDown = False And My.Computer.Keyboard.CtrlKeyDown = True Then
                If beiMarkingType.EditValue.ToString = "Starts and Kicks" Then
                    If ShotSampleRate > 0 Then
                        If e.Button = Windows.Forms.MouseButtons.Left = True And e.Button = Windows.Forms.MouseButtons.Right = False And e.Button = Windows.Forms.MouseButtons.Middle = False Then
                            ' Shows 0.75 s either side of DataStart, with DataStart divided by the
                            ' sample rate to get seconds, clamped to the 0 to 30 s range. For
                            ' example, DataStart 500 at 1000 samples/s gives a view from 0 to
                            ' 1.25. The ShotSampleRate > 0 test above keeps this division from
                            ' dividing by zero.
                            XAxis.SetScrollView(Max(0, (SignalTrace.DataStart / ShotSampleRate) - 0.75), Min(30, (SignalTrace.DataStart / ShotSampleRate) + 0.75))
                        ElseIf e.Button = Windows.Forms.MouseButtons.Left = False And e.Button = Windows.Forms.MouseButtons.Right = True And e.Button = Windows.Forms.MouseButtons.Middle = False Then
                            XAxis.SetScrollView(Max(0, (SignalTrace.FluidKick / ShotSampleRate) - 0.75), Min(30, (SignalTrace.FluidKick / ShotSampleRate) + 0.75))
                        End If
                    End If
                End If
            End If
            Select Case beiMarkingType.EditValue.ToString
                Case "Kicks"
                    ' In "Kicks" mode, only clicks on the listed hit types move the fluid kick.
                    ' The second list of hit types has an empty body, so those clicks change
                    ' nothing.
                    Select Case e.HitType
                        Case CType(2, HitType), CType(3, HitType), CType(4, HitType), CType(5, HitType), _
                         CType(6, HitType), CType(7, HitType), CType(9, HitType), CType(15, HitType)
                            ' Converts the click from seconds to a sample index and clamps it to
                            ' 0..TotalDataPoints-1. For example, 2.4567 s at 1000 samples/s gives
                            ' 2456.7, which CInt rounds to 2457.
                            SignalTrace.FluidKick = CInt(Min(Max(0, dblXMouseValue * ShotSampleRate), SignalTrace.TotalDataPoints - 1))
                            'Make a right mouse click center the fluid kick between DataStart and current FluidKick
                            If e.Button = Windows.Forms.MouseButtons.Right Then
                                ' Integer division moves the kick to the midpoint between
                                ' DataStart and the clicked point. For example, DataStart 100 and
                                ' a click at 900 give 900 - 400 = 500.
                                SignalTrace.FluidKick = SignalTrace.FluidKick - ((SignalTrace.FluidKick - SignalTrace.DataStart) \ 2)
                            End If
                            ' Captures the starting point for the backward snap searches below, so
                            ' the loops run from the chosen kick down to DataStart+1.
                            intTemp = SignalTrace.FluidKick
                            intEnd = SignalTrace.DataStart
                            ' The modifiers pick which series the kick snaps to. Ctrl+Shift uses
                            ' StartKickFilteredData, Ctrl alone uses AutoAveragedData, Shift alone
                            ' uses DataPoints, and no modifier keeps the clicked sample. Each loop
                            ' walks backward and stops at the first index whose value is zero or
                            ' whose previous sample is negative. If no index matches, FluidKick
                            ' keeps the value set above.
                            If My.Computer.Keyboard.CtrlKeyDown = True Then
                                If My.Computer.Keyboard.ShiftKeyDown = True Then
                                    For intIndex = intTemp To intEnd + 1 Step -1
                                        If SignalTrace.StartKickFilteredData(intIndex) = 0 Or SignalTrace.StartKickFilteredData(intIndex - 1) < 0 Then
                                            SignalTrace.FluidKick = intIndex
                                            Exit For
                                        End If
                                    Next
                                Else
                                    'moves fluid to the leading edge
                                    For intIndex = intTemp To intEnd + 1 Step -1
                                        If SignalTrace.AutoAveragedData(intIndex) = 0 Or SignalTrace.AutoAveragedData(intIndex - 1) < 0 Then
                                            SignalTrace.FluidKick = intIndex
                                            Exit For
                                        End If
                                    Next
                                End If
                            Else
                                If My.Computer.Keyboard.ShiftKeyDown = True Then
                                    For intIndex = intTemp To intEnd + 1 Step -1
                                        If SignalTrace.DataPoints(intIndex) = 0 Or SignalTrace.DataPoints(intIndex - 1) < 0 Then
                                            SignalTrace.FluidKick = intIndex
                                            Exit For
                                        End If
                                    Next
                                End If
                            End If
                            ' Markers are redrawn before the view is recentred and before the grid
                            ' row is updated, so the chart reflects the final snapped FluidKick.
                            UpdateMarkersLabelsBK()
                            'Present the new FluidKick centered
                            If e.Button = Windows.Forms.MouseButtons.Right Then
                                dblXMouseValue = SignalTrace.FluidKick / ShotSampleRate
                                ' GetScrollView fills sngEndTemp with the view's lower bound and
                                ' sngStartTemp with its upper bound. Their difference is the
                                ' current view width, which is kept while the view is recentred on
                                ' the kick.
                                XAxis.GetScrollView(sngEndTemp, sngStartTemp)
                                ' Recentres on the kick without going below zero. With the kick at
                                ' 3.0 s and a view of 2.0 to 4.5 (width 2.5), the new view is 1.75
                                ' to 4.25. With the kick at 0.5 s, 0.5 - 1.25 is negative, so the
                                ' view becomes 0 to 2.5.
                                If dblXMouseValue - ((sngStartTemp - sngEndTemp) / 2) < 0 Then
                                    sngCenter = 0
                                    sngEndTemp = 0 + (sngStartTemp - sngEndTemp)
                                Else
                                    sngCenter = dblXMouseValue - ((sngStartTemp - sngEndTemp) / 2)
                                    sngEndTemp = dblXMouseValue + ((sngStartTemp - sngEndTemp) / 2)
                                End If
                                XAxis.SetScrollView(sngCenter, sngEndTemp)
                            End If
                            ' cfxStripChart.Tag holds the grid row handle of the displayed shot.
                            ' The four columns are made writable only long enough to store the new
                            ' marks, the current ReturnTime and the modified flag, then locked
                            ' again.
                            If GridViewBatch.IsDataRow(CInt(cfxStripChart.Tag)) Then
                                BatchData.Columns("MODIFIED").ReadOnly = False
                                BatchData.Columns("START OF DATA").ReadOnly = False
                                BatchData.Columns("FLUID KICK").ReadOnly = False
                                BatchData.Columns("RETURN TIME").ReadOnly = False
                                drBatch = GridViewBatch.GetDataRow(CInt(cfxStripChart.Tag))
                                drBatch("MODIFIED") = True
                                drBatch("START OF DATA") = SignalTrace.DataStart
                                drBatch("FLUID KICK") = SignalTrace.FluidKick
                                drBatch("RETURN TIME") = SignalTrace.ReturnTime
                                BatchData.Columns("MODIFIED").ReadOnly = True
                                BatchData.Columns("START OF DATA").ReadOnly = True
                                BatchData.Columns("FLUID KICK").ReadOnly = True
                                BatchData.Columns("RETURN TIME").ReadOnly = True
                            End If
                            ' Redraws the return-times graph from the grid so the edited row shows
                            ' at once. The flag marks the batch as having unsaved changes.
                            UpdateReturnTimesGraph(cfxGraph, GridViewBatch)
                            boolDataModified = True
                        Case CType(8, HitType), CType(10, HitType), CType(11, HitType), CType(12, HitType), _
                         CType(13, HitType), CType(14, HitType)
                    End Select
                Case "Starts and Kicks"
                    Select Case e.HitType
                        Case CType(2, HitType), CType(3, HitType), CType(4, HitType), CType(5, HitType), _
                         CType(6, HitType), CType(7, HitType), CType(9, HitType), CType(15, HitType)
                            ' In "Starts and Kicks" mode, marking needs Shift and Ctrl both up. A
                            ' right click sets FluidKick and a left click sets DataStart, both at
                            ' the raw clicked sample with no snapping.
                            If My.Computer.Keyboard.ShiftKeyDown = False And My.Computer.Keyboard.CtrlKeyDown = False Then
                                If e.Button = Windows.Forms.MouseButtons.Right = True And e.Button = Windows.Forms.MouseButtons.Left = False And e.Button = Windows.Forms.MouseButtons.Middle = False Then
                                    SignalTrace.FluidKick = CInt(Min(Max(0, dblXMouseValue * ShotSampleRate), SignalTrace.TotalDataPoints - 1))
                                ElseIf e.Button = Windows.Forms.MouseButtons.Right = False And e.Button = Windows.Forms.MouseButtons.Left = True And e.Button = Windows.Forms.MouseButtons.Middle = False Then
                                    SignalTrace.DataStart = CInt(Min(Max(0, dblXMouseValue * ShotSampleRate), SignalTrace.TotalDataPoints - 1))
                                Else
                                    ' Middle clicks or combined buttons leave without touching
                                    ' markers, the grid or the modified flag.
                                    Exit Sub
                                End If
                                UpdateMarkersLabelsBK()
                                ' Only a right click (a FluidKick change) recentres the view. A
                                ' DataStart change leaves the view where it is.
                                If e.Button = Windows.Forms.MouseButtons.Right Then
                                    dblXMouseValue = SignalTrace.FluidKick / ShotSampleRate
                                    'Present the new FluidKick centered
                                    XAxis.GetScrollView(sngEndTemp, sngStartTemp)
                                    If dblXMouseValue - ((sngStartTemp - sngEndTemp) / 2) < 0 Then
                                        sngCenter = 0
                                        sngEndTemp = 0 + (sngStartTemp - sngEndTemp)
                                    Else
                                        sngCenter = dblXMouseValue - ((sngStartTemp - sngEndTemp) / 2)
                                        sngEndTemp = dblXMouseValue + ((sngStartTemp - sngEndTemp) / 2)
                                    End If
                                    XAxis.SetScrollView(sngCenter, sngEndTemp)
                                End If
                                ' Stores the updated marks in the grid row, using the same unlock,
                                ' write and relock order as the "Kicks" branch.
                                If GridViewBatch.IsDataRow(CInt(cfxStripChart.Tag)) Then
                                    BatchData.Columns("MODIFIED").ReadOnly = False
                                    BatchData.Columns("START OF DATA").ReadOnly = False
                                    BatchData.Columns("FLUID KICK").ReadOnly = False
                                    BatchData.Columns("RETURN TIME").ReadOnly = False
                                    drBatch = GridViewBatch.GetDataRow(CInt(cfxStripChart.Tag))
                                    drBatch("MODIFIED") = True
                                    drBatch("START OF DATA") = SignalTrace.DataStart
                                    drBatch("FLUID KICK") = SignalTrace.FluidKick
                                    drBatch("RETURN TIME") = SignalTrace.ReturnTime
                                    BatchData.Columns("MODIFIED").ReadOnly = True
                                    BatchData.Columns("START OF DATA").ReadOnly = True
                                    BatchData.Columns("FLUID KICK").ReadOnly = True
                                    BatchData.Columns("RETURN TIME").ReadOnly = True
                                End If
                                UpdateReturnTimesGraph(cfxGraph, GridViewBatch)
                                boolDataModified = True
                            End If
                    End Select
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Loads the shot file, overwrites its marking values, clears every derived analysis count and
    ''' the calliper points, and rebuilds and rewrites the whole file. It returns True only when the
    ''' rebuild and the write succeed.
    ''' </summary>
    Friend Function UpdateShotDataBK(ByVal strShotDataFilePath As String, ByVal DataStart As Integer, ByVal FluidKick As Integer, ByVal ReturnTime As Double, ByVal IncludeShot As Boolean) As Boolean
        'given the path to a shotfile, open the file, update the marking information, then write back to disk
        Dim ShotData As ShotFileInfo_type
        Dim FileBytes As Byte()
        Dim strErrorString As String
        Dim boolSuccess As Boolean

        ShotData = New ShotFileInfo_type

        strErrorString = ""

        ShotData.FileName = strShotDataFilePath
        ' IsValidFileNRT returns the file bytes and reports problems through strErrorString. The
        ' file is parsed only when bytes came back, are non-empty and no error text was set.
        FileBytes = IsValidFileNRT(ShotData.FileName, strErrorString)
        If FileBytes Is Nothing = False Then
            If FileBytes.Length > 0 And strErrorString.Length = 0 Then
                ParseFileBytes(FileBytes, ShotData, True)


                ' Only these four marking values come from the caller. Every count, score and
                ' confidence field below is reset, so any analysis stored in the file is discarded
                ' when the marks change.
                ShotData.AnalysisInfo.IncludeShot = IncludeShot
                ShotData.AnalysisInfo.DataStart = DataStart
                ShotData.AnalysisInfo.FluidKick = FluidKick
                ShotData.AnalysisInfo.ReturnTime = ReturnTime
                ShotData.AnalysisInfo.FixedCalliperCount = 0
                ShotData.AnalysisInfo.AcousticVelocityCount = 0
                ShotData.AnalysisInfo.RollingCalliperCount = 0
                ShotData.AnalysisInfo.PeakBasedCount = 0
                ShotData.AnalysisInfo.EventBasedJointCount = 0
                ShotData.AnalysisInfo.AutoDetectedDepthCount = 0
                ShotData.AnalysisInfo.AutoDetectedDepthSpacingCoverage = 0
                ShotData.AnalysisInfo.AutoDetectedDepthAverageHits = 0
                ShotData.AnalysisInfo.AutoDetectedDepthSpreadUniformity = 0
                ShotData.AnalysisInfo.AutoDetectedDepthConfidenceLevel = ""
                ShotData.CalliperPoints = New Integer() {}
                ' CalliperPoints ends as Nothing, and that is the value passed to the byte
                ' builder.
                ShotData.CalliperPoints = Nothing

                boolSuccess = True
                ' Only the rebuild and the write are inside the Try, so a failure there returns
                ' False. ParseFileBytes runs outside it. WriteAllBytes with append False replaces
                ' the file's contents.
                Try
#Disable Warning BC42016 ' Conversion from 'Double' to 'Integer' may cause loss of precision.
                    FileBytes = CreateBinaryFileBytesNRT(ShotData.DeviceInfo, ShotData.Coefficients, ShotData.ShotHeader, ShotData.JustShotDataBytes, ShotData.DataSamples, True, ShotData.AnalysisInfo, True, ShotData.CalliperPoints)
#Enable Warning BC42016 ' Conversion from 'Double' to 'Integer' may cause loss of precision.
                    My.Computer.FileSystem.WriteAllBytes(ShotData.FileName, FileBytes, False)
                Catch ex As Exception
                    boolSuccess = False
                End Try
                Return boolSuccess
            End If
            ' Reached when the bytes are empty or an error string was returned.
            Return False
        Else
            Return False
        End If
    End Function

#End Region
#Region "Option Panel Visibility"
    ''' <summary>
    ''' The three options-panel check items act as one choice: checking one unchecks the other two
    ''' and applies its docking visibility. Unchecking does nothing, so the unchecks made here fire
    ''' CheckedChanged on the other items without effect.
    ''' </summary>
    Private Sub bciShowOptionsPanel_CheckedChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bciShowOptionsPanel.CheckedChanged
        If bciShowOptionsPanel.Checked = True Then
            bciHideOptionsPanel.Checked = False
            bciAutoHideOptionsPanel.Checked = False
            dpOptions.Visibility = DevExpress.XtraBars.Docking.DockVisibility.Visible
        End If
    End Sub

    Private Sub bciHideOptionsPanel_CheckedChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bciHideOptionsPanel.CheckedChanged
        If bciHideOptionsPanel.Checked = True Then
            bciShowOptionsPanel.Checked = False
            bciAutoHideOptionsPanel.Checked = False
            dpOptions.Visibility = DevExpress.XtraBars.Docking.DockVisibility.Hidden
        End If
    End Sub

    Private Sub bciAutoHideOptionsPanel_CheckedChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bciAutoHideOptionsPanel.CheckedChanged
        If bciAutoHideOptionsPanel.Checked = True Then
            bciShowOptionsPanel.Checked = False
            bciHideOptionsPanel.Checked = False
            dpOptions.Visibility = DevExpress.XtraBars.Docking.DockVisibility.AutoHide
        End If
    End Sub

    ''' <summary>
    ''' Keeps the menu in step when the panel's visibility changes by other means. Any state other
    ''' than Visible or Hidden checks the auto-hide item. The CheckedChanged it triggers assigns the
    ''' same visibility back.
    ''' </summary>
    Private Sub dpOptions_VisibilityChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.Docking.VisibilityChangedEventArgs) Handles dpOptions.VisibilityChanged
        Select Case dpOptions.Visibility
            Case DevExpress.XtraBars.Docking.DockVisibility.Visible
                bciShowOptionsPanel.Checked = True
            Case DevExpress.XtraBars.Docking.DockVisibility.Hidden
                bciHideOptionsPanel.Checked = True
            Case Else
                bciAutoHideOptionsPanel.Checked = True
        End Select
    End Sub

#End Region
#Region "DataGridPanel Visibility"
    ''' <summary>
    ''' The same single-choice pattern as the options panel, applied to the grid panel dpGrid.
    ''' </summary>
    Private Sub bciShowDataGridPanel_CheckedChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bciShowDataGridPanel.CheckedChanged
        If bciShowDataGridPanel.Checked = True Then
            bciHideDataGridPanel.Checked = False
            bciAutoHideDataGridPanel.Checked = False
            dpGrid.Visibility = DevExpress.XtraBars.Docking.DockVisibility.Visible
        End If
    End Sub

    Private Sub bciHideDataGridPanel_CheckedChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bciHideDataGridPanel.CheckedChanged
        If bciHideDataGridPanel.Checked = True Then
            bciShowDataGridPanel.Checked = False
            bciAutoHideDataGridPanel.Checked = False
            dpGrid.Visibility = DevExpress.XtraBars.Docking.DockVisibility.Hidden
        End If
    End Sub

    Private Sub bciAutoHideDataGridPanel_CheckedChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bciAutoHideDataGridPanel.CheckedChanged
        If bciAutoHideDataGridPanel.Checked = True Then
            bciShowDataGridPanel.Checked = False
            bciHideDataGridPanel.Checked = False
            dpGrid.Visibility = DevExpress.XtraBars.Docking.DockVisibility.AutoHide
        End If
    End Sub

    ''' <summary>
    ''' Syncs the grid-panel items from dpGrid's actual visibility, with any state other than
    ''' Visible or Hidden treated as auto-hide.
    ''' </summary>
    Private Sub dpGrid_VisibilityChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.Docking.VisibilityChangedEventArgs) Handles dpGrid.VisibilityChanged
        Select Case dpGrid.Visibility
            Case DevExpress.XtraBars.Docking.DockVisibility.Visible
                bciShowDataGridPanel.Checked = True
            Case DevExpress.XtraBars.Docking.DockVisibility.Hidden
                bciHideDataGridPanel.Checked = True
            Case Else
                bciAutoHideDataGridPanel.Checked = True
        End Select
    End Sub

#End Region

#End Region


#Region "Autopilot Routines"
    ''' <summary>
    ''' Records the splitter as a percentage of the container width. For example, a 300 px Panel1 in
    ''' a 1200 px container gives 25. Nothing is recorded while the form is narrower than its
    ''' minimum or the container is 10 px or less.
    ''' </summary>
    Private Sub SplitContainerControl1_SplitterPositionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SplitContainerControl1.SplitterPositionChanged
        If Me.Size.Width >= Me.MinimumSize.Width AndAlso SplitContainerControl1.Size.Width > 10 Then Split1_Percentage = Convert.ToDouble(SplitContainerControl1.Panel1.Size.Width) * 100 / Convert.ToDouble(SplitContainerControl1.Size.Width)
    End Sub

    ''' <summary>
    ''' Same as the first splitter but along the height, still guarded by the form's width.
    ''' </summary>
    Private Sub SplitContainerControl2_SplitterPositionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SplitContainerControl2.SplitterPositionChanged
        If Me.Size.Width >= Me.MinimumSize.Width AndAlso SplitContainerControl2.Size.Height > 10 Then
            Split2_Percentage = Convert.ToDouble(SplitContainerControl2.Panel1.Size.Height) * 100 / Convert.ToDouble(SplitContainerControl2.Size.Height)
        End If
    End Sub

    Private Sub SplitContainerControl3_SplitterPositionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SplitContainerControl3.SplitterPositionChanged
        If Me.Size.Width >= Me.MinimumSize.Width AndAlso SplitContainerControl3.Size.Height > 10 Then
            Split3_Percentage = Convert.ToDouble(SplitContainerControl3.Panel1.Size.Height) * 100 / Convert.ToDouble(SplitContainerControl3.Size.Height)
        End If
    End Sub

    ''' <summary>
    ''' Shows or hides series 3 on all three charts together, following the check box. The change is
    ''' skipped while the form is disabled.
    ''' </summary>
    Private Sub ceditStartDataTrace_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ceditStartDataTrace.CheckedChanged
        With cfxFull
            If Me.Enabled = True Then .Series.Item(3).Visible = ceditStartDataTrace.Checked
        End With

        With cfxStripChart
            If Me.Enabled = True Then .Series.Item(3).Visible = ceditStartDataTrace.Checked
        End With

        With cfxStripChartOther
            If Me.Enabled = True Then .Series.Item(3).Visible = ceditStartDataTrace.Checked
        End With

    End Sub

#End Region




End Class
