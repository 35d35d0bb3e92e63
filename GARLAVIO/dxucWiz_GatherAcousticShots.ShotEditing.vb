' Handles the user's actions on the processed-shots page: spoken commands, grid and chart clicks,
' chart-series toggles, marker edits and choosing a download folder. Double-clicking a row in
' gvProcessedShots redraws the four charts from that row's FILE PATH through Wiz_UpdateCharts,
' then sets the confidence gauge from the same row. The three edit routines take the file path
' from cfxStartOfData.Tag, find and focus the grid row with that path, and open an edit dialog. On
' OK they redraw the charts and gauge, and the start-of-data and fluid-kick edits first run
' Wiz_PerformSmartShotCount again and write its results into the focused row. The grid, edit and
' folder handlers wrap their work in SetToBusy and SetToAvailable.
Imports MicrosoftSpeech = System.Speech
Imports ChartFX.WinForms

Partial Public Class dxucWiz_GatherAcousticShots
    Inherits DevExpress.XtraEditors.XtraUserControl

    ''' <summary>
    ''' Maps a recognized phrase to an action by exact match against the listed phrases. Colour
    ''' words change the control's background, and the measurement and mode words call the same
    ''' routines as the matching buttons. Several phrases share a case, so, for example, "count" and
    ''' "smartshot count" both reach sbtnCount_Click. A phrase that matches no case is still echoed,
    ''' but nothing else happens.
    ''' </summary>
    Private Sub reco_SpeechRecognized(sender As Object, e As MicrosoftSpeech.Recognition.SpeechRecognizedEventArgs)

        ' While boolProcessingData is True, recognized speech is dropped entirely, including the
        ' echo and the colour change.
        If boolProcessingData = True Then
            Exit Sub
        End If

        ' The echo, the highlight and RepeatVerbalCommand run before dispatch, for every
        ' recognized phrase, whether or not a case below matches it.
        RecognizedWord = e.Result.Text
        lsliWordRecognition.Text = RecognizedWord & " [Recognized]"
        lsliWordRecognition.AppearanceItemCaption.BackColor = Color.GreenYellow
        RepeatVerbalCommand()

        Select Case e.Result.Text
            Case "red"
                SetColor(System.Drawing.Color.Red)
            Case "green"
                SetColor(System.Drawing.Color.Green)
            Case "blue"
                SetColor(System.Drawing.Color.Blue)
            Case "purple"
                SetColor(System.Drawing.Color.Purple)
            Case "orange"
                SetColor(System.Drawing.Color.Orange)
            Case "pink"
                SetColor(System.Drawing.Color.Pink)
            Case "reset"
                ' "reset" goes back to DefaultBackgroundColour rather than to a fixed colour, so
                ' it undoes any of the colour commands above.
                SetColor(DefaultBackgroundColour)
            Case "pressure", "surface pressure", "current pressure"
                Call sbtnPressure_Click()
            Case "temperature", "current temperature"
                Call sbtnTemperature_Click()
            Case "smartshot count", "count"
                Call sbtnCount_Click()
            Case "return time", "time"
                Call sbtnReturnTime_Click()
            Case "acoustic velocity", "velocity"
                Call sbtnAcousticVelocity_Click()
            Case "update", "fast"
                Call sbtnUpdate_Click()
            Case "normal"
                Call sbtnNormal_Click()
            Case "audio notes", "field notes", "audio field notes"
                sbtnAudioFieldNotes_Click()
        End Select

    End Sub

    ''' <summary>
    ''' Changes only this user control's own BackColor; the grid and charts are not recoloured here.
    ''' </summary>
    Private Sub SetColor(c As Color)
        Me.BackColor = c
    End Sub

    ''' <summary>
    ''' Loads the double-clicked shot into the charts and gauge. The target row comes from the
    ''' cursor's current position, not from the row that was focused before.
    ''' </summary>
    Private Sub gvProcessedShots_DoubleClick(sender As Object, e As System.EventArgs) Handles gvProcessedShots.DoubleClick

        ' A double-click with Shift, Ctrl or Alt held is ignored, so the charts are not reloaded.
        If My.Computer.Keyboard.ShiftKeyDown Or _
            My.Computer.Keyboard.CtrlKeyDown Or _
            My.Computer.Keyboard.AltKeyDown Then
            Exit Sub
        End If

        Dim RowHandle As Integer
        Dim hi As DevExpress.XtraGrid.Views.Grid.ViewInfo.GridHitInfo

        ' Cursor.Position is in screen coordinates, so it is converted to gcProcessedShots client
        ' coordinates before CalcHitInfo tests what lies under the pointer.
        hi = gvProcessedShots.CalcHitInfo(gcProcessedShots.PointToClient(System.Windows.Forms.Cursor.Position))
        RowHandle = hi.RowHandle

        ' IsDataRow filters out hits that land on anything other than a data row, such as a header
        ' or empty space, so those double-clicks do nothing and the busy state is never entered.
        If gvProcessedShots.IsDataRow(RowHandle) = True Then
            SetToBusy()
            ' The row must be focused first, because the file path is read back with
            ' GetFocusedRowCellValue.
            gvProcessedShots.FocusedRowHandle = RowHandle

            Dim sSelectedFilePath As String = CStr(gvProcessedShots.GetFocusedRowCellValue(gvProcessedShots.Columns("FILE PATH")))

            Call Wiz_UpdateCharts(sSelectedFilePath, _
                  Me.cfxFull, Me.cfxStripChart, Me.cfxStartOfData, Me.cfxFluidKick, _
                  Me.wuibpChartDisplayOptions, Me.meditShotInfo, True)
            ' The same row handle feeds the gauge, so the gauge matches the shot that was just
            ' charted.
            UpdateShotResults(RowHandle)
            SetToAvailable()
        End If

    End Sub

    ''' <summary>
    ''' With a plain left click on the full-trace chart, the strip chart's scroll window is centred
    ''' on the clicked X value and keeps its current width. Hit types outside the listed set are
    ''' ignored.
    ''' </summary>
    Private Sub cfxFull_MouseClick(ByVal sender As System.Object, ByVal e As ChartFX.WinForms.HitTestEventArgs) Handles cfxFull.MouseClick

        If My.Computer.Keyboard.AltKeyDown = False And My.Computer.Keyboard.ShiftKeyDown = False And My.Computer.Keyboard.CtrlKeyDown = False And e.Button = System.Windows.Forms.MouseButtons.Left Then
            Dim xPosition As Double = cfxFull.AxisX.PixelToValue(e.X)
            Select Case CInt(e.HitType)
                Case 2, 3, 4, 5, 6, 7, 15
                    Dim XMin As Double
                    Dim XMax As Double
                    cfxStripChart.AxisX.GetScrollView(XMin, XMax)

                    Dim ScrolledXMin As Double
                    Dim ScrolledXMax As Double
                    ' If centring would move the left edge below zero, the window is pinned to
                    ' start at 0. Example: with a window of 10 to 30 (width 20), a click at 8
                    ' gives 8 - 10 = -2, so the window becomes 0 to 20, while a click at 50 gives
                    ' 40 to 60. Only the left edge is clamped.
                    If xPosition - ((XMax - XMin) / 2) < 0 Then
                        ScrolledXMin = 0
                        ScrolledXMax = 0 + (XMax - XMin)
                    Else
                        ScrolledXMin = xPosition - ((XMax - XMin) / 2)
                        ScrolledXMax = xPosition + ((XMax - XMin) / 2)
                    End If
                    cfxStripChart.AxisX.SetScrollView(ScrolledXMin, ScrolledXMax)
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Each caption selects a fixed series index, and the index is the same in all four charts: Raw
    ''' Signal 0, Fluid-Kick Trace 1, Auto-Gained Data 2, Collar-Filtered Data 3, Peaks Only 4,
    ''' Start-of-Data Trace 5. Checking a button shows that series in every chart at once. A caption
    ''' not listed here does nothing.
    ''' </summary>
    Private Sub wuibpChartDisplayOptions_ButtonChecked(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.Docking2010.ButtonEventArgs) Handles wuibpChartDisplayOptions.ButtonChecked

        Select Case e.Button.Properties.Caption
            Case "Raw Signal"
                Me.cfxFull.Series(0).Visible = True
                Me.cfxStripChart.Series(0).Visible = True
                Me.cfxStartOfData.Series(0).Visible = True
                Me.cfxFluidKick.Series(0).Visible = True
            Case "Fluid-Kick Trace"
                Me.cfxFull.Series(1).Visible = True
                Me.cfxStripChart.Series(1).Visible = True
                Me.cfxStartOfData.Series(1).Visible = True
                Me.cfxFluidKick.Series(1).Visible = True
            Case "Auto-Gained Data"
                Me.cfxFull.Series(2).Visible = True
                Me.cfxStripChart.Series(2).Visible = True
                Me.cfxStartOfData.Series(2).Visible = True
                Me.cfxFluidKick.Series(2).Visible = True
            Case "Collar-Filtered Data"
                Me.cfxFull.Series(3).Visible = True
                Me.cfxStripChart.Series(3).Visible = True
                Me.cfxStartOfData.Series(3).Visible = True
                Me.cfxFluidKick.Series(3).Visible = True
            Case "Peaks Only"
                Me.cfxFull.Series(4).Visible = True
                Me.cfxStripChart.Series(4).Visible = True
                Me.cfxStartOfData.Series(4).Visible = True
                Me.cfxFluidKick.Series(4).Visible = True
            Case "Start-of-Data Trace"
                Me.cfxFull.Series(5).Visible = True
                Me.cfxStripChart.Series(5).Visible = True
                Me.cfxStartOfData.Series(5).Visible = True
                Me.cfxFluidKick.Series(5).Visible = True
        End Select

    End Sub

    ''' <summary>
    ''' Mirrors ButtonChecked and hides the series instead. The two handlers must keep the same
    ''' caption-to-index map, or a toggle would show one series and hide another.
    ''' </summary>
    Private Sub wuibpChartDisplayOptions_ButtonUnchecked(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.Docking2010.ButtonEventArgs) Handles wuibpChartDisplayOptions.ButtonUnchecked

        Select Case e.Button.Properties.Caption
            Case "Raw Signal"
                Me.cfxFull.Series(0).Visible = False
                Me.cfxStripChart.Series(0).Visible = False
                Me.cfxStartOfData.Series(0).Visible = False
                Me.cfxFluidKick.Series(0).Visible = False
            Case "Fluid-Kick Trace"
                Me.cfxFull.Series(1).Visible = False
                Me.cfxStripChart.Series(1).Visible = False
                Me.cfxStartOfData.Series(1).Visible = False
                Me.cfxFluidKick.Series(1).Visible = False
            Case "Auto-Gained Data"
                Me.cfxFull.Series(2).Visible = False
                Me.cfxStripChart.Series(2).Visible = False
                Me.cfxStartOfData.Series(2).Visible = False
                Me.cfxFluidKick.Series(2).Visible = False
            Case "Collar-Filtered Data"
                Me.cfxFull.Series(3).Visible = False
                Me.cfxStripChart.Series(3).Visible = False
                Me.cfxStartOfData.Series(3).Visible = False
                Me.cfxFluidKick.Series(3).Visible = False
            Case "Peaks Only"
                Me.cfxFull.Series(4).Visible = False
                Me.cfxStripChart.Series(4).Visible = False
                Me.cfxStartOfData.Series(4).Visible = False
                Me.cfxFluidKick.Series(4).Visible = False
            Case "Start-of-Data Trace"
                Me.cfxFull.Series(5).Visible = False
                Me.cfxStripChart.Series(5).Visible = False
                Me.cfxStartOfData.Series(5).Visible = False
                Me.cfxFluidKick.Series(5).Visible = False
        End Select

    End Sub
    ''' <summary>
    ''' Sets the confidence gauge for the given row handle. The gauge value is that row's CONFIDENCE
    ''' NUMBER cell, converted to Single.
    ''' </summary>
    Private Sub UpdateShotResults(ByVal rowHandle As Integer)

        Dim dblTOF As Double
        Dim intSSCount As Double

        With gvProcessedShots
            intSSCount = CDbl(.GetRowCellValue(rowHandle, "SMART-SHOT COUNT"))
            dblTOF = CDbl(.GetRowCellValue(rowHandle, "RETURN TIME (seconds)"))

            Dim dblConfidenceLevel As Double = 0
            If dblTOF > 0 Then
                dblConfidenceLevel = (intSSCount / dblTOF) * 2
            Else
                dblConfidenceLevel = 0
            End If

            Me.ArcScaleComponentConfidenceLevel.Value = CSng(.GetRowCellValue(rowHandle, "CONFIDENCE NUMBER"))

        End With
    End Sub

    ''' <summary>
    ''' Edits the start-of-data marker of the shot shown in the charts, identified by the path held
    ''' in cfxStartOfData.Tag. The grid row with that FILE PATH is found and focused, because the
    ''' recount results below are written to the focused row.
    ''' </summary>
    Private Sub EditStartOfData()
        Dim sSelectedFilePath As String = Me.cfxStartOfData.Tag.ToString

        ' If the file no longer exists, the method stops before SetToBusy, so there is no busy
        ' state to undo.
        If My.Computer.FileSystem.FileExists(sSelectedFilePath) = False Then
            Exit Sub
        End If

        Dim iRowHandleToHighlight As Integer = 0
        Dim boolRowFound As Boolean = False
        Dim iRowCount As Integer = gvProcessedShots.DataRowCount

        ' Linear search that stops at the first data row whose FILE PATH equals the shown path, so
        ' a later row with the same path is never chosen.
        For rowHandleLoop As Int16 = 0 To iRowCount - 1
            If gvProcessedShots.IsDataRow(rowHandleLoop) = True Then
                If Me.gvProcessedShots.GetRowCellValue(rowHandleLoop, "FILE PATH") = sSelectedFilePath Then
                    gvProcessedShots.FocusedRowHandle = rowHandleLoop
                    iRowHandleToHighlight = rowHandleLoop
                    boolRowFound = True
                    Exit For
                End If
            End If
        Next
        ' With no matching row there is nowhere to store results, so the editor is not opened.
        If boolRowFound = False Then
            Exit Sub
        End If

        SetToBusy()

        'edit start of data
        Dim result As DialogResult = Wiz_EditDataStart(sSelectedFilePath, Me.gvProcessedShots, Me.fMainForm, Me.ProcessedData)
        ' Cancel leaves the grid, charts and gauge as they were. Only OK leads to a recount and a
        ' redraw.
        If result = Windows.Forms.DialogResult.OK Then

            Dim strConfidenceLevel As String = ""
            Dim intCollar_Latitude As Int32 = 0
            Dim dblCollar_Longitude As Double = 0
            Dim dblNewMarker_ReturnTime As Double = 0
            Dim dblNewMarker_ReturnTimeInMilliseconds As Double = 0
            Dim dblConfidenceNumber As Double = 0
            Dim intSmartShotCount As Double = 0
            Dim intAdHocPointGridBearing As Int32 = 0
            Dim dtmDateTime As Date = Nothing
            Dim strCustomerFileName As String = ""
            Dim dblPass1BiasCompensation As Double = 0

            ' An empty return is treated as success, and the values in the variables passed above
            ' are then written to the row. Any other return is shown as the failure message.
            strCustomerFileName = Wiz_PerformSmartShotCount(sSelectedFilePath,
                                                            intSmartShotCount, dblConfidenceNumber, strConfidenceLevel, _
                                                            intCollar_Latitude, intAdHocPointGridBearing, dblNewMarker_ReturnTime, _
                                                            dtmDateTime, dblCollar_Longitude, dblNewMarker_ReturnTimeInMilliseconds, _
                                                            dblPass1BiasCompensation, True, True)

            If strCustomerFileName.Length = 0 Then
                ' The four result columns of ProcessedData are read-only. They are unlocked only
                ' around the writes to the focused row and locked again right after, so they stay
                ' read-only outside this block.
                Me.ProcessedData.Columns("RETURN TIME (seconds)").ReadOnly = False
                Me.ProcessedData.Columns("SMART-SHOT COUNT").ReadOnly = False
                Me.ProcessedData.Columns("CONFIDENCE NUMBER").ReadOnly = False
                Me.ProcessedData.Columns("CONFIDENCE LEVEL").ReadOnly = False

                ' All four values go to the focused row, which the search above set to the edited
                ' shot.
                gvProcessedShots.SetFocusedRowCellValue(gvProcessedShots.Columns("RETURN TIME (seconds)"), dblNewMarker_ReturnTime)
                gvProcessedShots.SetFocusedRowCellValue(gvProcessedShots.Columns("SMART-SHOT COUNT"), intSmartShotCount)
                gvProcessedShots.SetFocusedRowCellValue(gvProcessedShots.Columns("CONFIDENCE NUMBER"), dblConfidenceNumber)
                gvProcessedShots.SetFocusedRowCellValue(gvProcessedShots.Columns("CONFIDENCE LEVEL"), strConfidenceLevel)

                Me.ProcessedData.Columns("RETURN TIME (seconds)").ReadOnly = True
                Me.ProcessedData.Columns("SMART-SHOT COUNT").ReadOnly = True
                Me.ProcessedData.Columns("CONFIDENCE NUMBER").ReadOnly = True
                Me.ProcessedData.Columns("CONFIDENCE LEVEL").ReadOnly = True
            Else
                DevExpress.XtraEditors.XtraMessageBox.Show(strCustomerFileName, "SmartShot re-calculation failed!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If

            ' After OK, the charts and gauge are redrawn whether or not the recount succeeded, and
            ' the gauge uses the handle found by the search.
            Call Wiz_UpdateCharts(sSelectedFilePath, _
                             Me.cfxFull, Me.cfxStripChart, Me.cfxStartOfData, Me.cfxFluidKick, _
                             Me.wuibpChartDisplayOptions, Me.meditShotInfo, True)
            Call UpdateShotResults(iRowHandleToHighlight)
        End If

        ' Reached on both the OK and Cancel paths after SetToBusy, so the busy state is cleared
        ' either way.
        SetToAvailable()

    End Sub

    ''' <summary>
    ''' Double-clicking the start-of-data chart opens the start editor. The bbiEditStart bar item
    ''' calls the same routine.
    ''' </summary>
    Private Sub cfxStartOfData_MouseDoubleClick(ByVal sender As System.Object, ByVal e As ChartFX.WinForms.HitTestEventArgs) Handles cfxStartOfData.MouseDoubleClick
        Call EditStartOfData()
    End Sub

    ''' <summary>
    ''' Follows the same steps as EditStartOfData but opens Wiz_EditFluidKick. The shot is again
    ''' taken from cfxStartOfData.Tag, so this edit targets the same shot as the other two edits.
    ''' </summary>
    Private Sub EditFluidKick()
        Dim sSelectedFilePath As String = Me.cfxStartOfData.Tag.ToString

        If My.Computer.FileSystem.FileExists(sSelectedFilePath) = False Then
            Exit Sub
        End If

        Dim iRowHandleToHighlight As Integer = 0
        Dim boolRowFound As Boolean = False
        Dim iRowCount As Integer = gvProcessedShots.DataRowCount

        For rowHandleLoop As Int16 = 0 To iRowCount - 1
            If gvProcessedShots.IsDataRow(rowHandleLoop) = True Then
                If Me.gvProcessedShots.GetRowCellValue(rowHandleLoop, "FILE PATH") = sSelectedFilePath Then
                    gvProcessedShots.FocusedRowHandle = rowHandleLoop
                    iRowHandleToHighlight = rowHandleLoop
                    boolRowFound = True
                    Exit For
                End If
            End If
        Next

        If boolRowFound = False Then
            Exit Sub
        End If

        SetToBusy()

        'edit fluid kick
        Dim result As DialogResult = Wiz_EditFluidKick(sSelectedFilePath, Me.gvProcessedShots, Me.fMainForm, Me.ProcessedData)

        ' Only OK leads to the recount and to the grid and chart updates.
        If result = Windows.Forms.DialogResult.OK Then

            Dim strConfidenceLevel As String = ""
            Dim intCollar_Latitude As Int32 = 0
            Dim dblCollar_Longitude As Double = 0
            Dim dblNewMarker_ReturnTime As Double = 0
            Dim dblNewMarker_ReturnTimeInMilliseconds As Double = 0
            Dim dblConfidenceNumber As Double = 0
            Dim intSmartShotCount As Double = 0
            Dim intAdHocPointGridBearing As Int32 = 0
            Dim dtmDateTime As Date = Nothing
            Dim strCustomerFileName As String = ""
            Dim dblPass1BiasCompensation As Double = 0

            ' Recount after the kick edit. Success and failure are handled exactly as in
            ' EditStartOfData.
            strCustomerFileName = Wiz_PerformSmartShotCount(sSelectedFilePath,
                                                            intSmartShotCount, dblConfidenceNumber, strConfidenceLevel, _
                                                            intCollar_Latitude, intAdHocPointGridBearing, dblNewMarker_ReturnTime, _
                                                            dtmDateTime, dblCollar_Longitude, dblNewMarker_ReturnTimeInMilliseconds, _
                                                            dblPass1BiasCompensation, True, True)

            If strCustomerFileName.Length = 0 Then
                Me.ProcessedData.Columns("RETURN TIME (seconds)").ReadOnly = False
                Me.ProcessedData.Columns("SMART-SHOT COUNT").ReadOnly = False
                Me.ProcessedData.Columns("CONFIDENCE NUMBER").ReadOnly = False
                Me.ProcessedData.Columns("CONFIDENCE LEVEL").ReadOnly = False

                gvProcessedShots.SetFocusedRowCellValue(gvProcessedShots.Columns("RETURN TIME (seconds)"), dblNewMarker_ReturnTime)
                gvProcessedShots.SetFocusedRowCellValue(gvProcessedShots.Columns("SMART-SHOT COUNT"), intSmartShotCount)
                gvProcessedShots.SetFocusedRowCellValue(gvProcessedShots.Columns("CONFIDENCE NUMBER"), dblConfidenceNumber)
                gvProcessedShots.SetFocusedRowCellValue(gvProcessedShots.Columns("CONFIDENCE LEVEL"), strConfidenceLevel)

                Me.ProcessedData.Columns("RETURN TIME (seconds)").ReadOnly = True
                Me.ProcessedData.Columns("SMART-SHOT COUNT").ReadOnly = True
                Me.ProcessedData.Columns("CONFIDENCE NUMBER").ReadOnly = True
                Me.ProcessedData.Columns("CONFIDENCE LEVEL").ReadOnly = True
            Else
                DevExpress.XtraEditors.XtraMessageBox.Show(strCustomerFileName, "SmartShot re-calculation failed!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If

            Call Wiz_UpdateCharts(sSelectedFilePath, _
                             Me.cfxFull, Me.cfxStripChart, Me.cfxStartOfData, Me.cfxFluidKick, _
                             Me.wuibpChartDisplayOptions, Me.meditShotInfo, True)
            Call UpdateShotResults(iRowHandleToHighlight)
        End If

        SetToAvailable()

    End Sub


    ''' <summary>
    ''' Double-clicking the fluid-kick chart opens the kick editor, as the bbiEditKick bar item
    ''' does.
    ''' </summary>
    Private Sub cfxFluidKick_MouseDoubleClick(ByVal sender As System.Object, ByVal e As ChartFX.WinForms.HitTestEventArgs) Handles cfxFluidKick.MouseDoubleClick
        Call EditFluidKick()
    End Sub

    ''' <summary>
    ''' Opens the calliper-count editor for the shot shown in the charts and passes the
    ''' IsSmartShotFeatureEnabled setting to it. Unlike the other two edits, this method does not
    ''' recount or write to the grid itself; on OK it only redraws the charts and gauge.
    ''' </summary>
    Private Sub EditRollingCalliperCount()
        Dim sSelectedFilePath As String = Me.cfxStartOfData.Tag.ToString

        If My.Computer.FileSystem.FileExists(sSelectedFilePath) = False Then
            Exit Sub
        End If

        Dim iRowHandleToHighlight As Integer = 0
        Dim boolRowFound As Boolean = False
        Dim intNumRows As Integer = gvProcessedShots.DataRowCount

        For rowHandleLoop As Int16 = 0 To intNumRows - 1
            If gvProcessedShots.IsDataRow(rowHandleLoop) = True Then
                If Me.gvProcessedShots.GetRowCellValue(rowHandleLoop, "FILE PATH") = sSelectedFilePath Then
                    gvProcessedShots.FocusedRowHandle = rowHandleLoop
                    iRowHandleToHighlight = rowHandleLoop
                    boolRowFound = True
                    Exit For
                End If
            End If
        Next

        If boolRowFound = False Then
            Exit Sub
        End If

        SetToBusy()

        ' The setting is read on each call, so a changed value applies from the next edit.
        Dim boolSmartShotFeatureEnabled As Boolean = My.Settings.IsSmartShotFeatureEnabled
        Dim result As DialogResult = Wiz_EditCalliperCount(sSelectedFilePath, Me.gvProcessedShots, Me.fMainForm, Me.ProcessedData, boolSmartShotFeatureEnabled)
        If result = Windows.Forms.DialogResult.OK Then
            Call Wiz_UpdateCharts(sSelectedFilePath, _
                                 Me.cfxFull, Me.cfxStripChart, Me.cfxStartOfData, Me.cfxFluidKick, _
                                 Me.wuibpChartDisplayOptions, Me.meditShotInfo, True)

            Call UpdateShotResults(iRowHandleToHighlight)
        End If

        SetToAvailable()

    End Sub

    ''' <summary>
    ''' Double-clicking the strip chart opens the calliper editor. The bbiEditRollingCallipers bar
    ''' item calls the same routine.
    ''' </summary>
    Private Sub cfxStripChart_MouseDoubleClick(ByVal sender As System.Object, ByVal e As ChartFX.WinForms.HitTestEventArgs) Handles cfxStripChart.MouseDoubleClick
        Call EditRollingCalliperCount()
    End Sub

    ''' <summary>
    ''' The three bar items give the same edits as double-clicking the matching charts.
    ''' </summary>
    Private Sub bbiEditKick_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiEditKick.ItemClick
        Call EditFluidKick()
    End Sub

    Private Sub bbiEditStart_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiEditStart.ItemClick
        Call EditStartOfData()
    End Sub

    Private Sub bbiEditRollingCallipers_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiEditRollingCallipers.ItemClick
        Call EditRollingCalliperCount()
    End Sub

    ''' <summary>
    ''' Leaves the page through the controller of fWiz's WindowsUIView1.
    ''' </summary>
    Private Sub bbiExitWizard_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiExitWizard.ItemClick
        Me.fWiz.WindowsUIView1.Controller.Exit()
    End Sub

    ''' <summary>
    ''' Lets the user pick the download folder. The dialog starts from the saved setting when the
    ''' label's text names an existing folder, and from DoesFolderExist("\Data\SmartShots")
    ''' otherwise. The chosen path is put in the label and its tooltip with a trailing backslash,
    ''' stored in My.Settings and saved at once.
    ''' </summary>
    Private Sub lsliSetDownloadPath_Click(sender As System.Object, e As System.EventArgs) Handles lsliSetDownloadPath.Click
        SetToBusy()

        Dim sStartingPath As String
        sStartingPath = DoesFolderExist("\Data\SmartShots")

        ' Any exception thrown during this check leaves the starting path from DoesFolderExist in
        ' place.
        Try
            If Me.lsliDownloadPath.Text.Length > 0 Then
                If My.Computer.FileSystem.DirectoryExists(Me.lsliDownloadPath.Text) Then
                    sStartingPath = My.Settings.Wiz_GatherAcousticShots_DownloadPath
                End If
            End If
        Catch ex As Exception

        End Try

        With FolderBrowserDialog1
            .SelectedPath = sStartingPath
            .Description = "Change Download File Folder Path"
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                Dim strTempPath As String = .SelectedPath

                strTempPath = .SelectedPath
                ' Example: "C:\Shots" becomes "C:\Shots\". A drive root such as "D:\" already ends
                ' with a backslash and is kept as it is.
                If strTempPath.EndsWith("\") Then
                    lsliDownloadPath.Text = strTempPath
                Else
                    lsliDownloadPath.Text = strTempPath & "\"
                End If
                lsliDownloadPath.OptionsToolTip.ToolTip = lsliDownloadPath.Text
                My.Settings.Wiz_GatherAcousticShots_DownloadPath = lsliDownloadPath.Text
                ' Save writes the new setting straight away, so it is kept across sessions.
                My.Settings.Save()
            End If
        End With
        ' The busy state is cleared whether or not a folder was chosen.
        SetToAvailable()
    End Sub

End Class
