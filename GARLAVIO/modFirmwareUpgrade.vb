''' <summary>
''' Builds, serializes and decodes the device's firmware update command. Init_FirmwareUpdateCommand
''' fills a request with no payload and computes its CRC from the sync-less form made by
''' ToBytes_FirmwareUpdateCommand. After that, ToBytes_FirmwareUpdateCommand with boolIncludeCRC
''' True gives the 26-byte packet to send. Parse_FirmwareUpdateCommand decodes only the reply header
''' and keeps the raw packets and CRC values passed to it.
''' </summary>
Module modFirmwareUpgrade

    Friend Structure FirmwareUpdateCommand_Type
        Dim SyncStart As Byte()
        Dim DestinationAddressBT As ULong
        Dim SourceAddressBT As ULong
        Dim Command As COMMCOMMAND
        Dim PayLoadLength As UInt16
        Dim CRC As UInt16
    End Structure

    ''' <summary>
    ''' Only header fields are decoded; any payload bytes stay in ReceivedPacket.
    ''' </summary>
    Friend Structure FirmwareUpdateResponse_Type
        Dim InfoCollectionDateTime As Date
        Dim SentPacket As Byte()
        Dim SentPacketCRC As UInt16
        Dim S2S_CRC As UInt16
        Dim ReceivedPacket As Byte()
        Dim CalculatedCRC As UInt16
        Dim DestinationAddressBT As ULong
        Dim SourceAddressBT As ULong
        Dim Command As COMMCOMMAND
        Dim PayLoadLength As UInt16
    End Structure

    Friend Function Parse_FirmwareUpdateCommand(ByVal SentPacket As Byte(), ByVal Packet As Byte(), ByVal SentPacketCRC As UInt16, ByVal S2S_CRC16 As UInt16, ByVal CalculatedCRC16 As UInt16) As FirmwareUpdateResponse_Type
        Dim r As New FirmwareUpdateResponse_Type
        Dim BytePosition As Short = 0
        With r
            .SentPacket = SentPacket
            .ReceivedPacket = Packet
            .InfoCollectionDateTime = Now
            .SentPacketCRC = SentPacketCRC
            .S2S_CRC = S2S_CRC16
            .CalculatedCRC = CalculatedCRC16
            ' Reading starts at byte 0 with the destination address, so Packet must not begin with
            ' sync bytes.
            .DestinationAddressBT = ReadBinaryUInt64(Packet, BytePosition)
            .SourceAddressBT = ReadBinaryUInt64(Packet, BytePosition)
            .Command = CType(ReadBinaryUInt16(Packet, BytePosition), COMMCOMMAND)
            .PayLoadLength = ReadBinaryUInt16(Packet, BytePosition)
        End With
        Return r
    End Function

    Friend Sub Init_FirmwareUpdateCommand(ByRef rsc As FirmwareUpdateCommand_Type)
        With rsc
            .SyncStart = New Byte(3) {&HAA, &HAA, &HAA, &H55}
            ' Both addresses come from hexadecimal settings strings; a non-positive dongle address
            ' gives a source of zero.
            .DestinationAddressBT = CULng(Convert.ToInt64(Val("&H" & My.Settings.BluetoothAddressS2S)))
            If Val("&H" & My.Settings.DongleAddress) > 0 Then
                .SourceAddressBT = CULng(Convert.ToInt64(Val("&H" & My.Settings.DongleAddress)))
            Else
                .SourceAddressBT = CULng(Convert.ToInt64(Val("&H0")))
            End If
            .Command = COMMCOMMAND.CMD_FIRMWAREUPDATE
            .PayLoadLength = 0
            ' The CRC covers the 20-byte body (10 words): two 8-byte addresses, the command and
            ' the payload length.
            .CRC = clsCRC.CalcCRC(ToBytes_FirmwareUpdateCommand(rsc, False), 10 * 2)
        End With
    End Sub

    Friend Function ToBytes_FirmwareUpdateCommand(ByVal rsc As FirmwareUpdateCommand_Type, ByVal boolIncludeCRC As Boolean) As Byte()
        Dim Response As Byte()
        If boolIncludeCRC Then
            Dim TotalPacketLength As UInt16 = rsc.SyncStart.Length + 8 + 8 + 2 + 2 + 2
            ReDim Response(TotalPacketLength - 1)
            rsc.SyncStart.CopyTo(Response, 0)
            BitConverter.GetBytes(rsc.DestinationAddressBT).CopyTo(Response, 0 + rsc.SyncStart.Length)
            BitConverter.GetBytes(rsc.SourceAddressBT).CopyTo(Response, 0 + rsc.SyncStart.Length + 8)
            ' The command is written as 4 bytes into a 2-byte slot. The payload length written
            ' next overwrites the upper two bytes, so this order must stay.
            BitConverter.GetBytes(CInt(rsc.Command)).CopyTo(Response, 0 + rsc.SyncStart.Length + 8 + 8)
            BitConverter.GetBytes(rsc.PayLoadLength).CopyTo(Response, 0 + rsc.SyncStart.Length + 8 + 8 + 2)
            BitConverter.GetBytes(rsc.CRC).CopyTo(Response, 0 + rsc.SyncStart.Length + 8 + 8 + 2 + 2)
        Else
            ' The body without sync bytes and CRC, used only as the CRC input.
            Const cstTotalPacketLength As UInt16 = 8 + 8 + 2 + 2
            ReDim Response(cstTotalPacketLength - 1)
            BitConverter.GetBytes(rsc.DestinationAddressBT).CopyTo(Response, 0)
            BitConverter.GetBytes(rsc.SourceAddressBT).CopyTo(Response, 0 + 8)
            BitConverter.GetBytes(CInt(rsc.Command)).CopyTo(Response, 0 + 8 + 8)
            BitConverter.GetBytes(rsc.PayLoadLength).CopyTo(Response, 0 + 8 + 8 + 2)
        End If
        Return Response
    End Function

End Module
