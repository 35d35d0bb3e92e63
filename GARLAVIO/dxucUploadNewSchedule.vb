' Builds an acoustic shot schedule from the user's choices and uploads it over a serial port to
' the connected instrument. Four schedule kinds are selected by a radio value that tracks the tab
' page. Standard and Intensive expand the start-to-end span into stepped segments whose spacing
' widens over time, and Linear makes one evenly spaced segment. Stacked Linear uses user-edited
' segments held in a grid-bound DataTable that is re-chained after every change. The Go handler
' validates input, allocates a schedule block on the device, serializes a 76-byte header plus 14
' bytes per segment, writes it, flags the block, frees older schedule blocks and restarts the
' schedule. Several builders snap the end-time editor to the last real shot, so that editor is
' read back after the segments are built.
Imports System.IO.Ports
Imports DevExpress.XtraEditors

Public Class dxucUploadNewSchedule
    ''' <summary>
    ''' Port handed in by the constructor; every allocate, write, free, find and restart request
    ''' made by this control goes through it.
    ''' </summary>
    Private ConnectedSerialPort As SerialPort
    ''' <summary>
    ''' Serialized schedule image, resized and refilled on each upload to the header size plus one
    ''' record per segment.
    ''' </summary>
    Private WriteData(-1) As Byte
    ''' <summary>
    ''' Backs the Stacked Linear grid. InitData replaces this instance, and the column names it
    ''' defines are the keys used by every row read and write below.
    ''' </summary>
    Private data As New DataTable()
#Region "Constructors and Destructors"
    Public Sub New(ByRef thisSerialPort As System.IO.Ports.SerialPort)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.ConnectedSerialPort = thisSerialPort

        ' Order matters: the table needs its columns before InitGridColumns binds it, because the
        ' grid columns are populated from the table schema and then looked up by these names.
        InitData()
        data.Clear()
        InitGridColumns()
    End Sub
#End Region
#Region "Grid Data"
    ''' <summary>
    ''' Defines the seven grid columns, all read-only, so rows are changed only through the segment
    ''' dialog. INTERVAL is a String column so that a single-shot segment can show an empty interval
    ''' instead of a number.
    ''' </summary>
    Private Sub InitData()
        data = New DataTable("ColumnsTable")
        data.BeginInit()
        AddColumn(data, "SEGMENT", System.Type.GetType("System.UInt16"), True)
        AddColumn(data, "FIRST SHOT", System.Type.GetType("System.DateTime"), True)
        AddColumn(data, "LAST SHOT", System.Type.GetType("System.DateTime"), True)
        AddColumn(data, "SHOT LENGTH (seconds)", System.Type.GetType("System.UInt16"), True)
        AddColumn(data, "SHOT COUNT", System.Type.GetType("System.UInt16"), True)
        AddColumn(data, "INTERVAL (minutes)", System.Type.GetType("System.String"), True)
        AddColumn(data, "DURATION (minutes)", System.Type.GetType("System.UInt32"), True)
        data.EndInit()
    End Sub
    ''' <summary>
    ''' Overload that creates a writable column by passing False for the read-only flag.
    ''' </summary>
    Private Sub AddColumn(ByVal data As DataTable, ByVal name As String, ByVal [type] As System.Type)
        AddColumn(data, name, [type], False)
    End Sub
    ''' <summary>
    ''' The caption mirrors the name, so the populated grid headers show the same text that the code
    ''' uses as the column key.
    ''' </summary>
    Private Sub AddColumn(ByVal data As DataTable, ByVal name As String, ByVal [type] As System.Type, ByVal ro As Boolean)
        Dim col As New DataColumn(name, [type])
        col.Caption = name
        col.ReadOnly = ro
        data.Columns.Add(col)
    End Sub
    ''' <summary>
    ''' Binds the table to the grid and formats each populated column. Every lookup by name depends
    ''' on InitData having created these exact column names.
    ''' </summary>
    Private Sub InitGridColumns()
        GridControl1.DataSource = data
        ' PopulateColumns builds grid columns from the bound table's schema; the indexed lookups
        ' below would find nothing if this ran first on an unbound grid.
        GridControl1.DefaultView.PopulateColumns()
        GridView1.BestFitColumns()
        ' Digit-grouped format padded with two spaces on each side; for example, 1234 shows as "
        ' 1,234  ".
        GridView1.Columns("SEGMENT").DisplayFormat.FormatString = "  {0:###,###,##0}  "
        GridView1.Columns("SEGMENT").Width = 100
        GridView1.Columns("FIRST SHOT").DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        GridView1.Columns("FIRST SHOT").DisplayFormat.FormatString = "{0:yyyy-MMM-dd  HH:mm:ss}"
        GridView1.Columns("FIRST SHOT").OptionsColumn.FixedWidth = True
        GridView1.Columns("FIRST SHOT").Width = 150
        GridView1.Columns("LAST SHOT").DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        GridView1.Columns("LAST SHOT").DisplayFormat.FormatString = "{0:yyyy-MMM-dd  HH:mm:ss}"
        GridView1.Columns("LAST SHOT").OptionsColumn.FixedWidth = True
        GridView1.Columns("LAST SHOT").Width = 150
        GridView1.Columns("SHOT LENGTH (seconds)").DisplayFormat.FormatString = "  {0:###,###,##0}  "
        GridView1.Columns("SHOT LENGTH (seconds)").OptionsColumn.FixedWidth = True
        GridView1.Columns("SHOT LENGTH (seconds)").Width = 125
        GridView1.Columns("SHOT COUNT").DisplayFormat.FormatString = "  {0:###,###,##0}  "
        GridView1.Columns("SHOT COUNT").OptionsColumn.FixedWidth = True
        GridView1.Columns("SHOT COUNT").Width = 125
        GridView1.Columns("INTERVAL (minutes)").DisplayFormat.FormatString = "  {0:###,###,##0}  "
        GridView1.Columns("INTERVAL (minutes)").OptionsColumn.FixedWidth = True
        GridView1.Columns("INTERVAL (minutes)").Width = 125
        GridView1.Columns("DURATION (minutes)").DisplayFormat.FormatString = "  {0:###,###,##0}  "
        GridView1.Columns("DURATION (minutes)").OptionsColumn.FixedWidth = True
        GridView1.Columns("DURATION (minutes)").Width = 125
    End Sub
