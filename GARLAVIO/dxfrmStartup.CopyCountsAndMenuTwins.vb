' Handles the startup form's navigation-bar links, popup-menu items and grid right-clicks, mostly
' by passing the form, its data, GridView1 and the folder path shown in lcCurrentFolderPath to
' shared helpers. The two copy links ask for a Yes/No confirmation before copying one count column
' into the manually entered count column. The SmartShot count and confidence-based copy actions go
' through option dialogs. A non-left click on a grid row focuses it and opens the popup menu,
' whose items then act on that focused row. The data-set summary temporarily sorts the grid by
' date-time, computes statistics and restores the saved layout; the graph action gathers the
' SELECTED shots and draws them. Most handlers finish by disposing their dialog, forcing a
' collection and reactivating the form.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports System.IO
Imports DevExpress.XtraBars

Partial Public Class dxfrmStartup
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Batch-related Declarations"

#End Region

#Region "Menu Clicks"

#Region "nbiCopyEBCtoMEC"
    ''' <summary>
    ''' Copies event-based counts into the manually entered count column for the highlighted rows,
    ''' but only after the user answers Yes; No or closing the box leaves the data untouched. Source
    ''' and target columns are passed to CopySelectedColumnValues by their grid column captions.
    ''' </summary>
    Private Sub nbiCopyEBCtoMEC_LinkPressed(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiCopyEBCtoMEC.LinkPressed
        Dim SingleOperationOnly As Boolean = False
        Dim msg As String
        msg = String.Format("Are you sure that you wish to copy the Event-Based Count value(s) to the Manually Entered Count column, for the highlighted row(s)?") + ControlChars.NewLine + ControlChars.NewLine + "There is no UNDO for this operation." + ControlChars.NewLine + ControlChars.NewLine + "Are you sure you wish to proceed?" + ControlChars.NewLine + ControlChars.NewLine
        Dim ans As DialogResult = XtraMessageBox.Show(msg, "Confirm Copy", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question)
        If ans = DialogResult.Yes Then
            CopySelectedColumnValues(Me, data, GridView1, lcCurrentFolderPath.Text, "EVENT-BASED COUNT", "MANUALLY ENTERED COUNT", SingleOperationOnly, 0)
        End If
    End Sub
#End Region

#Region "nbiCopyADDtoMEC"
    ''' <summary>
    ''' Same flow as the event-based copy; only the source column caption passed to
    ''' CopySelectedColumnValues differs.
    ''' </summary>
    Private Sub nbiCopyADDtoMEC_LinkPressed(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiCopyADDtoMEC.LinkPressed
        Dim SingleOperationOnly As Boolean = False
        Dim msg As String
        msg = String.Format("Are you sure that you wish to copy the SmartShot Count value(s) to the Manually Entered Count column, for the highlighted row(s)?") + ControlChars.NewLine + ControlChars.NewLine + "There is no UNDO for this operation." + ControlChars.NewLine + ControlChars.NewLine + "Are you sure you wish to proceed?" + ControlChars.NewLine + ControlChars.NewLine
        Dim ans As DialogResult = XtraMessageBox.Show(msg, "Confirm Copy", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question)
        If ans = DialogResult.Yes Then
            CopySelectedColumnValues(Me, data, GridView1, lcCurrentFolderPath.Text, "SMART-SHOT COUNT", "MANUALLY ENTERED COUNT", SingleOperationOnly, 0)
        End If
    End Sub
#End Region

#Region "nbiCalcADDCount"
    ''' <summary>
    ''' Shows the SmartShot options dialog and runs the count only when it returns OK. The two
    ''' detection flags and the filter vector ID are read from the dialog before it is closed.
    ''' </summary>
    Private Sub nbiCalcADDCount_LinkPressed(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiCalcADDCount.LinkPressed
        Dim OKToProceed As DialogResult
        Dim dxfrmSmartShot As New dxfrmADDCountBatchMode(Me, data)
        dxfrmSmartShot.Text = "SmartShot Count Calculation Options - All SELECT-ed Shots in Current View"
        OKToProceed = dxfrmSmartShot.ShowDialog(Me)
        If OKToProceed = DialogResult.OK Then
            Dim bDetectStartOfData As Boolean = dxfrmSmartShot.ceditDetectStartOfData.Checked
            Dim bDetectFluidKick As Boolean = dxfrmSmartShot.ceditDetectFluidKick.Checked
            Dim strFilterVectorID As String = dxfrmSmartShot.strFIRFilterVectorID
            ' The form is hidden and grid updates are batched between BeginDataUpdate and
            ' EndDataUpdate, so the view is not redrawn for every row the count touches.
            Me.Visible = False
            GridView1.BeginDataUpdate()
            PerformSmartShotCounts(Me, data, GridView1, lcCurrentFolderPath.Text, bDetectStartOfData, bDetectFluidKick, strFilterVectorID)
            GridView1.EndDataUpdate()
            Me.Visible = True
        End If
        ' The dialog is closed and disposed whether the user chose OK or not.
        dxfrmSmartShot.Close()
        dxfrmSmartShot.Dispose()
        System.GC.Collect()
        Me.Activate()
        Me.BringToFront()
    End Sub
#End Region

#Region "nbiConfidenceBasedCopy"
    ''' <summary>
    ''' The dialog is created and titled here but not shown here; it is handed to
    ''' ConfidenceLevelBasedCopy, and this handler only disposes it afterward.
    ''' </summary>
    Private Sub nbiConfidenceBasedCopy_LinkPressed(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiConfidenceBasedCopy.LinkPressed
        Dim dxfrmConfidenceCopy As dxfrmConfidenceLevelBasedCopy = New dxfrmConfidenceLevelBasedCopy
        dxfrmConfidenceCopy.Text = "Confidence Level-Based Copy - All SELECT-ed Shots in Current View"
        ConfidenceLevelBasedCopy(Me, data, GridView1, lcCurrentFolderPath.Text, dxfrmConfidenceCopy)
        dxfrmConfidenceCopy.Close()
        dxfrmConfidenceCopy.Dispose()
        System.GC.Collect()
        Me.Activate()
        Me.BringToFront()
    End Sub
#End Region

#End Region


#Region "GridView1"
    ''' <summary>
    ''' Opens the main grid popup menu for any mouse button except the left one, unless Shift, Ctrl
    ''' or Alt is held.
    ''' </summary>
    Private Sub GridView1_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles GridView1.MouseDown
        If My.Computer.Keyboard.ShiftKeyDown Or _
           My.Computer.Keyboard.CtrlKeyDown Or _
           My.Computer.Keyboard.AltKeyDown Then Exit Sub
        If e.Button = Windows.Forms.MouseButtons.Left Then Exit Sub
        ' The hit test uses the current cursor position converted to GridControl1 client
        ' coordinates, not e.Location. Clicks on group rows, headers or empty space fail
        ' IsDataRow, and no menu is shown.
        Dim hi As GridHitInfo = GridView1.CalcHitInfo(GridControl1.PointToClient(Cursor.Position))
        Dim RowHandle As Integer = hi.RowHandle
        If GridView1.IsDataRow(RowHandle) Then
            ' The row under the cursor is focused first, because the popup-menu handlers below act
            ' on FocusedRowHandle.
            GridView1.FocusedRowHandle = RowHandle
            PopupMenuMainGrid.ShowPopup(Cursor.Position)
        End If
    End Sub
#End Region

#Region "KEYBOARD-READY"
    Private Sub nbiRecycleShotFile_LinkPressed(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiRecycleShotFile.LinkPressed
        ' Exits unless a data row is focused and the view has at least one column; VB's Or
        ' evaluates both sides.
        If Not GridView1.IsDataRow(GridView1.FocusedRowHandle) Or GridView1.Columns.Count <= 0 Then Exit Sub
        ' The final argument is False here and in the recycle menu item, and True in the erase
        ' menu item. That flag is the only difference between these handlers.
        EraseShotFile(GridView1, lcCurrentFolderPath.Text, Me, data, False)
        Me.Activate()
        Me.BringToFront()
    End Sub
    Private Sub bbiRecycleShotFile_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiRecycleShotFile.ItemClick
        If Not GridView1.IsDataRow(GridView1.FocusedRowHandle) Or GridView1.Columns.Count <= 0 Then Exit Sub
        EraseShotFile(GridView1, lcCurrentFolderPath.Text, Me, data, False)
        Me.Activate()
        Me.BringToFront()
    End Sub
    Private Sub bbiEraseShotFile_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiEraseShotFile.ItemClick
        If Not GridView1.IsDataRow(GridView1.FocusedRowHandle) Or GridView1.Columns.Count <= 0 Then Exit Sub
        EraseShotFile(GridView1, lcCurrentFolderPath.Text, Me, data, True)
        Me.Activate()
        Me.BringToFront()
    End Sub
    Private Sub bbiDeviceINformation_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiDeviceINformation.ItemClick
        ShowDeviceInfo(GridView1, lcCurrentFolderPath.Text, Me)
        Me.Activate()
        Me.BringToFront()
    End Sub
    Private Sub bbiEnterManualReadings_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiEnterManualReadings.ItemClick
        EditShotFileManualReadings(GridView1, lcCurrentFolderPath.Text, Me, data)
        Me.Activate()
        Me.BringToFront()
    End Sub

    ''' <summary>
    ''' Builds a text report over every data row in the view and shows it in the About Data Set
    ''' dialog. When the view has no rows, the dialog shows a single message instead.
    ''' </summary>
    Private Sub bbiAboutDataSet_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiAboutDataSet.ItemClick
        Dim tmpOutput As String = ControlChars.NewLine
        If GridView1.DataRowCount > 0 Then
            ' The current layout is saved before the temporary sort, so RestoreLayout can put the
            ' user's sorting back once the report is built. The stream is rewound so the saved
            ' bytes can be read from the start.
            Dim ms As MemoryStream = New MemoryStream
            GridControl1.MainView.SaveLayoutToStream(ms)
            ms.Position = 0
            GridView1.BeginDataUpdate()
            ' Try/Finally ensures EndDataUpdate runs even if the DATE - TIME column lookup throws.
            ' Any existing sort is cleared so that date-time is the only sort key.
            Try
                GridView1.ClearSorting()
                GridView1.Columns.Item("DATE - TIME").SortOrder = DevExpress.Data.ColumnSortOrder.Ascending
            Finally
                GridView1.EndDataUpdate()
                GridView1.RefreshData()
            End Try
            ' After the ascending sort, index 0 holds the earliest timestamp and the last index
            ' holds the latest. The report labels these as the start and end of the test, whatever
            ' the variable names say.
            Dim rowDataMostRecently As DataRow = GridView1.GetDataRow(0)
            Dim rowDataHighestIndex As DataRow = GridView1.GetDataRow(GridView1.DataRowCount - 1)
            Dim TotalNumberOfDataSetsForThisUnit As Integer = GridView1.DataRowCount
            Dim strUWILatest As String = CStr(rowDataMostRecently("U.W.I."))
            Dim strWellNameLatest As String = CStr(rowDataMostRecently("WELL NAME"))
            Dim strBlueToothAddressLatest As String = CStr(rowDataMostRecently("UNIT ADDRESS"))
            Dim strSerialNumberLatest As String = CStr(rowDataMostRecently("SERIAL NUMBER"))
            ' The date-time is formatted with the column's own display format. It is parsed back
            ' later for the time range, so that range is only as precise as this format string.
            Dim strDateTimeLatest As String = String.Format(GridView1.Columns("DATE - TIME").DisplayFormat.FormatString, rowDataMostRecently("DATE - TIME"))
            Dim sngBatteryVoltageLatest As Single = CType(rowDataMostRecently("BATTERY VOLTAGE"), Single)
            Dim dblTemperatureLatest As Double = CType(rowDataMostRecently("TEMPERATURE (Celsius)"), Double)
            Dim dblPressureLatest As Double = CType(rowDataMostRecently("PRESSURE (kPag)"), Double)
            Dim strUWIOLDEST As String = CStr(rowDataHighestIndex("U.W.I."))
            Dim strWellNameOLDEST As String = CStr(rowDataHighestIndex("WELL NAME"))
            Dim strBlueToothAddressOLDEST As String = CStr(rowDataHighestIndex("UNIT ADDRESS"))
            Dim strSerialNumberOLDEST As String = CStr(rowDataHighestIndex("SERIAL NUMBER"))
            Dim strDateTimeOLDEST As String = String.Format(GridView1.Columns("DATE - TIME").DisplayFormat.FormatString, rowDataHighestIndex("DATE - TIME"))
            Dim sngBatteryVoltageOldest As Single = CType(rowDataHighestIndex("BATTERY VOLTAGE"), Single)
            Dim dblTemperatureOldest As Double = CType(rowDataHighestIndex("TEMPERATURE (Celsius)"), Double)
            Dim dblPressureOldest As Double = CType(rowDataHighestIndex("PRESSURE (kPag)"), Double)
            Dim strUWI As String = strUWILatest
            ' If the identifier is blank in the first row, or differs between the first and last
            ' rows, the middle row's value is used instead. Integer division picks the middle: 5
            ' rows give index 2, and 4 rows give index 1.
            If strUWI.Trim.Length = 0 Or strUWILatest <> strUWIOLDEST Then
                Dim rowDataMiddle As DataRow = GridView1.GetDataRow((GridView1.DataRowCount - 1) \ 2)
                strUWI = CStr(rowDataMiddle("U.W.I."))
            End If
            Dim strWellName As String = strWellNameLatest
            If strWellName.Trim.Length = 0 Or strWellNameLatest <> strWellNameOLDEST Then
                Dim rowDataMiddle As DataRow = GridView1.GetDataRow((GridView1.DataRowCount - 1) \ 2)
                strWellName = CStr(rowDataMiddle("WELL NAME"))
            End If
            Dim strBlueToothAddress As String = strBlueToothAddressLatest
            If strBlueToothAddress.Trim.Length = 0 Or strBlueToothAddressLatest <> strBlueToothAddressOLDEST Then
                Dim rowDataMiddle As DataRow = GridView1.GetDataRow((GridView1.DataRowCount - 1) \ 2)
                strBlueToothAddress = CStr(rowDataMiddle("UNIT ADDRESS"))
            End If
            Dim strSerialNumber As String = strSerialNumberLatest
            If strSerialNumber.Trim.Length = 0 Or strSerialNumberLatest <> strSerialNumberOLDEST Then
                Dim rowDataMiddle As DataRow = GridView1.GetDataRow((GridView1.DataRowCount - 1) \ 2)
                strSerialNumber = CStr(rowDataMiddle("SERIAL NUMBER"))
            End If
            ' Seconds from the first row's time to the last row's time, positive because the rows
            ' are sorted ascending. For example, 08:00:00 to 10:30:00 gives 9000 seconds, which is
            ' reported as 2.5000 hours.
            Dim TestTimeRangeSeconds As Double = DateDiff(DateInterval.Second, Convert.ToDateTime(strDateTimeLatest), Convert.ToDateTime(strDateTimeOLDEST))
            Dim BatteryVoltage As Double = 0
            ' Each minimum starts far above, and each maximum far below, its expected readings, so
            ' the first row replaces both. This holds only while real values stay inside these
            ' bounds.
            Dim BatteryVoltageMinimum As Double = 1000
            Dim BatteryVoltageMaximum As Double = -1000
            Dim BatteryVoltageSumTotal As Double = 0
            Dim BatteryVoltageAverage As Double = 0
            Dim Temperature As Double = 0
            Dim TemperatureMinimum As Double = 10000
            Dim TemperatureMaximum As Double = -10000
            Dim TemperatureSumTotal As Double = 0
            Dim TemperatureAverage As Double = 0
            Dim Pressure As Double = 0
            Dim PressureMinimum As Double = 100000
            Dim PressureMaximum As Double = -100000
            Dim PressureSumTotal As Double = 0
            Dim PressureAverage As Double = 0
            Dim PressureDipValue As Double = 0
            ' If no row is lower than the row before it, the dip minimum and maximum are set to
            ' zero after the loop; the rise minimum and maximum likewise if no row is higher.
            Dim PressureDipValueMinimum As Double = 100000
            Dim PressureDipValueMaximum As Double = -100000
            Dim PressureDipValueSumTotal As Double = 0
            Dim PressureDipValueAverage As Double = 0
            Dim IntPressureDipCount As Integer = 0
            Dim PressureRiseValue As Double = 0
            Dim PressureRiseValueMinimum As Double = 100000
            Dim PressureRiseValueMaximum As Double = -100000
            Dim PressureRiseValueSumTotal As Double = 0
            Dim PressureRiseValueAverage As Double = 0
            Dim IntPressureRiseCount As Integer = 0
            ' Walks the rows in the newly sorted order, which makes the row-to-row pressure
            ' changes chronological.
            For ij As Integer = 0 To GridView1.DataRowCount - 1
                If GridView1.IsDataRow(ij) Then
                    Dim rowData As DataRow = GridView1.GetDataRow(ij)
                    ' Each row's battery voltage, temperature and pressure feed a running sum,
                    ' minimum and maximum.
                    BatteryVoltage = CType(rowData("BATTERY VOLTAGE"), Double)
                    BatteryVoltageSumTotal = BatteryVoltageSumTotal + BatteryVoltage
                    If BatteryVoltage < BatteryVoltageMinimum Then BatteryVoltageMinimum = BatteryVoltage
                    If BatteryVoltage > BatteryVoltageMaximum Then BatteryVoltageMaximum = BatteryVoltage
                    Temperature = CType(rowData("TEMPERATURE (Celsius)"), Double)
                    TemperatureSumTotal = TemperatureSumTotal + Temperature
                    If Temperature < TemperatureMinimum Then TemperatureMinimum = Temperature
                    If Temperature > TemperatureMaximum Then TemperatureMaximum = Temperature
                    Pressure = CType(rowData("PRESSURE (kPag)"), Double)
                    PressureSumTotal = PressureSumTotal + Pressure
                    If Pressure < PressureMinimum Then PressureMinimum = Pressure
                    If Pressure > PressureMaximum Then PressureMaximum = Pressure
                    ' Comparison with the previous row starts at the second row. An equal pressure
                    ' counts as neither a dip nor a rise. For example, pressures 100, 95, 97, 97
                    ' give one dip of 5 and one rise of 2.
                    If ij > 0 Then
                        Dim rowDataPrevious As DataRow = GridView1.GetDataRow(ij - 1)
                        ' The previous row's cell is an Object, so it is compared and subtracted
                        ' using VB late binding.
                        If Pressure < rowDataPrevious("PRESSURE (kPag)") Then
                            PressureDipValue = Math.Abs(Pressure - rowDataPrevious("PRESSURE (kPag)"))
                            IntPressureDipCount = IntPressureDipCount + 1
                            PressureDipValueSumTotal = PressureDipValueSumTotal + PressureDipValue
                            If PressureDipValue < PressureDipValueMinimum Then PressureDipValueMinimum = PressureDipValue
                            If PressureDipValue > PressureDipValueMaximum Then PressureDipValueMaximum = PressureDipValue
                        End If
                        If Pressure > rowDataPrevious("PRESSURE (kPag)") Then
                            PressureRiseValue = Math.Abs(Pressure - rowDataPrevious("PRESSURE (kPag)"))
                            IntPressureRiseCount = IntPressureRiseCount + 1
                            PressureRiseValueSumTotal = PressureRiseValueSumTotal + PressureRiseValue
                            If PressureRiseValue < PressureRiseValueMinimum Then PressureRiseValueMinimum = PressureRiseValue
                            If PressureRiseValue > PressureRiseValueMaximum Then PressureRiseValueMaximum = PressureRiseValue
                        End If
                    End If
                End If
            Next
            ' The averages divide by DataRowCount, which is at least 1 in this branch.
            BatteryVoltageAverage = BatteryVoltageSumTotal / GridView1.DataRowCount
            TemperatureAverage = TemperatureSumTotal / GridView1.DataRowCount
            PressureAverage = PressureSumTotal / GridView1.DataRowCount
            ' Every recorded dip is strictly positive, so a zero sum means no dips were found. The
            ' guard therefore also avoids dividing by a zero count.
            If PressureDipValueSumTotal > 0 Then
                PressureDipValueAverage = PressureDipValueSumTotal / IntPressureDipCount
            Else
                PressureDipValueAverage = 0
                PressureDipValueMinimum = 0
                PressureDipValueMaximum = 0
            End If
            If PressureRiseValueSumTotal > 0 Then
                PressureRiseValueAverage = PressureRiseValueSumTotal / IntPressureRiseCount
            Else
                PressureRiseValueAverage = 0
                PressureRiseValueMinimum = 0
                PressureRiseValueMaximum = 0
            End If
            ' The percentages use all rows as the base, while only DataRowCount - 1 row-to-row
            ' changes exist. With 4 rows, the most a count can reach is 3, or 75.00%. In the 100,
            ' 95, 97, 97 example, each count is 1 and each percentage is 25.00.
            Dim PressureDipRowsAsPercent As Double = (CType(IntPressureDipCount, Double) / CType(GridView1.DataRowCount, Double)) * 100
            Dim PressureRiseRowsAsPercent As Double = (CType(IntPressureRiseCount, Double) / CType(GridView1.DataRowCount, Double)) * 100
            ' Every report line is followed by a blank line; the last line has none.
            tmpOutput += String.Format("TOTAL DATA ROWS = {0:0}", GridView1.DataRowCount) + ControlChars.NewLine + ControlChars.NewLine
            tmpOutput += "U.W.I. = " + strUWI + ControlChars.NewLine + ControlChars.NewLine
            tmpOutput += "WELL NAME = " + strWellName + ControlChars.NewLine + ControlChars.NewLine
            tmpOutput += "BLUETOOTH ADDRESS =  " + strBlueToothAddress + ControlChars.NewLine + ControlChars.NewLine
            tmpOutput += "UNIT SERIAL NO. = " + strSerialNumber + ControlChars.NewLine + ControlChars.NewLine
            tmpOutput += "START SHOT DATE-TIME = " + strDateTimeLatest + ControlChars.NewLine + ControlChars.NewLine
            tmpOutput += "END SHOT DATA-TIME = " + strDateTimeOLDEST + ControlChars.NewLine + ControlChars.NewLine
            tmpOutput += String.Format("TEST TIME RANGE (HOURS) = {0:0.0000}", TestTimeRangeSeconds / 3600) + ControlChars.NewLine + ControlChars.NewLine
            tmpOutput += String.Format("BATTERY VOLTAGE AT START OF TEST = {0:0.0000}", sngBatteryVoltageLatest) + ControlChars.NewLine + ControlChars.NewLine
            tmpOutput += String.Format("BATTERY VOLTAGE AT END OF TEST = {0:0.0000}", sngBatteryVoltageOldest) + ControlChars.NewLine + ControlChars.NewLine
            tmpOutput += String.Format("MINIMUM BATTERY VOLTAGE = {0:0.0000}", BatteryVoltageMinimum) + ControlChars.NewLine + ControlChars.NewLine
            tmpOutput += String.Format("MAXIMUM BATTERY VOLTAGE = {0:0.0000}", BatteryVoltageMaximum) + ControlChars.NewLine + ControlChars.NewLine
            tmpOutput += String.Format("BATTERY VOLTAGE RANGE = {0:0.0000}", BatteryVoltageMaximum - BatteryVoltageMinimum) + ControlChars.NewLine + ControlChars.NewLine
            tmpOutput += String.Format("AVERAGE BATTERY VOLTAGE = {0:0.0000}", BatteryVoltageAverage) + ControlChars.NewLine + ControlChars.NewLine
            tmpOutput += String.Format("TEMPERATURE AT START OF TEST (CELSIUS) = {0:0.0}", dblTemperatureLatest) + ControlChars.NewLine + ControlChars.NewLine
            tmpOutput += String.Format("TEMPERATURE AT END OF TEST (CELSIUS) = {0:0.0}", dblTemperatureOldest) + ControlChars.NewLine + ControlChars.NewLine
            tmpOutput += String.Format("MINIMUM TEMPERATURE (CELSIUS) = {0:0.0}", TemperatureMinimum) + ControlChars.NewLine + ControlChars.NewLine
            tmpOutput += String.Format("MAXIMUM TEMPERATURE (CELSIUS) = {0:0.0}", TemperatureMaximum) + ControlChars.NewLine + ControlChars.NewLine
            tmpOutput += String.Format("TEMPERATURE RANGE (CELSIUS) = {0:0.0}", TemperatureMaximum - TemperatureMinimum) + ControlChars.NewLine + ControlChars.NewLine
            tmpOutput += String.Format("AVERAGE TEMPERATURE (CELSIUS) = {0:0.0}", TemperatureAverage) + ControlChars.NewLine + ControlChars.NewLine
            tmpOutput += String.Format("PRESSURE AT START OF TEST (kPag) = {0:0.00}", dblPressureLatest) + ControlChars.NewLine + ControlChars.NewLine
            tmpOutput += String.Format("PRESSURE AT END OF TEST (kPag) = {0:0.00}", dblPressureOldest) + ControlChars.NewLine + ControlChars.NewLine
            tmpOutput += String.Format("MINIMUM PRESSURE (kPag) = {0:0.00}", PressureMinimum) + ControlChars.NewLine + ControlChars.NewLine
            tmpOutput += String.Format("MAXIMUM PRESSURE (kPag) = {0:0.00}", PressureMaximum) + ControlChars.NewLine + ControlChars.NewLine
            tmpOutput += String.Format("PRESSURE RANGE (kPa) = {0:0.00}", PressureMaximum - PressureMinimum) + ControlChars.NewLine + ControlChars.NewLine
            tmpOutput += String.Format("AVERAGE PRESSURE (kPag) = {0:0.00}", PressureAverage) + ControlChars.NewLine + ControlChars.NewLine
            tmpOutput += String.Format("MINIMUM PRESSURE DIP (kPag) = {0:0.00}", PressureDipValueMinimum) + ControlChars.NewLine + ControlChars.NewLine
            tmpOutput += String.Format("MAXIMUM PRESSURE DIP (kPag) = {0:0.00}", PressureDipValueMaximum) + ControlChars.NewLine + ControlChars.NewLine
            tmpOutput += String.Format("PRESSURE DIP RANGE (kPa) = {0:0.00}", PressureDipValueMaximum - PressureDipValueMinimum) + ControlChars.NewLine + ControlChars.NewLine
            tmpOutput += String.Format("AVERAGE PRESSURE DIP (kPa) = {0:0.00}", PressureDipValueAverage) + ControlChars.NewLine + ControlChars.NewLine
            tmpOutput += String.Format("PRESSURE DIP COUNT = {0:0}", IntPressureDipCount) + ControlChars.NewLine + ControlChars.NewLine
            tmpOutput += String.Format("PRESSURE DIP COUNT AS % OF DATA SET = {0:0.00}", PressureDipRowsAsPercent) + ControlChars.NewLine + ControlChars.NewLine
            ' The rise section reports range, average, count and percentage, but no separate
            ' minimum or maximum lines.
            tmpOutput += String.Format("PRESSURE RISE RANGE (kPa) = {0:0.00}", PressureRiseValueMaximum - PressureRiseValueMinimum) + ControlChars.NewLine + ControlChars.NewLine
            tmpOutput += String.Format("AVERAGE PRESSURE RISE (kPa) = {0:0.00}", PressureRiseValueAverage) + ControlChars.NewLine + ControlChars.NewLine
            tmpOutput += String.Format("PRESSURE RISE COUNT = {0:0}", IntPressureRiseCount) + ControlChars.NewLine + ControlChars.NewLine
            tmpOutput += String.Format("PRESSURE RISE COUNT AS % OF DATA SET = {0:0.00}", PressureRiseRowsAsPercent)
            ' Puts back the layout saved before the date-time sort, then releases the stream.
            RestoreLayout(Me, ms)
            ms.Dispose()
        Else
            tmpOutput = "There are no rows in this data set."
        End If
        ' The dialog is shown in both cases, with either the full report or the no-rows message.
        Dim newDXFRMDataSetInfo As dxfrmAboutDataSet = New dxfrmAboutDataSet
        newDXFRMDataSetInfo.meditDataSetInfo.Text = tmpOutput
        newDXFRMDataSetInfo.ShowDialog(Me)
        newDXFRMDataSetInfo.Close()
        newDXFRMDataSetInfo.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Passes the grid, folder path, form and data to EditShotFileNotes, which works from the row
    ''' focused by the earlier right-click.
    ''' </summary>
    Private Sub bbiEditNotes_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiEditNotes.ItemClick
        EditShotFileNotes(GridView1, lcCurrentFolderPath.Text, Me, data)
        Me.Activate()
        Me.BringToFront()
    End Sub
#End Region

#Region "Update Triage ONLY"
    ''' <summary>
    ''' Forwards the navigation-bar link to the bar button's PerformClick, so both entry points run
    ''' the same ItemClick handler.
    ''' </summary>
    Private Sub nbiUpdateSettingsSELECTED_LinkPressed(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiUpdateSettingsSELECTED.LinkPressed
        bbiUpdateSettingsSELECTED.PerformClick()
    End Sub
    ''' <summary>
    ''' Passes the form, grid and folder path to UpdateStatesSELECTED and keeps its Boolean result
    ''' in a local variable.
    ''' </summary>
    Private Sub bbiUpdateSettingsSELECTED_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiUpdateSettingsSELECTED.ItemClick
        Dim UpdateStateFlag As Boolean
        UpdateStateFlag = UpdateStatesSELECTED(Me, GridView1, lcCurrentFolderPath.Text)
    End Sub
#End Region

#Region "Acoustic Velocity Graph & Fluid Depth Graph"
    ''' <summary>
    ''' Counts rows whose SELECTED cell is True and finds the earliest DATE - TIME among them. That
    ''' count and start time are passed on to size and anchor the graph.
    ''' </summary>
    Private Sub bbiAcousticVelocityGraph_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiAcousticVelocityGraph.ItemClick
        Dim SelectedRowCount As Integer = 0
        ' Now is only a placeholder; the first selected row always overwrites it, and it is never
        ' used when nothing is selected.
        Dim dtStartingTime As DateTime = Now
        For ij As Integer = 0 To GridView1.DataRowCount - 1
            If GridView1.IsDataRow(ij) Then
                Dim RowData As DataRow = GridView1.GetDataRow(ij)
                If RowData("SELECTED") = True Then
                    SelectedRowCount = SelectedRowCount + 1
                    If SelectedRowCount = 1 Then
                        dtStartingTime = CDate(RowData("DATE - TIME"))
                    Else
                        ' Later selected rows replace the start time only when earlier; the Object
                        ' cell is compared through late binding.
                        If RowData("DATE - TIME") < dtStartingTime Then dtStartingTime = CDate(RowData("DATE - TIME"))
                    End If
                End If
            End If
        Next
        ' With no selected shots, a warning is shown and no dialog or graph is created.
        If SelectedRowCount = 0 Then
            XtraMessageBox.Show("There are no Shots that are SELECTED!", "Acoustic Velocity and Fluid Depths Graph", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Dim newdlg As dxfrmWhichJointCount = New dxfrmWhichJointCount()
        Dim OKToProceed As DialogResult = newdlg.ShowDialog(Me)
        ' The joint count type is read before the dialog is disposed, and before the result is
        ' checked, because the control is not usable after Dispose.
        Dim JointCountType As String = newdlg.rgJointCountType.EditValue.ToString.ToUpper
        newdlg.Close()
        newdlg.Dispose()
        System.GC.Collect()
        ' Only Cancel stops here; any other dialog result goes on to draw the graph.
        If OKToProceed = DialogResult.Cancel Then
            Exit Sub
        End If
        Dim IsSmartShotFeatureEnabled As Boolean = Me.IsSmartShotFeatureEnabled
        Dim IsWizardFeatureEnabled As Boolean = Me.IsWizardFeatureEnabled
        ' The feature flags are copied from the form's properties and passed to the graph form
        ' with the grid, data, start time, selected count, series captions and joint count type.
        Dim graph As dxfrmGraph = New dxfrmGraph(IsSmartShotFeatureEnabled, IsWizardFeatureEnabled, Me, GridView1, data, dtStartingTime, SelectedRowCount, 2, New String() {"Acoustic Velocities", JointCountType}, "Acoustic Velocity and Fluid Depth vs. Time", JointCountType)
        ' The chart is filled before ShowDialog, so it is fully drawn when the graph form first
        ' appears.
        DrawAcousticVelocitiesAndFluidDepthsGraph(graph.cfxGraph, GridView1, SelectedRowCount, dtStartingTime, "Acoustic Velocity and Fluid Depth vs. Time", _
                                                  "", "", _
                                                  graph.picGraph, graph.imagesGraphs, graph, JointCountType)
        graph.ShowDialog(Me)
        graph.Close()
        graph.Dispose()
        System.GC.Collect()
        Me.Activate()
        Me.BringToFront()
    End Sub
#End Region

End Class
