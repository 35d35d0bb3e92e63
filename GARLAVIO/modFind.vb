' Finds which device blocks hold a given data type by sending find commands over a serial port.
' GetBlocks repeats a cycle: build a request with Init_FFSFindCommand, serialize it with
' ToBytes_FFSFindCommand, exchange it through GetPacket, and decode the reply with
' Parse_FFSFindCommand. Each reply lists block IDs, and the next request starts one past the last
' ID received. The sweep ends on a terminator ID, a reply with no IDs, or a failed exchange.
' GetNonErasedBlocks runs that sweep for three data types and joins the results.
Imports System.IO.Ports

Module modFind

    ''' <summary>
    ''' The request is four sync bytes, then a 24-byte body (two 8-byte addresses and four 2-byte
    ''' fields), then a 2-byte CRC: 30 bytes in all.
    ''' </summary>
    Friend Structure FFSFindCommand_Type
        Dim SyncStart As Byte()
        Dim DestinationAddressBT As ULong
        Dim SourceAddressBT As ULong
        Dim Command As COMMCOMMAND
        Dim PayLoadLength As UInt16
        Dim StartBlock As FFSHandle_Type
        Dim DataType As FFSDataType_Type
        Dim CRC As UInt16
    End Structure

    ''' <summary>
    ''' Besides the decoded fields, it keeps the raw packets and the three CRC values given by the
    ''' caller. Blocks stays Nothing when a terminator comes before any block ID.
    ''' </summary>
    Friend Structure FFSFindResponse_Type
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
        Dim StartBlock As FFSHandle_Type
        Dim DataTypeValue As UInt16
        Dim DataType As FFSDataType_Type
        Dim Blocks As FFSHandle_Type()
        ''' <summary>
        ''' Set when the device returns ID -1.
        ''' </summary>
        Dim boolOutOfRange As Boolean
        ''' <summary>
        ''' Cleared by either terminator ID. It stays True when every ID slot in the payload held a
        ''' block, which tells the caller to ask again.
        ''' </summary>
        Dim boolMoreDataToCome As Boolean
        Dim LastBlockID As Short
    End Structure

    Friend Sub Init_FFSFindCommand(ByRef ffc As FFSFindCommand_Type, ByVal StartBlockID As UInt16, ByVal DataType As FFSDataType_Type)
        With ffc
            .SyncStart = New Byte(3) {&HAA, &HAA, &HAA, &H55}
            ' Both addresses come from hexadecimal settings strings; a non-positive dongle address
            ' gives a source of zero.
            .DestinationAddressBT = CULng(System.Convert.ToInt64(Val("&H" & My.Settings.BluetoothAddressS2S)))
            If Val("&H" & My.Settings.DongleAddress) > 0 Then
                .SourceAddressBT = CULng(System.Convert.ToInt64(Val("&H" & My.Settings.DongleAddress)))
            Else
                .SourceAddressBT = CULng(System.Convert.ToInt64(Val("&H0")))
            End If
            .Command = COMMCOMMAND.CMD_FFSFIND
            ' The payload is the 2-byte start block plus the 2-byte data type.
            .PayLoadLength = 4
            .StartBlock.Value = CShort(StartBlockID)
            .DataType = DataType
            ' The CRC covers only the 24-byte body (12 words), so it is computed from the form
            ' without sync bytes and CRC. Call this before serializing with the CRC included.
            .CRC = clsCRC.CalcCRC(ToBytes_FFSFindCommand(ffc, False), 12 * 2)
        End With
    End Sub

    Friend Function ToBytes_FFSFindCommand(ByVal ffc As FFSFindCommand_Type, ByVal boolIncludeCRC As Boolean) As Byte()
        Dim Response As Byte()
        If boolIncludeCRC Then
            Dim TotalPacketLength As UInt16 = ffc.SyncStart.Length + 8 + 8 + 2 + 2 + 2 + 2 + 2
            ReDim Response(TotalPacketLength - 1)
            ffc.SyncStart.CopyTo(Response, 0)
            BitConverter.GetBytes(ffc.DestinationAddressBT).CopyTo(Response, 0 + ffc.SyncStart.Length)
            BitConverter.GetBytes(ffc.SourceAddressBT).CopyTo(Response, 0 + ffc.SyncStart.Length + 8)
            ' The command is written as 4 bytes into a 2-byte slot. The payload length written
            ' next overwrites the upper two, so on little-endian machines the low 16 bits remain,
            ' and this write order must be kept.
            BitConverter.GetBytes(CInt(ffc.Command)).CopyTo(Response, 0 + ffc.SyncStart.Length + 8 + 8)
            BitConverter.GetBytes(ffc.PayLoadLength).CopyTo(Response, 0 + ffc.SyncStart.Length + 8 + 8 + 2)
            BitConverter.GetBytes(ffc.StartBlock.Value).CopyTo(Response, 0 + ffc.SyncStart.Length + 8 + 8 + 2 + 2)
            BitConverter.GetBytes(Convert.ToUInt16(ffc.DataType)).CopyTo(Response, 0 + ffc.SyncStart.Length + 8 + 8 + 2 + 2 + 2)
            BitConverter.GetBytes(ffc.CRC).CopyTo(Response, 0 + ffc.SyncStart.Length + 8 + 8 + 2 + 2 + 2 + 2)
        Else
            ' The same body as above without sync bytes and CRC; it serves as the CRC input.
            Const cstTotalPacketLength As UInt16 = 8 + 8 + 2 + 2 + 2 + 2
            ReDim Response(cstTotalPacketLength - 1)
            BitConverter.GetBytes(ffc.DestinationAddressBT).CopyTo(Response, 0)
            BitConverter.GetBytes(ffc.SourceAddressBT).CopyTo(Response, 0 + 8)
            BitConverter.GetBytes(CInt(ffc.Command)).CopyTo(Response, 0 + 8 + 8)
            BitConverter.GetBytes(ffc.PayLoadLength).CopyTo(Response, 0 + 8 + 8 + 2)
            BitConverter.GetBytes(ffc.StartBlock.Value).CopyTo(Response, 0 + 8 + 8 + 2 + 2)
            BitConverter.GetBytes(Convert.ToUInt16(ffc.DataType)).CopyTo(Response, 0 + 8 + 8 + 2 + 2 + 2)
        End If
        Return Response
    End Function

    Friend Function Parse_FFSFindCommand(ByVal SentPacket As Byte(), ByVal Packet As Byte(), ByVal SentPacketCRC As UInt16, ByVal S2S_CRC16 As UInt16, ByVal CalculatedCRC16 As UInt16) As FFSFindResponse_Type
        Dim IFBC As New FFSFindResponse_Type
        Dim BytePosition As Short = 0
        With IFBC
            .SentPacket = SentPacket
            .ReceivedPacket = Packet
            .InfoCollectionDateTime = Now
            .SentPacketCRC = SentPacketCRC
            .S2S_CRC = S2S_CRC16
            .CalculatedCRC = CalculatedCRC16
            ' Decoding starts at byte 0 with the destination address, so Packet must begin with
            ' the body rather than with sync bytes.
            .DestinationAddressBT = ReadBinaryUInt64(Packet, BytePosition)
            .SourceAddressBT = ReadBinaryUInt64(Packet, BytePosition)
            .Command = CType(ReadBinaryUInt16(Packet, BytePosition), COMMCOMMAND)
            .PayLoadLength = ReadBinaryUInt16(Packet, BytePosition)
            .StartBlock.Value = CShort(ReadBinaryUInt16(Packet, BytePosition))
            .DataTypeValue = ReadBinaryUInt16(Packet, BytePosition)
            Select Case .DataTypeValue
                ' Known type values and 65535 are kept; any other value becomes UNKNOWN_TYPE,
                ' while DataTypeValue still holds the raw number.
                Case FFSDataType_Type.ACOUSTIC_SHOT, FFSDataType_Type.PRESSURE_LOG, FFSDataType_Type.CALIBRATION_LOG, FFSDataType_Type.PLATFORM_ROM_CODE_BLOCK, FFSDataType_Type.GENERAL_DEVICE_INFO_BLOCK, FFSDataType_Type.DEVICE_PERSONALIZATION, 65535
                    .DataType = CType(.DataTypeValue, FFSDataType_Type)
                Case Else
                    .DataType = FFSDataType_Type.UNKNOWN_TYPE
            End Select
            .boolOutOfRange = False
            .boolMoreDataToCome = True
            ' After the start block and data type, the payload is a list of 2-byte IDs. A payload
            ' of 12 gives (12 - 4) \ 2 = 4 IDs; a payload of 4 or less gives none.
            Dim IDCount As Short = CShort((.PayLoadLength - 4) \ 2)
            Dim FoundCount As UInt16 = 0
            For I As Short = 1 To IDCount
                .LastBlockID = ReadBinaryInt16(Packet, BytePosition)
                ' -1 marks a search past the end; -2 only ends the list.
                If .LastBlockID = -1 Then
                    .boolOutOfRange = True
                    .boolMoreDataToCome = False
                    Exit For
                End If
                If .LastBlockID = -2 Then
                    .boolMoreDataToCome = False
                    Exit For
                End If
                FoundCount += CUShort(1)
                ReDim Preserve .Blocks(FoundCount - 1)
                ' I - 1 equals FoundCount - 1 here, because the loop exits at the first terminator
                ' and so every earlier pass added a block.
                .Blocks(I - 1).Value = .LastBlockID
            Next
        End With
        Return IFBC
    End Function

    ''' <summary>
    ''' Returns every block of DataType in the order the device reports them, or an empty array when
    ''' none are found. A failed exchange ends the sweep without any error and returns what was
    ''' gathered so far.
    ''' </summary>
    Friend Function GetBlocks(ByVal DataType As FFSDataType_Type, ByRef CommPort As SerialPort) As FFSHandle_Type()
        Dim FoundCount As UInt16
        Dim TotalBlocks As UInt16
        Dim CurrentBlockID As UInt16
        Dim boolSuccess As Boolean
        Dim szErrorMessage As String = ""

        Dim FindCommandSent As FFSFindCommand_Type
        Dim ffr As FFSFindResponse_Type
        Dim CRC_S2S As UInt16
        Dim CRC_Calculated As UInt16
        Dim KeepGoing As Boolean
        Dim AllBlockHandles As FFSHandle_Type()

        Dim intD As Integer = 0
        TotalBlocks = 0
        ' TotalBlocks is 0, so the upper bound is -1 and this creates a zero-length array rather
        ' than Nothing.
        ReDim AllBlockHandles(TotalBlocks - 1)

        ffr = New FFSFindResponse_Type
        FindCommandSent = New FFSFindCommand_Type
        KeepGoing = False
        FoundCount = 0
        CurrentBlockID = 0
        ' Despite its name, KeepGoing being True ends the loop.
        Do Until KeepGoing
            '------------------------------------------------- Prepare and send FFS Find command
            Init_FFSFindCommand(FindCommandSent, CurrentBlockID, DataType)
            ffr.SentPacket = ToBytes_FFSFindCommand(FindCommandSent, True)
            ffr.ReceivedPacket = GetPacket(CommPort, My.Settings.TOMS_FFSFind, My.Settings.TA_FFSFind, My.Settings.PBMS_FFSFind, My.Settings.PAMS_FFSFind, boolSuccess, szErrorMessage, ffr.SentPacket, CRC_S2S, CRC_Calculated)
            If boolSuccess Then
                '------------------------------------------------- Parse the response packet
                ffr = Parse_FFSFindCommand(ffr.SentPacket, ffr.ReceivedPacket, FindCommandSent.CRC, CRC_S2S, CRC_Calculated)
                If ffr.boolOutOfRange AndAlso ffr.Blocks Is Nothing Then
                    KeepGoing = True
                Else
                    If ffr.Blocks Is Nothing Then
                        KeepGoing = True
                    Else
                        If ffr.Blocks.Length = 0 Then
                            KeepGoing = True
                        Else
                            FoundCount += CUShort(ffr.Blocks.Length)
                            ReDim Preserve AllBlockHandles(FoundCount - 1)
                            Array.Copy(ffr.Blocks, 0, AllBlockHandles, intD, ffr.Blocks.Length)
                            intD += ffr.Blocks.Length
                            ' The next request starts one after the last ID received, so no block
                            ' is listed twice.
                            CurrentBlockID = CUShort(ffr.Blocks(ffr.Blocks.Length - 1).Value + 1)
                            ' A reply whose ID slots were all filled leaves boolMoreDataToCome
                            ' True, so another request follows.
                            If ffr.boolMoreDataToCome = False Then KeepGoing = True
                        End If
                    End If
                End If
            Else
                KeepGoing = True
            End If
        Loop
        Return AllBlockHandles
    End Function

    ''' <summary>
    ''' Collects blocks of the three types below, in that order, each by a full sweep from block 0.
    ''' Returns an empty array when none exist.
    ''' </summary>
    Friend Function GetNonErasedBlocks(ByRef CommPort As SerialPort) As FFSHandle_Type()
        Dim BlocksFound As UInt16 = 0

        Dim RTF As FFSDataType_Type
        Dim FoundBlocks() As FFSHandle_Type
        Dim TotalBlocksFound As UInt16 = 0
        ' An upper bound of -1 gives an empty array, so callers always receive an array.
        ReDim FoundBlocks(TotalBlocksFound - 1)

        '------------------------------------------------- This is the order that the blocks are searched for
        For I As UInt16 = 0 To 2
            Select Case I
                Case 0
                    RTF = FFSDataType_Type.ACOUSTIC_SHOT
                Case 1
                    RTF = FFSDataType_Type.PRESSURE_LOG
                Case 2
                    RTF = FFSDataType_Type.CALIBRATION_LOG
            End Select
            Dim NewBlocks() As FFSHandle_Type = GetBlocks(RTF, CommPort)
            If NewBlocks IsNot Nothing Then
                BlocksFound = CUShort(NewBlocks.Length)
                If BlocksFound > 0 Then
                    ' Grows the array and appends the new blocks after those already gathered.
                    ReDim Preserve FoundBlocks(TotalBlocksFound + BlocksFound - 1)
                    Array.Copy(NewBlocks, 0, FoundBlocks, TotalBlocksFound, BlocksFound)
                    TotalBlocksFound = CUShort(TotalBlocksFound + BlocksFound)
                End If
            End If
        Next
        Return FoundBlocks
    End Function

End Module
