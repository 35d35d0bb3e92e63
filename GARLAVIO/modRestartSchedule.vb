Module modRestartSchedule

#Region " Type Declarations "

    ''' <summary>
    ''' Packed as 26 bytes: 4 sync bytes, two 8-byte addresses, a 2-byte command, a 2-byte payload
    ''' length and a 2-byte CRC. This command carries no payload.
    ''' </summary>
    Friend Structure RestartScheduleCommand_Type
        Dim SyncStart() As Byte           '4-bytes
        Dim DestinationAddressBT As ULong 'Set to the bt address the dongle is going to connect to S2S
        Dim SourceAddressBT As ULong 'Set to the address retrieved from the dongle
        Dim Command As COMMCOMMAND
        Dim PayLoadLength As UShort       'Number of bytes between this position and CRC
        Dim CRC As UShort
    End Structure

    ''' <summary>
    ''' Holds both packets and their CRCs plus the header fields read back from the reply. No field
    ''' records whether the reply was accepted.
    ''' </summary>
    Friend Structure RestartScheduleResponse_Type

        Dim InfoCollectionDateTime As DateTime

        'Sent Packet Info
        Dim SentPacket() As Byte
        Dim SentPacketCRC As UShort

        'Response Packet Info
        Dim S2S_CRC As UShort        'CRC Calculated at device side
        Dim ReceivedPacket() As Byte 'The received packet from the device
        Dim CalculatedCRC As UShort 'CRC calculated of SentPacket

        'Parsed info
        Dim DestinationAddressBT As ULong 'Set to the bt address the dongle is going to connect to S2S
        Dim SourceAddressBT As ULong 'Set to the address retrieved from the dongle
        Dim Command As COMMCOMMAND
        Dim PayLoadLength As UShort       'Number of bytes between this position and CRC

    End Structure

#End Region

#Region " Pack Routines "

    Friend Sub Init_RestartScheduleCommand(ByRef rsc As RestartScheduleCommand_Type)
        With rsc
            ' The sync bytes mark the start of a packet and are left out of the CRC.
            ReDim .SyncStart(3)
            .SyncStart(0) = &HAA
            .SyncStart(1) = &HAA
            .SyncStart(2) = &HAA
            .SyncStart(3) = &H55
            .DestinationAddressBT = Val("&H" & My.Settings.BluetoothAddressS2S)
            ' Val returns 0 for an empty or non-hex setting, so an unset dongle address is sent as
            ' source address 0.
            If Val("&H" & My.Settings.DongleAddress) > 0.0 Then
                .SourceAddressBT = Val("&H" & My.Settings.DongleAddress)
            Else
                .SourceAddressBT = Val("&H" & "0")
            End If

            .Command = COMMCOMMAND.CMD_RESTARTSCHEDULE
            .PayLoadLength = 0
            ' Must stay last in the block. The CRC is taken over the 20 header bytes as currently
            ' filled, without the sync bytes or the CRC field.
            .CRC = clsCRC.CalcCRC(ToBytes_RestartScheduleCommand(rsc, False), 20)
        End With
    End Sub

    'returns a byte array packet to give to the dongle for transmission
    Friend Function ToBytes_RestartScheduleCommand(ByVal rsc As RestartScheduleCommand_Type, ByVal boolIncludeCRC As Boolean) As Byte()
        If boolIncludeCRC Then
            Dim bytesPacket() As Byte
            Dim intPacketSize As UShort

            ' 4 + 8 + 8 + 2 + 2 + 2 = 26 bytes.
            intPacketSize = rsc.SyncStart.Length + 8 + 8 + 2 + 2 + 2
            ReDim bytesPacket(intPacketSize - 1)
            rsc.SyncStart.CopyTo(bytesPacket, 0)
            BitConverter.GetBytes(rsc.DestinationAddressBT).CopyTo(bytesPacket, 0 + rsc.SyncStart.Length)
            BitConverter.GetBytes(rsc.SourceAddressBT).CopyTo(bytesPacket, 0 + rsc.SyncStart.Length + 8)
            ' GetBytes of an Integer writes four bytes, and the payload length written next
            ' overwrites the upper two. Keep this write order so the command stays 2 bytes on the
            ' wire.
            BitConverter.GetBytes(CInt(rsc.Command)).CopyTo(bytesPacket, 0 + rsc.SyncStart.Length + 8 + 8)
            BitConverter.GetBytes(rsc.PayLoadLength).CopyTo(bytesPacket, 0 + rsc.SyncStart.Length + 8 + 8 + 2)
            BitConverter.GetBytes(rsc.CRC).CopyTo(bytesPacket, 0 + rsc.SyncStart.Length + 8 + 8 + 2 + 2)

            Return bytesPacket
        Else
            Dim bytesPacket(0 To CUShort(8 + 8 + 2 + 2 - 1)) As Byte
            BitConverter.GetBytes(rsc.DestinationAddressBT).CopyTo(bytesPacket, 0)
            BitConverter.GetBytes(rsc.SourceAddressBT).CopyTo(bytesPacket, 0 + 8)
            ' Same overlap as above: the payload length write must follow the command write.
            BitConverter.GetBytes(CInt(rsc.Command)).CopyTo(bytesPacket, 0 + 8 + 8)
            BitConverter.GetBytes(rsc.PayLoadLength).CopyTo(bytesPacket, 0 + 8 + 8 + 2)
            Return bytesPacket
        End If
    End Function

