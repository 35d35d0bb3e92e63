' Shows one of nine shot-data charts in a dialog and lets the user inspect, edit and remove the
' shots behind its points. The caller passes in its grid view, the DataTable behind it and a chart
' title. The title decides which edit buttons appear, which drawing routine RedrawChart calls, and
' which block of My.Settings holds the series check-box states; dxfrmGraph_Shown restores those
' states and the OK button saves them. Each chart point's Tag is read as a grid row handle, so
' clicks, double-clicks, the three custom chart commands and the copy buttons all act on that row,
' then redraw the chart and refresh the info panel through UpdateInfo. Print preview copies the
' chart into a second Chart kept in fields, and the PrintPage handler draws from them.
Imports System.IO
Imports System.Drawing.Printing
Imports DevExpress.XtraEditors
Imports DevExpress.XtraReports.UI

Public Class dxfrmGraph

    Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' IDs of the three custom chart commands. The constructor registers commands under these IDs
    ''' and cfxGraph_UserCommand matches e.CommandId against the same values, so the three must stay
    ''' distinct from one another.
    ''' </summary>
    Private Const cstCMD_ID_UNSELECT_POINT As Short = 100                '<-- Command ID for a command/sub-command = '100'.
    Private Const cstCMD_ID_RECYCLE_POINT As Short = 200                '<-- Command ID for a command/sub-command = '200'.
    Private Const cstCMD_ID_DELETE_POINT As Short = 300                 '<-- Command ID for a command/sub-command = '300'.

    ''' <summary>
    ''' Only read on an ALT-double-click, where it is handed on to ViewRollingCallipers.
    ''' </summary>
    Private IsSmartShotFeatureEnabled As Boolean = False
    Private IsWizardFeatureEnabled As Boolean = False
    ''' <summary>
    ''' These hold references to the caller's grid view and table, not copies. Focusing rows,
    ''' setting cells, unlocking columns and deleting rows from this form all change the data the
    ''' main form shows.
    ''' </summary>
    Private gridView As DevExpress.XtraGrid.Views.Grid.GridView
    Private FluidLevelsTable As DataTable
    Private MainForm As dxfrmStartup
    ''' <summary>
    ''' StartDateTime and TotalShotsSelected are never changed here; every drawing call in
    ''' RedrawChart gets them unchanged.
    ''' </summary>
    Private StartDateTime As Date
    Private TotalShotsSelected As Integer
    ''' <summary>
    ''' Every Select Case in this form compares against this title. A title that matches none of the
    ''' cCHART_ constants leaves all edit buttons hidden, saves and restores no check states, and
    ''' makes RedrawChart do nothing.
    ''' </summary>
    Private strChartTitle As String = ""
    ''' <summary>
    ''' Kept only for the AVFDvT drawing call, the one drawing routine that takes this extra
    ''' argument.
    ''' </summary>
    Private strJointCountType As String = ""


    ''' <summary>
    ''' SeriesViewLabels must hold at least as many entries as NumSeries asks for, up to nine,
    ''' because entry k-1 labels check box k. Fewer entries make the indexing below fail. ChartTitle
    ''' must match one of the cCHART_ constants for the rest of the form to react to it.
    ''' </summary>
    Public Sub New(ByVal SmartShotFeatureEnabled As Boolean, ByVal WizardFeatureEnabled As Boolean, ByRef f As dxfrmStartup, ByRef View As DevExpress.XtraGrid.Views.Grid.GridView, ByVal Table As DataTable, ByVal Start As Date, ByVal NumShots As Integer, ByVal NumSeries As Short, ByVal SeriesViewLabels() As String, ByVal ChartTitle As String, Optional ByVal JointCountType As String = "")
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        IsSmartShotFeatureEnabled = SmartShotFeatureEnabled
        IsWizardFeatureEnabled = WizardFeatureEnabled
        MainForm = f
        gridView = View
        FluidLevelsTable = Table
        StartDateTime = Start
        TotalShotsSelected = NumShots

        strChartTitle = ChartTitle              'Save incoming string
        ' The nine tests are cumulative. For example, NumSeries = 3 reveals boxes 1 to 3, labelled
        ' SeriesViewLabels(0) to (2). Zero or a negative value reveals none, and anything above 9
        ' reveals all nine and leaves the extra labels unused.
        If NumSeries >= 1 Then
            Me.ceditViewSeries1.Visible = True
            Me.ceditViewSeries1.Text = SeriesViewLabels(0)
        End If
        If NumSeries >= 2 Then
            Me.ceditViewSeries2.Visible = True
            Me.ceditViewSeries2.Text = SeriesViewLabels(1)
        End If
        If NumSeries >= 3 Then
            Me.ceditViewSeries3.Visible = True
            Me.ceditViewSeries3.Text = SeriesViewLabels(2)
        End If
        If NumSeries >= 4 Then
            Me.ceditViewSeries4.Visible = True
            Me.ceditViewSeries4.Text = SeriesViewLabels(3)
        End If
        If NumSeries >= 5 Then
            Me.ceditViewSeries5.Visible = True
            Me.ceditViewSeries5.Text = SeriesViewLabels(4)
        End If
        If NumSeries >= 6 Then
            Me.ceditViewSeries6.Visible = True
            Me.ceditViewSeries6.Text = SeriesViewLabels(5)
        End If
        If NumSeries >= 7 Then
            Me.ceditViewSeries7.Visible = True
            Me.ceditViewSeries7.Text = SeriesViewLabels(6)
        End If
        If NumSeries >= 8 Then
            Me.ceditViewSeries8.Visible = True
            Me.ceditViewSeries8.Text = SeriesViewLabels(7)
        End If
        If NumSeries >= 9 Then
            Me.ceditViewSeries9.Visible = True
            Me.ceditViewSeries9.Text = SeriesViewLabels(8)
        End If

        ' The chart type picks the edit buttons. SPvsT, TSPvT and SPRTvT show the pressure pair.
        ' FDvsT and RTFDvT show the six count buttons. SPFDvT shows both groups, and RTvsT, AVFDvT
        ' and ELFDvT show none. Buttons not named in a case keep the visibility set in the
        ' designer.
        With My.Settings
            Select Case strChartTitle
                Case cCHART_SPvsT
                    sbtnGPtoMEP.Visible = True
                    sbtnClearMEP.Visible = True

                Case cCHART_RTvsT

                Case cCHART_FDvsT
                    sbtnRCCtoMEC.Visible = True
                    sbtnFCCtoMEC.Visible = True
                    sbtnAVCtoMEC.Visible = True
                    sbtnPBCtoMEC.Visible = True
                    sbtnEBCtoMEC.Visible = True
                    sbtnADDtoMEC.Visible = True

                Case cCHART_TSPvT
                    sbtnGPtoMEP.Visible = True
                    sbtnClearMEP.Visible = True

                Case cCHART_SPRTvT
                    sbtnGPtoMEP.Visible = True
                    sbtnClearMEP.Visible = True

                Case cCHART_SPFDvT
                    sbtnGPtoMEP.Visible = True
                    sbtnClearMEP.Visible = True
                    sbtnRCCtoMEC.Visible = True
                    sbtnFCCtoMEC.Visible = True
                    sbtnAVCtoMEC.Visible = True
                    sbtnPBCtoMEC.Visible = True
                    sbtnEBCtoMEC.Visible = True
                    sbtnADDtoMEC.Visible = True

                Case cCHART_RTFDvT
                    sbtnRCCtoMEC.Visible = True
                    sbtnFCCtoMEC.Visible = True
                    sbtnAVCtoMEC.Visible = True
                    sbtnPBCtoMEC.Visible = True
                    sbtnEBCtoMEC.Visible = True
                    sbtnADDtoMEC.Visible = True

                Case cCHART_AVFDvT

                Case cCHART_ELFDvT

            End Select
        End With

        With cfxGraph

            'ADD #1 user command ---------------------------------------------------------
            Dim index As Integer
            ' Each custom command is added under its ID and given an image appended to the chart's
            ' command image list; AppendImage returns the index that the command then uses. Each
            ' is styled as a button and listed under the chart's main menu. Choosing one raises
            ' cfxGraph_UserCommand with that ID.
            Dim cmds As ChartFX.WinForms.CommandCollection = .Commands

            cmds.Add(New ChartFX.WinForms.Command(cstCMD_ID_UNSELECT_POINT))
            index = cmds.AppendImage(images16x16.Images("unselect_row"))        '<-- Was: images(8)
            cmds.Item(cstCMD_ID_UNSELECT_POINT).ImageIndex = index
            cmds.Item(cstCMD_ID_UNSELECT_POINT).Style = ChartFX.WinForms.CommandStyles.Button
            cmds.Item(cstCMD_ID_UNSELECT_POINT).Text = "Un-SELECT Point"
            cmds.Item(cstCMD_ID_UNSELECT_POINT).Enabled = True
            cmds.Item(cstCMD_ID_UNSELECT_POINT).Checked = True
            ' Adding the ID to the main menu's SubCommands is what makes the command reachable
            ' from the chart; without it the command exists in the collection but is never shown.
            .Commands.Item(ChartFX.WinForms.CommandId.MainMenu).SubCommands.Add(cstCMD_ID_UNSELECT_POINT)

            cmds.Add(New ChartFX.WinForms.Command(cstCMD_ID_RECYCLE_POINT))
            index = cmds.AppendImage(images16x16.Images("recycle_bin"))            '<-- Was: images(6)
            cmds.Item(cstCMD_ID_RECYCLE_POINT).ImageIndex = index
            cmds.Item(cstCMD_ID_RECYCLE_POINT).Style = ChartFX.WinForms.CommandStyles.Button
            cmds.Item(cstCMD_ID_RECYCLE_POINT).Text = "Send corresponding shot file to Recycle Bin"
            cmds.Item(cstCMD_ID_RECYCLE_POINT).Enabled = True
            cmds.Item(cstCMD_ID_RECYCLE_POINT).Checked = True
            .Commands.Item(ChartFX.WinForms.CommandId.MainMenu).SubCommands.Add(cstCMD_ID_RECYCLE_POINT)

            cmds.Add(New ChartFX.WinForms.Command(cstCMD_ID_DELETE_POINT))
            index = cmds.AppendImage(images16x16.Images("erase_row"))               '<-- Was: images(7)
            cmds.Item(cstCMD_ID_DELETE_POINT).ImageIndex = index
            cmds.Item(cstCMD_ID_DELETE_POINT).Style = ChartFX.WinForms.CommandStyles.Button
            cmds.Item(cstCMD_ID_DELETE_POINT).Text = "Erase corresponding shot file PERMANENTLY"
            cmds.Item(cstCMD_ID_DELETE_POINT).Enabled = True
            cmds.Item(cstCMD_ID_DELETE_POINT).Checked = True
            .Commands.Item(ChartFX.WinForms.CommandId.MainMenu).SubCommands.Add(cstCMD_ID_DELETE_POINT)

            '-----------------------------------------------------------------------------

        End With

        ' Stored last, after the chart commands are set up; RedrawChart reads it only for the
        ' AVFDvT chart.
        strJointCountType = JointCountType
    End Sub

    ''' <summary>
    ''' Sets landscape on the chart control's own printer settings. The print preview button builds
    ''' a separate PrintDocument with its own landscape setting, so this setting does not reach that
    ''' preview.
    ''' </summary>
    Private Sub dxfrmGraph_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        'Print the chart in landscape orientation
        cfxGraph.Printer.Orientation = ChartFX.WinForms.PageOrientation.Landscape
    End Sub

    ''' <summary>
    ''' Copies all nine check states into the settings block for the current chart, in the same
    ''' mapping that dxfrmGraph_Shown reads: SPvsT uses Graph1, RTvsT Graph2, FDvsT Graph3, TSPvT
    ''' Graph4, SPRTvT Graph5, SPFDvT Graph6, RTFDvT Graph7, AVFDvT Graph8 and ELFDvT Graph9. Hidden
    ''' boxes are saved too, and they keep whatever Shown loaded into them.
    ''' </summary>
    Private Sub sbtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnOK.Click
        '---------------------------------------------------------------------------------------------------------------
        'Save the User's view state on this form when they close it
        With My.Settings
            Select Case strChartTitle
                Case cCHART_SPvsT
                    .Graph1_Series1_Checked = Me.ceditViewSeries1.Checked
                    .Graph1_Series2_Checked = Me.ceditViewSeries2.Checked
                    .Graph1_Series3_Checked = Me.ceditViewSeries3.Checked
                    .Graph1_Series4_Checked = Me.ceditViewSeries4.Checked
                    .Graph1_Series5_Checked = Me.ceditViewSeries5.Checked
                    .Graph1_Series6_Checked = Me.ceditViewSeries6.Checked
                    .Graph1_Series7_Checked = Me.ceditViewSeries7.Checked
                    .Graph1_Series8_Checked = Me.ceditViewSeries8.Checked
                    .Graph1_Series9_Checked = Me.ceditViewSeries9.Checked

                Case cCHART_RTvsT
                    .Graph2_Series1_Checked = Me.ceditViewSeries1.Checked
                    .Graph2_Series2_Checked = Me.ceditViewSeries2.Checked
                    .Graph2_Series3_Checked = Me.ceditViewSeries3.Checked
                    .Graph2_Series4_Checked = Me.ceditViewSeries4.Checked
                    .Graph2_Series5_Checked = Me.ceditViewSeries5.Checked
                    .Graph2_Series6_Checked = Me.ceditViewSeries6.Checked
                    .Graph2_Series7_Checked = Me.ceditViewSeries7.Checked
                    .Graph2_Series8_Checked = Me.ceditViewSeries8.Checked
                    .Graph2_Series9_Checked = Me.ceditViewSeries9.Checked

                Case cCHART_FDvsT
                    .Graph3_Series1_Checked = Me.ceditViewSeries1.Checked
                    .Graph3_Series2_Checked = Me.ceditViewSeries2.Checked
                    .Graph3_Series3_Checked = Me.ceditViewSeries3.Checked
                    .Graph3_Series4_Checked = Me.ceditViewSeries4.Checked
                    .Graph3_Series5_Checked = Me.ceditViewSeries5.Checked
                    .Graph3_Series6_Checked = Me.ceditViewSeries6.Checked
                    .Graph3_Series7_Checked = Me.ceditViewSeries7.Checked
                    .Graph3_Series8_Checked = Me.ceditViewSeries8.Checked
                    .Graph3_Series9_Checked = Me.ceditViewSeries9.Checked

                Case cCHART_TSPvT
                    .Graph4_Series1_Checked = Me.ceditViewSeries1.Checked
                    .Graph4_Series2_Checked = Me.ceditViewSeries2.Checked
                    .Graph4_Series3_Checked = Me.ceditViewSeries3.Checked
                    .Graph4_Series4_Checked = Me.ceditViewSeries4.Checked
                    .Graph4_Series5_Checked = Me.ceditViewSeries5.Checked
                    .Graph4_Series6_Checked = Me.ceditViewSeries6.Checked
                    .Graph4_Series7_Checked = Me.ceditViewSeries7.Checked
                    .Graph4_Series8_Checked = Me.ceditViewSeries8.Checked
                    .Graph4_Series9_Checked = Me.ceditViewSeries9.Checked

                Case cCHART_SPRTvT
                    .Graph5_Series1_Checked = Me.ceditViewSeries1.Checked
                    .Graph5_Series2_Checked = Me.ceditViewSeries2.Checked
                    .Graph5_Series3_Checked = Me.ceditViewSeries3.Checked
                    .Graph5_Series4_Checked = Me.ceditViewSeries4.Checked
                    .Graph5_Series5_Checked = Me.ceditViewSeries5.Checked
                    .Graph5_Series6_Checked = Me.ceditViewSeries6.Checked
                    .Graph5_Series7_Checked = Me.ceditViewSeries7.Checked
                    .Graph5_Series8_Checked = Me.ceditViewSeries8.Checked
                    .Graph5_Series9_Checked = Me.ceditViewSeries9.Checked

                Case cCHART_SPFDvT
                    .Graph6_Series1_Checked = Me.ceditViewSeries1.Checked
                    .Graph6_Series2_Checked = Me.ceditViewSeries2.Checked
                    .Graph6_Series3_Checked = Me.ceditViewSeries3.Checked
                    .Graph6_Series4_Checked = Me.ceditViewSeries4.Checked
                    .Graph6_Series5_Checked = Me.ceditViewSeries5.Checked
                    .Graph6_Series6_Checked = Me.ceditViewSeries6.Checked
                    .Graph6_Series7_Checked = Me.ceditViewSeries7.Checked
                    .Graph6_Series8_Checked = Me.ceditViewSeries8.Checked
                    .Graph6_Series9_Checked = Me.ceditViewSeries9.Checked

                Case cCHART_RTFDvT
                    .Graph7_Series1_Checked = Me.ceditViewSeries1.Checked
                    .Graph7_Series2_Checked = Me.ceditViewSeries2.Checked
                    .Graph7_Series3_Checked = Me.ceditViewSeries3.Checked
                    .Graph7_Series4_Checked = Me.ceditViewSeries4.Checked
                    .Graph7_Series5_Checked = Me.ceditViewSeries5.Checked
                    .Graph7_Series6_Checked = Me.ceditViewSeries6.Checked
                    .Graph7_Series7_Checked = Me.ceditViewSeries7.Checked
                    .Graph7_Series8_Checked = Me.ceditViewSeries8.Checked
                    .Graph7_Series9_Checked = Me.ceditViewSeries9.Checked

                Case cCHART_AVFDvT
                    .Graph8_Series1_Checked = Me.ceditViewSeries1.Checked
                    .Graph8_Series2_Checked = Me.ceditViewSeries2.Checked
                    .Graph8_Series3_Checked = Me.ceditViewSeries3.Checked
                    .Graph8_Series4_Checked = Me.ceditViewSeries4.Checked
                    .Graph8_Series5_Checked = Me.ceditViewSeries5.Checked
                    .Graph8_Series6_Checked = Me.ceditViewSeries6.Checked
                    .Graph8_Series7_Checked = Me.ceditViewSeries7.Checked
                    .Graph8_Series8_Checked = Me.ceditViewSeries8.Checked
                    .Graph8_Series9_Checked = Me.ceditViewSeries9.Checked

                Case cCHART_ELFDvT
                    .Graph9_Series1_Checked = Me.ceditViewSeries1.Checked
                    .Graph9_Series2_Checked = Me.ceditViewSeries2.Checked
                    .Graph9_Series3_Checked = Me.ceditViewSeries3.Checked
                    .Graph9_Series4_Checked = Me.ceditViewSeries4.Checked
                    .Graph9_Series5_Checked = Me.ceditViewSeries5.Checked
                    .Graph9_Series6_Checked = Me.ceditViewSeries6.Checked
                    .Graph9_Series7_Checked = Me.ceditViewSeries7.Checked
                    .Graph9_Series8_Checked = Me.ceditViewSeries8.Checked
                    .Graph9_Series9_Checked = Me.ceditViewSeries9.Checked
            End Select
            ' Persists the user-scoped settings, so the next time a graph of the same type opens
            ' its Shown handler restores these states.
            .Save()
        End With
        '---------------------------------------------------------------------------------------------------------------

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        ' Hides rather than closes, so the form is not disposed here and the caller can still read
        ' DialogResult and decide the form's fate.
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Modifier keys only matter on the SPvsT chart. There, SHIFT alone or CTRL alone rewrites the
    ''' clicked row's manually entered pressure, redraws the chart and shows the row. Every other
    ''' case only shows the point's info. For example, SHIFT and CTRL held together match neither
    ''' branch, so that click just updates the info panel.
    ''' </summary>
    Private Sub cfxGraph_MouseClick(ByVal sender As Object, ByVal e As ChartFX.WinForms.HitTestEventArgs) Handles cfxGraph.MouseClick

        'Pressure Graph only:
        If strChartTitle = cCHART_SPvsT And Not _
                My.Computer.Keyboard.AltKeyDown And My.Computer.Keyboard.ShiftKeyDown And Not My.Computer.Keyboard.CtrlKeyDown Then
            'The ALT key is NOT down, the SHIFT key is down and the CTRL key is NOT down.
            Select Case e.HitType
                Case ChartFX.WinForms.HitType.Point
                    ' The point's Tag is treated as the grid row handle of the shot it plots. An
                    ' untagged point has a Nothing Tag, which Convert.ToInt32 turns into 0, so it
                    ' maps to row handle 0.
                    Dim I As Integer = Convert.ToInt32(cfxGraph.Points(e.Series, e.Point).Tag)
                    gridView.FocusedRowHandle = I
                    ' Focus is moved to the row first because the routine receives the whole grid
                    ' view. SHIFT passes False, while the CTRL branch passes True, the same flag
                    ' the Clear button uses.
                    CopyToManualPressure_SingleRow(gridView, MainForm.lcCurrentFolderPath.Text, MainForm, FluidLevelsTable, False)

                    'Redraw the chart now (due to the SHIFT-click):
                    RedrawChart()
                    UpdateInfo(I)
            End Select

        ElseIf strChartTitle = cCHART_SPvsT And Not _
                My.Computer.Keyboard.AltKeyDown And Not My.Computer.Keyboard.ShiftKeyDown And My.Computer.Keyboard.CtrlKeyDown Then
            'The ALT key is NOT down, the SHIFT key is NOT down and the CTRL key is down.
            Select Case e.HitType
                Case ChartFX.WinForms.HitType.Point
                    Dim I As Integer = Convert.ToInt32(cfxGraph.Points(e.Series, e.Point).Tag)
                    gridView.FocusedRowHandle = I
                    CopyToManualPressure_SingleRow(gridView, MainForm.lcCurrentFolderPath.Text, MainForm, FluidLevelsTable, True)

                    'Redraw the chart now (due to the CTRL-click):
                    RedrawChart()
                    UpdateInfo(I)
            End Select

        Else
            Select Case e.HitType
                Case ChartFX.WinForms.HitType.Point
                    Dim I As Integer = Convert.ToInt32(cfxGraph.Points(e.Series, e.Point).Tag)
                    UpdateInfo(I)

                ' Clicking anywhere other than a point hides the panel. gcPointInfo.Tag is not
                ' cleared, so the edit buttons still act on the last row shown.
                Case Else
                    gcPointInfo.Visible = False

            End Select
        End If

    End Sub

    ''' <summary>
    ''' Every double-click on a point first shows its info and focuses its grid row. The modifier
    ''' keys then pick the action: SHIFT or CTRL adds nothing more, ALT opens rolling calliper
    ''' counting, and no modifier opens the shot's signal view. The chart is redrawn only when the
    ''' dialog that was opened returns OK.
    ''' </summary>
    Private Sub cfxGraph_MouseDoubleClick(ByVal sender As Object, ByVal e As ChartFX.WinForms.HitTestEventArgs) Handles cfxGraph.MouseDoubleClick

        Select Case e.HitType
            Case ChartFX.WinForms.HitType.Point
                Dim I As Integer = Convert.ToInt32(cfxGraph.Points(e.Series, e.Point).Tag)
                UpdateInfo(I)
                gridView.FocusedRowHandle = I

                If My.Computer.Keyboard.ShiftKeyDown Or My.Computer.Keyboard.CtrlKeyDown Then
                    'Do nothing!
                ElseIf My.Computer.Keyboard.AltKeyDown Then
                    Dim result As System.Windows.Forms.DialogResult
                    ' GetDataRow is only meaningful for a data row, so a group-row handle skips
                    ' the whole ALT action without any message.
                    If gridView.IsDataRow(I) Then                               'Make sure that this row is NOT a GROUP row...
                        Dim theDataRow As DataRow = gridView.GetDataRow(I)
                        ' Both markers must be set with the kick after the start of data. For
                        ' example, START OF DATA 150 and FLUID KICK 150 give 0, which shows the
                        ' warning, while a kick of 180 gives 30 and opens the counting dialog.
                        If theDataRow("FLUID KICK") - theDataRow("START OF DATA") <= 0 Then
                            XtraMessageBox.Show("Please select a START OF DATA and a FLUID KICK first!", "Perform Rolling Calliper Count", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Else
                            result = ViewRollingCallipers(gridView, MainForm, FluidLevelsTable, IsSmartShotFeatureEnabled)
                            If result = System.Windows.Forms.DialogResult.OK Then
                                'Redraw the chart now (number #3 of 3):
                                I = gridView.FocusedRowHandle
                                RedrawChart()
                                UpdateInfo(I)
                            End If
                        End If
                    End If

                Else                                        'View Shot...
                    '----DISPLAY SIGNALS for a SELECTED SHOT--------------
                    'This function is in the modViewSignals module...
                    Dim result As System.Windows.Forms.DialogResult
                    ' The grid arrives with the clicked row already focused by the code at the top
                    ' of this handler, and that is the row this view opens on.
                    result = DisplaySelectedShot(gridView, MainForm, FluidLevelsTable)

                    If result = System.Windows.Forms.DialogResult.OK Then
                        'Redraw the chart now (number #3 of 3):
                        I = gridView.FocusedRowHandle
                        ' The row handle is re-read here as in the ALT branch, so a dialog that
                        ' moved the grid focus leaves the panel on the newly focused row.
                        RedrawChart()
                        UpdateInfo(I)
                    End If
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Rebuilds the chart from the grid for the current chart type. The first title's current text
    ''' is passed back in, so the chart needs at least one title, and a redraw keeps whatever title
    ''' it already shows. The two empty strings and the image list are passed the same way to every
    ''' routine. Only the AVFDvT routine also receives strJointCountType.
    ''' </summary>
    Private Sub RedrawChart()
        '(1) Create the pressure chart with data from the grid
        Select Case strChartTitle
            Case cCHART_SPvsT
                DrawPressureGraph(cfxGraph, gridView, TotalShotsSelected, StartDateTime, cfxGraph.Titles.Item(0).Text, "", "", picGraph, imagesGraphs, Me)

            Case cCHART_RTvsT
                DrawReturnTimesGraph(cfxGraph, gridView, TotalShotsSelected, StartDateTime, cfxGraph.Titles.Item(0).Text, "", "", picGraph, imagesGraphs, Me)

            Case cCHART_FDvsT
                DrawFluidDepthsGraph(cfxGraph, gridView, TotalShotsSelected, StartDateTime, cfxGraph.Titles.Item(0).Text, "", "", picGraph, imagesGraphs, Me)

            Case cCHART_SPRTvT
                DrawPressuresAndReturnTimesGraph(cfxGraph, gridView, TotalShotsSelected, StartDateTime, cfxGraph.Titles.Item(0).Text, "", "", picGraph, imagesGraphs, Me)

            Case cCHART_SPFDvT
                DrawPressuresAndFluidDepthsGraph(cfxGraph, gridView, TotalShotsSelected, StartDateTime, cfxGraph.Titles.Item(0).Text, "", "", picGraph, imagesGraphs, Me)

            Case cCHART_RTFDvT
                DrawReturnTimesAndFluidDepthsGraph(cfxGraph, gridView, TotalShotsSelected, StartDateTime, cfxGraph.Titles.Item(0).Text, "", "", picGraph, imagesGraphs, Me)

            Case cCHART_TSPvT
                DrawTemperaturesAndPressuresGraph(cfxGraph, gridView, TotalShotsSelected, StartDateTime, cfxGraph.Titles.Item(0).Text, "", "", picGraph, imagesGraphs, Me)

            Case cCHART_AVFDvT
                DrawAcousticVelocitiesAndFluidDepthsGraph(cfxGraph, gridView, TotalShotsSelected, StartDateTime, cfxGraph.Titles.Item(0).Text, "", "", picGraph, imagesGraphs, Me, strJointCountType)

            Case cCHART_ELFDvT
                DrawEventMarkerGraph(cfxGraph, gridView, TotalShotsSelected, StartDateTime, cfxGraph.Titles.Item(0).Text, "", "", picGraph, imagesGraphs, Me)

        End Select
    End Sub

    ''' <summary>
    ''' i must be the handle of a data row, because every line below indexes the row GetDataRow
    ''' returns. U.W.I. and NOTES go through CStr, so they need non-null values. The formatted
    ''' columns go through String.Format, where a DBNull cell shows as empty text between the label
    ''' and the unit.
    ''' </summary>
    Private Sub UpdateInfo(ByVal i As Integer)
        Dim theDataRow As DataRow = gridView.GetDataRow(i)

        lcUWI.Text = CStr(theDataRow("U.W.I."))
        lcShotDate.Text = String.Format("{0:yyyy-MMM-dd}", theDataRow("DATE - TIME"))
        lcShotTime.Text = String.Format("{0:HH:mm:ss}", theDataRow("DATE - TIME"))
        ' Pressures show thousands separators and two decimals. For example, 1234.5 becomes "S2S:
        ' 1,234.50 kPag", and 0 becomes "S2S: 0.00 kPag".
        lcPressure.Text = String.Format("S2S: {0:###,##0.00} kPag", theDataRow("PRESSURE (kPag)"))              'Revision made: '0.00' from '0' to preserve
        lcManuallyEnteredPressure.Text = String.Format("MEP: {0:###,##0.00} kPag", theDataRow("MANUALLY ENTERED PRESSURE"))    'MEP shows here in the Graph...
        ' Temperature keeps one decimal: 21.46 shows as "21.5 ° Celsius".
        lcTemperature.Text = String.Format("{0:0.0} ° Celsius", theDataRow("TEMPERATURE (Celsius)"))
        ' Four decimals: a return time of 1.5 shows as "RT: 1.5000 sec.".
        lcReturnTime.Text = String.Format("RT: {0:0.0000} sec.", theDataRow("RETURN TIME (seconds)"))          'Revision made: '0.0000' from '0.000' to preserve
        ' Every joint count uses three decimals: 12.3456 shows as "FCC: 12.346 jts.".
        lcFixedCalliperCount.Text = String.Format("FCC: {0:0.000} jts.", theDataRow("FIXED CALLIPER COUNT"))
        lcRollingCalliperCount.Text = String.Format("RCC: {0:0.000} jts.", theDataRow("ROLLING CALLIPER COUNT"))
        lcAcousticVelocityCount.Text = String.Format("AVC: {0:0.000} jts.", theDataRow("ACOUSTIC VELOCITY COUNT"))
        lcManuallyEnteredCount.Text = String.Format("MEC: {0:0.000} jts.", theDataRow("MANUALLY ENTERED COUNT"))
        lcPeakBasedCount.Text = String.Format("PBC: {0:0.000} jts.", theDataRow("PEAK-BASED COUNT"))
        lcEventBasedCount.Text = String.Format("EBC: {0:0.000} jts.", theDataRow("EVENT-BASED COUNT"))
        ' This label shows the SMART-SHOT COUNT column under the SSC prefix. Its tooltip lists
        ' four related columns using "0.0#", which gives one or two decimals: 87.5 shows as "87.5"
        ' and 87.25 as "87.25".
        lcADDCount.Text = String.Format("SSC: {0:0.000} jts.", theDataRow("SMART-SHOT COUNT"))
        lcADDCount.ToolTip = String.Format("Spacing Coverage = {0:0.0#} %, Average 'HITS' = {1:0.0#} %, Spread Uniformity = {2:0.0#} %, Confidence Level = {3:0.0#}", theDataRow("SPACING COVERAGE (%)"), theDataRow("AVERAGE HITS (%)"), theDataRow("SPREAD UNIFORMITY (%)"), theDataRow("CONFIDENCE LEVEL"))
        lcNotes.Text = CStr(theDataRow("NOTES"))
        ' The full notes are repeated as a tooltip so they can still be read if they don't fit the
        ' label.
        lcNotes.ToolTip = lcNotes.Text

        gcPointInfo.Visible = True
        ' Every edit button reads this Tag back with Val, so the last row shown here is the row
        ' those buttons change.
        gcPointInfo.Tag = i                             'Save selected grid row number in Tag property
    End Sub

    ''' <summary>
    ''' Check box k drives Series(k-1). The Count test skips boxes whose series the current chart
    ''' lacks, and the Me.Enabled test skips the update while the form is disabled. When both pass,
    ''' the series visibility mirrors the box and the whole chart is rebuilt through RedrawChart.
    ''' </summary>
    Private Sub ceditViewSeries1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ceditViewSeries1.CheckedChanged
        With cfxGraph
            If .Series.Count >= 1 Then
                If Me.Enabled Then          'Ensure that it is the user's click & not program...
                    .Series(0).Visible = ceditViewSeries1.Checked       'Update the Visible value to mirror our check box...
                    RedrawChart()
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Same pattern as box 1, for Series(1), which needs at least two series.
    ''' </summary>
    Private Sub ceditViewSeries2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ceditViewSeries2.CheckedChanged
        With cfxGraph
            If .Series.Count >= 2 Then
                If Me.Enabled Then          'Ensure that it is the user's click & not program...
                    .Series(1).Visible = ceditViewSeries2.Checked       'Update the Visible value to mirror our check box...
                    RedrawChart()
                End If
            End If
        End With
    End Sub

    Private Sub ceditViewSeries3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ceditViewSeries3.CheckedChanged
        With cfxGraph
            ' For example, on a chart drawn with only two series, ticking box 3 fails this test
            ' and nothing changes.
            If .Series.Count >= 3 Then
                If Me.Enabled Then          'Ensure that it is the user's click & not program...
                    .Series(2).Visible = ceditViewSeries3.Checked       'Update the Visible value to mirror our check box...
                    RedrawChart()
                End If
            End If
        End With
    End Sub

    Private Sub ceditViewSeries4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ceditViewSeries4.CheckedChanged
        With cfxGraph
            ' Same guard and redraw as the other boxes, for Series(3).
            If .Series.Count >= 4 Then
                If Me.Enabled Then          'Ensure that it is the user's click & not program...
                    .Series(3).Visible = ceditViewSeries4.Checked       'Update the Visible value to mirror our check box...
                    RedrawChart()
                End If
            End If
        End With
    End Sub

    Private Sub ceditViewSeries5_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ceditViewSeries5.CheckedChanged
        With cfxGraph
            ' Same guard and redraw as the other boxes, for Series(4).
            If .Series.Count >= 5 Then
                If Me.Enabled Then          'Ensure that it is the user's click & not program...
                    .Series(4).Visible = ceditViewSeries5.Checked       'Update the Visible value to mirror our check box...
                    RedrawChart()
                End If
            End If
        End With
    End Sub

    Private Sub ceditViewSeries6_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ceditViewSeries6.CheckedChanged
        With cfxGraph
            ' Same guard and redraw as the other boxes, for Series(5).
            If .Series.Count >= 6 Then
                If Me.Enabled Then          'Ensure that it is the user's click & not program...
                    .Series(5).Visible = ceditViewSeries6.Checked       'Update the Visible value to mirror our check box...
                    RedrawChart()
                End If
            End If
        End With
    End Sub

    Private Sub ceditViewSeries7_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ceditViewSeries7.CheckedChanged
        With cfxGraph
            ' Same guard and redraw as the other boxes, for Series(6).
            If .Series.Count >= 7 Then
                If Me.Enabled Then          'Ensure that it is the user's click & not program...
                    .Series(6).Visible = ceditViewSeries7.Checked       'Update the Visible value to mirror our check box...
                    RedrawChart()
                End If
            End If
        End With
    End Sub

    Private Sub ceditViewSeries8_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ceditViewSeries8.CheckedChanged
        With cfxGraph
            ' Same guard and redraw as the other boxes, for Series(7).
            If .Series.Count >= 8 Then
                If Me.Enabled Then          'Ensure that it is the user's click & not program...
                    .Series(7).Visible = ceditViewSeries8.Checked       'Update the Visible value to mirror our check box...
                    RedrawChart()
                End If
            End If
        End With
    End Sub

    Private Sub ceditViewSeries9_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ceditViewSeries9.CheckedChanged
        With cfxGraph
            ' The last box needs all nine series before it can change Series(8).
            If .Series.Count >= 9 Then
                If Me.Enabled Then          'Ensure that it is the user's click & not program...
                    .Series(8).Visible = ceditViewSeries9.Checked       'Update the Visible value to mirror our check box...
                    RedrawChart()
                End If
            End If
        End With
    End Sub

#Region "Printing"
    ''' <summary>
    ''' sbtnPrintPreview_Click creates these and PrintPage reads them. They are disposed once the
    ''' preview dialog returns, so PrintPage can only draw while that dialog is open.
    ''' </summary>
    Dim m_chart As ChartFX.WinForms.Chart
    Dim m_pageHeight As Integer
    Dim m_Document As System.Drawing.Printing.PrintDocument

    ''' <summary>
    ''' Called by the PrintDocument for each page. The chart is resized to the page's margin area,
    ''' and UpdateSizeNow makes it lay out at that size before Paint draws it onto the page
    ''' Graphics. HasMorePages is left at its default, False, so each print or preview run produces
    ''' a single page.
    ''' </summary>
    Private Sub PrintPage(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
        '........................Set chart size and position:.............
        m_chart.Width = ev.MarginBounds.Width
        m_chart.Height = ev.MarginBounds.Height

        m_chart.UpdateSizeNow()

        ' Save the current scroll position of the axes
        Dim axisXCurrentMin As Double = m_chart.AxisX.Min
        Dim axisXCurrentMax As Double = m_chart.AxisX.Max

        Dim axisXMin As Double, axisXMax As Double
        Dim axisYMin As Double, axisYMax As Double
        m_chart.AxisX.GetScrollView(axisXMin, axisXMax)
        m_chart.AxisY.GetScrollView(axisYMin, axisYMax)

        Dim axisYCurrentMin As Double = m_chart.AxisY.Min
        Dim axisYCurrentMax As Double = m_chart.AxisY.Max

        ' The target rectangle is exactly the margin bounds the chart was just sized to, so the
        ' drawing is not scaled a second time.
        m_chart.Paint(ev.Graphics, _
                     New Rectangle(ev.MarginBounds.Left, ev.MarginBounds.Top, _
                                   ev.MarginBounds.Width, ev.MarginBounds.Height), _
                     CType(0, ChartFX.WinForms.PaintStyles))
    End Sub

    ''' <summary>
    ''' The chart is copied, previewed and cleaned up in a fixed order. First the printer check,
    ''' then a progress form, then a binary copy of cfxGraph into m_chart, then a landscape
    ''' PrintDocument wired to PrintPage, then the report preview. Chart and document are disposed
    ''' only after the modal preview returns.
    ''' </summary>
    Private Sub sbtnPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnPrintPreview.Click
        '------Check for printer--------------------------------------------------------------------
        'I noted that if there is NO default printer (after a fresh install of Windows XP 
        '  or on a non-networked computer), that printing and/or print preview would error-out
        '  and provide a very ungraceful response to the user. 
        If PrinterSettings.InstalledPrinters.Count = 0 Then
            XtraMessageBox.Show("Unable to preview the plot because there is no default printer installed." & vbCrLf & vbCrLf & _
                            "Please make sure that there's a default printer installed before re-accessing this function." & vbCrLf & vbCrLf, _
                            "Print Preview Plot - Failed!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        '-------------------------------------------------------------------------------------------

        Dim frmProgress As New dxfrmProgress                    'Show a progress meter
        'We created a BLANK graph with axes on which we drop the pressure plots
        'to allow the user the ability to move the plots horizontically and vertically to
        'make exclusions to a lineup of date plot points. We instantiate here our BLANK axes report.
        Dim rep As xrBlankChartReport

        frmProgress.sbtnAbort.Visible = False
        frmProgress.picWait.Image = My.Resources.Hourglass
        frmProgress.lcProgressMessage.Text = "Preparing print preview..."
        frmProgress.lcSubMessage.Text = ""
        frmProgress.pbcShowProgress.Visible = False
        ' DoEvents runs both before and after Show, so the progress form is painted before the
        ' export and import below keep the UI thread busy.
        Application.DoEvents()
        frmProgress.Show(Me)
        frmProgress.Refresh()
        Application.DoEvents()

        '1) Create a blank graph for the report'S BLANK chart -------------------------------

        'a) HAve to export the graph as a stream - otherwise, windows forms
        '   behaves unexpectedly when printing right after a chart has been drawn on a form
        Dim m_stream As MemoryStream = New MemoryStream()
        ' Exporting writes the stream to its end. Position is reset to 0 so Import reads from the
        ' start; without the rewind Import would find no data.
        cfxGraph.Export(ChartFX.WinForms.FileFormat.Binary, m_stream)
        m_stream.Position = 0

        ' b) Define our 'new' Chart Control for the BLANK chart with which we create the Blank REPORT
        Me.m_chart = New ChartFX.WinForms.Chart()
        ' The imported copy gets its own border and plot margins, so preview styling never touches
        ' the on-screen cfxGraph.
        m_chart.Import(ChartFX.WinForms.FileFormat.Binary, m_stream)
        m_chart.Border = New ChartFX.WinForms.Adornments.ImageBorder(CType(10, ChartFX.WinForms.Adornments.ImageBorderType), Color.Transparent)
        m_chart.PlotAreaMargin.Top = 2
        m_chart.PlotAreaMargin.Bottom = 8
        m_chart.PlotAreaMargin.Left = 23
        m_chart.PlotAreaMargin.Right = 2
        ' UpdateSizeNow and Refresh make the copy finish its layout before the scroll views are
        ' reset and the page handler later resizes it.
        m_chart.UpdateSizeNow()
        m_chart.Refresh()

        ' Reset the axes' scroll position
        m_chart.AxisX.SetScrollView(0, 0)
        m_chart.AxisY.SetScrollView(0, 0)

        ' Using Import will add unwanted borders
        m_chart.Border.Color = Color.Transparent

        ' Print our document
        Me.m_Document = New System.Drawing.Printing.PrintDocument()
        ' Set to printing in landscape- plots are wider than they are taller
        Me.m_Document.DefaultPageSettings.Landscape = True
        ' The document name appears in print dialogs and the print queue for this job.
        Me.m_Document.DocumentName = "Chart"

        ' Attach our page print handler (gets called for each page printed)
        AddHandler Me.m_Document.PrintPage, New PrintPageEventHandler(AddressOf PrintPage)

        '2) EXECUTE THE REPORT with the empty chart report and the plot overlayed ON it. ------
        rep = New xrBlankChartReport(Me.m_Document)

        'Hide, dispose and release the progress form...
        frmProgress.Close()
        ' The progress form is closed before the preview opens, so it does not stay on screen
        ' behind the modal preview.
        frmProgress.Dispose()

        '================ REPORT Preview ==================================================================================
        rep.ShowPreviewDialog()
        ' ShowPreviewDialog is modal, so the report, document and chart are disposed only after
        ' the user closes the preview. Disposing them earlier would leave PrintPage without a
        ' chart to draw.
        rep.Dispose()

        Me.m_Document.Dispose()
        Me.m_chart.Dispose()

        GC.Collect()
    End Sub

    '------------------------------------------------------------------------------------------
    Private Sub sbtnGPtoMEP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnGPtoMEP.Click
        ' Acts on the row UpdateInfo last stored in gcPointInfo.Tag, which Val turns back into a
        ' number. Nothing happens if that handle is not a data row.
        Dim idx As Integer = Val(gcPointInfo.Tag)
        If gridView.IsDataRow(idx) Then
            gridView.FocusedRowHandle = idx
            ' The target column is unlocked just for the copy and locked again straight after, so
            ' the copy routine can write while the column stays read-only the rest of the time.
            FluidLevelsTable.Columns("MANUALLY ENTERED PRESSURE").ReadOnly = False

            '--------------------------------------------------------------------------------------------------------------------------
            Dim theDataRow As DataRow = gridView.GetDataRow(idx)
            ' The path is the current folder text joined directly to FILE NAME, so the folder text
            ' must already end with a separator. For example, "Shots\" and "A01.txt" give
            ' "Shots\A01.txt". PRESSURE (kPag) is copied into MANUALLY ENTERED PRESSURE for row
            ' idx, and the False and 0.0 arguments are passed as they are.
            CopyColumnValues_SingleRow(gridView, (MainForm.lcCurrentFolderPath.Text & theDataRow("FILE NAME")), idx, "PRESSURE (kPag)", "MANUALLY ENTERED PRESSURE", False, 0.0)
            '--------------------------------------------------------------------------------------------------------------------------

            FluidLevelsTable.Columns("MANUALLY ENTERED PRESSURE").ReadOnly = True


            'Redraw the chart now:
            RedrawChart()
            UpdateInfo(idx)
            ' After the chart is redrawn and the panel refreshed, this form is activated and
            ' raised again.
            Me.Activate()
            Me.BringToFront()
        End If
    End Sub

    Private Sub sbtnClearMEP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnClearMEP.Click
        ' Uses the same call, with the same True flag, as a CTRL-click on the SPvsT chart, applied
        ' to the row stored in gcPointInfo.Tag. It then redraws, refreshes the panel and brings
        ' the form forward.
        Dim idx As Integer = Val(gcPointInfo.Tag)
        gridView.FocusedRowHandle = idx
        CopyToManualPressure_SingleRow(gridView, MainForm.lcCurrentFolderPath.Text, MainForm, FluidLevelsTable, True)

        'Redraw the chart now:
        RedrawChart()
        UpdateInfo(idx)
        Me.Activate()
        Me.BringToFront()
    End Sub

    Private Sub sbtnRCCtoMEC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnRCCtoMEC.Click
        ' The six count buttons share one pattern and differ only in the source column: ROLLING
        ' CALLIPER, FIXED CALLIPER, ACOUSTIC VELOCITY, PEAK-BASED, EVENT-BASED or SMART-SHOT
        ' COUNT. All six write into MANUALLY ENTERED COUNT, so whichever is pressed last sets the
        ' stored value.
        Dim idx As Integer = Val(gcPointInfo.Tag)
        If gridView.IsDataRow(idx) Then
            gridView.FocusedRowHandle = idx
            ' The same unlock, copy, relock order as the pressure button, here on MANUALLY ENTERED
            ' COUNT.
            FluidLevelsTable.Columns("MANUALLY ENTERED COUNT").ReadOnly = False

            '--------------------------------------------------------------------------------------------------------------------------
            Dim theDataRow As DataRow = gridView.GetDataRow(idx)
            CopyColumnValues_SingleRow(gridView, (MainForm.lcCurrentFolderPath.Text & theDataRow("FILE NAME")), idx, "ROLLING CALLIPER COUNT", "MANUALLY ENTERED COUNT", False, 0.0)
            '--------------------------------------------------------------------------------------------------------------------------

            FluidLevelsTable.Columns("MANUALLY ENTERED COUNT").ReadOnly = True

            'Redraw the chart now:
            RedrawChart()
            UpdateInfo(idx)
            Me.Activate()
            Me.BringToFront()
        End If
    End Sub

    Private Sub sbtnFCCtoMEC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnFCCtoMEC.Click
        ' Copies FIXED CALLIPER COUNT into MANUALLY ENTERED COUNT, following the same row check,
        ' unlock and relock steps as the rolling calliper button.
        Dim idx As Integer = Val(gcPointInfo.Tag)
        If gridView.IsDataRow(idx) Then
            gridView.FocusedRowHandle = idx
            FluidLevelsTable.Columns("MANUALLY ENTERED COUNT").ReadOnly = False

            '--------------------------------------------------------------------------------------------------------------------------
            Dim theDataRow As DataRow = gridView.GetDataRow(idx)
            CopyColumnValues_SingleRow(gridView, (MainForm.lcCurrentFolderPath.Text & theDataRow("FILE NAME")), idx, "FIXED CALLIPER COUNT", "MANUALLY ENTERED COUNT", False, 0.0)
            '--------------------------------------------------------------------------------------------------------------------------

            FluidLevelsTable.Columns("MANUALLY ENTERED COUNT").ReadOnly = True

            'Redraw the chart now:
            RedrawChart()
            UpdateInfo(idx)
            Me.Activate()
            Me.BringToFront()
        End If
    End Sub

    Private Sub sbtnAVCtoMEC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnAVCtoMEC.Click
        ' Copies ACOUSTIC VELOCITY COUNT into MANUALLY ENTERED COUNT, with the same steps as the
        ' other count buttons.
        Dim idx As Integer = Val(gcPointInfo.Tag)
        If gridView.IsDataRow(idx) Then
            gridView.FocusedRowHandle = idx
            FluidLevelsTable.Columns("MANUALLY ENTERED COUNT").ReadOnly = False

            '--------------------------------------------------------------------------------------------------------------------------
            Dim theDataRow As DataRow = gridView.GetDataRow(idx)
            CopyColumnValues_SingleRow(gridView, (MainForm.lcCurrentFolderPath.Text & theDataRow("FILE NAME")), idx, "ACOUSTIC VELOCITY COUNT", "MANUALLY ENTERED COUNT", False, 0.0)
            '--------------------------------------------------------------------------------------------------------------------------

            FluidLevelsTable.Columns("MANUALLY ENTERED COUNT").ReadOnly = True

            'Redraw the chart now:
            RedrawChart()
            UpdateInfo(idx)
            Me.Activate()
            Me.BringToFront()
        End If
    End Sub

    Private Sub sbtnEnterManualReadings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnEnterManualReadings.Click
        ' No column is unlocked here; the edit routine gets the folder path, this form as owner
        ' and the table. The chart is redrawn once the routine returns, whatever the user did in
        ' it.
        Dim idx As Integer = Val(gcPointInfo.Tag)
        If gridView.IsDataRow(idx) Then
            gridView.FocusedRowHandle = idx
            '----SELECT A SHOT AND edit its Manual values-----------------------
            'This function is in the modFileFunctions module...
            EditShotFileManualReadings(gridView, MainForm.lcCurrentFolderPath.Text, Me, FluidLevelsTable)

            'Redraw the chart now:
            RedrawChart()
            UpdateInfo(idx)
            Me.Activate()
            Me.BringToFront()
        End If
    End Sub

    Private Sub sbtnPBCtoMEC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnPBCtoMEC.Click
        ' Copies PEAK-BASED COUNT into MANUALLY ENTERED COUNT, with the same steps as the other
        ' count buttons.
        Dim idx As Integer = Val(gcPointInfo.Tag)
        If gridView.IsDataRow(idx) Then
            gridView.FocusedRowHandle = idx
            FluidLevelsTable.Columns("MANUALLY ENTERED COUNT").ReadOnly = False

            '--------------------------------------------------------------------------------------------------------------------------
            Dim theDataRow As DataRow = gridView.GetDataRow(idx)
            CopyColumnValues_SingleRow(gridView, (MainForm.lcCurrentFolderPath.Text & theDataRow("FILE NAME")), idx, "PEAK-BASED COUNT", "MANUALLY ENTERED COUNT", False, 0.0)
            '--------------------------------------------------------------------------------------------------------------------------

            FluidLevelsTable.Columns("MANUALLY ENTERED COUNT").ReadOnly = True

            'Redraw the chart now:
            RedrawChart()
            UpdateInfo(idx)
            Me.Activate()
            Me.BringToFront()
        End If
    End Sub

    Private Sub sbtnEBCtoMEC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnEBCtoMEC.Click
        ' Copies EVENT-BASED COUNT into MANUALLY ENTERED COUNT, with the same steps as the other
        ' count buttons.
        Dim idx As Integer = Val(gcPointInfo.Tag)
        If gridView.IsDataRow(idx) Then
            gridView.FocusedRowHandle = idx
            FluidLevelsTable.Columns("MANUALLY ENTERED COUNT").ReadOnly = False

            '--------------------------------------------------------------------------------------------------------------------------
            Dim theDataRow As DataRow = gridView.GetDataRow(idx)
            CopyColumnValues_SingleRow(gridView, (MainForm.lcCurrentFolderPath.Text & theDataRow("FILE NAME")), idx, "EVENT-BASED COUNT", "MANUALLY ENTERED COUNT", False, 0.0)
            '--------------------------------------------------------------------------------------------------------------------------

            FluidLevelsTable.Columns("MANUALLY ENTERED COUNT").ReadOnly = True

            'Redraw the chart now:
            RedrawChart()
            UpdateInfo(idx)
            Me.Activate()
            Me.BringToFront()
        End If
    End Sub

    Private Sub sbtnADDtoMEC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnADDtoMEC.Click
        ' Copies SMART-SHOT COUNT, the value the panel shows as SSC, into MANUALLY ENTERED COUNT,
        ' with the same steps as the other count buttons.
        Dim idx As Integer = Val(gcPointInfo.Tag)
        If gridView.IsDataRow(idx) Then
            gridView.FocusedRowHandle = idx
            FluidLevelsTable.Columns("MANUALLY ENTERED COUNT").ReadOnly = False

            '--------------------------------------------------------------------------------------------------------------------------
            Dim theDataRow As DataRow = gridView.GetDataRow(idx)
            CopyColumnValues_SingleRow(gridView, (MainForm.lcCurrentFolderPath.Text & theDataRow("FILE NAME")), idx, "SMART-SHOT COUNT", "MANUALLY ENTERED COUNT", False, 0.0)
            '--------------------------------------------------------------------------------------------------------------------------

            FluidLevelsTable.Columns("MANUALLY ENTERED COUNT").ReadOnly = True

            'Redraw the chart now:
            RedrawChart()
            UpdateInfo(idx)
            Me.Activate()
            Me.BringToFront()
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Runs the custom commands registered in the constructor, but only when the command was raised
    ''' over a point. The point's Tag gives the grid row it acts on.
    ''' </summary>
    Private Sub cfxGraph_UserCommand(ByVal sender As Object, ByVal e As ChartFX.WinForms.CommandUIEventArgs) Handles cfxGraph.UserCommand

        Select Case e.HitType
            Case ChartFX.WinForms.HitType.Point
                Dim I As Integer = Convert.ToInt32(cfxGraph.Points(e.Series, e.Point).Tag)

                Select Case e.CommandId
                    Case cstCMD_ID_UNSELECT_POINT                   'ADD #1 user command.
                        'Unselect corresponding shot file in "SELECTED" column
                        If gridView.IsDataRow(I) Then
                            ' Clearing SELECTED takes the shot out of the chart at the next
                            ' redraw; the file itself is untouched.
                            gridView.SetRowCellValue(I, gridView.Columns("SELECTED"), False)        'Set the SELECTED column check box to "False".
                            'Redraw the chart now using the list of selected shot(s):
                            Me.RedrawChart()
                        End If

                    Case cstCMD_ID_RECYCLE_POINT                    'ADD #1 user command.
                        ' False sends the file to the Recycle Bin. The chart is redrawn even when
                        ' the user answers No or the file is missing.
                        RemoveShotFile(gridView, MainForm.lcCurrentFolderPath.Text, Me, FluidLevelsTable, False, I)
                        'Redraw the chart now using the list of selected shot(s):
                        Me.RedrawChart()

                    Case cstCMD_ID_DELETE_POINT                     'ADD #1 user command.
                        ' True erases the file permanently, with the same confirmation and redraw
                        ' as the Recycle Bin command.
                        RemoveShotFile(gridView, MainForm.lcCurrentFolderPath.Text, Me, FluidLevelsTable, True, I)
                        'Redraw the chart now using the list of selected shot(s):
                        Me.RedrawChart()
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Despite its name, strFileName is the folder path; the file name comes from the row's FILE
    ''' NAME cell and is joined directly to it. f owns the confirmation box. Group rows are ignored.
    ''' </summary>
    Private Sub RemoveShotFile(ByVal GridView1 As DevExpress.XtraGrid.Views.Grid.GridView, ByVal strFileName As String, ByVal f As System.Windows.Forms.Form, _
                               ByVal data As System.Data.DataTable, ByVal boolErasePermanently As Boolean, ByVal RowID As Integer)

        'Covers a bug where it was possible
        'to select a blank row and cause an error...
        If Not GridView1.IsDataRow(RowID) Then Exit Sub     'If happens to be a group row, exit...

        'Add the name of the currently selected file selected
        'to the current folder's path:
        Dim s As String = strFileName & GridView1.GetRowCellValue(RowID, GridView1.Columns("FILE NAME"))

        'Make sure that the file still exists (if the user has made the change to the folder
        '  while using this window connected to the same folder, we need to check it exists first).
        If Not My.Computer.FileSystem.FileExists(s) Then
            ' The file is checked just before deleting because the folder may have changed on disk
            ' while this window was open.
            XtraMessageBox.Show(s & " - no longer exists!", "File Doesn't Exist!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' Both branches ask Yes/No first. The grid row is deleted only after DeleteFile returns,
        ' so a delete that throws leaves the row in the grid. With OnlyErrorDialogs, Windows shows
        ' its own dialogs only for errors.
        If Not boolErasePermanently Then

            '---( Send file to Recycle Bin )----------------------------------------------------------
            Dim result As System.Windows.Forms.DialogResult = XtraMessageBox.Show(f, String.Format("Are you sure that you wish to send {0} to the Recycle Bin?", s), "Confirm Sending of Shot File to Recycle Bin", _
                        MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            ' Only Yes deletes; No leaves both the file and the grid row as they were.
            If result = System.Windows.Forms.DialogResult.Yes Then
                'STEP #1: Delete the actual shot file______________________________________________________
                'Referenced at: "http://www.codeproject.com/KB/vb/async_vb.aspx#obsFrameworkExceptions10?msg=1865186#xx1865186xx"
                Microsoft.VisualBasic.FileIO.FileSystem.DeleteFile(s, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin)

                'Delete DataRow from Shot Grid ("Receiving Station" View):
                GridView1.DeleteRow(RowID)
            End If

        Else

            '---( Erase the file PERMANENTLY )--------------------------------------------------------
            Dim result As System.Windows.Forms.DialogResult = XtraMessageBox.Show(f, String.Format("Are you sure that you wish to erase {0} PERMANENTLY?", s), "Confirm Shot File Erase", _
                        MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            ' Same flow as the Recycle Bin branch, except the file is erased with
            ' DeletePermanently and cannot be restored from the bin.
            If result = System.Windows.Forms.DialogResult.Yes Then
                'Referenced at: "http://www.codeproject.com/KB/vb/async_vb.aspx#obsFrameworkExceptions10?msg=1865186#xx1865186xx"
                Microsoft.VisualBasic.FileIO.FileSystem.DeleteFile(s, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently)

                'Delete DataRow from Shot Grid ("Receiving Station" View):
                GridView1.DeleteRow(RowID)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Restores the nine check states from the settings block for this chart type, using the same
    ''' Graph1 to Graph9 mapping the OK button saves with. Setting Checked raises each box's
    ''' CheckedChanged handler, which changes a series and redraws only when that series exists and
    ''' the form is enabled.
    ''' </summary>
    Private Sub dxfrmGraph_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        '---------------------------------------------------------------------------------------------------------------
        'Restore the View state last saved for this form

        With My.Settings
            Select Case strChartTitle
                Case cCHART_SPvsT
                    ceditViewSeries1.Checked = .Graph1_Series1_Checked
                    ceditViewSeries2.Checked = .Graph1_Series2_Checked
                    ceditViewSeries3.Checked = .Graph1_Series3_Checked
                    ceditViewSeries4.Checked = .Graph1_Series4_Checked
                    ceditViewSeries5.Checked = .Graph1_Series5_Checked
                    ceditViewSeries6.Checked = .Graph1_Series6_Checked
                    ceditViewSeries7.Checked = .Graph1_Series7_Checked
                    ceditViewSeries8.Checked = .Graph1_Series8_Checked
                    ceditViewSeries9.Checked = .Graph1_Series9_Checked

                ' For example, on a RTvsT chart box 4 takes Graph2_Series4_Checked, the value
                ' saved the last time a chart of that type was closed with OK.
                Case cCHART_RTvsT
                    ceditViewSeries1.Checked = .Graph2_Series1_Checked
                    ceditViewSeries2.Checked = .Graph2_Series2_Checked
                    ceditViewSeries3.Checked = .Graph2_Series3_Checked
                    ceditViewSeries4.Checked = .Graph2_Series4_Checked
                    ceditViewSeries5.Checked = .Graph2_Series5_Checked
                    ceditViewSeries6.Checked = .Graph2_Series6_Checked
                    ceditViewSeries7.Checked = .Graph2_Series7_Checked
                    ceditViewSeries8.Checked = .Graph2_Series8_Checked
                    ceditViewSeries9.Checked = .Graph2_Series9_Checked

                Case cCHART_FDvsT
                    ceditViewSeries1.Checked = .Graph3_Series1_Checked
                    ceditViewSeries2.Checked = .Graph3_Series2_Checked
                    ceditViewSeries3.Checked = .Graph3_Series3_Checked
                    ceditViewSeries4.Checked = .Graph3_Series4_Checked
                    ceditViewSeries5.Checked = .Graph3_Series5_Checked
                    ceditViewSeries6.Checked = .Graph3_Series6_Checked
                    ceditViewSeries7.Checked = .Graph3_Series7_Checked
                    ceditViewSeries8.Checked = .Graph3_Series8_Checked
                    ceditViewSeries9.Checked = .Graph3_Series9_Checked

                Case cCHART_TSPvT
                    ceditViewSeries1.Checked = .Graph4_Series1_Checked
                    ceditViewSeries2.Checked = .Graph4_Series2_Checked
                    ceditViewSeries3.Checked = .Graph4_Series3_Checked
                    ceditViewSeries4.Checked = .Graph4_Series4_Checked
                    ceditViewSeries5.Checked = .Graph4_Series5_Checked
                    ceditViewSeries6.Checked = .Graph4_Series6_Checked
                    ceditViewSeries7.Checked = .Graph4_Series7_Checked
                    ceditViewSeries8.Checked = .Graph4_Series8_Checked
                    ceditViewSeries9.Checked = .Graph4_Series9_Checked

                Case cCHART_SPRTvT
                    ceditViewSeries1.Checked = .Graph5_Series1_Checked
                    ceditViewSeries2.Checked = .Graph5_Series2_Checked
                    ceditViewSeries3.Checked = .Graph5_Series3_Checked
                    ceditViewSeries4.Checked = .Graph5_Series4_Checked
                    ceditViewSeries5.Checked = .Graph5_Series5_Checked
                    ceditViewSeries6.Checked = .Graph5_Series6_Checked
                    ceditViewSeries7.Checked = .Graph5_Series7_Checked
                    ceditViewSeries8.Checked = .Graph5_Series8_Checked
                    ceditViewSeries9.Checked = .Graph5_Series9_Checked

                Case cCHART_SPFDvT
                    ceditViewSeries1.Checked = .Graph6_Series1_Checked
                    ceditViewSeries2.Checked = .Graph6_Series2_Checked
                    ceditViewSeries3.Checked = .Graph6_Series3_Checked
                    ceditViewSeries4.Checked = .Graph6_Series4_Checked
                    ceditViewSeries5.Checked = .Graph6_Series5_Checked
                    ceditViewSeries6.Checked = .Graph6_Series6_Checked
                    ceditViewSeries7.Checked = .Graph6_Series7_Checked
                    ceditViewSeries8.Checked = .Graph6_Series8_Checked
                    ceditViewSeries9.Checked = .Graph6_Series9_Checked

                Case cCHART_RTFDvT
                    ceditViewSeries1.Checked = .Graph7_Series1_Checked
                    ceditViewSeries2.Checked = .Graph7_Series2_Checked
                    ceditViewSeries3.Checked = .Graph7_Series3_Checked
                    ceditViewSeries4.Checked = .Graph7_Series4_Checked
                    ceditViewSeries5.Checked = .Graph7_Series5_Checked
                    ceditViewSeries6.Checked = .Graph7_Series6_Checked
                    ceditViewSeries7.Checked = .Graph7_Series7_Checked
                    ceditViewSeries8.Checked = .Graph7_Series8_Checked
                    ceditViewSeries9.Checked = .Graph7_Series9_Checked

                Case cCHART_AVFDvT
                    ceditViewSeries1.Checked = .Graph8_Series1_Checked
                    ceditViewSeries2.Checked = .Graph8_Series2_Checked
                    ceditViewSeries3.Checked = .Graph8_Series3_Checked
                    ceditViewSeries4.Checked = .Graph8_Series4_Checked
                    ceditViewSeries5.Checked = .Graph8_Series5_Checked
                    ceditViewSeries6.Checked = .Graph8_Series6_Checked
                    ceditViewSeries7.Checked = .Graph8_Series7_Checked
                    ceditViewSeries8.Checked = .Graph8_Series8_Checked
                    ceditViewSeries9.Checked = .Graph8_Series9_Checked

                ' ELFDvT uses the ninth and last settings block. A title matching no case leaves
                ' every box as the designer set it.
                Case cCHART_ELFDvT
                    ceditViewSeries1.Checked = .Graph9_Series1_Checked
                    ceditViewSeries2.Checked = .Graph9_Series2_Checked
                    ceditViewSeries3.Checked = .Graph9_Series3_Checked
                    ceditViewSeries4.Checked = .Graph9_Series4_Checked
                    ceditViewSeries5.Checked = .Graph9_Series5_Checked
                    ceditViewSeries6.Checked = .Graph9_Series6_Checked
                    ceditViewSeries7.Checked = .Graph9_Series7_Checked
                    ceditViewSeries8.Checked = .Graph9_Series8_Checked
                    ceditViewSeries9.Checked = .Graph9_Series9_Checked
            End Select

        End With
        '---------------------------------------------------------------------------------------------------------------

    End Sub

End Class
