' Shows a connected device's status in a user control. A refresh click sends a read-status command
' over the serial port given to the constructor, parses the reply, saves key values into
' My.Settings and then fills the labels, progress bars, storage chart and schedule panel. The
' parsed reply is kept in the StatusInfo field and replaced on each successful refresh. While the
' display is filled, GetLastShotDateTime issues further block reads on the same port and checks
' the last-shot block ID against the saved TotalDeviceBlocks setting, so the settings must be
' saved before the display is updated.
Imports System.IO.Ports
Imports DevExpress.XtraEditors

Public Class dxucReadStatus

    ''' <summary>
    ''' Supplied by the caller and never opened or closed here; the status command and the later
    ''' block-header reads all go through it.
    ''' </summary>
    Private ConnectedSerialPort As SerialPort
    ''' <summary>
    ''' Holds the sent and received packets of the current exchange and, after a successful refresh,
    ''' the parsed reply that Parse_ReadStatusCommand returns.
    ''' </summary>
    Private StatusInfo As New ReadStatusResponse_Type

    Public Sub New(ByRef thisSerialPort As SerialPort)

        ' This call is required by the Windows Form Designer.

        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        ConnectedSerialPort = thisSerialPort

        'Show/Hide Shot Scheduling features based on Settings Flag IsShotSchedulingEnabled.
        If My.Settings.IsShotSchedulingEnabled = False Then
            ' With scheduling disabled, the schedule tab and the next-shot summary items are only
            ' hidden; UpdateStatusInfo still writes their text on every refresh.
            xtpShotSchedule.PageVisible = False
            picSummary_NextShot.Visible = False
            lcSummary_NextShot.Visible = False
            lcSummary_NextShot_Info.Visible = False
        Else
            xtpShotSchedule.PageVisible = True
            picSummary_NextShot.Visible = True
            lcSummary_NextShot.Visible = True
            lcSummary_NextShot_Info.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Runs one full exchange: build and serialize the command, send it and wait for the reply,
    ''' then on success parse it, save it to the settings and redraw the control.
    ''' </summary>
    Private Sub sbtnRefreshInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnRefreshInfo.Click

        Dim boolSuccess As Boolean
        Dim StatusInfoCmd As New ReadStatusCommand_Type

        'Initialize the status info command
        Init_ReadStatusCommand(StatusInfoCmd)

        'Convert the status info command structure into a byte-array, which can be send via serial port.
        StatusInfo.SentPacket = ToBytes_ReadStatusCommand(StatusInfoCmd, True)

        'Display read status info on this form.
        boolSuccess = False
        ' Nothing for a UShort is 0; both sizes are passed to GetPacket and then, with both
        ' packets and the command CRC, to Parse_ReadStatusCommand.
        Dim ResponseDataSize As UShort = Nothing
        Dim ResponseFooterSize As UShort = Nothing
        StatusInfo.ReceivedPacket = GetPacket(ConnectedSerialPort, _
                My.Settings.TOMS_ReadStatus, _
                My.Settings.TA_ReadStatus, _
                My.Settings.PBMS_ReadStatus, _
                My.Settings.PAMS_ReadStatus, _
                boolSuccess, _
                "", _
                StatusInfo.SentPacket, _
                ResponseDataSize, _
                ResponseFooterSize)

        If boolSuccess = True Then
            'Convert binary response to readable form.
            StatusInfo = Parse_ReadStatusCommand(StatusInfo.SentPacket, StatusInfo.ReceivedPacket, StatusInfoCmd.CRC, ResponseDataSize, ResponseFooterSize)
            'Update the user-settings with current unit status information.
            My.Settings.FirmwareVersionS2S = StatusInfo.FirmwareVersion.ToString
            My.Settings.DeviceClockTime = StatusInfo.Time.DateTime
            My.Settings.TotalDeviceBlocks = StatusInfo.FFSInfo.TotalBlocks
            My.Settings.DeviceLastShotBlockID = StatusInfo.Shot.Last.Value
            My.Settings.DeviceBlockSize = StatusInfo.FFSInfo.BlockSize
            My.Settings.DeviceWellName = StatusInfo.Schedule.Header.Well.Name
            My.Settings.DeviceUWI = StatusInfo.Schedule.Header.Well.UWI
            My.Settings.ScheduleBlockID = StatusInfo.Schedule.Handle.Value
            My.Settings.ScheduleState = StatusInfo.Schedule.StateValue
            My.Settings.Save()

            'Update the user-interface with the current unit status information.
            UpdateStatusInfo(StatusInfo)
            boolSuccess = True
        Else
            boolSuccess = False
            ' A failed exchange leaves the earlier display and the saved settings as they were.
            XtraMessageBox.Show("Unable to Read Status - please try again!", "Refresh Failed!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub
    Private Sub UpdateStatusInfo(ByVal StatusInfo As ReadStatusResponse_Type)

        'This is an attempt at double-strength firmware checking in case the firmware is in hex-format AA.BB.CC or integer format 22888.
        Dim FirmwareMajor As String = String.Format("{0:###00}", CUInt(Val("&H" & Hex(BitConverter.GetBytes(StatusInfo.FirmwareVersion)(3)).PadLeft(2, "0") & Hex(BitConverter.GetBytes(StatusInfo.FirmwareVersion)(2)).PadLeft(2, "0"))))

        ' BitConverter orders bytes as the PC stores them, so on a little-endian PC byte 0 is the
        ' lowest: a value of &H00011203 gives major "01" (bytes 3 and 2 joined as hex 0001, then
        ' shown in decimal with at least two digits), build "12" and version "03".
        Dim FirmwareBuild As String = Hex(BitConverter.GetBytes(StatusInfo.FirmwareVersion)(1)).PadLeft(2, "0")
        Dim FirmwareVersion As String = Hex(BitConverter.GetBytes(StatusInfo.FirmwareVersion)(0)).PadLeft(2, "0")


        ' For the example above this reads "Firmware Version: 01.12.03".
        lcFirmwareVersion.Text = String.Format("Firmware Version: {0}.{1}.{2}", FirmwareMajor, FirmwareBuild, FirmwareVersion)
        ' Bootloader and hardware versions arrive multiplied by 100, so 215 is shown as 2.15.
        lcBootloaderVersion.Text = String.Format("Bootloader Version: {0:0.00}", StatusInfo.BootloaderVersion / 100)
        lcHardwareVersion.Text = String.Format("Hardware Version: {0:0.00}", StatusInfo.HardwareVersion / 100)
        lcDeviceDate.Text = String.Format("{0:yyyy-MMM-dd}", StatusInfo.Time.DateTime)
        ' The Tag keeps the same date with underscores in place of dashes; the time Tag likewise
        ' uses underscores and brackets instead of colons.
        lcDeviceDate.Tag = String.Format("{0:yyyy_MMM_dd_}", StatusInfo.Time.DateTime)
        lcDeviceTime.Text = String.Format("{0:HH:mm:ss}", StatusInfo.Time.DateTime)
        lcDeviceTime.Tag = String.Format("{0:[HH_mm_ss]}", StatusInfo.Time.DateTime)
        lcStatusInfoDateTime.Text = String.Format("PC Time: {0:yyyy-MMM-dd HH:mm:ss}", StatusInfo.InfoCollectionDateTime)
        lcTotalBlocks.Text = String.Format("Total Blocks: {0:###,##0}", StatusInfo.FFSInfo.TotalBlocks)
        lcBlockSize.Text = String.Format("Block Size: {0:###,##0} bytes", StatusInfo.FFSInfo.BlockSize)
        lcErasedBlocks.Text = String.Format("Erased Blocks: {0:###,##0}", StatusInfo.FFSInfo.ErasedBlocks)
        lcErasableBlocks.Text = String.Format("Erasable Blocks: {0:###,##0}", StatusInfo.FFSInfo.EraseableBlocks)
        lcDeallocatedBlocks.Text = String.Format("Deallocated Blocks: {0:###,##0}", StatusInfo.FFSInfo.DeallocatedBlocks)

        'Update the storage pie-chart.
        cfxStorage.Data.Series = 1
        ' One series with two points: free blocks, and used blocks taken as total minus free.
        cfxStorage.Data.Points = 2
        cfxStorage.Data.Labels(0) = String.Format("Free Blocks: {0:###,##0}", StatusInfo.FFSInfo.FreeBlocks)
        cfxStorage.Data(0, 0) = StatusInfo.FFSInfo.FreeBlocks
        cfxStorage.Data.Labels(1) = String.Format("Used Blocks: {0:###,##0}", StatusInfo.FFSInfo.TotalBlocks - StatusInfo.FFSInfo.FreeBlocks)
        cfxStorage.Data(0, 1) = StatusInfo.FFSInfo.TotalBlocks - StatusInfo.FFSInfo.FreeBlocks

        'Update the Information Summary tab.
        If StatusInfo.FFSInfo.TotalBlocks <> 0 Then
            ' The zero-total check avoids dividing by zero; with 250 free of 1000 the label reads
            ' "250 Block(s) (25%)" and the bar is set to 25.
            lcSummary_FreeMemory_Info.Text = String.Format("{0:###,##0} Block(s) ({1:0}%)", StatusInfo.FFSInfo.FreeBlocks, (StatusInfo.FFSInfo.FreeBlocks * 100) / StatusInfo.FFSInfo.TotalBlocks)
            pbcSummary_FreeMemory.Position = (StatusInfo.FFSInfo.FreeBlocks * 100) / StatusInfo.FFSInfo.TotalBlocks
        Else
            ' With no total known the free-memory bar keeps its previous position.
            lcSummary_FreeMemory_Info.Text = String.Format("{0:###,##0} (0%)", StatusInfo.FFSInfo.FreeBlocks)
        End If
        ' Battery voltage is in millivolts, and 5600 mV counts as a full bar.
        lcBatteryLevel.Text = String.Format("Battery Voltage: {0:0.000}", StatusInfo.BatteryVoltage / 1000)
        If StatusInfo.BatteryVoltage > 5600.0F Then
            pbcBatteryLevel.Position = 100
        Else
            ' For example 4200 mV gives 4.2 × 100 / 5.6 = 75; values above 5600 are capped at 100
            ' by the branch above.
            pbcBatteryLevel.Position = ((StatusInfo.BatteryVoltage / 1000) * 100) / 5.6F
        End If
        lcSummary_BatteryLevel_Info.Text = String.Format("{0:0.000} Volts", StatusInfo.BatteryVoltage / 1000)
        lcSummary_LastShot_Info.Text = GetLastShotDateTime(StatusInfo)
        lcReadingCount.Text = String.Format("Reading Count: {0:###,##0}", StatusInfo.Shot.ReadingCount)
        lcLastShot.Text = String.Format("Last Shot Block: {0:###,##0}", StatusInfo.Shot.Last.Value)

        'Update Shot Status Info
        lcShotType.Text = String.Format("Shot Type: {0}", StatusInfo.Shot.Type.ToString)
        lcShotState.Text = String.Format("State: {0}", StatusInfo.Shot.State.ToString)

        'Update Current Schedule Parameters (if any)
        lcScheduleState.Text = String.Format("State: {0}", StatusInfo.Schedule.State.ToString)
        ' Details are shown only for an active or completed schedule; any other state clears the
        ' block label and hides the text box.
        If StatusInfo.Schedule.State = modSchedule.ScheduleState_enum.SCHEDULE_ACTIVE Or StatusInfo.Schedule.State = modSchedule.ScheduleState_enum.SCHEDULE_COMPLETED Then
            lcScheduleBlock.Text = String.Format("Schedule Block ID: {0:###,##0}", StatusInfo.Schedule.Handle.Value)
            ' Cleared first because each following line is appended, each one followed by a blank
            ' line.
            meditScheduleInfo.Text = ""
            meditScheduleInfo.Visible = True
            meditScheduleInfo.Text &= String.Format("U.W.I. = {0}", StatusInfo.Schedule.Header.Well.UWI) & vbCrLf & vbCrLf
            meditScheduleInfo.Text &= String.Format("Well Name  = {0}", StatusInfo.Schedule.Header.Well.Name) & vbCrLf & vbCrLf
            meditScheduleInfo.Text &= String.Format("Schedule Start = {0:yyyy-MMM-dd  HH:mm:ss}", StatusInfo.Schedule.Header.StartTime.DateTime) & vbCrLf & vbCrLf
            meditScheduleInfo.Text &= String.Format("Schedule End = {0:yyyy-MMM-dd  HH:mm:ss}", StatusInfo.Schedule.Header.EndTime.DateTime) & vbCrLf & vbCrLf
            meditScheduleInfo.Text &= String.Format("Total number of shots in the schedule = {0}", StatusInfo.Schedule.Header.TotalCount) & vbCrLf & vbCrLf
            meditScheduleInfo.Text &= String.Format("Current Segment Start = {0:yyyy-MMM-dd  HH:mm:ss}", StatusInfo.Schedule.Segment.StartTime.DateTime) & vbCrLf & vbCrLf
            meditScheduleInfo.Text &= String.Format("Current Segment End = {0:yyyy-MMM-dd  HH:mm:ss}", StatusInfo.Schedule.Segment.EndTime.DateTime) & vbCrLf & vbCrLf
            meditScheduleInfo.Text &= String.Format("Number of shots to be taken within the segment = {0}", StatusInfo.Schedule.Segment.Count) & vbCrLf & vbCrLf
            meditScheduleInfo.Text &= String.Format("Type of shot to be taken = {0}", StatusInfo.Schedule.Segment.ShotType.ToString) & vbCrLf & vbCrLf
            meditScheduleInfo.Text &= String.Format("Length of the shot in seconds = {0}", StatusInfo.Schedule.Segment.ShotLength) & vbCrLf & vbCrLf
            meditScheduleInfo.Text &= String.Format("Current count within the segment = {0}", StatusInfo.Schedule.CurrentCount) & vbCrLf & vbCrLf
            meditScheduleInfo.Text &= String.Format("Offset within the block of the next schedule segment = {0}", StatusInfo.Schedule.Offset) & vbCrLf & vbCrLf
        Else
            lcScheduleBlock.Text = ""
            meditScheduleInfo.Visible = False
        End If

        'This section will update the Information Summary and also the Status Info summary.
        Select Case StatusInfo.Schedule.State

            Case modSchedule.ScheduleState_enum.SCHEDULE_ACTIVE
                ' Segment.Count is the number of shots in the current segment, and it decides how
                ' the next shot time is worked out.
                Select Case StatusInfo.Schedule.Segment.Count
                    Case Is < 1
                        'This shouldn't happen
                        lcSummary_NextShot_Info.Text = "(unavailable)"
                    Case 1
                        'Displays the first shot's time as the next one, even if that time has already passed.
                        lcSummary_NextShot_Info.Text = String.Format("{0:yyyy-MMM-dd [HH:mm:ss]}", StatusInfo.Schedule.Segment.StartTime.DateTime)
                    ' Shots are spread evenly from segment start to end, and CurrentCount is used
                    ' as the 1-based number of the next shot: start 0, end 3600, Count 5 gives a
                    ' spacing of 900 seconds, and CurrentCount 3 gives start plus 1800 seconds.
                    Case Is > 1
                        'Good case: To calculate the next shot time, add the time spacing configured by schedule to the begin time of the schedule.
                        Dim ShotTimeSpacing As Long = (StatusInfo.Schedule.Segment.EndTime.Value - StatusInfo.Schedule.Segment.StartTime.Value) / (StatusInfo.Schedule.Segment.Count - 1)
                        ' DateAdd adds the offset in seconds, so the Value fields are treated as
                        ' seconds.
                        Dim NextShotTime As DateTime = DateAdd(DateInterval.Second, ShotTimeSpacing * (StatusInfo.Schedule.CurrentCount - 1), StatusInfo.Schedule.Segment.StartTime.DateTime)
                        lcSummary_NextShot_Info.Text = String.Format("{0:yyyy-MMM-dd [HH:mm:ss]}", NextShotTime)
                End Select

            Case modSchedule.ScheduleState_enum.SCHEDULE_COMPLETED
                lcSummary_NextShot_Info.Text = "(active schedule has been completed)"

            Case modSchedule.ScheduleState_enum.SCHEDULE_NOTFOUND
                lcSummary_NextShot_Info.Text = "(no schedule is active)"

            ' Any state not listed above, including ones added to the enum later, falls through to
            ' this text.
            Case Else
                lcSummary_NextShot_Info.Text = "(schedule state unknown)"

        End Select
    End Sub
    ''' <summary>
    ''' Builds the summary text for the last shot, reading the block header and then the shot header
    ''' from the device; every failed check returns early with a descriptive text instead of a time.
    ''' </summary>
    Private Function GetLastShotDateTime(ByVal StatusInfo As ReadStatusResponse_Type) As String

        'Initialize the local returned-string
        GetLastShotDateTime = "(unavailable)"

        Dim AcousticShotHeader As modRead.FFSHeader_Type
        Dim i_LastShotBlockID As Short
        ' The block ID must lie in 0 to TotalDeviceBlocks − 1, using the value just saved by the
        ' refresh; with 1024 blocks, 1024 is rejected without any serial read.
        i_LastShotBlockID = StatusInfo.Shot.Last.Value
        If (i_LastShotBlockID < 0) Or (i_LastShotBlockID > (My.Settings.TotalDeviceBlocks - 1)) Then
            Return GetLastShotDateTime
        End If

        'Read the FFS header for the last shot block
        AcousticShotHeader = modRead.ReadBlockHeader(CUShort(i_LastShotBlockID), ConnectedSerialPort)
        'Check if the last block read is indeed an acoustic shot.
        If AcousticShotHeader.DataType <> FFSDataType_Type.ACOUSTIC_SHOT Then
            ' Blocks that are not acoustic shots or not allocated give the plain "(unavailable)"
            ' text; only the incomplete and header-error cases name the block.
            Return GetLastShotDateTime
        End If
        'Check if the last block read is allocated.
        If AcousticShotHeader.Allocated = False Then
            Return GetLastShotDateTime
        End If
        'Check if the last block read is completed.
        If AcousticShotHeader.Completed = False Then
            ' An allocated but unfinished shot has no reliable time, so the block number is shown
            ' instead.
            GetLastShotDateTime = String.Format("(block {0:###,##0} - incomplete shot)", i_LastShotBlockID)
            Return GetLastShotDateTime
        End If
        'Read the Acoustic Shot header to get shot date-time.
        Dim ShotHeaderInfo As ShotHeader_Type = ReadAcousticShotHeader(CUShort(i_LastShotBlockID), ConnectedSerialPort)
        'Check if the shot header was read successfully.
        If ShotHeaderInfo.boolReadSuccessful = False Then
            ' The flag set by ReadAcousticShotHeader is checked before its time is used.
            GetLastShotDateTime = String.Format("(block {0:###,##0} - shot header retrieval error)", i_LastShotBlockID)
            Return GetLastShotDateTime
        End If
        'If this is Block[0], add a cautionary note. In some FFS SW, Block[0] may not be updated correctly.
        If i_LastShotBlockID = 0 Then
            ' The time from block 0 is shown, but marked as unconfirmed.
            GetLastShotDateTime = String.Format("{0:yyyy-MMM-dd [HH:mm:ss]} (block {1:###,##0} - unconfirmed - check Shot Header Table)", ShotHeaderInfo.Time.DateTime, i_LastShotBlockID)
            Return GetLastShotDateTime
        End If

        ' Normal case: the shot header time in the same bracketed format used for the next-shot
        ' label.
        GetLastShotDateTime = String.Format("{0:yyyy-MMM-dd [HH:mm:ss]}", ShotHeaderInfo.Time.DateTime)

    End Function


End Class
