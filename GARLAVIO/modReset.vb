''' <summary>
''' Builds, serializes and decodes the device reset exchange, using the same frame layout as read
''' status. Init_ResetDeviceCommand fills the record from the saved addresses, then computes the CRC
''' over the 20-byte form from ToBytes_ResetDeviceCommand without the CRC. Called with the CRC,
''' ToBytes_ResetDeviceCommand gives the 26-byte frame to send. Parse_ResetDeviceCommand decodes
''' only the 20-byte header of the reply and stores the raw packets and CRC values beside it.
''' </summary>
Module modReset

#Region "Reset Command"

    Structure ResetDeviceCommand_Type
        Dim SyncStart() As Byte '** 4 bytes
        Dim DestinationAddressBT As UInt64 '**8 bytes 
        Dim SourceAddressBT As UInt64 '**8 bytes 
        Dim Command As modPackets.COMMCOMMAND '** 2 bytes
        Dim PayLoadLength As UInt16 '** 2 bytes
        Dim CRC As UInt16 '**2 bytes
    End Structure

    Structure ResetDeviceResponse_Type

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

    End Structure

    ''' <summary>
    ''' Reads destination, source, command and payload length, in that order, from a packet that
    ''' starts at the destination address. Any bytes after these are kept only in ReceivedPacket.
    ''' The CRC values are recorded without being compared.
    ''' </summary>
    Public Function Parse_ResetDeviceCommand(ByVal SentPacket() As Byte, ByVal Packet() As Byte, ByVal SentPacketCRC As UInt16, ByVal S2S_CRC16 As UInt16, ByVal CalculatedCRC16 As UInt16) As ResetDeviceResponse_Type

        Dim rv As New ResetDeviceResponse_Type
        Dim BinaryIndex As Int16

        rv.SentPacket = SentPacket
        rv.ReceivedPacket = Packet

        BinaryIndex = 0

        rv.InfoCollectionDateTime = Now
        rv.SentPacketCRC = SentPacketCRC
        rv.S2S_CRC = S2S_CRC16
        rv.CalculatedCRC = CalculatedCRC16

        rv.DestinationAddressBT = modBinaryFunctions.ReadBinaryUInt64(Packet, BinaryIndex)
        rv.SourceAddressBT = modBinaryFunctions.ReadBinaryUInt64(Packet, BinaryIndex)
        rv.Command = modBinaryFunctions.ReadBinaryUInt16(Packet, BinaryIndex)
        rv.PayLoadLength = modBinaryFunctions.ReadBinaryUInt16(Packet, BinaryIndex)
        Return rv

    End Function

    ''' <summary>
    ''' Sets the fields in place on the caller's record. The CRC line must remain last because it
    ''' serializes whatever the other fields hold at that point. A dongle address that does not
    ''' parse above zero gives source address 0.
    ''' </summary>
    Public Sub Init_ResetDeviceCommand(ByRef rsc As ResetDeviceCommand_Type)

        With rsc
            .SyncStart = {&HAA, &HAA, &HAA, &H55}
            .DestinationAddressBT = Convert.ToInt64(Val("&H" & My.Settings.BluetoothAddressS2S))

            If Val("&H" & My.Settings.DongleAddress) > 0 Then
                .SourceAddressBT = Convert.ToInt64(Val("&H" & My.Settings.DongleAddress))
            Else    '** pure s2s communications (no computer)
                .SourceAddressBT = Convert.ToInt64(Val("&H" & "0"))
            End If

            .Command = modPackets.COMMCOMMAND.CMD_RESET
            .PayLoadLength = 0 '(device does not support payloads)
            .CRC = clsCRC.CalcCRC(ToBytes_ResetDeviceCommand(rsc, False), 20)
        End With
    End Sub

    ''' <summary>
    ''' With the CRC, the bytes are sync at 0–3, destination at 4–11, source at 12–19, command at
    ''' 20–21, payload length at 22–23 and CRC at 24–25. Without it, the 20 bytes begin at the
    ''' destination and leave out the sync and CRC. Values are written in the platform's byte order.
    ''' </summary>
    Public Function ToBytes_ResetDeviceCommand(ByVal rsc As ResetDeviceCommand_Type, ByVal boolIncludeCRC As Boolean) As Byte()
        Dim bytesin As UInt16
        Dim rv As Byte()
        Dim BinaryIndex As UInt16

        If boolIncludeCRC Then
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
            ' ReDim takes an upper bound, so 19 allocates the 20 bytes that match the length
            ' passed to CalcCRC.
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
