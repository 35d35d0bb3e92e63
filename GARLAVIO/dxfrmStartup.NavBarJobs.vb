' Event handlers on the main startup form drive batch jobs over the shots listed in GridView1 and
' keep the grid's toolbars and navigation items in step with the grid. Most job handlers follow
' one sequence: show a modal dialog owned by this form and read its values, hide the form, wrap
' the change to the shared data table in GridView1.BeginDataUpdate/EndDataUpdate, and call a
' routine with Me, data, GridView1 and the folder path shown in lcCurrentFolderPath. Afterwards
' they close and dispose the dialog, force a garbage collection and bring this form back to the
' front. Several navigation links only call PerformClick on a bar button, so both entry points run
' the same handler. The grid event handlers enable or disable navigation items from the
' highlighted rows, and sync the column-format toolbar with the focused column's appearance.
Imports System
Imports System.IO
Imports Microsoft.VisualBasic
Imports System.Environment
Imports System.ComponentModel
Imports System.Drawing
Imports System.Drawing.Design
Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System.Windows.Forms.Design

Imports DevExpress.Utils
Imports DevExpress.Data
Imports DevExpress.Skins
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Drawing
Imports DevExpress.XtraGrid.ViewInfo
Imports DevExpress.XtraGrid.Registrator
Imports DevExpress.XtraBars
Imports DevExpress.XtraNavBar
Imports DevExpress.Data.Filtering

Imports System.Threading.Timer
Imports System.Object
Imports System.ComponentModel.Design
Imports System.Text.RegularExpressions

Partial Public Class dxfrmStartup
    Inherits DevExpress.XtraEditors.XtraForm