#End Region
    ''' <summary>
    ''' Returns True when, for the current start time and shot spacing, EndTime lies past the
    ''' firmware limit. The span from start to EndTime in seconds divides the largest signed 32-bit
    ''' value. The whole quotient multiplied by the spacing in seconds, capped at that same value,
    ''' gives the last allowed moment. Example: a 100-day span is 8,640,000 s, and 2,147,483,647 /
    ''' 8,640,000 floors to 248. At 5-minute spacing that is 248 × 300 = 74,400 s, about 20.7 hours
    ''' after start, so a 100-day end returns True.
    ''' </summary>
    Private Function WillFirmwareMathOverflowOccur(ByVal EndTime As Date) As Boolean
        Dim StartTime As Date = DateEditScheduleStartTime.DateTime
        'Here, we will uncover an inner workings of the S2S firmware
        'to prevent the user from selecting a schedule end time that
        'will cause the overflow problem to occur under their current
        'schedule settings.
        '
        'The user should be informed, and can accept the recommendation for the end time,
        'or they may wish to cancel the schedule creation and try a larger 
        'shot spacing interval (which would delay when the overflow would occur).
        Dim i_AmountOfTime As ULong = CDec(DateDiff(DateInterval.Second, StartTime, EndTime))

        ' Spacing is converted from minutes to seconds so it shares a unit with the limit below.
        Dim i_ScheduleSpacing As ULong = seditShotSpacingMinutes.EditValue * 60

        Dim i_Remainder As UInteger = 0
        Dim i_Quotient As ULong = 0
        ' 2^31 − 1, the largest signed 32-bit value; both the quotient and the final offset are
        ' measured against it.
        Dim i_MaxSeconds As ULong = (2 ^ 31) - 1 'This is the magic number that we must not exceed!
        Dim d_MaxShots As Double = 0

        ' A zero span would divide by zero, so the full limit is used as the quotient instead; the
        ' Math.Min below then caps the offset at the limit.
        If (i_AmountOfTime = 0) Then
            d_MaxShots = i_MaxSeconds
        Else
            d_MaxShots = CDbl(i_MaxSeconds) / CDbl(i_AmountOfTime)
        End If
        ' Math.Floor drops the fraction. The whole result fits a UInteger because, for any span of
        ' one second or more, the quotient never exceeds the limit.
        i_Remainder = Math.Floor(d_MaxShots)
        i_Quotient = i_Remainder * i_AmountOfTime

        ' Math.Max keeps the shot factor non-negative and Math.Min caps the offset at the limit,
        ' so DateAdd never moves more than about 68 years past the start.
        Dim DateMaxValue As Date = DateAdd(DateInterval.Second, CDbl(Math.Min(i_MaxSeconds, Math.Max(CLng(i_Remainder), 0) * i_ScheduleSpacing)), StartTime)

        ' The comparison is strict, so an end time landing exactly on the last allowed moment is
        ' accepted.
        If (DateMaxValue < EndTime) Then
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' Steps EndTime back by one shot spacing at a time until WillFirmwareMathOverflowOccur accepts
    ''' it. Because the caller has already snapped the end to a shot time, each candidate is still a
    ''' shot time of the linear schedule. If stepping reaches or passes the start, the start itself
    ''' is returned. Example: with 60-minute spacing and an end of start + 48 h, the loop tries
    ''' start + 47 h, then + 46 h, and so on.
    ''' </summary>
    Private Function RecommendEndTime(ByVal EndTime As Date) As Date
        Dim i_ScheduleSpacing As UInteger = seditShotSpacingMinutes.EditValue
        Dim RecEndTime As Date = EndTime
        Dim StartTime As Date = DateEditScheduleStartTime.DateTime
        Do
            ' Negating the spacing moves the candidate backward by one interval; UInteger negation
            ' yields a signed Long, so this value can be negative.
            RecEndTime = DateAdd(DateInterval.Minute, -i_ScheduleSpacing, RecEndTime)
            If (RecEndTime <= StartTime) Then
                Return StartTime
            End If
            If (WillFirmwareMathOverflowOccur(RecEndTime) = False) Then
                Return RecEndTime
            End If
        Loop
    End Function
    ''' <summary>
    ''' Validates the form, then uploads in a fixed order: allocate a block, build the segments,
    ''' serialize, write, flag the block, free older schedule blocks and restart. Older blocks are
    ''' freed only after the new block is written and flagged, so a failure in any earlier step
    ''' leaves the previously stored schedule blocks in place. The prompts and checks before the
    ''' allocation exit without contacting the device.
    ''' </summary>
    Private Sub sbtnGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnGo.Click
        ' Scratch values passed to the packet helpers; nothing in this method reads them
        ' afterward.
        Dim tmpInt16 As UInt16
        Dim tmpUInt16 As UInt16
        ' The radio value must match these exact strings; xtcSchedule_SelectedPageChanged keeps it
        ' equal to the selected tab's text.
        If (rgScheduleType.EditValue = "Linear Schedule") Then
            'Validate the End Time, since we're going to calculate/determine
            'the total number of shots after the user has picked a Schedule End Time:
            If (Val(My.Settings.FirmwareVersionS2S) <= 9984) Then
                Dim DateStart As Date = DateEditScheduleStartTime.DateTime
                Dim DateEnd As Date = DateEditScheduleEndTime.DateTime
                Dim ShotCount As UInt16 = 0

                ' Snaps the end time to the last real shot. With start 08:00, end 09:10 and
                ' 15-minute spacing, there are 5 shots, so the end becomes 08:00 + 4 × 15 = 09:00,
                ' and this value is written back to the editor.
                ShotCount = CalculateTotalLinearScheduleShots()

                DateEnd = DateAdd(DateInterval.Minute, (ShotCount - 1) * seditShotSpacingMinutes.EditValue, DateStart)
                DateEditScheduleEndTime.DateTime = DateEnd

                ' The check uses the snapped end. RecommendEndTime then walks back from it one
                ' spacing at a time.
                If (WillFirmwareMathOverflowOccur(DateEnd) = True) Then
                    'Determine a recommended 'safe' end time:
                    Dim Recommended_DateEnd As Date = RecommendEndTime(DateEnd)
                    Dim response As DialogResult = XtraMessageBox.Show("There is a known Mathematical Overflow error with version " & vbCrLf & "00.27.00 (and earlier) of the S2S firmware.  With your current " & vbCrLf & "Linear Schedule settings, this overflow will occur before the " & vbCrLf & "schedule is completed and will disrupt the planned taking of " & vbCrLf & "shots." & vbCrLf & vbCrLf & "It is suggested that the Schedule End Time be changed to the " & vbCrLf & "recommended value, in order to prevent this overflow error from " & vbCrLf & "occurring.  Alternately, you could Cancel the schedule upload " & vbCrLf & "and try increasing the Shot Spacing (minutes) - this would " & vbCrLf & "delay the occurrence of the overflow." & vbCrLf & vbCrLf & "Schedule Start Time:  " & String.Format("{0:yyyy-MMM-dd    [HH:mm:ss]}", DateStart) & vbCrLf & vbCrLf & "Current Schedule End Time:  " & String.Format("{0:yyyy-MMM-dd    [HH:mm:ss]}", DateEnd) & vbCrLf & vbCrLf & "Recommended Schedule End Time:  " & String.Format("{0:yyyy-MMM-dd    [HH:mm:ss]}", Recommended_DateEnd) & vbCrLf & vbCrLf & "Would you like to accept the Recommended Schedule End Time?" & vbCrLf & vbCrLf, "Upload New Schedule", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                    ' No keeps the snapped end and continues, Yes substitutes the recommended end,
                    ' and Cancel abandons the upload before any device traffic.
                    Select Case response
                        Case Windows.Forms.DialogResult.No
                        Case Windows.Forms.DialogResult.Yes
                            DateEditScheduleEndTime.DateTime = Recommended_DateEnd
                            'Continue with the rest of this upload process
                        Case Windows.Forms.DialogResult.Cancel
                            Exit Sub
                    End Select
                End If
            End If
        ElseIf (rgScheduleType.EditValue = "Stacked Linear") Then
            ' An empty Stacked Linear grid would yield no segments, so the upload is refused.
            ' Otherwise the rows are re-chained from the current start time, so the FIRST/LAST
            ' SHOT values that CreateStackedLinearSegments reads later match it.
            If (GridView1.DataRowCount < 1) Then
                XtraMessageBox.Show("Please add one, or more, segment(s) to the Stacked Linear schedule!" & vbCrLf & vbCrLf, "Upload New Schedule", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            'Before proceeding - recalculate the Start Time/End Time/Duration of each of the schedule segments:
            AdjustStackedSchedule()

        End If

        ' A blank or whitespace-only UWI or Well Name only asks for confirmation. OK continues,
        ' and the empty field is stored as spaces in the header. Cancel returns focus to the
        ' missing field.
        If (teditWellName.Text.Trim.Length = 0) Then
            If (teditUWI.Text.Trim.Length = 0) Then
                Dim response1 As DialogResult = XtraMessageBox.Show("Are you sure you wish to proceed without specifying an UWI and a Well Name?" & vbCrLf & vbCrLf & "Doing so will make it difficult to identify the shot(s)." & vbCrLf & vbCrLf, "Upload New Schedule", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
                If (response1 = Windows.Forms.DialogResult.Cancel) Then
                    teditUWI.SelectAll()
                    teditWellName.SelectAll()
                    teditUWI.Focus()
                    Exit Sub
                End If
            Else
                Dim response2 As DialogResult = XtraMessageBox.Show("Are you sure you wish to proceed without specifying a Well Name?" & vbCrLf & vbCrLf, "Upload New Schedule", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
                If (response2 = Windows.Forms.DialogResult.Cancel) Then
                    teditWellName.SelectAll()
                    teditWellName.Focus()
                    Exit Sub
                End If
            End If
        ElseIf (teditUWI.Text.Trim.Length = 0) Then
            Dim response3 As DialogResult = XtraMessageBox.Show("Are you sure you wish to proceed without specifying an UWI?" & vbCrLf & vbCrLf, "Upload New Schedule", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
            If (response3 = Windows.Forms.DialogResult.Cancel) Then
                teditUWI.SelectAll()
                teditUWI.Focus()
                Exit Sub
            End If
        End If


        'Allocate a block for storing this schedule:
        Dim TXAllocCommand As New AllocCommand_Type
        ' Builds an allocate request tagged with the schedule data type; the parsed reply supplies
        ' the new block number.
        Init_AllocCommand(TXAllocCommand, FFSDataType_Type.SCHEDULE)

        Dim AllocResponse As New AllocResponse_Type
        AllocResponse.SentPacket = ToBytes_AllocCommand(TXAllocCommand, True)
        Dim AllocResult As Boolean = False
        Dim ErrMsg As String = ""
        ' GetPacket sends the request and returns the reply bytes. Afterward AllocResult is tested
        ' as the success flag and ErrMsg is shown as the failure text. The four My.Settings values
        ' are the allocate command's own entries.
        AllocResponse.ReceivedPacket = modPackets.GetPacket(ConnectedSerialPort, My.Settings.TOMS_FFSAlloc, My.Settings.TA_FFSAlloc, My.Settings.PBMS_FFSAlloc, My.Settings.PAMS_FFSAlloc, AllocResult, ErrMsg, AllocResponse.SentPacket, tmpInt16, tmpUInt16)

        If (AllocResult = True) Then
            ' Parsing needs both the sent packet and the command's CRC alongside the reply.
            AllocResponse = Parse_AllocCommand(AllocResponse.SentPacket, AllocResponse.ReceivedPacket, TXAllocCommand.CRC, tmpInt16, tmpUInt16)
            ' A block number of -1 in the parsed reply means the device had no room, so the upload
            ' stops here.
            If (AllocResponse.Block.Value = -1) Then
                AllocResult = False
                XtraMessageBox.Show("There was no room to allocate a new block!", "Block Allocation Failed!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
        Else
            'Abort the operation here!
            XtraMessageBox.Show(ErrMsg, "Block Allocation Failed!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' Holds the allocated block number. It is the target of the write and the header-flag
        ' update, the block that ErasePreviousScheduleBlocks keeps, and the number reported to the
        ' user.
        Dim i_PacketSize As UInt16 = AllocResponse.Block.Value

        'Calculate TotalShots and m_Segments based on selected schedule type:
        Dim TotalShots As UInt16 = 0
        ' The segment count must match the number of entries filled in m_Segments, since the
        ' serializer loops over exactly i_TotalSegs records.
        Dim i_TotalSegs As UInt16 = 0
        ' TotalShots is the sum of the segment counts. For Linear it is the same count used to
        ' build its single segment.
        Dim m_Segments(-1) As ScheduleSegment_Type
        Select Case rgScheduleType.EditValue
            Case "Standard Schedule"
                m_Segments = CreateStandardScheduleSegments(seditShotLength.EditValue)
                i_TotalSegs = m_Segments.Length
                ' A UInt16 loop counter; the bound is computed from the segment length and is at
                ' least 1 whenever the builders return a segment.
                For i As UInt16 = 0 To i_TotalSegs - 1
                    TotalShots += m_Segments(i).Count
                Next
            Case "Intensive Schedule"
                m_Segments = CreateIntensiveStdSchedSegments(seditShotLength.EditValue)
                i_TotalSegs = m_Segments.Length
                For i As UInt16 = 0 To i_TotalSegs - 1
                    TotalShots += m_Segments(i).Count
                Next
            Case "Linear Schedule"
                ' Recomputed here because the end time may have been replaced by the recommended
                ' value after the earlier count.
                TotalShots = CalculateTotalLinearScheduleShots()
                m_Segments = CreateLinearScheduleSegments(TotalShots, seditShotLength.EditValue, seditShotSpacingMinutes.EditValue)
                'NOTE:  For a Linear Schedule, there is only ONE "segment", which 
                'contains all of the information and there are TotalShots shots
                'provided all at once.
                i_TotalSegs = 1
            Case "Stacked Linear"
                TotalShots = CalculateTotalStackedLinearShots()
                m_Segments = CreateStackedLinearSegments()
                ' One segment per grid row, which equals the length of the array that
                ' CreateStackedLinearSegments returns.
                i_TotalSegs = GridView1.DataRowCount
            ' Any other radio value ends the handler without writing anything.
            Case Else
                Exit Sub
        End Select

        ' The header is 76 bytes: UWI at 0–31, Well Name at 32–63, start time at 64, end time at
        ' 68 and total count at 72. It is followed by one 14-byte record per segment. For example,
        ' 7 Standard segments give 76 + 98 = 174 bytes. ReDim takes the upper bound, hence the −1.
        ReDim WriteData(76 + (i_TotalSegs * 14) - 1)

        Dim ScheduleHeader As New ScheduleHeader_Type

        ScheduleHeader.Well.UWI = teditUWI.Text
        ScheduleHeader.Well.Name = teditWellName.Text
        ScheduleHeader.StartTime.DateTime = DateEditScheduleStartTime.EditValue
        ' Every time value sent to the device is a count of seconds since this fixed reference
        ' DateTime; the segment builders use the same reference.
        ScheduleHeader.StartTime.Value = DateDiff(DateInterval.Second, New DateTime(2006, 1, 1), ScheduleHeader.StartTime.DateTime)
        ' The end is read after the builders and AdjustStackedSchedule have snapped or re-chained
        ' the end editor, so it matches the last segment.
        ScheduleHeader.EndTime.DateTime = DateEditScheduleEndTime.EditValue
        ScheduleHeader.EndTime.Value = DateDiff(DateInterval.Second, New DateTime(2006, 1, 1), ScheduleHeader.EndTime.DateTime)
        ScheduleHeader.TotalCount = TotalShots

        ' Each text field is space-padded to 32 characters before UTF-8 encoding, so short or
        ' empty entries fill their slot with spaces.
        System.Text.Encoding.UTF8.GetBytes(ScheduleHeader.Well.UWI.PadRight(32, " "c)).CopyTo(WriteData, 0)
        System.Text.Encoding.UTF8.GetBytes(ScheduleHeader.Well.Name.PadRight(32, " "c)).CopyTo(WriteData, 32)
        ' BitConverter emits the host's byte order, which is little-endian on typical Windows
        ' hardware.
        BitConverter.GetBytes(ScheduleHeader.StartTime.Value).CopyTo(WriteData, 64)
        BitConverter.GetBytes(ScheduleHeader.EndTime.Value).CopyTo(WriteData, 68)
        BitConverter.GetBytes(ScheduleHeader.TotalCount).CopyTo(WriteData, 72)

        Dim pos As UInt16 = 76
        ' Record layout: start time at +0, end time at +4, shot count at +8, shot type at +10 and
        ' shot length at +12. pos advances 14 bytes per segment, starting right after the header.
        For i As UInt16 = 0 To i_TotalSegs - 1
            BitConverter.GetBytes(m_Segments(i).StartTime.Value).CopyTo(WriteData, pos)
            BitConverter.GetBytes(m_Segments(i).EndTime.Value).CopyTo(WriteData, pos + 4)
            BitConverter.GetBytes(m_Segments(i).Count).CopyTo(WriteData, pos + 4 + 4)
            BitConverter.GetBytes(m_Segments(i).ShotTypeValue).CopyTo(WriteData, pos + 4 + 4 + 2)
            BitConverter.GetBytes(m_Segments(i).ShotLength).CopyTo(WriteData, pos + 4 + 4 + 2 + 2)
            pos += 14
        Next

        ' Writes the whole image into the allocated block. The returned flag replaces AllocResult
        ' as the success indicator for the steps below.
        AllocResult = modWrite.WriteLongBlock(i_PacketSize, ConnectedSerialPort, 4, WriteData, WriteData.Length, ErrMsg, AllocResult)
        If (AllocResult = True) Then
            'If there was no Allocation error, then set the Complete Flag:
            'Now that that schedule is completely uploaded, update/change the flag in the Block Header:
            If (modWrite.WriteBlockHeaderFlag(i_PacketSize, ConnectedSerialPort, False, True) = False) Then
                ' Reached when the header flag could not be updated after the write. Older
                ' schedule blocks are not freed on this path.
                ErrMsg = "Error occurred while modifying Destination Block Header flags!"
                XtraMessageBox.Show(ErrMsg, "Acoustic Shot Schedule - Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else

                ' Frees every other schedule block now that the new one is written and flagged. A
                ' False result means some older block may still be allocated.
                If (ErasePreviousScheduleBlocks(i_PacketSize) = True) Then
                    Dim MsgToRestart As String = ""
                    ' Below this firmware-version threshold, no restart is sent and the user is
                    ' asked to reconnect. A failed restart leads to the same message.
                    If (CDbl(My.Settings.FirmwareVersionS2S) < 9729) Then
                        MsgToRestart = "Please Disconnect and then Re-connect to update/activate schedule." & vbCrLf & vbCrLf
                    Else
                        'Restart the Shot Schedule:
                        If (modRestartSchedule.RestartShotSchedule(ConnectedSerialPort) = False) Then
                            'Restart Shot Schedule failed!
                            MsgToRestart = "Please Disconnect and then Re-connect to update/activate schedule." & vbCrLf & vbCrLf
                        End If
                    End If

                    ' Summary shown on success. MsgToRestart is empty unless a reconnect is
                    ' needed.
                    Dim s_Msg As String = ""
                    s_Msg &= String.Format("Shot schedule stored in Block {0:###,##0}.", i_PacketSize) & vbCrLf & vbCrLf
                    s_Msg &= String.Format("Schedule Start Time: {0:yyyy-MMM-dd    [HH:mm:ss]}", ScheduleHeader.StartTime.DateTime) & vbCrLf & vbCrLf
                    s_Msg &= String.Format("Schedule End Time: {0:yyyy-MMM-dd    [HH:mm:ss]}", ScheduleHeader.EndTime.DateTime) & vbCrLf & vbCrLf
                    s_Msg &= String.Format("Total # of Shots: {0:###,##0}", TotalShots) & vbCrLf & vbCrLf
                    s_Msg &= MsgToRestart
                    XtraMessageBox.Show(s_Msg, "Acoustic Shot Schedule", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    ' The new schedule was already written and flagged at this point; only the
                    ' cleanup of older blocks failed.
                    Dim s_Msg As String = "There was a problem while attempting to erase" & vbCrLf & "existing Schedule blocks from the instrument." & vbCrLf & vbCrLf & "Please verify that your schedule was uploaded." & vbCrLf & "correctly and is now active." & vbCrLf & vbCrLf
                    XtraMessageBox.Show(s_Msg, "Acoustic Shot Schedule", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            End If
        Else
            ' ErrMsg here is whatever WriteLongBlock reported.
            XtraMessageBox.Show(ErrMsg, "Acoustic Shot Schedule - Write Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub
    ''' <summary>
    ''' Frees every schedule block on the device except NewBlockID, walking the list from its last
    ''' entry to its first. A free counts as done only when both the last-block and return fields of
    ''' the parsed reply equal the block being freed. The first failure shows a message and returns
    ''' False, leaving the remaining blocks allocated. An empty or missing list, or one holding only
    ''' the new block, returns True.
    ''' </summary>
    Private Function ErasePreviousScheduleBlocks(ByVal NewBlockID As UInt16) As Boolean
        Dim blnResult As Boolean = True
        Dim FFSHandles() As FFSHandle_Type
        Dim ErrMsg As String = ""
        Dim tmpInt16 As UInt16 = 0
        Dim tmpUInt16 As UInt16 = 0

        Dim Ftype As Object
        Ftype = FFSDataType_Type.SCHEDULE

        ' Lists the blocks of the schedule data type, which includes the block just written; hence
        ' the check against NewBlockID below.
        FFSHandles = modFind.GetBlocks(Ftype, ConnectedSerialPort)

        If ((FFSHandles IsNot Nothing) AndAlso (FFSHandles.Length > 0)) Then
            Dim FreeCommand As New FreeCommand_Type
            Dim FreeResponse As New FreeResponse_Type
            ' Int16 index counting down from the last handle to the first.
            For i As Int16 = FFSHandles.Length - 1 To 0 Step -1
                ' Skipping the new block is what keeps the just-uploaded schedule alive.
                If (FFSHandles(i).Value <> NewBlockID) Then
                    Init_FreeCommand(FreeCommand, FFSHandles(i).Value, FFSHandles(i).Value)
                    FreeResponse.SentPacket = ToBytes_FreeCommand(FreeCommand, True)
                    ' blnResult is reused as the success flag of each request, so a failed request
                    ' branches away before the next one.
                    FreeResponse.ReceivedPacket = modPackets.GetPacket(ConnectedSerialPort, My.Settings.TOMS_FFSFree, My.Settings.TA_FFSFree, My.Settings.PBMS_FFSFree, My.Settings.PAMS_FFSFree, blnResult, ErrMsg, FreeResponse.SentPacket, tmpInt16, tmpUInt16)
                    If (blnResult = True) Then
                        FreeResponse = Parse_FreeCommand(FreeResponse.SentPacket, FreeResponse.ReceivedPacket, FreeCommand.CRC, tmpInt16, tmpUInt16)
                        ' Both reply fields must name the freed block; any other reply stops the
                        ' whole cleanup.
                        If ((FreeResponse.LastBlock.Value = FFSHandles(i).Value) And (FreeResponse.ReturnValue.Value = FFSHandles(i).Value)) Then
                            'De-Allocation was Successful!
                            'Continue to delete any other schedule blocks:
                        Else
                            XtraMessageBox.Show(String.Format("Unable to de-Allocate existing Schedule Block {0:###,##0}!", FFSHandles(i).Value), "Schedule Upload Failed!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            GoTo ErrHandler
                        End If
                    Else
                        XtraMessageBox.Show(String.Format("Unable to de-Allocate existing Schedule Block {0:###,##0}!", FFSHandles(i).Value), "Schedule Upload Failed!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        GoTo ErrHandler
                    End If
                End If
            Next
        End If
        ' Reached only if no request failed, or if there was nothing to free, in which case
        ' blnResult keeps its initial True.
        Return blnResult

' Reached only by GoTo after a failure message has been shown.
ErrHandler:
        Return False
    End Function
    ''' <summary>
    ''' Defaults the start to five minutes from now. Setting it raises EditValueChanged, which sets
    ''' the end editor's minimum to this start.
    ''' </summary>
    Private Sub dxucUploadNewSchedule_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        DateEditScheduleStartTime.DateTime = DateAdd(DateInterval.Minute, 5, Now)
        DateEditScheduleStartTime.DateTime = DateEditScheduleStartTime.DateTime
    End Sub
    ''' <summary>
    ''' Lowers the start editor's minimum whenever the chosen end is earlier than it, so the start
    ''' can then be moved back to or before that end.
    ''' </summary>
    Private Sub DateEditScheduleEndTime_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateEditScheduleEndTime.EditValueChanged
        If (DateEditScheduleStartTime.Properties.MinValue > DateEditScheduleEndTime.EditValue) Then
            DateEditScheduleStartTime.Properties.MinValue = DateEditScheduleEndTime.EditValue
        End If
    End Sub
    ''' <summary>
    ''' Keeps the end editor from accepting a value earlier than the start.
    ''' </summary>
    Private Sub DateEditScheduleStartTime_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateEditScheduleStartTime.EditValueChanged
        DateEditScheduleEndTime.Properties.MinValue = DateEditScheduleStartTime.EditValue
    End Sub
#Region "Linear Schedule Functions"
    ''' <summary>
    ''' Counts shot times from the start to the end inclusive at the current spacing, beginning at 1
    ''' for the start itself. Example: start 08:00, end 09:10 and spacing 15 give 08:15, 08:30,
    ''' 08:45 and 09:00, so the result is 5. The 09:15 step passes the end and is not counted. A
    ''' start equal to the end gives 1.
    ''' </summary>
    Private Function CalculateTotalLinearScheduleShots() As UInt16
        Dim tmpStart As Date = DateEditScheduleStartTime.DateTime
        Dim tmpEnd As Date = DateEditScheduleEndTime.DateTime
        ' Converting the spin editor's value to UInt16 rounds it to a whole number of minutes.
        Dim tmpSpacing As UInt16 = CType(seditShotSpacingMinutes.Value, UInt16)
        Dim tmpShots As UInt32 = 1

        While (tmpStart < tmpEnd)
            tmpStart = DateAdd(DateInterval.Minute, tmpSpacing, tmpStart)
            ' The last step may overshoot the end; only steps at or before it count as shots.
            If (tmpStart <= tmpEnd) Then
                tmpShots += 1
            End If
        End While

        ' The UInt32 tally is narrowed to UInt16 on return.
        Return tmpShots
    End Function
    ''' <summary>
    ''' Returns a one-element array covering all TotalShots shots at ShotSpacing minutes. It also
    ''' moves the end editor to the last shot, so later reads of that editor see the snapped end.
    ''' </summary>
    Private Function CreateLinearScheduleSegments(ByVal TotalShots As UInt16, ByVal ShotLength As UInt16, ByVal ShotSpacing As UInt16) As ScheduleSegment_Type()
        Dim tmpSegment() As ScheduleSegment_Type = {}
        ReDim tmpSegment(0)

        Dim strdt As Date = DateEditScheduleStartTime.DateTime
        Dim enddt As Date = DateEditScheduleEndTime.DateTime
        Dim AmountOfTime As ULong = CDec(DateDiff(DateInterval.Minute, strdt, enddt))

        ' For example, 5 shots at 15 minutes give an end of start + 60 minutes, whatever end the
        ' user picked.
        enddt = DateAdd(DateInterval.Minute, (TotalShots - 1) * ShotSpacing, strdt)
        DateEditScheduleEndTime.DateTime = enddt

        With tmpSegment(0)
            .StartTime.DateTime = strdt
            .StartTime.Value = DateDiff(DateInterval.Second, New DateTime(2006, 1, 1), .StartTime.DateTime)
            .EndTime.DateTime = enddt
            .EndTime.Value = DateDiff(DateInterval.Second, New DateTime(2006, 1, 1), .EndTime.DateTime)
            .Count = TotalShots
            .ShotTypeValue = Convert.ToUInt16(0)
            .ShotType = FFSDataType_Type.ACOUSTIC_SHOT
            .ShotLength = ShotLength
        End With

        Return tmpSegment
    End Function
#End Region
#Region "Standard Schedule Created Here"
    ''' <summary>
    ''' Expands the start-to-end span into up to seven segments whose spacing widens with elapsed
    ''' time. Shots are every 5 minutes up to 1 h, 10 up to 15 h, 20 up to 24 h, 30 up to 30 h, 60
    ''' up to 38 h, 120 up to 100 h and 240 after that. The end is first snapped down to the last
    ''' shot time in its band and written back to the end editor. Segments are then appended until
    ''' one reaches that end. Each full segment fills its band exactly; for example, 84 shots at 10
    ''' minutes cover minutes 60 to 890, so the next band starts at 900.
    ''' </summary>
    Private Function CreateIntensiveStdSchedSegments(ByVal ShotLength As UInt16) As ScheduleSegment_Type()
        Dim i As UInt16 = 0, j As UInt16 = 0
        Dim segcounter As UInt16 = 0
        Dim blnFound As Boolean = False

        Dim strdt As Date = DateEditScheduleStartTime.DateTime
        Dim enddt As Date = DateEditScheduleEndTime.DateTime
        Dim AmountOfTime As ULong = CDec(DateDiff(DateInterval.Minute, strdt, enddt))
        Dim d_NumSegments As UInt16 = 0
        ' Snapping example: a 125-minute span falls in the second band, giving (125 − 60) \ 10 + 1
        ' = 7 and an end of start + 60 + 6 × 10 = 120 minutes.
        If (AmountOfTime < 60) Then
            'Intensive Schedule for less than 1 hour: 5 min increments
            d_NumSegments = (AmountOfTime \ 5) + 1
            enddt = DateAdd(DateInterval.Minute, (d_NumSegments - 1) * 5, strdt)
        ElseIf (AmountOfTime < 900) Then
            'Intensive Schedule for less than 15 hours: 10 min increments after the first hour
            d_NumSegments = ((AmountOfTime - 60) \ 10) + 1
            enddt = DateAdd(DateInterval.Minute, 60 + (d_NumSegments - 1) * 10, strdt)
        ElseIf (AmountOfTime < 1440) Then
            'Intensive Schedule for less than 24 hours: 20 min increments after 15 hours
            d_NumSegments = ((AmountOfTime - 900) \ 20) + 1
            enddt = DateAdd(DateInterval.Minute, 900 + (d_NumSegments - 1) * 20, strdt)
        ElseIf (AmountOfTime < 1800) Then
            'Intensive Schedule for less than 30 hours: 30 min increments after 24 hours
            d_NumSegments = ((AmountOfTime - 1440) \ 30) + 1
            enddt = DateAdd(DateInterval.Minute, 1440 + (d_NumSegments - 1) * 30, strdt)
        ElseIf (AmountOfTime < 2280) Then
            'Intensive Schedule for less than 38 hours: 60 min increments after 30 hours
            d_NumSegments = ((AmountOfTime - 1800) \ 60) + 1
            enddt = DateAdd(DateInterval.Minute, 1800 + (d_NumSegments - 1) * 60, strdt)
        ElseIf (AmountOfTime < 6000) Then
            'Intensive Schedule for less than 100 hours: 120 min increments after 38 hours
            d_NumSegments = ((AmountOfTime - 2280) \ 120) + 1
            enddt = DateAdd(DateInterval.Minute, 2280 + (d_NumSegments - 1) * 120, strdt)
        Else
            'Intensive Schedule for 100 hours or more: 240 min increments after 100 hours
            d_NumSegments = ((AmountOfTime - 6000) \ 240) + 1
            enddt = DateAdd(DateInterval.Minute, 6000 + (d_NumSegments - 1) * 240, strdt)
        End If
        DateEditScheduleEndTime.DateTime = enddt

        Dim tmpSegment() As ScheduleSegment_Type = {}
        Dim AmountOfMinutes As Integer = 0
        segcounter = 0

        ' Continuing the 120-minute example: segment 1 gets 12 shots at minutes 0–55. Segment 2
        ' starts at 60 with 60 \ 10 + 1 = 7 shots ending at 120, and the loop stops with 19 shots
        ' in total.
        While (blnFound = False)
            segcounter += 1
            i = segcounter - 1

            j += 1
            ' ReDim Preserve grows the array by one while keeping the earlier segments.
            ReDim Preserve tmpSegment(i)

            Select Case segcounter
                Case 1
                    '0 to 1 hour, every 5 minutes
                    tmpSegment(i).StartTime.DateTime = strdt
                    ' The comparison is strict, so when the end lies exactly on a band boundary,
                    ' that boundary shot belongs to the current segment. A 60-minute span
                    ' therefore gives a single segment of 60 \ 5 + 1 = 13 shots.
                    If ((DateDiff(DateInterval.Minute, strdt, enddt)) > 60) Then
                        'schedule ends at least 1 hour from start time:
                        tmpSegment(i).Count = 12
                        tmpSegment(i).EndTime.DateTime = DateAdd(DateInterval.Minute, (tmpSegment(i).Count - 1) * 5, tmpSegment(i).StartTime.DateTime)
                    Else
                        'schedule ends before the end of this 5-min increment segment:
                        AmountOfMinutes = DateDiff(DateInterval.Minute, tmpSegment(i).StartTime.DateTime, enddt)
                        tmpSegment(i).Count = (AmountOfMinutes \ 5) + 1
                        tmpSegment(i).EndTime.DateTime = enddt
                        blnFound = True
                    End If
                Case 2
                    '1 to 15 hours, every 10 minutes
                    tmpSegment(i).StartTime.DateTime = DateAdd(DateInterval.Hour, 1, strdt)
                    If ((DateDiff(DateInterval.Minute, strdt, enddt)) > 900) Then
                        'schedule ends at least 15 hours from start time:
                        tmpSegment(i).Count = 84
                        tmpSegment(i).EndTime.DateTime = DateAdd(DateInterval.Minute, (tmpSegment(i).Count - 1) * 10, tmpSegment(i).StartTime.DateTime)
                    Else
                        'schedule ends before the end of this 10-min increment segment:
                        AmountOfMinutes = DateDiff(DateInterval.Minute, tmpSegment(i).StartTime.DateTime, enddt)
                        tmpSegment(i).Count = (AmountOfMinutes \ 10) + 1
                        tmpSegment(i).EndTime.DateTime = enddt
                        blnFound = True
                    End If
                Case 3
                    '15 to 24 hours, every 20 minutes
                    tmpSegment(i).StartTime.DateTime = DateAdd(DateInterval.Hour, 15, strdt)
                    If ((DateDiff(DateInterval.Minute, strdt, enddt)) > 1440) Then
                        'schedule ends at least 24 hours from start time:
                        tmpSegment(i).Count = 27
                        tmpSegment(i).EndTime.DateTime = DateAdd(DateInterval.Minute, (tmpSegment(i).Count - 1) * 20, tmpSegment(i).StartTime.DateTime)
                    Else
                        'schedule ends before the end of this 20-min increment segment:
                        AmountOfMinutes = DateDiff(DateInterval.Minute, tmpSegment(i).StartTime.DateTime, enddt)
                        tmpSegment(i).Count = (AmountOfMinutes \ 20) + 1
                        tmpSegment(i).EndTime.DateTime = enddt
                        blnFound = True
                    End If
                Case 4
                    '24 to 30 hours, every 30 minutes
                    tmpSegment(i).StartTime.DateTime = DateAdd(DateInterval.Hour, 24, strdt)
                    If ((DateDiff(DateInterval.Minute, strdt, enddt)) > 1800) Then
                        'schedule ends at least 30 hours from start time:
                        tmpSegment(i).Count = 12
                        tmpSegment(i).EndTime.DateTime = DateAdd(DateInterval.Minute, (tmpSegment(i).Count - 1) * 30, tmpSegment(i).StartTime.DateTime)
                    Else
                        'schedule ends before the end of this 30-min increment segment:
                        AmountOfMinutes = DateDiff(DateInterval.Minute, tmpSegment(i).StartTime.DateTime, enddt)
                        tmpSegment(i).Count = (AmountOfMinutes \ 30) + 1
                        tmpSegment(i).EndTime.DateTime = enddt
                        blnFound = True
                    End If
                Case 5
                    '30 to 38 hours, every 60 minutes
                    tmpSegment(i).StartTime.DateTime = DateAdd(DateInterval.Hour, 30, strdt)
                    If ((DateDiff(DateInterval.Minute, strdt, enddt)) > 2280) Then
                        'schedule ends at least 38 hours from start time:
                        tmpSegment(i).Count = 8
                        tmpSegment(i).EndTime.DateTime = DateAdd(DateInterval.Minute, (tmpSegment(i).Count - 1) * 60, tmpSegment(i).StartTime.DateTime)
                    Else
                        'schedule ends before the end of this 60-min increment segment:
                        AmountOfMinutes = DateDiff(DateInterval.Minute, tmpSegment(i).StartTime.DateTime, enddt)
                        tmpSegment(i).Count = (AmountOfMinutes \ 60) + 1
                        tmpSegment(i).EndTime.DateTime = enddt
                        blnFound = True
                    End If
                Case 6
                    '38 to 100 hours, every 120 minutes
                    tmpSegment(i).StartTime.DateTime = DateAdd(DateInterval.Hour, 38, strdt)
                    If ((DateDiff(DateInterval.Minute, strdt, enddt)) > 6000) Then
                        'schedule ends at least 100 hours from start time:
                        tmpSegment(i).Count = 31
                        tmpSegment(i).EndTime.DateTime = DateAdd(DateInterval.Minute, (tmpSegment(i).Count - 1) * 120, tmpSegment(i).StartTime.DateTime)
                    Else
                        'schedule ends before the end of this 120-min increment segment:
                        AmountOfMinutes = DateDiff(DateInterval.Minute, tmpSegment(i).StartTime.DateTime, enddt)
                        tmpSegment(i).Count = (AmountOfMinutes \ 120) + 1
                        tmpSegment(i).EndTime.DateTime = enddt
                        blnFound = True
                    End If
                ' The last band is open-ended: it always runs to the snapped end and stops the
                ' loop.
                Case 7
                    '100 to END OF SCHEDULE, every 240 minutes
                    tmpSegment(i).StartTime.DateTime = DateAdd(DateInterval.Hour, 100, strdt)
                    AmountOfMinutes = DateDiff(DateInterval.Minute, tmpSegment(i).StartTime.DateTime, enddt)
                    tmpSegment(i).Count = (AmountOfMinutes \ 240) + 1
                    tmpSegment(i).EndTime.DateTime = enddt
                    blnFound = True
            End Select

            ' The device values are derived only after the DateTimes are set, as seconds since the
            ' reference time. Shot type value 0, the acoustic-shot data type and the caller's shot
            ' length are the same for every segment.
            With tmpSegment(i)
                .StartTime.Value = DateDiff(DateInterval.Second, New DateTime(2006, 1, 1), .StartTime.DateTime)
                .EndTime.Value = DateDiff(DateInterval.Second, New DateTime(2006, 1, 1), .EndTime.DateTime)
                .ShotTypeValue = Convert.ToUInt16(0)
                .ShotType = FFSDataType_Type.ACOUSTIC_SHOT
                .ShotLength = ShotLength
            End With
        End While

        Return tmpSegment
    End Function
    ''' <summary>
    ''' Same method as the intensive builder, with different bands: every 5 minutes up to 30 min, 10
    ''' up to 7.5 h, 20 up to 12.5 h, 30 up to 15.5 h, 60 up to 19.5 h, 120 up to 49.5 h and 240
    ''' after that. The end editor is snapped to the last shot of its band. Full segments are sized
    ''' so the next band starts right after, for example 42 shots at 10 minutes from minute 30 to
    ''' 440, then the next band at 450.
    ''' </summary>
    Private Function CreateStandardScheduleSegments(ByVal ShotLength As UInt16) As ScheduleSegment_Type()
        Dim i As UInt16 = 0, j As UInt16 = 0
        Dim segcounter As UInt16 = 0
        Dim blnFound As Boolean = False

        Dim strdt As Date = DateEditScheduleStartTime.DateTime
        Dim enddt As Date = DateEditScheduleEndTime.DateTime
        Dim AmountOfTime As ULong = CDec(DateDiff(DateInterval.Minute, strdt, enddt))
        Dim d_NumSegments As UInt16 = 0
        ' Snapping example: a 100-minute span falls in the second band, giving (100 − 30) \ 10 + 1
        ' = 8 and an end of start + 30 + 7 × 10 = 100 minutes.
        If (AmountOfTime < 30) Then
            'Standard Schedule for less than 1/2 hour - equals 5 min increments
            d_NumSegments = (AmountOfTime \ 5) + 1
            enddt = DateAdd(DateInterval.Minute, (d_NumSegments - 1) * 5, strdt)
        ElseIf (AmountOfTime < 450) Then
            'Standard Schedule for less than 7.5 hours - equals 10 min increments after the first 1/2 hour
            d_NumSegments = ((AmountOfTime - 30) \ 10) + 1
            enddt = DateAdd(DateInterval.Minute, 30 + (d_NumSegments - 1) * 10, strdt)
        ElseIf (AmountOfTime < 750) Then
            'Create Standard Schedule for less than 12.5 hours - equals 20 min increments for <12.5 hours
            'This would result in up to 15 segments
            d_NumSegments = ((AmountOfTime - 450) \ 20) + 1
            enddt = DateAdd(DateInterval.Minute, 450 + (d_NumSegments - 1) * 20, strdt)
        ElseIf (AmountOfTime < 930) Then
            'Create Standard Schedule for less than 15.5 hours - equals 30 min increments for <15.5 hours
            'This would result in up to 6 segments
            d_NumSegments = ((AmountOfTime - 750) \ 30) + 1
            enddt = DateAdd(DateInterval.Minute, 750 + (d_NumSegments - 1) * 30, strdt)
        ElseIf (AmountOfTime < 1170) Then
            'Create Standard Schedule for less than 19.5 hours - equals 60 min increments for <19.5 hours
            'This would result in up to 4 segments
            d_NumSegments = ((AmountOfTime - 930) \ 60) + 1
            enddt = DateAdd(DateInterval.Minute, 930 + (d_NumSegments - 1) * 60, strdt)
        ElseIf (AmountOfTime < 2970) Then
            'Create Standard Schedule for less than 49.5 hours - equals 120 min increments for <49.5 hours
            'This would result in up to 15 segments
            d_NumSegments = ((AmountOfTime - 1170) \ 120) + 1
            enddt = DateAdd(DateInterval.Minute, 1170 + (d_NumSegments - 1) * 120, strdt)
        Else
            'Create Standard Schedule for 49.5 hours or more - equals 240 min increments for the rest
            'This would result in an unknown number of segments
            d_NumSegments = ((AmountOfTime - 2970) \ 240) + 1
            enddt = DateAdd(DateInterval.Minute, 2970 + (d_NumSegments - 1) * 240, strdt)
        End If
        DateEditScheduleEndTime.DateTime = enddt

        Dim tmpSegment() As ScheduleSegment_Type = {}
        Dim AmountOfMinutes As Integer = 0
        segcounter = 0

        ' For that 100-minute end, segment 1 gets 6 shots at minutes 0–25. Segment 2 starts at 30
        ' with 70 \ 10 + 1 = 8 shots ending at 100, for 14 shots in total.
        While (blnFound = False)
            segcounter += 1
            i = segcounter - 1

            j += 1
            ReDim Preserve tmpSegment(i)

            Select Case segcounter
                Case 1
                    '0 to 1/2 hour, every 5 minutes
                    tmpSegment(i).StartTime.DateTime = strdt
                    ' Strict comparison: with a 450-minute end, segment 2 takes 420 \ 10 + 1 = 43
                    ' shots from minute 30 to 450 and no third segment is made.
                    If ((DateDiff(DateInterval.Minute, strdt, enddt)) > 30) Then
                        'schedule ends at least 1/2 hour from start time:
                        tmpSegment(i).Count = 6
                        tmpSegment(i).EndTime.DateTime = DateAdd(DateInterval.Minute, (tmpSegment(i).Count - 1) * 5, tmpSegment(i).StartTime.DateTime)
                    Else
                        'schedule ends before the end of this 5-min increment segment:
                        AmountOfMinutes = DateDiff(DateInterval.Minute, tmpSegment(i).StartTime.DateTime, enddt)
                        tmpSegment(i).Count = (AmountOfMinutes \ 5) + 1
                        tmpSegment(i).EndTime.DateTime = enddt
                        blnFound = True
                    End If
                Case 2
                    '1/2 to 7 1/2 hours, every 10 minutes
                    tmpSegment(i).StartTime.DateTime = DateAdd(DateInterval.Minute, 30, strdt)
                    If ((DateDiff(DateInterval.Minute, strdt, enddt)) > 450) Then
                        'schedule ends at least 7 1/2 hours from start time:
                        tmpSegment(i).Count = 42
                        tmpSegment(i).EndTime.DateTime = DateAdd(DateInterval.Minute, (tmpSegment(i).Count - 1) * 10, tmpSegment(i).StartTime.DateTime)
                    Else
                        'schedule ends before the end of this 10-min increment segment:
                        AmountOfMinutes = DateDiff(DateInterval.Minute, tmpSegment(i).StartTime.DateTime, enddt)
                        tmpSegment(i).Count = (AmountOfMinutes \ 10) + 1
                        tmpSegment(i).EndTime.DateTime = enddt
                        blnFound = True
                    End If
                Case 3
                    '7 1/2 to 12 1/2 hours, every 20 minutes
                    tmpSegment(i).StartTime.DateTime = DateAdd(DateInterval.Minute, 450, strdt)
                    If ((DateDiff(DateInterval.Minute, strdt, enddt)) > 750) Then
                        'schedule ends at least 12 1/2 hours from start time:
                        tmpSegment(i).Count = 15
                        tmpSegment(i).EndTime.DateTime = DateAdd(DateInterval.Minute, (tmpSegment(i).Count - 1) * 20, tmpSegment(i).StartTime.DateTime)
                    Else
                        'schedule ends before the end of this 20-min increment segment:
                        AmountOfMinutes = DateDiff(DateInterval.Minute, tmpSegment(i).StartTime.DateTime, enddt)
                        tmpSegment(i).Count = (AmountOfMinutes \ 20) + 1
                        tmpSegment(i).EndTime.DateTime = enddt
                        blnFound = True
                    End If
                Case 4
                    '12 1/2 to 15 1/2 hours, every 30 minutes
                    tmpSegment(i).StartTime.DateTime = DateAdd(DateInterval.Minute, 750, strdt)
                    If ((DateDiff(DateInterval.Minute, strdt, enddt)) > 930) Then
                        'schedule ends at least 15 1/2 hours from start time:
                        tmpSegment(i).Count = 6
                        tmpSegment(i).EndTime.DateTime = DateAdd(DateInterval.Minute, (tmpSegment(i).Count - 1) * 30, tmpSegment(i).StartTime.DateTime)
                    Else
                        'schedule ends before the end of this 30-min increment segment:
                        AmountOfMinutes = DateDiff(DateInterval.Minute, tmpSegment(i).StartTime.DateTime, enddt)
                        tmpSegment(i).Count = (AmountOfMinutes \ 30) + 1
                        tmpSegment(i).EndTime.DateTime = enddt
                        blnFound = True
                    End If
                Case 5
                    '15 1/2 to 19 1/2 hours, every 60 minutes
                    tmpSegment(i).StartTime.DateTime = DateAdd(DateInterval.Minute, 930, strdt)
                    If ((DateDiff(DateInterval.Minute, strdt, enddt)) > 1170) Then
                        'schedule ends at least 19 1/2 hours from start time:
                        tmpSegment(i).Count = 4
                        tmpSegment(i).EndTime.DateTime = DateAdd(DateInterval.Minute, (tmpSegment(i).Count - 1) * 60, tmpSegment(i).StartTime.DateTime)
                    Else
                        'schedule ends before the end of this 60-min increment segment:
                        AmountOfMinutes = DateDiff(DateInterval.Minute, tmpSegment(i).StartTime.DateTime, enddt)
                        tmpSegment(i).Count = (AmountOfMinutes \ 60) + 1
                        tmpSegment(i).EndTime.DateTime = enddt
                        blnFound = True
                    End If
                Case 6
                    '19 1/2 to 49 1/2 hours, every 120 minutes
                    tmpSegment(i).StartTime.DateTime = DateAdd(DateInterval.Minute, 1170, strdt)
                    If ((DateDiff(DateInterval.Minute, strdt, enddt)) > 2970) Then
                        'schedule ends at least 49 1/2 hours from start time:
                        tmpSegment(i).Count = 15
                        tmpSegment(i).EndTime.DateTime = DateAdd(DateInterval.Minute, (tmpSegment(i).Count - 1) * 120, tmpSegment(i).StartTime.DateTime)
                    Else
                        'schedule ends before the end of this 120-min increment segment:
                        AmountOfMinutes = DateDiff(DateInterval.Minute, tmpSegment(i).StartTime.DateTime, enddt)
                        tmpSegment(i).Count = (AmountOfMinutes \ 120) + 1
                        tmpSegment(i).EndTime.DateTime = enddt
                        blnFound = True
                    End If
                ' The open-ended last band always stops the loop.
                Case 7
                    '49 1/2 to END OF SCHEDULE, every 240 minutes
                    tmpSegment(i).StartTime.DateTime = DateAdd(DateInterval.Minute, 2970, strdt)
                    AmountOfMinutes = DateDiff(DateInterval.Minute, tmpSegment(i).StartTime.DateTime, enddt)
                    tmpSegment(i).Count = (AmountOfMinutes \ 240) + 1
                    tmpSegment(i).EndTime.DateTime = enddt
                    blnFound = True
            End Select

            ' Shared per-segment values, set after the DateTimes are final, as in the intensive
            ' builder.
            With tmpSegment(i)
                .StartTime.Value = DateDiff(DateInterval.Second, New DateTime(2006, 1, 1), .StartTime.DateTime)
                .EndTime.Value = DateDiff(DateInterval.Second, New DateTime(2006, 1, 1), .EndTime.DateTime)
                .ShotTypeValue = Convert.ToUInt16(0)
                .ShotType = FFSDataType_Type.ACOUSTIC_SHOT
                .ShotLength = ShotLength
            End With
        End While

        Return tmpSegment
    End Function
#End Region
    ''' <summary>
    ''' Copies the selected tab's text into the radio group for the four known pages. sbtnGo_Click
    ''' selects its schedule logic from that value, so the tab texts and the Select cases there must
    ''' stay identical.
    ''' </summary>
    Private Sub xtcSchedule_SelectedPageChanged(ByVal sender As Object, ByVal e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles xtcSchedule.SelectedPageChanged
        Select Case xtcSchedule.SelectedTabPage.Text
            Case "Standard Schedule"
                rgScheduleType.EditValue = xtcSchedule.SelectedTabPage.Text
            Case "Intensive Schedule"
                rgScheduleType.EditValue = xtcSchedule.SelectedTabPage.Text
            Case "Linear Schedule"
                rgScheduleType.EditValue = xtcSchedule.SelectedTabPage.Text
            Case "Stacked Linear"
                rgScheduleType.EditValue = xtcSchedule.SelectedTabPage.Text
        End Select
    End Sub
    ''' <summary>
    ''' Opens the segment dialog and appends its result as a new last row, then re-chains the whole
    ''' grid.
    ''' </summary>
    Private Sub sbtnAddSegment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnAddSegment.Click
        'Display the dialog dxfrmSegmentDetails...
        Dim StartTime As Date = DateEditScheduleStartTime.DateTime
        'Default the Start Time to the End of the last Schedule Segment:
        If ((GridView1.DataRowCount >= 1) AndAlso (GridView1.IsDataRow(GridView1.DataRowCount - 1) = True)) Then
            'See if the previous segment's End Time was set - if so, use it to set the New Start Time
            Dim tmpDataRow As DataRow = Nothing
            tmpDataRow = GridView1.GetDataRow(GridView1.DataRowCount - 1)
            ' Val of an empty INTERVAL, as on a single-shot row, is 0, so the default start
            ' becomes the previous last shot itself.
            StartTime = DateAdd(DateInterval.Minute, Val(tmpDataRow("INTERVAL (minutes)")), CDate(tmpDataRow("LAST SHOT")))
        End If

        Dim dlgResult As DialogResult
        Dim frmSegmentDetails As New dxfrmSegmentDetails(Me, sbtnAddSegment.Text, StartTime)
        dlgResult = frmSegmentDetails.ShowDialog(Me)

        If (dlgResult = Windows.Forms.DialogResult.OK) Then
            GridControl1.BeginUpdate()

            ' A detached new row can be filled before it is added. SEGMENT is left unset because
            ' AdjustStackedSchedule renumbers every row right after.
            Dim nr As DataRow = data.NewRow()
            nr("FIRST SHOT") = frmSegmentDetails.StartTime
            nr("LAST SHOT") = frmSegmentDetails.EndTime
            nr("SHOT LENGTH (seconds)") = frmSegmentDetails.seditShotLength.EditValue
            nr("SHOT COUNT") = frmSegmentDetails.TotalShots
            nr("INTERVAL (minutes)") = frmSegmentDetails.seditShotSpacingMinutes.EditValue.ToString
            nr("DURATION (minutes)") = DateDiff(DateInterval.Minute, frmSegmentDetails.StartTime, frmSegmentDetails.EndTime)
            data.Rows.Add(nr)

            GridControl1.EndUpdate()
            GridControl1.Refresh()

            ' Re-chaining replaces the dialog's times with ones that follow the preceding segment.
            AdjustStackedSchedule()

            GridView1.FocusedRowHandle = GridView1.DataRowCount - 1
        End If
        ' The dialog is disposed on every path, including Cancel.
        frmSegmentDetails.Dispose()
        frmSegmentDetails = Nothing
        GC.Collect()
    End Sub
    ''' <summary>
    ''' Rebuilds every Stacked Linear row from its DURATION and SHOT COUNT, chaining segments end to
    ''' start. The first row starts at the schedule start. Each later row starts one interval after
    ''' the previous row's end, where the interval is the previous duration in whole minutes divided
    ''' by its shot count minus one. Example: start 08:00 and a 60-minute, 5-shot first row give an
    ''' end of 09:00 and an interval of 60 \ 4 = 15, so the next row starts at 09:15. The table is
    ''' then refilled with numbered rows, and the end editor is set to the last row's end.
    ''' </summary>
    Private Sub AdjustStackedSchedule()
        ' With no rows there is nothing to chain, and the end editor is left unchanged.
        If (GridView1.DataRowCount = 0) Then Exit Sub

        Dim arrSegments(-1) As ScheduleSegment_Type
        ReDim arrSegments(GridView1.DataRowCount - 1)

        Dim StartOfSchedule As Date = DateEditScheduleStartTime.DateTime
        Dim intGridRows As Int16 = GridView1.DataRowCount
        For i As Int16 = 0 To GridView1.DataRowCount - 1
            Dim nr As DataRow = GridView1.GetDataRow(i)

            ' Rows must be processed in order, because each start depends on the previous row
            ' computed earlier in this pass. A previous row with several shots but zero or
            ' negative duration is followed one minute after its end.
            If (i = 0) Then
                'First Segment is re-calculated based on the 
                'Schedule's Start Time:
                arrSegments(i).StartTime.DateTime = StartOfSchedule
            ElseIf ((arrSegments(i - 1).EndTime.DateTime <= arrSegments(i - 1).StartTime.DateTime) And (arrSegments(i - 1).Count > 1)) Then
                'Previous Segment was left as "as-is"
                arrSegments(i).StartTime.DateTime = DateAdd(DateInterval.Minute, 1, arrSegments(i - 1).EndTime.DateTime)
            Else
                ' A single-shot previous row has no interval, so the next start is one minute
                ' after its end.
                If (arrSegments(i - 1).Count > 1) Then
                    Dim AllocatedDuration As Int32 = DateDiff(DateInterval.Minute, arrSegments(i - 1).StartTime.DateTime, arrSegments(i - 1).EndTime.DateTime) \ (arrSegments(i - 1).Count - 1)
                    arrSegments(i).StartTime.DateTime = DateAdd(DateInterval.Minute, AllocatedDuration, arrSegments(i - 1).EndTime.DateTime)
                Else
                    arrSegments(i).StartTime.DateTime = DateAdd(DateInterval.Minute, 1, arrSegments(i - 1).EndTime.DateTime)
                End If
            End If

            arrSegments(i).StartTime.Value = DateDiff(DateInterval.Second, New DateTime(2006, 1, 1), arrSegments(i).StartTime.DateTime)

            ' DURATION, SHOT COUNT and SHOT LENGTH are the only values kept from each row; FIRST
            ' and LAST SHOT are recomputed from the chain.
            Dim intDuration As Integer = nr("DURATION (minutes)")
            arrSegments(i).EndTime.DateTime = DateAdd(DateInterval.Minute, intDuration, arrSegments(i).StartTime.DateTime)
            arrSegments(i).EndTime.Value = DateDiff(DateInterval.Second, New DateTime(2006, 1, 1), arrSegments(i).EndTime.DateTime)

            arrSegments(i).Count = nr("SHOT COUNT")

            arrSegments(i).ShotTypeValue = Convert.ToUInt16(0)
            arrSegments(i).ShotType = FFSDataType_Type.ACOUSTIC_SHOT
            arrSegments(i).ShotLength = nr("SHOT LENGTH (seconds)")
        Next

        ' The rows were copied into arrSegments above, which is required because this Clear
        ' discards them.
        data.Clear()

        GridControl1.BeginUpdate()
        For i As Integer = 0 To arrSegments.Length - 1
            Dim nr As DataRow = data.NewRow()
            nr("SEGMENT") = i + 1
            nr("FIRST SHOT") = arrSegments(i).StartTime.DateTime
            nr("LAST SHOT") = arrSegments(i).EndTime.DateTime
            nr("SHOT LENGTH (seconds)") = arrSegments(i).ShotLength
            nr("SHOT COUNT") = arrSegments(i).Count
            nr("DURATION (minutes)") = DateDiff(DateInterval.Minute, arrSegments(i).StartTime.DateTime, arrSegments(i).EndTime.DateTime)
            ' The interval is stored as whole minutes, for example 60 \ 4 = 15, or as an empty
            ' string for a single shot; the Val calls elsewhere read that as 0.
            If (arrSegments(i).Count > 1) Then
                nr("INTERVAL (minutes)") = nr("DURATION (minutes)") \ (arrSegments(i).Count - 1)
            Else
                nr("INTERVAL (minutes)") = ""
            End If

            data.Rows.Add(nr)
        Next i

        ' The schedule end follows the last segment, so the header written on upload matches the
        ' grid.
        DateEditScheduleEndTime.DateTime = arrSegments(arrSegments.Length - 1).EndTime.DateTime
        GridControl1.EndUpdate()
        GridControl1.Refresh()
    End Sub
    ''' <summary>
    ''' Insert, remove and edit act on the focused row, so they are enabled only when the focus is
    ''' on a data row.
    ''' </summary>
    Private Sub GridView1_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged
        If (GridView1.IsDataRow(GridView1.FocusedRowHandle) = True) Then
            sbtnInsertBeforeSegment.Enabled = True
            sbtnRemoveSegment.Enabled = True
            sbtnEditSegment.Enabled = True
        Else
            sbtnInsertBeforeSegment.Enabled = False
            sbtnRemoveSegment.Enabled = False
            sbtnEditSegment.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Deletes the focused row, re-chains the rest and restores focus near the deleted row's
    ''' position.
    ''' </summary>
    Private Sub sbtnRemoveSegment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnRemoveSegment.Click
        Dim FocusedRowHandle As Integer = GridView1.FocusedRowHandle
        GridView1.DeleteRow(GridView1.FocusedRowHandle)
        AdjustStackedSchedule()
        If (GridView1.DataRowCount > 0) Then
            ' If the last row was deleted, focus moves to the new last row.
            If (FocusedRowHandle > (GridView1.DataRowCount - 1)) Then
                GridView1.FocusedRowHandle = GridView1.DataRowCount - 1
            Else
                GridView1.FocusedRowHandle = FocusedRowHandle
            End If
        Else
            ' With no rows left, the end editor falls back to the start time.
            DateEditScheduleEndTime.DateTime = DateEditScheduleStartTime.DateTime
        End If
    End Sub
    ''' <summary>
    ''' Like adding a segment, but the new row goes in at the focused row's position and the default
    ''' start follows the row above it.
    ''' </summary>
    Private Sub sbtnInsertBeforeSegment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnInsertBeforeSegment.Click
        'Display the dialog dxfrmSegmentDetails...
        Dim StartTime As Date = DateEditScheduleStartTime.DateTime
        'Default the Start Time to the End of the previous Schedule Segment:
        Dim FocusedRowHandle As Integer = GridView1.FocusedRowHandle
        ' Row handle 0 has no row above it, so the top row keeps the schedule start as the
        ' default.
        If ((FocusedRowHandle <> 0) AndAlso (GridView1.IsDataRow(FocusedRowHandle - 1) = True)) Then
            'See if the previous segment's End Time was set - if so, use it to set the New Start Time
            Dim tmpDataRow As DataRow = Nothing
            tmpDataRow = GridView1.GetDataRow(FocusedRowHandle - 1)
            StartTime = DateAdd(DateInterval.Minute, Val(tmpDataRow("INTERVAL (minutes)")), CDate(tmpDataRow("LAST SHOT")))
        End If

        Dim dlgResult As DialogResult
        Dim frmSegmentDetails As New dxfrmSegmentDetails(Me, sbtnInsertBeforeSegment.Text, StartTime)
        dlgResult = frmSegmentDetails.ShowDialog(Me)

        If (dlgResult = Windows.Forms.DialogResult.OK) Then
            GridControl1.BeginUpdate()

            Dim nr As DataRow = data.NewRow()
            nr("FIRST SHOT") = frmSegmentDetails.StartTime
            nr("LAST SHOT") = frmSegmentDetails.EndTime
            nr("SHOT LENGTH (seconds)") = frmSegmentDetails.seditShotLength.EditValue
            nr("SHOT COUNT") = frmSegmentDetails.TotalShots
            nr("INTERVAL (minutes)") = frmSegmentDetails.seditShotSpacingMinutes.EditValue.ToString
            nr("DURATION (minutes)") = DateDiff(DateInterval.Minute, frmSegmentDetails.StartTime, frmSegmentDetails.EndTime)
            ' InsertAt uses the focused row handle as the table position, pushing the focused row
            ' down by one.
            data.Rows.InsertAt(nr, FocusedRowHandle)

            GridControl1.EndUpdate()
            GridControl1.Refresh()

            AdjustStackedSchedule()

            ' Focus returns to the same handle, which now holds the inserted row.
            GridView1.FocusedRowHandle = FocusedRowHandle
        End If
        frmSegmentDetails.Dispose()
        frmSegmentDetails = Nothing
        GC.Collect()
    End Sub
    ''' <summary>
    ''' Sums SHOT COUNT over all grid rows; with no rows the result is 0.
    ''' </summary>
    Private Function CalculateTotalStackedLinearShots() As UInt32
        Dim i As UInteger = 0

        For z As Int16 = 0 To GridView1.DataRowCount - 1
            Dim nr As DataRow = GridView1.GetDataRow(z)
            i += nr("SHOT COUNT")
        Next

        Return i
    End Function
    ''' <summary>
    ''' Copies the grid rows into device segments as they stand. FIRST/LAST SHOT must therefore
    ''' already be chained to the current start time, which is why sbtnGo_Click calls
    ''' AdjustStackedSchedule before this.
    ''' </summary>
    Private Function CreateStackedLinearSegments() As ScheduleSegment_Type()
        Dim arrSegments(-1) As ScheduleSegment_Type
        ReDim arrSegments(GridView1.DataRowCount - 1)

        Dim StartOfSchedule As Date = DateEditScheduleStartTime.DateTime
        Dim intGridRows As Int16 = GridView1.DataRowCount
        For i As Int16 = 0 To GridView1.DataRowCount - 1
            Dim nr As DataRow = GridView1.GetDataRow(i)

            arrSegments(i).StartTime.DateTime = nr("FIRST SHOT")
            arrSegments(i).StartTime.Value = DateDiff(DateInterval.Second, New DateTime(2006, 1, 1), arrSegments(i).StartTime.DateTime)
            arrSegments(i).EndTime.DateTime = nr("LAST SHOT")
            arrSegments(i).EndTime.Value = DateDiff(DateInterval.Second, New DateTime(2006, 1, 1), arrSegments(i).EndTime.DateTime)
            arrSegments(i).Count = nr("SHOT COUNT")
            arrSegments(i).ShotTypeValue = Convert.ToUInt16(0)
            arrSegments(i).ShotType = FFSDataType_Type.ACOUSTIC_SHOT
            arrSegments(i).ShotLength = nr("SHOT LENGTH (seconds)")
        Next

        Return arrSegments
    End Function
    ''' <summary>
    ''' Opens the segment dialog prefilled from the focused row, writes the result back into that
    ''' row and re-chains.
    ''' </summary>
    Private Sub sbtnEditSegment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnEditSegment.Click
        Dim FocusedRowHandle As Integer = GridView1.FocusedRowHandle
        Dim nr As DataRow = GridView1.GetDataRow(FocusedRowHandle)

        Dim strdt As Date = CDate(nr("FIRST SHOT"))
        Dim AmountOfMinutes As Int32 = CInt(nr("DURATION (minutes)"))
        Dim enddt As Date = DateAdd(DateInterval.Minute, AmountOfMinutes, strdt)

        Dim DurationMinutes As Integer = 0
        Dim DurationHours As Integer = 0
        Dim DurationDays As Integer = 0
        Dim DurationMonths As Integer = 0
        Dim r_EndTime As Date

        Dim dlgResult As DialogResult
        Dim frmSegmentDetails As New dxfrmSegmentDetails(Me, sbtnEditSegment.Text, strdt)
        ' The duration is split into months, days, hours and minutes for the dialog. Example:
        ' 1,530 minutes gives 30 minutes, then (1,500 mod 1,440) \ 60 = 1 hour. When start and end
        ' fall in the same calendar month, months are 0 and the day difference from start + 1 h 30
        ' min to the end is 1, so the dialog shows 1 day, 1 hour and 30 minutes.
        DurationMinutes = AmountOfMinutes Mod 60

        'setup the Hours calculation:
        Dim AmountOfHours As Integer = AmountOfMinutes - DurationMinutes
        DurationHours = (AmountOfHours Mod 1440) \ 60

        'setup the Months calculation:
        Dim AmountOfMonths As Integer = DateDiff(DateInterval.Month, strdt, enddt)
        DurationMonths = AmountOfMonths
        r_EndTime = DateAdd(DateInterval.Minute, DurationMinutes, strdt)
        r_EndTime = DateAdd(DateInterval.Hour, DurationHours, r_EndTime)
        r_EndTime = DateAdd(DateInterval.Month, DurationMonths, r_EndTime)

        'setup the Days calculation:
        Dim AmountOfDays As Integer = DateDiff(DateInterval.Day, r_EndTime, enddt)
        DurationDays = AmountOfDays

        With frmSegmentDetails
            .seditDurationMinutes.EditValue = DurationMinutes
            .seditDurationHours.EditValue = DurationHours
            .seditDurationDays.EditValue = DurationDays
            .seditDurationMonths.EditValue = DurationMonths
            .seditShotSpacingMinutes.EditValue = Val(nr("INTERVAL (minutes)"))
            .seditShotLength.EditValue = nr("SHOT LENGTH (seconds)")
        End With

        dlgResult = frmSegmentDetails.ShowDialog(Me)

        If (dlgResult = Windows.Forms.DialogResult.OK) Then
            GridControl1.BeginUpdate()

            'Must change each column to Read/Write - not Read-Only!
            For i As Int16 = 0 To data.Columns.Count - 1
                data.Columns(i).ReadOnly = False
            Next

            nr("FIRST SHOT") = frmSegmentDetails.StartTime
            nr("LAST SHOT") = frmSegmentDetails.EndTime
            nr("SHOT LENGTH (seconds)") = frmSegmentDetails.seditShotLength.EditValue
            nr("SHOT COUNT") = frmSegmentDetails.TotalShots
            nr("INTERVAL (minutes)") = frmSegmentDetails.seditShotSpacingMinutes.EditValue.ToString
            nr("DURATION (minutes)") = DateDiff(DateInterval.Minute, frmSegmentDetails.StartTime, frmSegmentDetails.EndTime)

            'Once the edits are completed, then change each column back to ReadOnly:
            For i As Int16 = 0 To data.Columns.Count - 1
                data.Columns(i).ReadOnly = True
            Next

            GridControl1.EndUpdate()
            GridControl1.Refresh()

            ' Re-chaining may move this row's times and every later row's to follow the new
            ' duration and count.
            AdjustStackedSchedule()

            GridView1.FocusedRowHandle = FocusedRowHandle
        End If
        frmSegmentDetails.Dispose()
        frmSegmentDetails = Nothing
        GC.Collect()
    End Sub
    ''' <summary>
    ''' Saves the Stacked Linear table as XML into the template folder returned by DoesFolderExist;
    ''' an empty path means no folder is available.
    ''' </summary>
    Private Sub sbtnSaveTemplate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnSaveTemplate.Click
        Dim strTmp As String = DoesFolderExist("\Schedule Templates")
        ' A trailing backslash is added so the path is treated as a folder when used as the
        ' dialog's initial directory.
        If (strTmp.Length > 0) AndAlso Not (strTmp.EndsWith("\")) Then
            strTmp &= "\"
        End If

        If (strTmp.Length > 0) Then
            Dim filepath As String = ShowSaveFileDialog("Save Template...", "Stacked Linear Schedule Templates (*.SLS)|*.SLS", "Stacked Linear Template", strTmp)
            If (filepath <> "") Then
                Try
                    ' WriteXml stores all rows with every column, including the chained times,
                    ' although loading recomputes those times.
                    data.WriteXml(filepath)
                    XtraMessageBox.Show(Me, "Template was saved to:  " & filepath & vbCrLf & vbCrLf, "Save Template...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Catch ex As Exception
                    XtraMessageBox.Show(Me, ex.Message & vbCrLf & vbCrLf, "Unable to save Schedule Template!", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        Else
            XtraMessageBox.Show(Me, "An error occurred - the Schedule Template could not be saved to disk." & vbCrLf & vbCrLf, "Unable to save Schedule Template!", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
    ''' <summary>
    ''' Replaces the grid rows with those read from a chosen template file, then re-chains them from
    ''' the current start time.
    ''' </summary>
    Private Sub sbtnLoadTemplate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnLoadTemplate.Click
        Dim dlg As New OpenFileDialog

        dlg.Title = "Load Template..."
        dlg.CheckFileExists = True
        dlg.CheckPathExists = True
        dlg.DefaultExt = "SLS"
        dlg.Filter = "Stacked Linear Schedule Templates (*.SLS)|*.SLS"
        dlg.InitialDirectory = DoesFolderExist("\Schedule Templates")
        dlg.Multiselect = False
        dlg.ShowHelp = True
        dlg.DereferenceLinks = True
        dlg.ValidateNames = True

        Dim result As DialogResult = dlg.ShowDialog(Me)

        If (result = Windows.Forms.DialogResult.OK) Then
            ' The table is cleared before reading, so the loaded rows replace the current ones
            ' instead of being added to them.
            data.Clear()

            Try
                Dim settings As New System.Xml.XmlReaderSettings()
                ' DTDs are prohibited and the resolver is removed, so the reader refuses DTDs and
                ' resolves no external resources.
                settings.DtdProcessing = System.Xml.DtdProcessing.Prohibit
                settings.XmlResolver = Nothing
                Using reader As System.Xml.XmlReader = System.Xml.XmlReader.Create(dlg.FileName, settings)
                    data.ReadXml(reader)
                End Using
            Catch ex As Exception
                XtraMessageBox.Show(Me, ex.Message & vbCrLf & vbCrLf, "Unable to load Schedule Template!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                ' Runs even when reading fails, so whatever rows were loaded, or none, are
                ' re-chained and renumbered.
                AdjustStackedSchedule()
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Shows a save dialog and returns the chosen path, or an empty string on Cancel.
    ''' </summary>
    Private Function ShowSaveFileDialog(ByVal title As String, ByVal filter As String, ByVal strDefaultFileName As String, ByVal strInitialFolderPath As String) As String
        Dim sd As New SaveFileDialog
        Dim tmpInt32 As Int32 = 0
        Dim strTmp As String = strDefaultFileName
        ' Everything up to and including the last dot is dropped from the default name, so "a.b"
        ' becomes "b". A name without a dot, such as the one passed above, is kept whole.
        tmpInt32 = strTmp.LastIndexOf(".") + 1
        If (tmpInt32 > 0) Then
            strTmp = strTmp.Substring(tmpInt32, strTmp.Length - tmpInt32)
        End If

        sd.Title = title
        sd.FileName = strTmp
        sd.InitialDirectory = strInitialFolderPath
        sd.Filter = filter
        ' The user is asked before an existing template is overwritten.
        sd.OverwritePrompt = True
        If sd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Return sd.FileName
        End If
        ' An empty string signals Cancel; the caller treats it as "do not save".
        Return ""
    End Function

End Class
