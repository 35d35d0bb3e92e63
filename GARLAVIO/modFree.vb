Option Explicit On

Module modFree

	''' <summary>
	''' Wire layout of a free request. The byte counts in the field comments are sizes once
	''' serialized, not .NET field sizes. The full frame is 30 bytes.
	''' </summary>
	Friend Structure FreeCommand_Type
		Dim SyncStart() As Byte				'4 Bytes
		Dim DestinationAddressBT As UInt64
		Dim SourceAddressBT As UInt64
		Dim Command As modPackets.COMMCOMMAND				'2 Bytes
		Dim PayLoadLength As UInt16			'2 Bytes
		Dim StartBlock As modPackets.FFSHandle_Type				'2 Bytes
		Dim EndBlock As modPackets.FFSHandle_Type				'2 Bytes
		Dim CRC As UInt16
	End Structure
	Friend Structure FreeResponse_Type
                Dim InfoCollectionDateTime As DateTime
		Dim SentPacket() As Byte				'Actually an interface of FreeCommand_Type
                Dim SentPacketCRC As UInt16
                Dim S2S_CRC As UInt16
		Dim ReceivedPacket() As Byte
                Dim CalculatedCRC As UInt16
		Dim DestinationAddressBT As UInt64
		Dim SourceAddressBT As UInt64
		Dim Command As modPackets.COMMCOMMAND				'2 Bytes
		Dim PayLoadLength As UInt16			'2 Bytes
		Dim LastBlock As modPackets.FFSHandle_Type			'2 Bytes
		Dim ReturnValue As modPackets.FFSHandle_Type				'2 Bytes
	End Structure

	''' <summary>
	''' Fills every field, then computes the CRC last, because the CRC covers the other fields as
	''' ToBytes_FreeCommand serializes them.
	''' </summary>
	Friend Sub Init_FreeCommand(ByRef fc As FreeCommand_Type, ByVal StartBlock As UInt16, ByVal EndBlock As UInt16)
		With fc
			.SyncStart = New Byte() {&HAA, &HAA, &HAA, &H55}
			' The settings hold bare hex digits, and the "&H" prefix makes Val parse them as
			' hexadecimal.
			.DestinationAddressBT = CLng(Val("&H" & My.Settings.BluetoothAddressS2S))
                 ' A dongle address that does not parse to a positive value is sent as zero.
                 If (Val("&H" & My.Settings.DongleAddress)) > 0 Then
                     .SourceAddressBT = CLng(Val("&H" & My.Settings.DongleAddress))
                 Else
                     .SourceAddressBT = CLng(Val("&H0"))
                 End If
                 .Command = modPackets.COMMCOMMAND.CMD_FFSFREE
			' The payload is the start block plus the end block, two bytes each.
			.PayLoadLength = 4
			.StartBlock.Value = StartBlock
			.EndBlock.Value = EndBlock


			' The CRC covers the 24-byte form without sync bytes or CRC, so this length must match
			' the array built by the False branch.
			.CRC = clsCRC.CalcCRC(ToBytes_FreeCommand(fc, False), 24)

		End With
	End Sub
    
    ''' <summary>
    ''' With boolIncludeCRC True this returns the full 30-byte frame to transmit. With False it
    ''' returns the 24 bytes, destination address to end block, that the CRC is computed over.
    ''' BitConverter writes in machine byte order, which is little-endian on Windows x86/x64.
    ''' </summary>
    Friend Function ToBytes_FreeCommand(ByVal fc As FreeCommand_Type, ByVal boolIncludeCRC As Boolean) As Byte()
        Dim i As UInt16, bytePayload() As Byte
        If CBool(boolIncludeCRC) Then
            'Complete Free command has the following structure:
            '   <4> bytes		SyncPattern (AAAAAA55)
            '   <8> bytes		Bluetooth address of remote device receiving this packet
            '   <8> bytes		Bluetooth address of remote device sending this packet
            '	<2> bytes		Command
            '   <2> bytes		Length of data to follow (in bytes)
            '	<2> bytes		Start block
            '	<2> bytes		End block
            '	<2> bytes		CRC
            i = fc.SyncStart.Length + 8 + 8 + 2 + 2 + 4 + 2
            ' 4 + 8 + 8 + 2 + 2 + 4 + 2 = 30, so the indices run 0 to 29.
            ReDim bytePayload(0 To i - 1)

            fc.SyncStart.CopyTo(bytePayload, 0)
            BitConverter.GetBytes(fc.DestinationAddressBT).CopyTo(bytePayload, 0 + fc.SyncStart.Length)
            BitConverter.GetBytes(fc.SourceAddressBT).CopyTo(bytePayload, 0 + fc.SyncStart.Length + 8)
            ' CInt yields four bytes. The upper two land in the length field and the next line
            ' overwrites them, so these writes must stay in this order.
            BitConverter.GetBytes(CInt(fc.Command)).CopyTo(bytePayload, 0 + fc.SyncStart.Length + 8 + 8)
            BitConverter.GetBytes(fc.PayLoadLength).CopyTo(bytePayload, 0 + fc.SyncStart.Length + 8 + 8 + 2)
            BitConverter.GetBytes(fc.StartBlock.Value).CopyTo(bytePayload, 0 + fc.SyncStart.Length + 8 + 8 + 2 + 2)
            BitConverter.GetBytes(fc.EndBlock.Value).CopyTo(bytePayload, 0 + fc.SyncStart.Length + 8 + 8 + 2 + 2 + 2)
            ' The CRC occupies the last two bytes, offsets 28 and 29.
            BitConverter.GetBytes(fc.CRC).CopyTo(bytePayload, 0 + fc.SyncStart.Length + 8 + 8 + 2 + 2 + 4)

            Return bytePayload
        Else
            'Partial Free command has the following structure
            '   <8> bytes		Bluetooth address of remote device receiving this packet
            '   <8> bytes		Bluetooth address of remote device sending this packet
            '	<2> bytes		Command
            '   <2> bytes		Length of data to follow (in bytes)
            '	<2> bytes		Start block
            '	<2> bytes		End block
            i = 8 + 8 + 2 + 2 + 2 + 2 - 1
            ' i is the last index (23), which gives the 24 bytes that Init_FreeCommand passes to
            ' CalcCRC.
            ReDim bytePayload(0 To i)

            BitConverter.GetBytes(fc.DestinationAddressBT).CopyTo(bytePayload, 0)
            BitConverter.GetBytes(fc.SourceAddressBT).CopyTo(bytePayload, 8)
            ' As in the full form, bytes 18 and 19 written here are overwritten by the length
            ' below.
            BitConverter.GetBytes(CInt(fc.Command)).CopyTo(bytePayload, 8 + 8)
            BitConverter.GetBytes(fc.PayLoadLength).CopyTo(bytePayload, 8 + 8 + 2)
            BitConverter.GetBytes(fc.StartBlock.Value).CopyTo(bytePayload, 8 + 8 + 2 + 2)
            BitConverter.GetBytes(fc.EndBlock.Value).CopyTo(bytePayload, 8 + 8 + 2 + 2 + 2)

            Return bytePayload
        End If

    End Function
    
    ''' <summary>
    ''' The reply starts at the destination address with no sync bytes, as ReceivePacket returns it.
    ''' Offsets are: destination 0, source 8, command 16, length 18, last block 20, return value 22.
    ''' </summary>
    Friend Function Parse_FreeCommand(ByVal SentPacket As Byte(),
                                      ByVal Packet As Byte(),
                                      ByVal SentPacketCRC As UInt16,
                                      ByVal S2S_CRC16 As UInt16,
                                      ByVal CalculatedCRC16 As UInt16) As FreeResponse_Type
        Dim fr As New FreeResponse_Type, WordOffset As Int16 = 0
        '   <8> bytes		Bluetooth address of remote device receiving this packet
        '   <8> bytes		Bluetooth address of remote device sending this packet
        '	<2> bytes		Command
        '   <2> bytes		Length of data to follow (in bytes)
        '	<2> bytes		Last block
        '	<2> bytes		Return value
        With fr
            .SentPacket = SentPacket
            .ReceivedPacket = Packet
            WordOffset = 0
            ' This is the local PC time at parsing, not a time reported by the device.
            .InfoCollectionDateTime = Now()
            .SentPacketCRC = SentPacketCRC
            .S2S_CRC = S2S_CRC16
            .CalculatedCRC = CalculatedCRC16
            .DestinationAddressBT = ReadBinaryUInt64(Packet, WordOffset)
            .SourceAddressBT = ReadBinaryUInt64(Packet, WordOffset)
            .Command = ReadBinaryUInt16(Packet, WordOffset)
            .PayLoadLength = ReadBinaryUInt16(Packet, WordOffset)
            ' Both block values are signed 16-bit.
            .LastBlock.Value = ReadBinaryInt16(Packet, WordOffset)
            .ReturnValue.Value = ReadBinaryInt16(Packet, WordOffset)
        End With
        Return fr
    End Function
End Module