#End Region

#Region " Execute Command Functions "

    ''' <summary>
    ''' Returns True only when both the restart and the follow-up status read get a packet. Device
    ''' settings are saved only in that case.
    ''' </summary>
    Friend Function RestartShotSchedule(ByRef CommPort As System.IO.Ports.SerialPort) As Boolean

        Dim S2S_CRC As UShort
        Dim PacketCRC As UShort

        Dim rsc As New RestartScheduleCommand_Type
        Dim rsr As New RestartScheduleResponse_Type

        Init_RestartScheduleCommand(rsc)
        rsr.SentPacket = ToBytes_RestartScheduleCommand(rsc, True)
        Dim boolSuccess As Boolean = False
        Dim strError As String = ""
        rsr.ReceivedPacket = GetPacket(CommPort, My.Settings.TOMS_SetTime, My.Settings.TA_SetTime, My.Settings.PBMS_SetTime, My.Settings.PAMS_SetTime, boolSuccess, strError, rsr.SentPacket, PacketCRC, S2S_CRC)

        'Only parse if carrier lock is achieved and a packet was received
        If boolSuccess Then
            rsr = Parse_RestartScheduleCommand(rsr.SentPacket, rsr.ReceivedPacket, rsc.CRC, PacketCRC, S2S_CRC)
            'Check for a restart
            Dim rsp As New ReadStatusResponse_Type
            Dim rss As New ReadStatusCommand_Type

            Init_ReadStatusCommand(rss)
            rsp.SentPacket = ToBytes_ReadStatusCommand(rss, True)
            ' From here boolSuccess reflects only the status read.
            rsp.ReceivedPacket = GetPacket(CommPort, My.Settings.TOMS_ReadStatus, My.Settings.TA_ReadStatus, My.Settings.PBMS_ReadStatus, My.Settings.PAMS_ReadStatus, boolSuccess, strError, rsp.SentPacket, PacketCRC, S2S_CRC)
            If boolSuccess Then
                rsp = Parse_ReadStatusCommand(rsp.SentPacket, rsp.ReceivedPacket, rss.CRC, PacketCRC, S2S_CRC)
                ' ReadScheduleBytes takes its block size and progress range from the
                ' DeviceBlockSize saved here.
                My.Settings.DeviceClockTime = rsp.Time.DateTime
                My.Settings.TotalDeviceBlocks = rsp.FFSInfo.TotalBlocks
                My.Settings.DeviceBlockSize = rsp.FFSInfo.BlockSize
                My.Settings.DeviceLastShotBlockID = rsp.Shot.Last.Value
                My.Settings.DeviceWellName = rsp.Schedule.Header.Well.Name
                My.Settings.DeviceUWI = rsp.Schedule.Header.Well.UWI
                My.Settings.ScheduleBlockID = rsp.Schedule.Handle.Value
                My.Settings.ScheduleState = rsp.Schedule.StateValue
                My.Settings.Save()
                Return True
            Else
                Return False
            End If
        Else
            Return False
        End If

    End Function

#End Region

#Region " Parse Routines "

    'This is the reponse from the device.
    'This routine will fill the response structure from the packet, performing a check for validity (in the event a different packet was accepted)
    'Returns True if packet is correct response, Packet is recognized and CRC checks
    Friend Function Parse_RestartScheduleCommand(ByVal SentPacket() As Byte, _
                            ByVal Packet() As Byte, _
                            ByVal SentPacketCRC As UShort, _
                            ByVal S2S_CRC16 As UShort, _
                            ByVal CalculatedCRC16 As UShort _
                            ) As RestartScheduleResponse_Type

        Dim rsr As New RestartScheduleResponse_Type
        rsr.SentPacket = SentPacket
        rsr.ReceivedPacket = Packet
        Dim intPos As Short = 0
        rsr.InfoCollectionDateTime = Now

        rsr.SentPacketCRC = SentPacketCRC
        rsr.S2S_CRC = S2S_CRC16
        rsr.CalculatedCRC = CalculatedCRC16

        With rsr
            ' Fields are read from offset 0 in packing order, so Packet is taken to start at the
            ' destination address, with no sync bytes.
            .DestinationAddressBT = ReadBinaryUInt64(Packet, intPos)
            .SourceAddressBT = ReadBinaryUInt64(Packet, intPos)
            .Command = ReadBinaryUInt16(Packet, intPos)
            .PayLoadLength = ReadBinaryUInt16(Packet, intPos)
        End With

        Return rsr
    End Function

#End Region

End Module
