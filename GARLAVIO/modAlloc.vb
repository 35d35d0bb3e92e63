' Builds, serializes and parses the allocate command exchanged with the FFS. Init_AllocCommand
' fills an AllocCommand_Type from settings and the requested data type, then stores a CRC computed
' over the CRC-less byte form from ToBytes_AllocCommand, so all other fields must be set first.
' ToBytes_AllocCommand produces either the full framed packet or the 22-byte body used for the
' CRC. Parse_AllocCommand keeps the sent and received packets and CRCs alongside the header fields
' and block handle read from the reply.
Imports Microsoft.VisualBasic.FileIO
Imports GARLAVIO.modPackets

Module modAlloc

    Friend Structure AllocCommand_Type
        Dim SyncStart() As Byte                     '4 bytes
        Dim DestinationAddressBT As ULong           '8 bytes
        Dim SourceAddressBT As ULong                '8 bytes
        Dim Command As COMMCOMMAND                  '2 bytes
        Dim PayLoadLength As UShort                 '2 bytes
        Dim DataType As FFSDataType_Type
        Dim CRC As UShort                           '2 bytes
    End Structure
    Friend Structure AllocResponse_Type
        Dim InfoCollectionDateTime As Date
        Dim SentPacket() As Byte
        Dim SentPacketCRC As UShort
        Dim S2S_CRC As UShort
        Dim ReceivedPacket() As Byte
        Dim CalculatedCRC As UShort
        Dim DestinationAddressBT As ULong           '8 bytes
        Dim SourceAddressBT As ULong                '8 bytes
        Dim Command As COMMCOMMAND                  '2 bytes
        Dim PayLoadLength As UShort                 '2 bytes
        Dim Block As FFSHandle_Type
    End Structure

    Friend Sub Init_AllocCommand(ByRef ac As AllocCommand_Type, ByVal DataType As FFSDataType_Type)
        '---------------------------------------------------------------
        'purpose: To initialize the Allocate command.
        '---------------------------------------------------------------

        ReDim ac.SyncStart(3)
        ac.SyncStart(0) = &HAA
        ac.SyncStart(1) = &HAA
        ac.SyncStart(2) = &HAA
        ac.SyncStart(3) = &H55

        ' The Bluetooth address setting is read as hexadecimal text by prefixing "&H" before Val.
        ac.DestinationAddressBT = Val("&H" & My.Settings.BluetoothAddressS2S)


        ' The dongle address is used only when it parses to a positive value; otherwise the source
        ' address is zero.
        If Val("&H" & My.Settings.DongleAddress) > 0 Then
            ac.SourceAddressBT = Val("&H" & My.Settings.DongleAddress)
        Else
            ac.SourceAddressBT = Val("&H0")
        End If

        ac.Command = COMMCOMMAND.CMD_FFSALLOC
        ac.PayLoadLength = 2        'just the DataType
        ac.DataType = DataType
        ' The CRC covers the 22-byte form without sync bytes or CRC, matching the Size of
        ' 8+8+2+2+2 built in ToBytes_AllocCommand.
        ac.CRC = clsCRC.CalcCRC(ToBytes_AllocCommand(ac, False), 22)

    End Sub

    Friend Function ToBytes_AllocCommand(ByVal ac As AllocCommand_Type, ByVal boolIncludeCRC As Boolean) As Byte()
        '---------------------------------------------------------------
        'purpose: To convert the Allocate command to a byte array for
        '           conveying to the FFS.
        '---------------------------------------------------------------
        Dim b() As Byte
        Dim Size As UShort

        If boolIncludeCRC = True Then
            ' With the 4-byte sync this is 28 bytes: destination at 4, source at 12, command at
            ' 20, payload length at 22, data type at 24 and CRC at 26.
            Size = ac.SyncStart.Length + 8 + 8 + 2 + 2 + 2 + 2     '4 bytes for sync + 8 for destAddr + 8 for SourceAddr + 2 for Command +2 for PayLoad + 2 for datatype+ 2 for CRC
            ReDim b(Size - 1)
            ac.SyncStart.CopyTo(b, 0)
            BitConverter.GetBytes(ac.DestinationAddressBT).CopyTo(b, 0 + ac.SyncStart.Length)
            BitConverter.GetBytes(ac.SourceAddressBT).CopyTo(b, 0 + ac.SyncStart.Length + 8)
            BitConverter.GetBytes(ac.Command).CopyTo(b, 0 + ac.SyncStart.Length + 8 + 8)
            BitConverter.GetBytes(ac.PayLoadLength).CopyTo(b, 0 + ac.SyncStart.Length + 8 + 8 + 2)
            ' Convert.ToInt16 makes the data type take two bytes; a value outside the Int16 range
            ' throws OverflowException.
            BitConverter.GetBytes(Convert.ToInt16(ac.DataType)).CopyTo(b, 0 + ac.SyncStart.Length + 8 + 8 + 2 + 2)
            BitConverter.GetBytes(ac.CRC).CopyTo(b, 0 + ac.SyncStart.Length + 8 + 8 + 2 + 2 + 2)
        Else
            ' Without sync and CRC, the offsets are destination 0, source 8, command 16, payload
            ' length 18 and data type 20.
            Size = 8 + 8 + 2 + 2 + 2                                '8 for destAddr + 8 for SourceAddr + 2 for Command +2 for PayLoad + 2 for datatype
            ReDim b(Size - 1)

            ' BitConverter writes each value in the platform's byte order.
            BitConverter.GetBytes(ac.DestinationAddressBT).CopyTo(b, 0)
            BitConverter.GetBytes(ac.SourceAddressBT).CopyTo(b, 0 + 8)
            BitConverter.GetBytes(ac.Command).CopyTo(b, 0 + 8 + 8)
            BitConverter.GetBytes(ac.PayLoadLength).CopyTo(b, 0 + 8 + 8 + 2)
            BitConverter.GetBytes(Convert.ToInt16(ac.DataType)).CopyTo(b, 0 + 8 + 8 + 2 + 2)

        End If
        Return b

    End Function
    Friend Function Parse_AllocCommand(SentPacket() As Byte, Packet() As Byte, ByVal SentPacketCRC As UShort, ByVal S2S_CRC16 As UShort, ByVal CalculatedCRC16 As UShort) As AllocResponse_Type
        '----------------------------------------------------
        'purpose: to parse the bytes and to convert them into the structure
        '-----------------------------------------------------
        Dim ac As New AllocResponse_Type
        Dim i As Short = 0

        ac.SentPacket = SentPacket
        ac.ReceivedPacket = Packet
        i = 0
        ' The timestamp records when the reply was parsed, not when it was sent.
        ac.InfoCollectionDateTime = Now

        ac.SentPacketCRC = SentPacketCRC
        ac.S2S_CRC = S2S_CRC16
        ac.CalculatedCRC = CalculatedCRC16

        ' The received packet is read from index 0 starting with the destination address, so it
        ' must not include the sync bytes. Each read gets the same index i in field order.
        ac.DestinationAddressBT = ReadBinaryUInt64(Packet, i)
        ac.SourceAddressBT = ReadBinaryUInt64(Packet, i)
        ac.Command = ReadBinaryUInt16(Packet, i)
        ac.PayLoadLength = ReadBinaryUInt16(Packet, i)
        ac.Block.Value = ReadBinaryInt16(Packet, i)

        Return ac

    End Function

End Module
