Module modSetTime


#Region "Type Declarations"

    ''' <summary>
    ''' Packed as 30 bytes: the same 26-byte layout as the restart command, plus a 4-byte clock
    ''' value placed before the CRC.
    ''' </summary>
    Friend Structure SetTimeCommand_Type
        Dim SyncStart() As Byte           '4-bytes
        Dim DestinationAddressBT As ULong 'Set to the bt address the dongle is going to connect to S2S
        Dim SourceAddressBT As ULong 'Set to the address retrieved from the dongle
        Dim Command As COMMCOMMAND
        Dim PayLoadLength As UShort       'Number of bytes between this position and CRC
        Dim ClockTime As TimeDate_Type 'Value and datetime

        Dim CRC As UShort
    End Structure

    Friend Structure SetTimeResponse_Type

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
    Friend Sub Init_SetTimeCommand(ByRef stc As SetTimeCommand_Type, ByVal TimeToSet As DateTime)
        With stc
            ReDim .SyncStart(3)
            .SyncStart(0) = &HAA
            .SyncStart(1) = &HAA
            .SyncStart(2) = &HAA
            .SyncStart(3) = &H55
            .DestinationAddressBT = Val("&H" & My.Settings.BluetoothAddressS2S)
            If Val("&H" & My.Settings.DongleAddress) > 0.0 Then
                .SourceAddressBT = Val("&H" & My.Settings.DongleAddress)
            Else
                .SourceAddressBT = Val("&H" & "0")
            End If

            .Command = COMMCOMMAND.CMD_SETTIME
            ' The payload is the 4-byte ClockTime.Value.
            .PayLoadLength = 4
            .ClockTime.DateTime = TimeToSet
            ' Seconds from the fixed epoch on this line to TimeToSet, with both taken as given and
            ' no time-zone conversion. One day after the epoch gives 86400, and earlier times give
            ' negative values.
            .ClockTime.Value = DateDiff(DateInterval.Second, New DateTime(2006, 1, 1), TimeToSet)
            ' 24 is the 20 header bytes plus the 4-byte clock value, with sync bytes and CRC
            ' excluded. This must run after ClockTime is set.
            .CRC = clsCRC.CalcCRC(ToBytes_SetTimeCommand(stc, False), 24)
        End With
    End Sub

    'returns a byte array packet to give to the dongle for transmission
    Public Function ToBytes_SetTimeCommand(ByVal stc As SetTimeCommand_Type, ByVal boolIncludeCRC As Boolean) As Byte()
        If boolIncludeCRC Then
            Dim bytesPacket() As Byte
            Dim intPacketSize As UShort

            intPacketSize = stc.SyncStart.Length + 8 + 8 + 2 + 2 + 4 + 2
            ReDim bytesPacket(intPacketSize - 1)
            stc.SyncStart.CopyTo(bytesPacket, 0)
            BitConverter.GetBytes(stc.DestinationAddressBT).CopyTo(bytesPacket, 0 + stc.SyncStart.Length)
            BitConverter.GetBytes(stc.SourceAddressBT).CopyTo(bytesPacket, 0 + stc.SyncStart.Length + 8)
            ' The Integer write spills two bytes, which the payload length write then overwrites.
            ' Keep this order.
            BitConverter.GetBytes(CInt(stc.Command)).CopyTo(bytesPacket, 0 + stc.SyncStart.Length + 8 + 8)
            BitConverter.GetBytes(stc.PayLoadLength).CopyTo(bytesPacket, 0 + stc.SyncStart.Length + 8 + 8 + 2)
            BitConverter.GetBytes(stc.ClockTime.Value).CopyTo(bytesPacket, 0 + stc.SyncStart.Length + 8 + 8 + 2 + 2)
            BitConverter.GetBytes(stc.CRC).CopyTo(bytesPacket, 0 + stc.SyncStart.Length + 8 + 8 + 2 + 2 + 4)
            Return bytesPacket
        Else
            Dim bytesPacket(0 To CUShort(8 + 8 + 2 + 2 + 4 - 1)) As Byte

            BitConverter.GetBytes(stc.DestinationAddressBT).CopyTo(bytesPacket, 0)
            BitConverter.GetBytes(stc.SourceAddressBT).CopyTo(bytesPacket, 0 + 8)
            BitConverter.GetBytes(CInt(stc.Command)).CopyTo(bytesPacket, 0 + 8 + 8)
            BitConverter.GetBytes(stc.PayLoadLength).CopyTo(bytesPacket, 0 + 8 + 8 + 2)
            BitConverter.GetBytes(stc.ClockTime.Value).CopyTo(bytesPacket, 0 + 8 + 8 + 2 + 2)
            Return bytesPacket
        End If
    End Function
#End Region
#Region " Parse Routines "

    'This is the reponse from the device.
    'This routine will fill the response structure from the packet, performing a check for validity (in the event a different packet was accepted)
    'Returns True if packet is correct response, Packet is recognized and CRC checks
    Public Function Parse_SetTimeCommand(ByVal SentPacket() As Byte, _
                               ByVal Packet() As Byte, _
                               ByVal SentPacketCRC As UShort, _
                               ByVal S2S_CRC16 As UShort, _
                               ByVal CalculatedCRC16 As UShort _
                               ) As SetTimeResponse_Type

        Dim str As New SetTimeResponse_Type
        str.SentPacket = SentPacket
        str.ReceivedPacket = Packet
        Dim intPos As Short = 0
        str.InfoCollectionDateTime = Now


        str.SentPacketCRC = SentPacketCRC
        str.S2S_CRC = S2S_CRC16
        str.CalculatedCRC = CalculatedCRC16

        ' Only the 20-byte header is read back. A clock value in the reply is not parsed.
        With str
            .DestinationAddressBT = ReadBinaryUInt64(Packet, intPos)
            .SourceAddressBT = ReadBinaryUInt64(Packet, intPos)
            .Command = ReadBinaryUInt16(Packet, intPos)
            .PayLoadLength = ReadBinaryUInt16(Packet, intPos)
        End With

        Return str
    End Function
#End Region
End Module
