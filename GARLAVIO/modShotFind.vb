''' <summary>
''' Builds, serializes and parses the shot find exchange, and drives it over a serial port to gather
''' the block handles whose shots fall between two dates. GetShotBlocks runs a loop.
''' Init_ShotFindCommand fills a command from the settings and a starting block, and
''' ToBytes_ShotFindCommand turns it into the 36-byte packet passed to GetPacket.
''' Parse_ShotFindCommand reads the reply, and its block list is appended to the result. Each round
''' starts from the block after the last one returned, until the reply is empty, an end marker
''' arrives or the exchange fails. Times travel as whole seconds counted from 1 January 2006.
''' </summary>
Module modShotFind

    ''' <summary>
    ''' Outgoing command. ToBytes_ShotFindCommand writes these fields at the offsets noted beside
    ''' them, and CRC covers the 30 bytes that follow SyncStart.
    ''' </summary>
    Friend Structure ShotFindCommand_Type
        Public SyncStart() As Byte               ' 4 bytes      - Offset 0
        ' What follows should be a CRC checked portion...
        Public DestinationAddressBT As UInt64    ' Channel Address        - offset 4
        Public SourceAddressBT As UInt64    ' Channel Address        - offset 12
        Public Command As COMMCOMMAND                ' System Command         - offset 20
        Public PayLoadLength As UInt16       ' Length of Packet in bytes    - offset 22
        ' Above is all common to every command...
        Public StartBlock As FFSHandle_Type
        Public StartTime As TimeDate_Type
        Public EndTime As TimeDate_Type
        '' Above is all of the Memory Configuraiton Block common to both S2S and FIFO mode
        Public CRC As UInt16
    End Structure
    ''' <summary>
    ''' Parsed reply, kept together with the raw packets and the three CRC values handed in by the
    ''' caller.
    ''' </summary>
    Friend Structure ShotFindResponse_Type
        Public InfoCollectionDateTime As Date               ' Date bytes were collected from com port
        Public SentPacket() As Byte
        Public SentPacketCRC As UInt16
        Public S2S_CRC As UInt16
        Public ReceivedPacket() As Byte              ' This is the information that was retreived
        Public CalculatedCRC As UInt16                   ' Calculated CRC by this software
        ' What follows should be a CRC checked portion...
        Public DestinationAddressBT As UInt64    ' Channel Address        - offset 4
        Public SourceAddressBT As UInt64    ' Channel Address        - offset 12
        Public Command As COMMCOMMAND                       ' System Command         - offset 20
        Public PayLoadLength As UInt16              ' Length of Packet in bytes    - offset 22
        Public StartBlock As FFSHandle_Type
        Public StartTime As TimeDate_Type
        Public EndTime As TimeDate_Type
        ''' <summary>
        ''' Stays Nothing when the reply carries no block IDs before an end marker or an error.
        ''' </summary>
        Public Blocks() As FFSHandle_Type
        ''' <summary>
        ''' Set by a -1 marker or by any error while parsing.
        ''' </summary>
        Public boolOutOfRange As Boolean
        Public boolMoreDataToCome As Boolean
        ''' <summary>
        ''' Holds the last value read from the list, including a -1 or -2 marker.
        ''' </summary>
        Public LastBlockID As Short
    End Structure


    Friend Sub Init_ShotFindCommand(ByRef sfc As ShotFindCommand_Type, ByVal StartBlockID As UInt16, ByVal StartDateTime As Date, ByVal EndDateTime As Date)
        sfc.SyncStart = New Byte() {&HAA, &HAA, &HAA, &H55}

        ' The settings hold the addresses as hex text. Val of "&H" plus that text parses it, and
        ' an empty or unparsable setting gives 0.
        sfc.DestinationAddressBT = Convert.ToInt64(Val("&H" & My.Settings.BluetoothAddressS2S))
        ' A zero dongle address falls back to a source address of 0.
        If Val("&H" & My.Settings.DongleAddress) > 0 Then
            sfc.SourceAddressBT = Convert.ToInt64(Val("&H" & My.Settings.DongleAddress))
        Else
            ' I'm using my laptop in order to put together this FFS file
            sfc.SourceAddressBT = Convert.ToInt64(Val("&H0"))
        End If
        sfc.Command = COMMCOMMAND.CMD_SHOTFIND
        ' 10 is the payload after the common header: a 2-byte start block plus two 4-byte times.
        sfc.PayLoadLength = 10
        sfc.StartBlock.Value = StartBlockID
        sfc.StartTime.DateTime = StartDateTime
        ' Times are sent as whole seconds since midnight on 1 January 2006, so 2006-01-01 01:02:05
        ' gives 3725.
        sfc.StartTime.Value = DateDiff(DateInterval.Second, New Date(2006, 1, 1), sfc.StartTime.DateTime)
        sfc.EndTime.DateTime = EndDateTime
        sfc.EndTime.Value = DateDiff(DateInterval.Second, New Date(2006, 1, 1), sfc.EndTime.DateTime)

        ' The CRC is computed over the 30-byte form without sync bytes or CRC, so every other
        ' field must be set first. Changing a field afterwards leaves CRC stale.
        sfc.CRC = clsCRC.CalcCRC(ToBytes_ShotFindCommand(sfc, False), 30)
    End Sub

    Friend Function ToBytes_ShotFindCommand(ByVal sfc As ShotFindCommand_Type, ByVal boolIncludeCRC As Boolean) As Byte()
        Dim Offset As UInt16

        If boolIncludeCRC Then
            ' With Offset at 0 the buffer holds 36 bytes: 4 sync, 8 and 8 for the addresses, 2
            ' command, 2 length, 2 start block, 4 and 4 for the times, and 2 CRC starting at byte
            ' 34.
            Dim Buffer(Offset + sfc.SyncStart.Length + 8 + 8 + 2 + 2 + 2 + 4 + 4 + 2 - 1) As Byte
            ' The Buffer CRC algorithm starts after the sync bytes
            sfc.SyncStart.CopyTo(Buffer, Offset)
            BitConverter.GetBytes(sfc.DestinationAddressBT).CopyTo(Buffer, Offset + sfc.SyncStart.Length + 0)
            BitConverter.GetBytes(sfc.SourceAddressBT).CopyTo(Buffer, Offset + sfc.SyncStart.Length + 8 + 0)
            BitConverter.GetBytes(sfc.Command).CopyTo(Buffer, Offset + sfc.SyncStart.Length + 8 + 8)
            BitConverter.GetBytes(sfc.PayLoadLength).CopyTo(Buffer, Offset + sfc.SyncStart.Length + 8 + 8 + 2)
            BitConverter.GetBytes(sfc.StartBlock.Value).CopyTo(Buffer, Offset + sfc.SyncStart.Length + 8 + 8 + 2 + 2)
            BitConverter.GetBytes(sfc.StartTime.Value).CopyTo(Buffer, Offset + sfc.SyncStart.Length + 8 + 8 + 2 + 2 + 2)
            BitConverter.GetBytes(sfc.EndTime.Value).CopyTo(Buffer, Offset + sfc.SyncStart.Length + 8 + 8 + 2 + 2 + 2 + 4)
            BitConverter.GetBytes(sfc.CRC).CopyTo(Buffer, Offset + sfc.SyncStart.Length + 8 + 8 + 2 + 2 + 2 + 4 + 4)
            Return Buffer
        Else
            ' Otherwise it is information in an FFS file
            Const FFSLength As UInt16 = 30 - 1
            Dim Buffer(FFSLength) As Byte
            BitConverter.GetBytes(sfc.DestinationAddressBT).CopyTo(Buffer, Offset + 0)
            BitConverter.GetBytes(sfc.SourceAddressBT).CopyTo(Buffer, Offset + 8 + 0)
            BitConverter.GetBytes(sfc.Command).CopyTo(Buffer, Offset + 8 + 8)
            BitConverter.GetBytes(sfc.PayLoadLength).CopyTo(Buffer, Offset + 8 + 8 + 2)
            BitConverter.GetBytes(sfc.StartBlock.Value).CopyTo(Buffer, Offset + 8 + 8 + 2 + 2)
            BitConverter.GetBytes(sfc.StartTime.Value).CopyTo(Buffer, Offset + 8 + 8 + 2 + 2 + 2)
            BitConverter.GetBytes(sfc.EndTime.Value).CopyTo(Buffer, Offset + 8 + 8 + 2 + 2 + 2 + 4)
            Return Buffer
        End If
    End Function

    ''' <summary>
    ''' Packet is read from offset 0 starting at the destination address, in the same field order as
    ''' the CRC-free command layout. A list of 16-bit block IDs follows those fields.
    ''' </summary>
    Friend Function Parse_ShotFindCommand(ByVal SentPacket() As Byte, ByVal Packet() As Byte, ByVal SentPacketCRC As UInt16, ByVal S2S_CRC16 As UInt16, ByVal CalculatedCRC16 As UInt16) As ShotFindResponse_Type
        Dim Response As New ShotFindResponse_Type

        ' Any error, such as reading past the end of a short packet, jumps to L0, which returns
        ' what was filled so far marked out of range.
        On Error GoTo L0

        Response.SentPacket = SentPacket
        Response.ReceivedPacket = Packet

        Dim Offset As Short = 0
        Response.InfoCollectionDateTime = Now
        Response.SentPacketCRC = SentPacketCRC
        Response.S2S_CRC = S2S_CRC16
        Response.CalculatedCRC = CalculatedCRC16
        Response.DestinationAddressBT = ReadBinaryUInt64(Packet, Offset)
        Response.SourceAddressBT = ReadBinaryUInt64(Packet, Offset)
        Response.Command = ReadBinaryUInt16(Packet, Offset)
        Response.PayLoadLength = ReadBinaryUInt16(Packet, Offset)
        Response.StartBlock.Value = ReadBinaryUInt16(Packet, Offset)
        Response.StartTime.Value = ReadBinaryUInt32(Packet, Offset)
        ' Seconds are rebuilt in two steps, whole minutes and then the remainder. For example,
        ' 3725 adds 62 minutes and then 5 seconds, giving 2006-01-01 01:02:05.
        Response.StartTime.DateTime = DateAdd(DateInterval.Minute, CDbl(CLng(Convert.ToDouble(Response.StartTime.Value)) \ 60), New Date(2006, 1, 1))
        Response.StartTime.DateTime = DateAdd(DateInterval.Second, CDbl(CLng(Response.StartTime.Value) Mod 60), Response.StartTime.DateTime)
        Response.EndTime.Value = ReadBinaryUInt32(Packet, Offset)
        Response.EndTime.DateTime = DateAdd(DateInterval.Minute, CDbl(CLng(Convert.ToDouble(Response.EndTime.Value)) \ 60), New Date(2006, 1, 1))
        Response.EndTime.DateTime = DateAdd(DateInterval.Second, CDbl(CLng(Response.EndTime.Value) Mod 60), Response.EndTime.DateTime)

        Response.boolOutOfRange = False
        ' The defaults assume more blocks follow unless a marker in the list says otherwise.
        Response.boolMoreDataToCome = True

        ' Everything after the 10 bytes of start block and times is block IDs, two bytes each. A
        ' payload length of 20 gives 5, while 9 gives -0.5, which truncates to 0, so no IDs are
        ' read.
        Dim NumBlocksInPacket As Int16 = CInt(Math.Truncate(CDbl((Response.PayLoadLength - 10) / 2)))
        Dim NumBlocksCollected As UInt16 = 0
        For idx As Short = 1 To NumBlocksInPacket
            Response.LastBlockID = ReadBinaryInt16(Packet, Offset)
            ' -1 means the request lies outside this device's data: out of range and nothing more
            ' to fetch.
            If Response.LastBlockID = -1 Then
                Response.boolOutOfRange = True
                Response.boolMoreDataToCome = False
                Exit For
            End If
            ' -2 ends the list with nothing more to fetch, but is not out of range.
            If Response.LastBlockID = -2 Then
                Response.boolMoreDataToCome = False
                Exit For
            End If

            NumBlocksCollected += 1
            ' Blocks grows by one slot per ID. IDs are counted from the first without gaps, so idx
            ' - 1 always equals NumBlocksCollected - 1.
            ReDim Preserve Response.Blocks(NumBlocksCollected - 1)
            Response.Blocks(idx - 1).Value = Response.LastBlockID

        Next

        Return Response