#Region " Form (Designer) Events "

    ''' <summary>
    ''' Gets the joint-count type and pressure type from a dialog and hands them as strings to
    ''' FluidLevelSheetReport. Only Cancel stops early. Any other dialog result goes on to the
    ''' report.
    ''' </summary>
    Private Sub bbiFLSheetReport_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiFLSheetReport.ItemClick

        Dim frm As New dxfrmWhichCountAndPressure
        Dim dgrFRM As DialogResult
        Dim sltJointCount As String
        Dim sltPressure As String

        ' Passing Me makes this form the owner, so the dialog stays modal over it.
        dgrFRM = frm.ShowDialog(Me)
        If dgrFRM = Windows.Forms.DialogResult.Cancel Then
            frm.Close()
            frm.Dispose()
            GC.Collect()
            Return
        End If

        ' Both radio-group values are read before the dialog is closed and disposed further down.
        sltJointCount = frm.rgJointCountType.EditValue.ToString
        sltPressure = frm.rgPressureType.EditValue.ToString
        Call FluidLevelSheetReport(Me, sltJointCount, sltPressure)
        frm.Close()
        frm.Dispose()
        GC.Collect()

        ' Allow the MAIN window to get the FOCUS
        Me.Activate()
        Me.BringToFront()

    End Sub

    ''' <summary>
    ''' Delegates to the bar button so the navigation link and the toolbar run the same ItemClick
    ''' code. The two similar link handlers below do the same.
    ''' </summary>
    Private Sub nbiEnterManualReadings_LinkPressed(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiEnterManualReadings.LinkPressed

        ' Perform bbiEnterManualreadings_ItemClick
        bbiEnterManualReadings.PerformClick()

    End Sub

    Private Sub nbiViewShotSignal_LinkPressed(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiViewShotSignal.LinkPressed

        ' Perform bbiViewShotSignal_ItemClick
        bbiViewShotSignal.PerformClick()

    End Sub

    ''' <summary>
    ''' Runs the acoustic velocity calculation in batch over the shots in the current view. The
    ''' pressure source is chosen first in a message box, then the remaining parameters come from a
    ''' dxfrmAVelCalc dialog set up for batch use.
    ''' </summary>
    Private Sub nbiCalcVelocityCount_LinkPressed(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiCalcVelocityCount.LinkPressed

        ' Invoke the Acoustic Velocity Calculator Form

        Dim frm As dxfrmAVelCalc
        Dim dgrFRM As DialogResult
        Dim sMsg As String
        Dim UseManualPressureInPlaceOfS2sPressure As Boolean = False

        sMsg = String.Format("Would you like to use (non-zero) Manually Entered Pressure values, " & vbCrLf & vbCrLf & _
                "instead of S2S gauge Pressure (kPag) values, for Wellhead Pressure," & vbCrLf & vbCrLf & _
                "when they are available?")
        dgrFRM = DevExpress.XtraEditors.XtraMessageBox.Show(sMsg, "Wellhead Pressure Option", MessageBoxButtons.YesNoCancel, _
                                MessageBoxIcon.Question)
        ' DialogResult is compared with MsgBoxResult members; the match works because both enums
        ' give Yes and No the same numeric values. Cancel, or closing the box, falls to Case Else
        ' and returns before any dialog is created.
        Select Case dgrFRM
            Case MsgBoxResult.Yes
                UseManualPressureInPlaceOfS2sPressure = True

            Case MsgBoxResult.No
                UseManualPressureInPlaceOfS2sPressure = False

            Case Else
                Return

        End Select

        frm = New dxfrmAVelCalc

        ' Set these options to TRUE so that ALL applicable Shot Records will be calculated
        frm.BatchProcess = True
        frm.Text = "Acoustic Velocity Count Calculation Options - All SELECT-ed Shots in Current View"
        frm.sbtnCalculate.Text = "Continue"

        ' The wellhead pressure field is locked and the sbtnMEP/sbtnS2SGP buttons are hidden,
        ' because the pressure source was already chosen above and goes to PerformAVelCalcs as the
        ' Boolean flag.
        frm.seditWellheadPressure.Properties.ReadOnly = True

        frm.sbtnMEP.Visible = False
        frm.sbtnS2SGP.Visible = False

        dgrFRM = frm.ShowDialog(Me)

        ' Only OK runs the calculation. Any other result just disposes the dialog below.
        If dgrFRM = Windows.Forms.DialogResult.OK Then

            Dim SpecifiedAtmosphericPressure As Double
            Dim TemperatureGradientRate As Double
            Dim GasSpecificGravity As Double
            Dim CriticalTemperature As Double
            Dim CriticalPressure As Double
            Dim AverageJointLength As Double
            Dim WellHeadTemperature As Double

            ' Every parameter is copied out of the dialog's editors with CDbl while the dialog
            ' still exists.
            SpecifiedAtmosphericPressure = CDbl(frm.seditSpecifiedAtmosphericPressure.EditValue)
            TemperatureGradientRate = CDbl(frm.seditTempGradientImperial.EditValue)
            GasSpecificGravity = CDbl(frm.seditGasSpecificGravity.EditValue)
            CriticalTemperature = CDbl(frm.seditCriticalTemperature.EditValue)
            CriticalPressure = CDbl(frm.seditCriticalPressure.EditValue)
            AverageJointLength = CDbl(frm.seditAverageJointLength.EditValue)
            WellHeadTemperature = CDbl(frm.seditWellheadTemperature.EditValue)

            ' The form is hidden while the batch runs. BeginDataUpdate holds back grid refreshes
            ' so that the rows changed in data are re-sorted and redrawn once, at EndDataUpdate.
            Me.Visible = False
            Me.GridView1.BeginDataUpdate()
            Call PerformAVelCalcs(Me, data, GridView1, lcCurrentFolderPath.Text, SpecifiedAtmosphericPressure, _
                                    TemperatureGradientRate, GasSpecificGravity, CriticalTemperature, CriticalPressure, _
                                    AverageJointLength, WellHeadTemperature, UseManualPressureInPlaceOfS2sPressure)
            Me.GridView1.EndDataUpdate()

            Me.Visible = True

        End If

        ' Reached on every path after the dialog was shown, so the dialog is always closed and
        ' disposed here.
        frm.Close()
        frm.Dispose()
        GC.Collect()

        ' Allow the MAIN window to get the FOCUS
        Me.Activate()
        Me.BringToFront()

    End Sub

    ''' <summary>
    ''' Empties the columns the user picks in dxfrmEraseColumnContents, after a second Yes/No
    ''' confirmation. Both OK and then Yes are needed. The dialog object itself goes to
    ''' EraseMarksAndCounts so it can read the choices, which is why it is disposed only after that
    ''' call.
    ''' </summary>
    Private Sub nbiEraseMarksAndCounts_LinkPressed(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiEraseMarksAndCounts.LinkPressed

        Dim frm As New dxfrmEraseColumnContents
        Dim dgrFRM As DialogResult
        Dim sMsg As String
        Dim dgrWarn As DialogResult

        dgrFRM = frm.ShowDialog(Me)

        If dgrFRM = Windows.Forms.DialogResult.OK Then
            sMsg = String.Format("Are you sure that you wish to empty the contents " & _
                                    "of the column(s) that you have chosen?" & _
                                    vbCrLf & vbCrLf & "There is no UNDO for this operation." & _
                                    vbCrLf & vbCrLf & "Are you sure you wish to proceed?" & vbCrLf & vbCrLf)
            dgrWarn = DevExpress.XtraEditors.XtraMessageBox.Show(sMsg, "Please Confirm", MessageBoxButtons.YesNo, _
                                    MessageBoxIcon.Question)

            If dgrWarn = Windows.Forms.DialogResult.Yes Then
                Me.Visible = False
                Me.GridView1.BeginDataUpdate()
                Call EraseMarksAndCounts(Me, data, GridView1, lcCurrentFolderPath.Text, frm)
                Me.GridView1.EndDataUpdate()

                Me.Visible = True
            End If
        End If

        frm.Close()
        frm.Dispose()
        GC.Collect()

        ' Allow the MAIN window to get the FOCUS
        Me.Activate()
        Me.BringToFront()

    End Sub

    ''' <summary>
    ''' Unlike the other jobs, there is no dialog and no BeginDataUpdate/EndDataUpdate here;
    ''' CurveFitCounts gets the grid and table as they are.
    ''' </summary>
    Private Sub nbiExtrapolateJointCounts_LinkPressed(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiExtrapolateJointCounts.LinkPressed

        Me.Visible = False
        Call CurveFitCounts(Me, data, GridView1, lcCurrentFolderPath.Text)
        Me.Visible = True

        ' Allow the PRIMARY (Main) form to take the focus
        Me.Activate()
        Me.BringToFront()

    End Sub

    ''' <summary>
    ''' Marks fluid kicks in batch. It counts the SELECTED shots and stops with a warning if there
    ''' are none. It then saves the grid layout, sorts by DATE - TIME ascending so the dialog sees
    ''' rows in time order, and unlocks six result columns while dxfrmBatchKicks runs. Afterwards it
    ''' locks them again and restores the saved layout.
    ''' </summary>
    Private Sub nbiMarkKicks_LinkPressed(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiMarkKicks.LinkPressed

        Dim frm As dxfrmBatchKicks
        Dim MemStream As MemoryStream
        ' A UInt16 counter: the CType conversion raises an OverflowException once the count would
        ' pass 65535.
        Dim ui16SelectedCount As UInt16 = 0

        ' Find out if any Shots are selected
        For X As Integer = 0 To GridView1.DataRowCount - 1
            If GridView1.IsDataRow(X) Then
                Dim drCurrent As DataRow

                drCurrent = GridView1.GetDataRow(X)
                If drCurrent.Item("SELECTED") = True Then
                    ui16SelectedCount = CType(ui16SelectedCount + 1, UInt16)
                End If
            End If
        Next X

        If ui16SelectedCount = 0 Then
            DevExpress.XtraEditors.XtraMessageBox.Show("There are no Shots that are SELECTED!", "Mark Fluid Kicks", _
                    MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return
        End If

        ' The layout is kept in memory and rewound to position 0 so that RestoreLayoutFromStream
        ' at the end reads it from the start. Restoring it also brings back the sort that is
        ' overridden just below.
        MemStream = New MemoryStream
        Me.GridControl1.MainView.SaveLayoutToStream(MemStream)
        MemStream.Position = 0

        GridView1.BeginDataUpdate()

        GridView1.BeginSort()
        ' Try/Finally makes EndSort and EndDataUpdate run even if clearing or setting the sort
        ' throws, so the grid is not left with sorting suspended.
        Try
            GridView1.ClearSorting()
            GridView1.Columns("DATE - TIME").SortOrder = ColumnSortOrder.Ascending
        Finally
            GridView1.EndSort()
            GridView1.EndDataUpdate()
        End Try

        ' These DataTable columns are writable only while the batch dialog is open. The matching
        ' lines after ShowDialog set them back to read-only.
        data.Columns("START OF DATA").ReadOnly = False
        data.Columns("FLUID KICK").ReadOnly = False
        data.Columns("RETURN TIME (seconds)").ReadOnly = False
        data.Columns("FIXED CALLIPER COUNT").ReadOnly = False
        data.Columns("ROLLING CALLIPER COUNT").ReadOnly = False
        data.Columns("ACOUSTIC VELOCITY COUNT").ReadOnly = False

        GridView1.BeginDataUpdate()
        ' The dialog works on GridView1 directly; its DialogResult is not checked, so the columns
        ' are locked again however it closes.
        frm = New dxfrmBatchKicks(GridView1, Me.lcCurrentFolderPath.Text)
        frm.ShowDialog(Me)
        GridView1.EndDataUpdate()

        data.Columns("START OF DATA").ReadOnly = True
        data.Columns("FLUID KICK").ReadOnly = True
        data.Columns("RETURN TIME (seconds)").ReadOnly = True
        data.Columns("FIXED CALLIPER COUNT").ReadOnly = True
        data.Columns("ROLLING CALLIPER COUNT").ReadOnly = True
        data.Columns("ACOUSTIC VELOCITY COUNT").ReadOnly = True

        frm.Close()
        frm.Dispose()
        GC.Collect()

        ' ForceInitialize is called before RestoreLayoutFromStream, which puts back the column
        ' layout and sort saved before the dialog opened.
        Me.GridControl1.ForceInitialize()
        Me.GridControl1.MainView.RestoreLayoutFromStream(MemStream)

        ' Allow the PRIMARY (Main) form to take the focus
        Me.Activate()
        Me.BringToFront()

    End Sub

    ''' <summary>
    ''' Multi-row highlighting exists only while the navigation group captioned exactly "Row
    ''' Selections" is active. Leaving it turns multi-select off and disables the two
    ''' highlight-based items. The other items set in GridView1_SelectionChanged keep their last
    ''' state.
    ''' </summary>
    Private Sub nbcMain_ActiveGroupChanged(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarGroupEventArgs) Handles nbcMain.ActiveGroupChanged

        ' Disable or Enable the Select Highlighted and Unselect Highlighted options if the navbar group is or is not "Row Selections".
        If e.Group.Caption = "Row Selections" Then

            ' ******* Make multiple row selection available in the Main Grid *******
            GridView1.OptionsSelection.MultiSelect = True
            GridView1.ClearSelection()      ' Clear any existing row selections as they do not seem to work - neither for SELECTED nor for Velocity Calculation!!!

            ' ****** Enabling is handled in the GridView1_SelectionChanged event. ******

        Else

            ' ******* Disable multiple row selection in the Main Grid *******
            GridView1.OptionsSelection.MultiSelect = False
            nbiSelectRowsHighlighted.Enabled = False
            nbiUnselectRowsHighlighted.Enabled = False
            ' ******************************************************************


        End If


    End Sub

    ''' <summary>
    ''' Enables ten navigation items when at least one grid row is highlighted, and disables them
    ''' when none is. Highlighting is the grid's own selection, separate from the SELECTED data
    ''' column that the batch jobs read.
    ''' </summary>
    Private Sub GridView1_SelectionChanged(ByVal sender As Object, ByVal e As DevExpress.Data.SelectionChangedEventArgs) Handles GridView1.SelectionChanged

        If GridView1.SelectedRowsCount >= 1 Then
            nbiSelectRowsHighlighted.Enabled = True
            nbiUnselectRowsHighlighted.Enabled = True

            nbiEraseMarksAndCounts.Enabled = True
            nbiCopyGaugePressureToMEP.Enabled = True

            nbiCopyRCCtoMEC.Enabled = True
            nbiCopyFCCtoMEC.Enabled = True
            nbiCopyAVCtoMEC.Enabled = True
            nbiCopyPBCtoMEC.Enabled = True
            nbiCopyEBCtoMEC.Enabled = True
            nbiCopyADDtoMEC.Enabled = True
        Else
            nbiSelectRowsHighlighted.Enabled = False
            nbiUnselectRowsHighlighted.Enabled = False

            nbiEraseMarksAndCounts.Enabled = False
            nbiCopyGaugePressureToMEP.Enabled = False

            nbiCopyRCCtoMEC.Enabled = False
            nbiCopyFCCtoMEC.Enabled = False
            nbiCopyAVCtoMEC.Enabled = False
            nbiCopyPBCtoMEC.Enabled = False
            nbiCopyEBCtoMEC.Enabled = False
            nbiCopyADDtoMEC.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Sets SELECTED to True on every highlighted data row. It acts only when multi-select is on in
    ''' RowSelect mode; group rows fail IsDataRow and are skipped. GridView1.Tag holds "updating"
    ''' during the change, and is cleared only after CalculateDeltaTimes has run on the updated,
    ''' re-sorted rows.
    ''' </summary>
    Private Sub nbiSelectRowsHighlighted_LinkPressed(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiSelectRowsHighlighted.LinkPressed

        Dim dr As DataRow
        Dim rowHandle As Integer
        Dim mode As GridMultiSelectMode

        mode = GridView1.OptionsSelection.MultiSelectMode

        If GridView1.OptionsSelection.MultiSelect AndAlso _
            mode = GridMultiSelectMode.RowSelect Then
            If Not GridView1.GetSelectedRows Is Nothing Then
                GridView1.Tag = "updating"
                GridView1.BeginDataUpdate()
                For Each rowHandle In GridView1.GetSelectedRows
                    If GridView1.IsDataRow(rowHandle) Then
                        dr = GridView1.GetDataRow(rowHandle)
                        dr("SELECTED") = True
                    End If
                Next rowHandle
                GridView1.EndDataUpdate()
                CalculateDeltaTimes()
                GridView1.Tag = ""
            End If
        End If


    End Sub

    ''' <summary>
    ''' Mirror of the select handler: clears SELECTED on every highlighted data row, under the same
    ''' mode check, Tag marker and CalculateDeltaTimes recalculation.
    ''' </summary>
    Private Sub nbiUnselectRowsHighlighted_LinkPressed(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiUnselectRowsHighlighted.LinkPressed

        Dim dr As DataRow
        Dim rowHandle As Integer
        Dim mode As GridMultiSelectMode
        mode = GridView1.OptionsSelection.MultiSelectMode

        If GridView1.OptionsSelection.MultiSelect AndAlso _
            mode = GridMultiSelectMode.RowSelect Then
            If Not GridView1.GetSelectedRows Is Nothing Then
                GridView1.Tag = "updating"
                GridView1.BeginDataUpdate()
                For Each rowHandle In GridView1.GetSelectedRows
                    If GridView1.IsDataRow(rowHandle) Then
                        dr = GridView1.GetDataRow(rowHandle)
                        dr("SELECTED") = False
                    End If
                Next rowHandle
                GridView1.EndDataUpdate()
                CalculateDeltaTimes()
                GridView1.Tag = ""
            End If
        End If


    End Sub

    Private Sub nbiRollingCount_LinkPressed(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiRollingCount.LinkPressed

        ' Perform bbiRollingCount_ItemClick
        bbiRollingCount.PerformClick()

    End Sub

    ''' <summary>
    ''' The rolling calliper count takes no arguments here; PerformRollingCalliperCount works from
    ''' the form's own state.
    ''' </summary>
    Private Sub bbiRollingCount_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiRollingCount.ItemClick

        PerformRollingCalliperCount()

    End Sub

    ''' <summary>
    ''' Opens the temperature and pressure graph for the SELECTED shots. It counts them and finds
    ''' the earliest DATE - TIME as the graph's time origin. Example: selected shots at 10:05, 09:50
    ''' and 10:20 give a first value of 10:05, then 09:50 replaces it, and 10:20 does not. The
    ''' result is a start of 09:50 and a count of 3. The initial Now value survives only when
    ''' nothing is selected, and the method then returns.
    ''' </summary>
    Private Sub bbiTemperaturesPressuresGraph_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiTemperaturesPressuresGraph.ItemClick

        Dim i16SelectedCount As Integer = 0
        Dim dtAbsoluteStartTime As Date = Now
        Dim i As Integer
        Dim dr As DataRow
        Dim frm As dxfrmGraph

        Dim arsColumnNames() As String

        ' Find out if any Shots are selected
        For i = 0 To GridView1.DataRowCount - 1
            If GridView1.IsDataRow(i) Then
                dr = GridView1.GetDataRow(i)
                If dr.Item("SELECTED") = True Then
                    i16SelectedCount = i16SelectedCount + 1
                    If i16SelectedCount = 1 Then
                        dtAbsoluteStartTime = CDate(dr.Item("DATE - TIME"))
                    Else
                        If dr.Item("DATE - TIME") < dtAbsoluteStartTime Then
                            dtAbsoluteStartTime = CDate(dr.Item("DATE - TIME"))
                        End If
                    End If
                End If
            End If
        Next i

        If i16SelectedCount = 0 Then

            DevExpress.XtraEditors.XtraMessageBox.Show("There are no Shots that are SELECTED!", _
                "Temperatures and Pressures Graph", MessageBoxButtons.OK, MessageBoxIcon.Warning)

            Return

        End If

        ' Both feature flags are read from the form and passed on to dxfrmGraph, which receives
        ' them as its first two arguments.
        Dim IsSmartShotSeries As Boolean = IsSmartShotFeatureEnabled
        Dim IsWizardSeries As Boolean = IsWizardFeatureEnabled

        ' ReDim with upper bound 2 gives three names, indexes 0 to 2, matching the series count of
        ' 3 passed to dxfrmGraph.
        ReDim arsColumnNames(2)

        ' FIRST SERIES
        arsColumnNames(0) = "Temperatures"

        ' SECOND SERIES
        arsColumnNames(1) = "S2S Gauge Pressures"

        ' THIRD SERIES
        arsColumnNames(2) = "Manually Entered Pressures"

        frm = New dxfrmGraph(IsSmartShotSeries, IsWizardSeries, _
                            Me, GridView1, data, dtAbsoluteStartTime, i16SelectedCount, 3, _
                            arsColumnNames, _
                            "Temperature and Surface Pressure vs. Time", "")

        ' The chart is drawn onto the dialog's cfxGraph, picGraph and imagesGraphs before
        ' ShowDialog, so it is complete when the dialog appears. The title passed here is the same
        ' one given to the dxfrmGraph constructor.
        DrawTemperaturesAndPressuresGraph(frm.cfxGraph, GridView1, i16SelectedCount, dtAbsoluteStartTime, _
            "Temperature and Surface Pressure vs. Time", _
            "", "", frm.picGraph, frm.imagesGraphs, frm)

        frm.ShowDialog(Me)
        frm.Close()
        frm.Dispose()
        GC.Collect()

        ' Allow the PRIMARY (Main) form to take the focus
        Me.Activate()
        Me.BringToFront()

    End Sub

    ''' <summary>
    ''' Pre-fills the well name and U.W.I. from the focused row when a row has focus; with no focus
    ''' the dialog fields keep their defaults. On OK the edited texts go to ChangeWellNamesAndUWI,
    ''' which decides which rows change.
    ''' </summary>
    Private Sub nbiChangeWellNameAndUWI_LinkPressed(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiChangeWellNameAndUWI.LinkPressed

        Dim frm As New dxfrmChangeWellNameUWI
        Dim dr As DataRow
        Dim dgrFRM As DialogResult

        If GridView1.FocusedRowHandle <> GridControl.InvalidRowHandle Then
            dr = GridView1.GetDataRow(GridView1.FocusedRowHandle)
            frm.teditUWI.Text = CStr(dr.Item("U.W.I."))
            frm.teditWellName.Text = CStr(dr.Item("WELL NAME"))

        End If

        dgrFRM = frm.ShowDialog(Me)
        If dgrFRM = Windows.Forms.DialogResult.OK Then
            Dim sNewUWI As String
            Dim sNewWellName As String

            sNewUWI = frm.teditUWI.Text
            sNewWellName = frm.teditWellName.Text

            Me.Visible = False
            GridView1.BeginDataUpdate()
            Call ChangeWellNamesAndUWI(Me, data, GridView1, lcCurrentFolderPath.Text, _
                                            sNewUWI, sNewWellName)
            Me.GridView1.EndDataUpdate()

            Me.Visible = True
        End If


        frm.Close()
        frm.Dispose()
        GC.Collect()

        ' Allow the MAIN window to get the FOCUS
        Me.Activate()
        Me.BringToFront()

    End Sub

    ''' <summary>
    ''' The pressure smoothing runs with the form hidden and, like CurveFitCounts, without
    ''' BeginDataUpdate around the call.
    ''' </summary>
    Private Sub nbiSmoothPressures_LinkPressed(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiSmoothPressures.LinkPressed

        Me.Visible = False
        Call DoPressureSmoothing(Me, data, GridView1, lcCurrentFolderPath.Text)

        Me.Visible = True

        ' Allow the PRIMARY (Main) form to take the focus
        Me.Activate()
        Me.BringToFront()

    End Sub

#End Region

#Region " Gridview Events "

    ''' <summary>
    ''' Changes the focused column's cell and header font through a FontDialog. Each assignment
    ''' takes its own clone, so the dialog, the cell and the header never share one Font object. The
    ''' loop then only ever raises ColumnPanelRowHeight to the tallest header font. Example: with a
    ''' panel height of 20, a header font of height 24 lifts it to 24, and picking a smaller font
    ''' later leaves it at 24.
    ''' </summary>
    Private Sub bbiFont_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiFont.ItemClick

        If GridView1.FocusedColumn Is Nothing = False Then
            Dim FontDialog As New FontDialog
            Dim ui16Count As UInt16

            FontDialog.Font = CType(GridView1.FocusedColumn.AppearanceCell.Font.Clone, Drawing.Font)
            FontDialog.ShowColor = False
            If FontDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                GridView1.FocusedColumn.AppearanceCell.Font = CType(FontDialog.Font.Clone, Drawing.Font)
                GridView1.FocusedColumn.AppearanceHeader.Font = CType(FontDialog.Font.Clone, Drawing.Font)
                '=============================================================
                ' Ensure the Column Header Panel >= All Column Header Heights
                '=============================================================
                For ui16Count = 0 To CType(GridView1.Columns.Count - 1, UInt16)
                    If GridView1.Columns(CInt(ui16Count)).AppearanceHeader.Font.Height > CType(GridView1, DevExpress.XtraGrid.Views.Grid.GridView).ColumnPanelRowHeight Then
                        CType(GridView1, DevExpress.XtraGrid.Views.Grid.GridView).ColumnPanelRowHeight = GridView1.Columns(CInt(ui16Count)).AppearanceHeader.Font.Height
                    End If
                Next
            End If
        End If

    End Sub

    ''' <summary>
    ''' Shows the column-format toolbar and copies the focused column's alignment, colours, gradient
    ''' mode and decimal count into its items. At most one alignment check item ends up checked, and
    ''' none for other alignments. When no column has focus, the toolbar is hidden.
    ''' </summary>
    Private Sub GridView1_FocusedColumnChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedColumnChangedEventArgs) Handles GridView1.FocusedColumnChanged

        If e.FocusedColumn Is Nothing = False Then

            'Make ColumnFormatToolbar.Visible
            barColumnFormatToolbar.Visible = True

            ' Show the Selected Column on the CaptionBar
            With e.FocusedColumn()
                bsiCurrentColumn.Caption = "    Current Column  =  " & e.FocusedColumn.FieldName & "    "
                bciLeftJustified.Checked = CType((.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near), Boolean)
                bciCentered.Checked = CType((.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center), Boolean)
                bciRightJustified.Checked = CType((.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far), Boolean)
                Me.beiFontForeColour.EditValue = .AppearanceCell.ForeColor
                Me.beiBackColour1.EditValue = .AppearanceCell.BackColor
                Me.beiBackColour2.EditValue = .AppearanceCell.BackColor2
                ' GradientMode is stored in ItemIndex by its integer value, so the list's item
                ' order has to follow the enum's order.
                Me.bliGradientType.ItemIndex = .AppearanceCell.GradientMode

                ' The decimals count is worked out from the text of DisplayFormat, trimmed.
                Dim fmtString As Object = (.DisplayFormat.ToString).Trim

                Select Case .FieldName

                    Case "HOURS", "HEADER LENGTH", "DATA LENGTH", "SAMPLE RATE", "ADC PRESSURE", "ADC TEMPERATURE", "PRESSURE (kPag)", "TEMPERATURE (Celsius)", "START OF DATA", "FLUID KICK", "RETURN TIME (seconds)", "TEN COLLAR SPACING START", "TEN COLLAR SPACING END", "FIXED CALLIPER COUNT", "ROLLING CALLIPER COUNT", "ACOUSTIC VELOCITY COUNT", "MANUALLY ENTERED COUNT", "MANUALLY ENTERED PRESSURE", "BATTERY VOLTAGE"

                        ' beiDecimals is shown only for the numeric fields listed above. Its Tag
                        ' holds "updating" only while EditValue is set from the column here.
                        Me.beiDecimals.Tag = "updating"
                        Me.beiDecimals.Visibility = BarItemVisibility.Always

                        Dim dotLoc As UInt16
                        Dim braceLoc As UInt16
                        Dim val As UInt16

                        ' InStr is 1-based and returns 0 when the character is absent. Example:
                        ' for "{0:0.00}" the dot is at 5 and the first "}" is at 8, so val = 3 and
                        ' the decimals shown are 2. A format with no dot, or a brace before the
                        ' dot, shows 0.
                        dotLoc = CType(InStr(fmtString, "."), UInt16)
                        braceLoc = CType(InStr(fmtString, "}"), UInt16)

                        If dotLoc > 0 And braceLoc > dotLoc Then
                            val = CType(braceLoc - dotLoc, UInt16)
                            'NOTE: For some reason, BOTH Brace characters were being counted
                            Me.beiDecimals.EditValue = val - 1
                        Else
                            Me.beiDecimals.EditValue = 0
                        End If

                        Me.beiDecimals.Tag = ""

                    ' Text and other non-numeric columns hide the decimals editor; its Tag and
                    ' EditValue are left as they were.
                    Case Else

                        'Hide the DECIMALS BarEditItem
                        Me.beiDecimals.Visibility = BarItemVisibility.Never

                End Select

            End With


        Else

            'Hide/Make_Invisible ColumnFormatToolbar
            barColumnFormatToolbar.Visible = False

        End If


    End Sub

    ''' <summary>
    ''' Acts only when the click leaves the item checked. It then sets Near alignment on the
    ''' column's cells and header and unchecks the other two items. Unchecking leaves the alignment
    ''' unchanged.
    ''' </summary>
    Private Sub bciLeftJustified_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bciLeftJustified.ItemClick

        If GridView1.FocusedColumn Is Nothing = False Then
            With Me.GridView1.FocusedColumn
                If bciLeftJustified.Checked = True Then
                    .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
                    .AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
                    bciCentered.Checked = False
                    bciRightJustified.Checked = False
                End If
            End With
        End If


    End Sub

    ''' <summary>
    ''' Same pattern as left justification, using Center. It applies only when the item is left
    ''' checked, and it unchecks the left and right items.
    ''' </summary>
    Private Sub bciCentered_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bciCentered.ItemClick

        If GridView1.FocusedColumn Is Nothing = False Then
            With Me.GridView1.FocusedColumn
                If bciCentered.Checked = True Then
                    .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    .AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    bciLeftJustified.Checked = False
                    bciRightJustified.Checked = False
                End If
            End With
        End If


    End Sub


#End Region

End Class
