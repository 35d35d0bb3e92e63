''' <summary>
''' Builds, serializes and decodes the read-status exchange with a device. Init_ReadStatusCommand
''' fills a command record from the saved addresses. It then gets the CRC by calling
''' ToBytes_ReadStatusCommand without the CRC, so every other field must already be set.
''' ToBytes_ReadStatusCommand with the CRC then gives the frame to send. Parse_ReadStatusCommand
''' walks a reply from its destination address onward with one running index, turns raw counts into
''' times and enum values, and reads trailing flags only for newer firmware.
''' </summary>
Module modReadStatus

#Region "Read Status Command"

    ''' <summary>
    ''' Fields are held in transmit order. With a four-byte sync the full frame is 4+8+8+2+2+2 = 26
    ''' bytes, and the CRC covers only the 20 bytes between the sync and the CRC.
    ''' </summary>
    Structure ReadStatusCommand_Type
        Dim SyncStart() As Byte '** 4 bytes
        Dim DestinationAddressBT As UInt64 '**8 bytes 
        Dim SourceAddressBT As UInt64 '**8 bytes 
        Dim Command As modPackets.COMMCOMMAND '** 2 bytes
        Dim PayLoadLength As UInt16 '** 2 bytes
        Dim CRC As UInt16 '**2 bytes
    End Structure

    ''' <summary>
    ''' Holds the decoded reply together with the raw sent and received packets and three CRC
    ''' values, so a reply can be examined later. The fields from DestinationAddressBT on are filled
    ''' in the order they sit in the packet.
    ''' </summary>
    Structure ReadStatusResponse_Type

        '** this is for information collection purposes
        Dim InfoCollectionDateTime As DateTime '** Date and Time packet is collected

        Dim SentPacket() As Byte '** for debugging purposes and later analyzing
        Dim SentPacketCRC As UInt16
        Dim S2S_CRC As UInt16 '* for debugging and analysis purposes
        Dim ReceivedPacket() As Byte
        Dim CalculatedCRC As UInt16


        Dim DestinationAddressBT As UInt64 '**8 bytes 
        Dim SourceAddressBT As UInt64  '**8 bytes 
        Dim Command As modPackets.COMMCOMMAND '** 2 bytes
        Dim PayLoadLength As UInt16 '** 2 bytes
        Dim Time As modPackets.TimeDate_Type '** 4bytes
        Dim FirmwareVersion As UInt32 '** 4 bytes
        Dim BootloaderVersion As UInt16 '** 2 bytes
        Dim HardwareVersion As UInt16 '** 2 bytes
        Dim Shot As modAcousticShot.ShotStatus_Type
        Dim FFSInfo As modPackets.FFSInfo_Type
        Dim BatteryVoltage As UInt16 '** 2 bytes
        Dim Schedule As modSchedule.Schedule_Type

        Dim ShotSchedulingEnabled As Boolean
        Dim ManualShotInstrument As Boolean
        Dim SmartShotInstrument As Boolean  '** (version 1.30) Previously the instrument was able to shot by itself based on a user specified schedule.  This feature was disabled and the flash was erased to cleanly disable this feature because it was causing too many project and problems.

    End Structure


    ''' <summary>
    ''' Packet must start at the destination address, with no sync bytes. The CRCs arrive already
    ''' computed and are only stored here, never compared. Every read depends on the reads before it
    ''' having moved BinaryIndex by exactly their field widths, so adding, removing or resizing one
    ''' read shifts all later fields.
    ''' </summary>
    Public Function Parse_ReadStatusCommand(ByVal SentPacket() As Byte, ByVal Packet() As Byte, ByVal SentPacketCRC As UInt16, ByVal S2S_CRC16 As UInt16, ByVal CalculatedCRC16 As UInt16) As ReadStatusResponse_Type

        Dim rv As New ReadStatusResponse_Type
        Dim BinaryIndex As Int16
        Dim temp As UInt32

        rv.SentPacket = SentPacket
        rv.ReceivedPacket = Packet

        BinaryIndex = 0

        ' This is the local time of parsing, not a time reported by the device.
        rv.InfoCollectionDateTime = Now
        rv.SentPacketCRC = SentPacketCRC
        rv.S2S_CRC = S2S_CRC16
        rv.CalculatedCRC = CalculatedCRC16

        rv.DestinationAddressBT = modBinaryFunctions.ReadBinaryUInt64(Packet, BinaryIndex)
        rv.SourceAddressBT = modBinaryFunctions.ReadBinaryUInt64(Packet, BinaryIndex)
        rv.Command = modBinaryFunctions.ReadBinaryUInt16(Packet, BinaryIndex)

        rv.PayLoadLength = modBinaryFunctions.ReadBinaryUInt16(Packet, BinaryIndex)

        rv.Time.Value = modBinaryFunctions.ReadBinaryUInt32(Packet, BinaryIndex)
        ' Device times count seconds from the fixed epoch built here. They are added as whole
        ' minutes and then the leftover seconds, so a value of 3725 gives 62 minutes plus 5
        ' seconds, which is one hour, two minutes and five seconds past the epoch.
        rv.Time.DateTime = DateAdd(DateInterval.Minute, rv.Time.Value \ 60, New DateTime(2006, 1, 1))
        rv.Time.DateTime = DateAdd(DateInterval.Second, rv.Time.Value Mod 60, rv.Time.DateTime)

        rv.FirmwareVersion = modBinaryFunctions.ReadBinaryUInt32(Packet, BinaryIndex)
        rv.BootloaderVersion = modBinaryFunctions.ReadBinaryUInt16(Packet, BinaryIndex)
        rv.HardwareVersion = modBinaryFunctions.ReadBinaryUInt16(Packet, BinaryIndex)

        rv.Shot.ReadingCount = modBinaryFunctions.ReadBinaryInt16(Packet, BinaryIndex)
        rv.Shot.Last.Value = modBinaryFunctions.ReadBinaryInt16(Packet, BinaryIndex)

        rv.Shot.Type = modBinaryFunctions.ReadBinaryUInt16(Packet, BinaryIndex)

        rv.Shot.StateValue = modBinaryFunctions.ReadBinaryUInt16(Packet, BinaryIndex)

        ' Only raw states 0 through 17 and 65535 are cast to the enum. Any other value, such as
        ' 18, becomes ShotState_Unknown, while StateValue keeps the raw number.
        Select Case rv.Shot.StateValue

            Case 0 To 17, UInt16.MaxValue
                rv.Shot.State = CType(rv.Shot.StateValue, modAcousticShot.ShotState_Enum)
            Case Else
                rv.Shot.State = modAcousticShot.ShotState_Enum.ShotState_Unknown

        End Select

        rv.FFSInfo.TotalBlocks = modBinaryFunctions.ReadBinaryUInt16(Packet, BinaryIndex)
        rv.FFSInfo.ErasedBlocks = modBinaryFunctions.ReadBinaryUInt16(Packet, BinaryIndex)
        rv.FFSInfo.EraseableBlocks = modBinaryFunctions.ReadBinaryUInt16(Packet, BinaryIndex)
        ' Free space is derived, not read: it is erased plus eraseable blocks, so 100 erased and
        ' 20 eraseable report 120 free. Nothing is consumed from the packet here.
        rv.FFSInfo.FreeBlocks = rv.FFSInfo.ErasedBlocks + rv.FFSInfo.EraseableBlocks
        rv.FFSInfo.DeallocatedBlocks = modBinaryFunctions.ReadBinaryUInt16(Packet, BinaryIndex)
        rv.FFSInfo.BlockSize = modBinaryFunctions.ReadBinaryUInt16(Packet, BinaryIndex)
        rv.BatteryVoltage = modBinaryFunctions.ReadBinaryUInt16(Packet, BinaryIndex)

        rv.Schedule.Handle.Value = modBinaryFunctions.ReadBinaryInt16(Packet, BinaryIndex)
        rv.Schedule.StateValue = modBinaryFunctions.ReadBinaryUInt16(Packet, BinaryIndex)
        ' Only the three listed schedule states are cast; any other raw value maps to
        ' SCHEDULE_UNKNOWN.
        Select Case rv.Schedule.StateValue

            Case modSchedule.ScheduleState_enum.SCHEDULE_IDLE,
                 modSchedule.ScheduleState_enum.SCHEDULE_ACQUIRING,
                 modSchedule.ScheduleState_enum.SCHEDULE_COMPLETED
                rv.Schedule.State = CType(rv.Schedule.StateValue, modSchedule.ScheduleState_enum)
            Case Else
                rv.Schedule.State = modSchedule.ScheduleState_enum.SCHEDULE_UNKNOWN
        End Select

        ' The UWI and the name each occupy a fixed 32-byte field in the packet.
        rv.Schedule.Header.Well.UWI = modBinaryFunctions.ReadBinaryFixedLengthString(Packet, BinaryIndex, 32)
        rv.Schedule.Header.Well.Name = modBinaryFunctions.ReadBinaryFixedLengthString(Packet, BinaryIndex, 32)
        rv.Schedule.Header.StartTime.Value = modBinaryFunctions.ReadBinaryUInt32(Packet, BinaryIndex)
        ' Schedule header and segment times use the same epoch and minutes-then-seconds conversion
        ' as the device time.
        rv.Schedule.Header.StartTime.DateTime = DateAdd(DateInterval.Minute, rv.Schedule.Header.StartTime.Value \ 60, New DateTime(2006, 1, 1))
        rv.Schedule.Header.StartTime.DateTime = DateAdd(DateInterval.Second, rv.Schedule.Header.StartTime.Value Mod 60, rv.Schedule.Header.StartTime.DateTime)
        rv.Schedule.Header.EndTime.Value = modBinaryFunctions.ReadBinaryUInt32(Packet, BinaryIndex)
        rv.Schedule.Header.EndTime.DateTime = DateAdd(DateInterval.Minute, rv.Schedule.Header.EndTime.Value \ 60, New DateTime(2006, 1, 1))
        rv.Schedule.Header.EndTime.DateTime = DateAdd(DateInterval.Second, rv.Schedule.Header.EndTime.Value Mod 60, rv.Schedule.Header.EndTime.DateTime)
        rv.Schedule.Header.TotalCount = modBinaryFunctions.ReadBinaryUInt32(Packet, BinaryIndex)

        rv.Schedule.Segment.StartTime.Value = modBinaryFunctions.ReadBinaryUInt32(Packet, BinaryIndex)
        rv.Schedule.Segment.StartTime.DateTime = DateAdd(DateInterval.Minute, rv.Schedule.Segment.StartTime.Value \ 60, New DateTime(2006, 1, 1))
        rv.Schedule.Segment.StartTime.DateTime = DateAdd(DateInterval.Second, rv.Schedule.Segment.StartTime.Value Mod 60, rv.Schedule.Segment.StartTime.DateTime)
        rv.Schedule.Segment.EndTime.Value = modBinaryFunctions.ReadBinaryUInt32(Packet, BinaryIndex)
        rv.Schedule.Segment.EndTime.DateTime = DateAdd(DateInterval.Minute, rv.Schedule.Segment.EndTime.Value \ 60, New DateTime(2006, 1, 1))
        rv.Schedule.Segment.EndTime.DateTime = DateAdd(DateInterval.Second, rv.Schedule.Segment.EndTime.Value Mod 60, rv.Schedule.Segment.EndTime.DateTime)
        rv.Schedule.Segment.Count = modBinaryFunctions.ReadBinaryUInt16(Packet, BinaryIndex)
        rv.Schedule.Segment.ShotTypeValue = modBinaryFunctions.ReadBinaryUInt16(Packet, BinaryIndex)
        ' The listed data types are cast as they are. Any other raw value falls back to
        ' UNKNOWN_TYPE, and ShotTypeValue still holds the original number.
        Select Case rv.Schedule.Segment.ShotTypeValue
            Case modPackets.FFSDataType_Type.COMPRESSED_TS_TYPE,
                modPackets.FFSDataType_Type.UNKNOWN_TYPE,
                modPackets.FFSDataType_Type.TIME_SERIES_TYPE,
                modPackets.FFSDataType_Type.SEGY_TYPE,
                modPackets.FFSDataType_Type.RECALL_CD_TYPE,
                modPackets.FFSDataType_Type.RECALL_FD_TYPE,
                modPackets.FFSDataType_Type.FFS_FILE_NOT_ALLOCATED
                rv.Schedule.Segment.ShotType = CType(rv.Schedule.Segment.ShotTypeValue, modPackets.FFSDataType_Type)
            Case Else
                rv.Schedule.Segment.ShotType = modPackets.FFSDataType_Type.UNKNOWN_TYPE
        End Select
        rv.Schedule.Segment.ShotLength = modBinaryFunctions.ReadBinaryUInt16(Packet, BinaryIndex)
        rv.Schedule.CurrentCount = modBinaryFunctions.ReadBinaryUInt16(Packet, BinaryIndex)
        rv.Schedule.Offset = modBinaryFunctions.ReadBinaryUInt16(Packet, BinaryIndex)
        ' Padding is read so that the index steps past it and lands on the flag word that may
        ' follow.
        rv.Schedule.Padding = modBinaryFunctions.ReadBinaryUInt16(Packet, BinaryIndex)

        ' A 32-bit flag word follows only when the firmware version is at least 8192. Replies from
        ' older firmware end here and get fixed defaults.
        If (rv.FirmwareVersion >= 8192) Then
            temp = modBinaryFunctions.ReadBinaryUInt32(Packet, BinaryIndex)
            ' Each flag is one bit of the word, converted to Boolean as nonzero: bit 0 is
            ' scheduling and bit 1 is manual shot.
            rv.ShotSchedulingEnabled = temp And 1
            rv.ManualShotInstrument = temp And 2

            ' Bit 2 counts only from firmware 13056 up. For example, a word of 5 sets scheduling
            ' and smart shot True on such firmware, but smart shot stays False on firmware from
            ' 8192 to 13055.
            If rv.FirmwareVersion >= 13056 Then
                rv.SmartShotInstrument = temp And 4
            Else
                rv.SmartShotInstrument = False
            End If
        Else
            ' Firmware without the flag word is treated as allowing scheduled shots, with neither
            ' manual nor smart shots.
            rv.ShotSchedulingEnabled = True
            rv.ManualShotInstrument = False
            rv.SmartShotInstrument = False
        End If

        Return rv

    End Function

    ''' <summary>
    ''' Fills the caller's record in place. The CRC step must stay last because it serializes the
    ''' record as it stands at that moment.
    ''' </summary>
    Public Sub Init_ReadStatusCommand(ByRef rsc As ReadStatusCommand_Type)

        With rsc
            .SyncStart = {&HAA, &HAA, &HAA, &H55}
            ' The saved address string is read as hexadecimal by putting &H in front of it before
            ' calling Val.
            .DestinationAddressBT = Convert.ToInt64(Val("&H" & My.Settings.BluetoothAddressS2S))

            ' If the dongle address does not parse to a positive number, the source address is
            ' left at 0.
            If Val("&H" & My.Settings.DongleAddress) > 0 Then
                .SourceAddressBT = Convert.ToInt64(Val("&H" & My.Settings.DongleAddress))
            Else    '** pure s2s communications (no computer)
                .SourceAddressBT = Convert.ToInt64(Val("&H" & "0"))
            End If

            .Command = modPackets.COMMCOMMAND.CMD_READSTATUS
            .PayLoadLength = 0 '(device does not support payloads)
            ' The CRC is computed over the 20-byte form without sync or CRC, that is, the
            ' addresses, the command and the payload length.
            .CRC = clsCRC.CalcCRC(ToBytes_ReadStatusCommand(rsc, False), 20)
        End With
    End Sub    


    ''' <summary>
    ''' With boolIncludeCRC the layout is sync at 0–3, destination at 4–11, source at 12–19, command
    ''' at 20–21, payload length at 22–23 and CRC at 24–25. Without it, the sync and CRC are dropped
    ''' and the destination starts at 0. BitConverter writes each value in the platform's byte
    ''' order.
    ''' </summary>
    Public Function ToBytes_ReadStatusCommand(ByVal rsc As ReadStatusCommand_Type, ByVal boolIncludeCRC As Boolean) As Byte()
        Dim bytesin As UInt16
        Dim rv As Byte()
        Dim BinaryIndex As UInt16

        If boolIncludeCRC Then
            ' The length follows the sync array's length, so a sync of any size other than four
            ' bytes shifts every later offset.
            bytesin = rsc.SyncStart.Length + 8 + 8 + 2 + 2 + 2
            ReDim rv(bytesin - 1)
            rsc.SyncStart.CopyTo(rv, 0)
            BinaryIndex = rsc.SyncStart.Length
            BitConverter.GetBytes(rsc.DestinationAddressBT).CopyTo(rv, BinaryIndex) 'destination address
            BinaryIndex = BinaryIndex + 8
            BitConverter.GetBytes(rsc.SourceAddressBT).CopyTo(rv, BinaryIndex) 'source address
            BinaryIndex = BinaryIndex + 8
            BitConverter.GetBytes(rsc.Command).CopyTo(rv, BinaryIndex)
            BinaryIndex = BinaryIndex + 2
            BitConverter.GetBytes(rsc.PayLoadLength).CopyTo(rv, BinaryIndex)
            BinaryIndex = BinaryIndex + 2
            BitConverter.GetBytes(rsc.CRC).CopyTo(rv, BinaryIndex)
            Return rv
        Else
            bytesin = 19
            ' ReDim takes the upper bound, so 19 allocates the 20 bytes that Init passes to
            ' CalcCRC.
            ReDim rv(bytesin)
            BitConverter.GetBytes(rsc.DestinationAddressBT).CopyTo(rv, 0) '*0 - 7
            BitConverter.GetBytes(rsc.SourceAddressBT).CopyTo(rv, 8) '* 8 - 15
            BitConverter.GetBytes(rsc.Command).CopyTo(rv, 16) '* 16 - 17
            BitConverter.GetBytes(rsc.PayLoadLength).CopyTo(rv, 18)
            Return rv
        End If
    End Function

#End Region

End Module