L0:
        ' Error path; fields and blocks read before the failure are kept.
        Response.boolOutOfRange = True
        Return Response

    End Function

    ''' <summary>
    ''' Returns an empty array rather than Nothing when nothing is found or the first exchange
    ''' fails.
    ''' </summary>
    Friend Function GetShotBlocks(ByRef CommPort As IO.Ports.SerialPort, ByVal StartDateTime As Date, ByVal EndDateTime As Date) As FFSHandle_Type()
        Dim boolSuccessFlag As Boolean = False, crc As UInt16, crcCalc As UInt16
        ' Bounds of -1 make a zero-length array, so the caller can always use Length.
        Dim ShotFindBlocks(-1) As FFSHandle_Type
        Dim Response As New modShotFind.ShotFindResponse_Type
        Dim strComStatus As String = ""
        Dim cmd As New modShotFind.ShotFindCommand_Type
        Dim boolDoneFlag As Boolean = False

        Dim TotalBlocks As UInt16 = 0

        ' Now send a FFS Find Command and check that we got the block that we sent and that everything is all set to go
        Dim BlockID As UInt16 = 0
        Dim TotalBlocksID As UInt16 = 0
        Do Until boolDoneFlag
            Init_ShotFindCommand(cmd, BlockID, StartDateTime, EndDateTime)
            Response.SentPacket = modShotFind.ToBytes_ShotFindCommand(cmd, True)
            ' SentPacket is stored on Response first so the same bytes reach
            ' Parse_ShotFindCommand, which overwrites Response.
            Response.ReceivedPacket = GetPacket(CommPort, My.Settings.TOMS_FFSFind, My.Settings.TA_FFSFind, My.Settings.PBMS_FFSFind, My.Settings.PAMS_FFSFind, boolSuccessFlag, strComStatus, Response.SentPacket, crcCalc, crc)
            If boolSuccessFlag Then
                '****************************************************************************
                '* Parse the Shot Find Response
                '****************************************************************************
                Response = Parse_ShotFindCommand(Response.SentPacket, Response.ReceivedPacket, cmd.CRC, crcCalc, crc)
                ' All three empty cases end the loop. An out-of-range reply that still carries
                ' blocks takes the last branch and keeps them.
                If Response.boolOutOfRange AndAlso Response.Blocks Is Nothing Then
                    ' The shot data is not in this relay.
                    boolDoneFlag = True
                ElseIf Response.Blocks Is Nothing Then
                    ' if no shot data on this relay, then no shot data anywhere
                    boolDoneFlag = True
                ElseIf Response.Blocks.Length = 0 Then
                    ' if no shot data on this relay, then no shot data anywhere
                    boolDoneFlag = True
                Else
                    ' TotalBlocks and TotalBlocksID grow together, so the copy starts at the first
                    ' new slot. With 3 blocks held and 2 arriving, the array grows to 5 and the
                    ' copy starts at index 3.
                    TotalBlocks += CType(Response.Blocks.Length, UInt16)
                    ReDim Preserve ShotFindBlocks(TotalBlocks - 1)
                    Array.Copy(Response.Blocks, 0, ShotFindBlocks, TotalBlocksID, Response.Blocks.Length)
                    TotalBlocksID += CType(Response.Blocks.Length, UInt16)
                    ' The next request starts just after the last block returned, so a reply
                    ' holding 5, 6 and 7 makes the next BlockID 8.
                    BlockID = CType(Response.Blocks(Response.Blocks.Length - 1).Value + 1, UInt16)

                    ' The loop also stops when a marker was seen, even though this round added
                    ' blocks.
                    If Response.boolMoreDataToCome = False OrElse Response.boolOutOfRange Then
                        boolDoneFlag = True
                    End If
                End If

            Else
                ' A failed exchange ends the loop but keeps the blocks already gathered.
                boolDoneFlag = True ' if communication error, then not finding shot data on this relay
            End If
        Loop

        Return ShotFindBlocks
    End Function

End Module
