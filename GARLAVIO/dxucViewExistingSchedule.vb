''' <summary>
''' A user control that reads a shot schedule from a device block over a serial port and displays
''' it, with header fields in text boxes and one grid row per segment. The constructor keeps the
''' port, builds the shared DataTable and binds it to the grid, in that order, because the grid
''' columns are generated from the table's columns. When Go is clicked, the saved settings and the
''' block header are checked first, then the schedule bytes are read, and UpdateScheduleInformation
''' parses them into the controls and refills the same table. fMainForm is only passed through to
''' the schedule read, and nothing in this class assigns it.
''' </summary>
Public Class dxucViewExistingSchedule
    Private ConnectedSerialPort As System.IO.Ports.SerialPort
    Private StatusInfo As modReadStatus.ReadStatusResponse_Type = New modReadStatus.ReadStatusResponse_Type
    Friend fMainForm As GARLAVIO.dxfrmCommunications

    ''' <summary>
    ''' InitData replaces this instance, so only the table built there is bound to the grid.
    ''' </summary>
    Dim data As DataTable = New DataTable()
    Private Sub InitData()
        data = New DataTable("ColumnsTable")
        data.BeginInit()
        ' Every column is created read-only, so the grid shows the schedule but cannot edit it.
        AddColumn(data, "SEGMENT", Type.GetType("System.UInt16"), True)
        AddColumn(data, "START", Type.GetType("System.DateTime"), True)
        AddColumn(data, "END", Type.GetType("System.DateTime"), True)
        AddColumn(data, "SHOT COUNT", Type.GetType("System.UInt16"), True)
        AddColumn(data, "INTERVAL", Type.GetType("System.String"), True)
        AddColumn(data, "SHOT TYPE", Type.GetType("System.String"), True)
        AddColumn(data, "SHOT LENGTH", Type.GetType("System.UInt16"), True)
        data.EndInit()
    End Sub

    ''' <summary>
    ''' This overload creates a writable column.
    ''' </summary>
    Private Sub AddColumn(ByVal data As DataTable, ByVal name As String, ByVal type As Type)
        AddColumn(data, name, type, False)
    End Sub
    Private Sub AddColumn(ByVal data As DataTable, ByVal name As String, ByVal type As Type, ByVal ro As Boolean)
        Dim column As DataColumn = New DataColumn(name, type)
        column.Caption = name
        column.ReadOnly = ro
        data.Columns.Add(column)
    End Sub

    Private Sub InitGridColumns()
        GridControl1.DataSource = data
        ' PopulateColumns builds the grid columns from the bound table, so the START and END
        ' lookups below depend on InitData having run first.
        GridControl1.DefaultView.PopulateColumns()
        GridView1.BestFitColumns()
        GridView1.Columns("START").DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        GridView1.Columns("START").DisplayFormat.FormatString = "{0:yyyy-MMM-dd  HH:mm:ss}"
        GridView1.Columns("END").DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        GridView1.Columns("END").DisplayFormat.FormatString = "{0:yyyy-MMM-dd  HH:mm:ss}"

    End Sub


    Public Sub New(ByRef thisSerialPort As IO.Ports.SerialPort)
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ConnectedSerialPort = thisSerialPort

        InitData()
        data.Clear()
        InitGridColumns()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub sbtnGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnGo.Click
        Dim mtStatus As Boolean
        Dim sStatusText As String
        Dim bInfoPacket() As Byte

        ' Only a stored schedule state of 1 or 65535 allows a read; any other value shows the
        ' no-schedule message.
        If (My.Settings.ScheduleState = Convert.ToInt32(1) Or My.Settings.ScheduleState = Convert.ToInt32(65535)) Then

            ' Block IDs run from 0 to TotalDeviceBlocks - 1, so with 512 blocks an ID of 512 is
            ' rejected before any serial traffic.
            If (My.Settings.ScheduleBlockID < 0) Or (My.Settings.ScheduleBlockID > My.Settings.TotalDeviceBlocks - 1) Then
                XtraMessageBox.Show(String.Format("The Schedule Block ID ({0:0}) is not valid!", My.Settings.ScheduleBlockID), "Invalid Block ID!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            ' Make sure that the header specified by ScheduleBlockID is of the "SCHEDULE" type and the block is allocated
            Dim HeaderInfo As modRead.FFSHeader_Type = modRead.ReadBlockHeader(My.Settings.ScheduleBlockID, ConnectedSerialPort)

            ' The header is checked in order: it was retrieved, it is a SCHEDULE block, and it is
            ' allocated. The first check that fails shows a message and stops.
            If HeaderInfo.SuccessfulHeaderRetrieval = False Then
                XtraMessageBox.Show(String.Format("Unable to retrieve header data for Block {0:###,##0}!", My.Settings.ScheduleBlockID), "Block Header Error!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            If HeaderInfo.DataType <> modPackets.FFSDataType_Type.SCHEDULE Then
                XtraMessageBox.Show(String.Format("Block {0:###,##0} does not contain Shot Schedule information!", My.Settings.ScheduleBlockID), "Block Header Error!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            If HeaderInfo.Allocated = False Then
                XtraMessageBox.Show(String.Format("Block {0:###,##0} has been de-Allocated!", My.Settings.ScheduleBlockID), "Block De-Allocated!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            mtStatus = False
            sStatusText = ""
            bInfoPacket = modSchedule.ReadScheduleBytes(fMainForm, ConnectedSerialPort, My.Settings.ScheduleBlockID, mtStatus, sStatusText)

            ' A non-empty status text counts as failure even when the returned flag is True.
            If mtStatus = False Or sStatusText.Length > 0 Then
                mtStatus = False
                XtraMessageBox.Show(sStatusText, "Read Failed!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                lcBlockID.Text = String.Format("Schedule Block ID: [{0:###,##0}]", My.Settings.ScheduleBlockID)

                ' A successful read that returns no bytes hides the right panel, but the block ID
                ' label is still updated.
                If bInfoPacket Is Nothing Then
                    ' For now, make the schedule information disappear.
                    pcRight.Visible = False
                Else
                    pcRight.Visible = True

                    UpdateScheduleInformation(bInfoPacket)
                End If
            End If

        Else
            XtraMessageBox.Show("No Active or Completed Schedule found!", "No Schedule!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

    End Sub


    Private Sub UpdateScheduleInformation(Packet() As Byte)
        ' Parsing starts at offset 4, so the first four bytes are skipped. Each ReadBinary call is
        ' relied on to advance Index past its field, giving a fixed layout of 4 skipped + 32 + 32
        ' + 4 + 4 + 4 = 80 bytes before the first segment.
        Dim Index As UInt16 = 4

        teditUWI.Text = modBinaryFunctions.ReadBinaryFixedLengthString(Packet, Index, 32).Trim()
        teditWellName.Text = modBinaryFunctions.ReadBinaryFixedLengthString(Packet, Index, 32).Trim()

        ' Get the start time and update the information on the form.
        Dim ScheduleStartTime As modPackets.TimeDate_Type
        ' Times are seconds counted from 2006-01-01 00:00:00. Whole minutes are added first, then
        ' the remainder as seconds, which keeps the minute count within Integer range. For
        ' example, 3725 becomes 62 minutes plus 5 seconds, giving 2006-01-01 01:02:05.
        ScheduleStartTime.Value = modBinaryFunctions.ReadBinaryUInt32(Packet, Index)
        ' Extract the minutes first.
        ScheduleStartTime.DateTime = DateAdd(DateInterval.Minute, CInt(ScheduleStartTime.Value \ 60), New DateTime(2006, 1, 1))
        ' Extract the seconds
        ScheduleStartTime.DateTime = DateAdd(DateInterval.Second, ScheduleStartTime.Value Mod 60, ScheduleStartTime.DateTime)
        teditStartTime.Text = String.Format("{0:yyyy-MMM-dd  HH:mm:ss}", ScheduleStartTime.DateTime)

        ' Get the stop time and update the information on the form.
        Dim ScheduleEndTime As modPackets.TimeDate_Type
        ScheduleEndTime.Value = modBinaryFunctions.ReadBinaryUInt32(Packet, Index)
        ' Extract the minutes first.
        ScheduleEndTime.DateTime = DateAdd(DateInterval.Minute, CInt(ScheduleEndTime.Value \ 60), New DateTime(2006, 1, 1))
        ' Extract the seconds
        ScheduleEndTime.DateTime = DateAdd(DateInterval.Second, ScheduleEndTime.Value Mod 60, ScheduleEndTime.DateTime)
        teditEndTime.Text = String.Format("{0:yyyy-MMM-dd  HH:mm:ss}", ScheduleEndTime.DateTime)

        ' Get the shot count and update the information on the form
        teditShotCount.Text = String.Format("{0:###,##0}", modBinaryFunctions.ReadBinaryUInt32(Packet, Index))

        ' Clearing first stops repeated Go clicks from piling up rows from earlier reads.
        data.Clear()
        GridControl1.BeginInit()
        Dim ShotSequence As UInt16 = 0
        Dim ShotInterval As Single = 0
        ' Each segment takes 14 bytes: start (4), end (4), count (2), type (2) and length (2). The
        ' loop runs while a full segment remains. For a 108-byte packet, Index 80 and 94 pass the
        ' test and 108 stops it, giving two segments.
        Do While Index <= Packet.Length - 14
            Dim Segment As modSchedule.ScheduleSegment_Type = New modSchedule.ScheduleSegment_Type

            ' Segment numbers shown in the grid start at 1 and follow packet order.
            ShotSequence = ShotSequence + 1
            Segment.StartTime.Value = modBinaryFunctions.ReadBinaryUInt32(Packet, Index)
            Segment.StartTime.DateTime = DateAdd(DateInterval.Minute, CInt(Segment.StartTime.Value \ 60), New DateTime(2006, 1, 1))
            Segment.StartTime.DateTime = DateAdd(DateInterval.Second, Segment.StartTime.Value Mod 60, Segment.StartTime.DateTime)

            Segment.EndTime.Value = modBinaryFunctions.ReadBinaryUInt32(Packet, Index)
            Segment.EndTime.DateTime = DateAdd(DateInterval.Minute, CInt(Segment.EndTime.Value \ 60), New DateTime(2006, 1, 1))
            Segment.EndTime.DateTime = DateAdd(DateInterval.Second, Segment.EndTime.Value Mod 60, Segment.EndTime.DateTime)

            Segment.Count = modBinaryFunctions.ReadBinaryUInt16(Packet, Index)
            Segment.ShotTypeValue = modBinaryFunctions.ReadBinaryUInt16(Packet, Index)
            Select Case Segment.ShotTypeValue
                ' The listed codes are kept as they are, and any other code becomes UNKNOWN_TYPE.
                Case 0, 1, 2, 3, 1001, 2001, 65535
                    Segment.ShotType = Segment.ShotTypeValue
                Case Else
                    Segment.ShotType = modPackets.FFSDataType_Type.UNKNOWN_TYPE
            End Select

            Segment.ShotLength = modBinaryFunctions.ReadBinaryUInt16(Packet, Index)

            Dim row As DataRow
            ' Only acoustic-shot and calibration-log segments become rows. The first segment of
            ' any other type ends the loop, so no segment after it is shown, even if a valid one
            ' follows.
            If (Segment.ShotType = modPackets.FFSDataType_Type.ACOUSTIC_SHOT) Or (Segment.ShotType = modPackets.FFSDataType_Type.CALIBRATION_LOG) Then
                row = data.NewRow()
                row("SEGMENT") = ShotSequence
                row("START") = Segment.StartTime.DateTime
                row("END") = Segment.EndTime.DateTime
                row("SHOT COUNT") = Segment.Count
                If Segment.Count > 1 Then
                    ' The interval is the span in minutes divided by the gaps between shots. For
                    ' example, a start of 0, an end of 3600 and a count of 5 give 60 / 4 = 15.0
                    ' minutes.
                    ShotInterval = ((Segment.EndTime.Value - Segment.StartTime.Value) / 60) / (Segment.Count - 1)
                    row("INTERVAL") = String.Format("Every {0:###,##0.0} minute(s)", ShotInterval)
                Else
                    ' A single shot has no interval, so the cell is left blank.
                    ShotInterval = 0
                    row("INTERVAL") = ""
                End If
                row("SHOT TYPE") = Segment.ShotType.ToString()
                row("SHOT LENGTH") = Segment.ShotLength
                data.Rows.Add(row)
            Else
                Exit Do
            End If
        Loop
        GridControl1.EndInit()

    End Sub

End Class
