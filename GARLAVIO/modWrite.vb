''' <summary>
''' Builds, serializes and decodes the write command packets used to put bytes into a numbered FFS
''' block on a device over a serial port, and uses them for three jobs: a chunked copy-and-verify
''' from one block to another, an update of a block header's flag word, and a chunked write of a
''' caller buffer. Init_FFSWriteCommand fills the structure and its CRC. ToBytes_FFSWriteCommand
''' with CRC produces the bytes handed to GetPacket, and Parse_FFSWriteCommand decodes the reply so
''' callers can check the echoed Length. Each transfer caps a chunk at 1024 bytes and advances a
''' device offset and a buffer index together.
''' </summary>
Module modWrite
    ''' <summary>
    ''' Fields are declared in the order ToBytes_FFSWriteCommand serializes them; without sync bytes
    ''' and CRC the fixed fields take 8+8+2+2+2+2+4 = 28 bytes, which is the 28 used for the CRC and
    ''' the CRC-less layout.
    ''' </summary>
    Friend Structure FFSWriteCommand_Type
        Dim SyncStart() As Byte                     '4 Bytes
        Dim DestinationAddressBT As UInt64          '8 Bytes
        Dim SourceAddressBT As UInt64               '8 Bytes
        Dim Command As COMMCOMMAND                  '2 Byte
        Dim PayLoadLength As UInt16                 '2 Bytes
        Dim Length As Int16                         'Number of variables for command to read or write
        Dim Block As FFSHandle_Type                 '2 Bytes
        Dim Offset As UInt32                        '4 Bytes
        ''' <summary>
        ''' After Init_FFSWriteCommand this holds exactly Length bytes, so BlockData.Length and
        ''' Length agree.
        ''' </summary>
        Dim BlockData() As Byte
        Dim CRC As UInt16                           '2 Bytes
    End Structure

    ''' <summary>
    ''' WriteData must hold at least WriteLength bytes, since they are copied from index 0;
    ''' BlockOffset is the byte position inside block BlockID where the device should place them.
    ''' </summary>
    Friend Sub Init_FFSWriteCommand(ByRef fwc As FFSWriteCommand_Type, ByVal WriteLength As UInt16, ByVal BlockID As UInt16, ByVal BlockOffset As UInt32, ByVal WriteData() As Byte)
        'Assume fwc has been DIMed already

        With fwc
            ReDim .SyncStart(0 To 3)
            .SyncStart(0) = &HAA
            .SyncStart(1) = &HAA
            .SyncStart(2) = &HAA
            .SyncStart(3) = &H55

            ' Val with an "&H" prefix reads the setting as hexadecimal and returns a Double, which
            ' Convert.ToInt64 turns into the 64-bit address.
            .DestinationAddressBT = Convert.ToInt64(Val("&H" & My.Settings.BluetoothAddressS2S))
            ' A dongle address setting that parses to zero or less falls through to a source
            ' address of 0.
            If Val("&H" & My.Settings.DongleAddress) > 0 Then
                .SourceAddressBT = Convert.ToInt64(Val("&H" & My.Settings.DongleAddress))
            Else
                .SourceAddressBT = Convert.ToInt64(Val("&H0"))
            End If

            .Command = COMMCOMMAND.CMD_FFSWRITE
            ' The extra 8 covers Length (2), Block (2) and Offset (4) that precede the data, so a
            ' 1024-byte write gives a payload length of 1032.
            .PayLoadLength = 8 + WriteLength
            .Length = WriteLength
            .Block.Value = BlockID
            .Offset = BlockOffset
            ReDim .BlockData(0 To WriteLength - 1)
            Array.Copy(WriteData, 0, .BlockData, 0, WriteLength)

            ' Must run last, because it serializes fwc as it stands; ToBytes takes a copy of the
            ' structure, and CalcCRC is given 28 as the length of the CRC-less buffer.
            .CRC = clsCRC.CalcCRC(ToBytes_FFSWriteCommand(fwc, False), 28)

        End With
    End Sub

    ''' <summary>
    ''' Multi-byte fields come from BitConverter, so they are in machine byte order (little-endian
    ''' on x86/x64). With CRC the packet is sync + 28 + data + 2; for 1024 data bytes that is 4 + 28
    ''' + 1024 + 2 = 1058 bytes.
    ''' </summary>
    Public Function ToBytes_FFSWriteCommand(ByVal fwc As FFSWriteCommand_Type, ByVal boolIncludeCRC As Boolean) As Byte()
        If boolIncludeCRC = True Then
            Dim Size As UInt16 = fwc.SyncStart.Length + 8 + 8 + 2 + 2 + 2 + 2 + 4 + fwc.BlockData.Length + 2
            Dim Packet(0 To Size - 1) As Byte
            fwc.SyncStart.CopyTo(Packet, 0)
            BitConverter.GetBytes(fwc.DestinationAddressBT).CopyTo(Packet, 0 + fwc.SyncStart.Length)
            BitConverter.GetBytes(fwc.SourceAddressBT).CopyTo(Packet, 0 + fwc.SyncStart.Length + 8)
            BitConverter.GetBytes(fwc.Command).CopyTo(Packet, 0 + fwc.SyncStart.Length + 8 + 8)
            BitConverter.GetBytes(fwc.PayLoadLength).CopyTo(Packet, 0 + fwc.SyncStart.Length + 8 + 8 + 2)
            BitConverter.GetBytes(fwc.Length).CopyTo(Packet, 0 + fwc.SyncStart.Length + 8 + 8 + 2 + 2)
            BitConverter.GetBytes(fwc.Block.Value).CopyTo(Packet, 0 + fwc.SyncStart.Length + 8 + 8 + 2 + 2 + 2)
            BitConverter.GetBytes(fwc.Offset).CopyTo(Packet, 0 + fwc.SyncStart.Length + 8 + 8 + 2 + 2 + 2 + 2)
            Array.Copy(fwc.BlockData, 0, Packet, 0 + fwc.SyncStart.Length + 8 + 8 + 2 + 2 + 2 + 2 + 4, fwc.BlockData.Length)
            BitConverter.GetBytes(fwc.CRC).CopyTo(Packet, 0 + fwc.SyncStart.Length + 8 + 8 + 2 + 2 + 2 + 2 + 4 + fwc.BlockData.Length)
            Return Packet
        Else
            ' Size is the last index, not the count: 2 data bytes give Size 29 and a 30-byte
            ' array, i.e. 28 header bytes then the data, with no sync bytes and no CRC.
            Dim Size As UInt16 = 28 + fwc.BlockData.Length - 1
            Dim Packet(0 To Size) As Byte
            BitConverter.GetBytes(fwc.DestinationAddressBT).CopyTo(Packet, 0)
            BitConverter.GetBytes(fwc.SourceAddressBT).CopyTo(Packet, 8)
            BitConverter.GetBytes(fwc.Command).CopyTo(Packet, 16)
            BitConverter.GetBytes(fwc.PayLoadLength).CopyTo(Packet, 18)
            BitConverter.GetBytes(fwc.Length).CopyTo(Packet, 20)
            BitConverter.GetBytes(fwc.Block.Value).CopyTo(Packet, 22)
            BitConverter.GetBytes(fwc.Offset).CopyTo(Packet, 24)
            Array.Copy(fwc.BlockData, 0, Packet, 28, fwc.BlockData.Length)
            Return Packet
        End If
    End Function


    ''' <summary>
    ''' Keeps the exchange for diagnosis: the packets sent and received, the CRC that was sent, and
    ''' two further UInt16 values stored exactly as the caller passes them, next to the decoded
    ''' header of the reply.
    ''' </summary>
    Friend Structure FFSWriteResponse_Type
        Dim InfoCollectionDateTime As DateTime
        Dim SentPacket() As Byte
        Dim SentPacketCRC As UInt16
        Dim S2S_CRC As UInt16
        Dim ReceivedPacket() As Byte
        Dim CalculatedCRC As UInt16
        Dim DestinationAddressBT As UInt64          '8 Bytes
        Dim SourceAddressBT As UInt64               '8 Bytes
        Dim Command As COMMCOMMAND                  '2 Bytes
        Dim PayLoadLength As UInt16                 '2 Bytes
        Dim Length As Int16                         '2 Bytes: Number of bytes for command to read or write
        Dim Block As FFSHandle_Type                 '2 Bytes
        Dim Offset As UInt32                        '4 Bytes
    End Structure

    ''' <summary>
    ''' Decodes the reply from index 0 in the same field order as the command, so Packet must begin
    ''' at the destination address. It relies on each ReadBinary call advancing ParsePosition past
    ''' the field it reads. Any data bytes after Offset are not decoded; callers use Length, the
    ''' count the device reports.
    ''' </summary>
    Public Function Parse_FFSWriteCommand(ByVal SentPacket() As Byte, ByVal Packet() As Byte, ByVal SentPacketCRC As UInt16, ByVal S2S_CRC16 As UInt16, ByVal CalculatedCRC16 As UInt16) As FFSWriteResponse_Type
        Dim fwr As New FFSWriteResponse_Type
        With fwr
            .SentPacket = SentPacket
            .ReceivedPacket = Packet
            Dim ParsePosition As Int16 = 0
            ' The timestamp marks when the reply was decoded, not when it was sent.
            .InfoCollectionDateTime = Now
            .SentPacketCRC = SentPacketCRC
            .S2S_CRC = S2S_CRC16
            .CalculatedCRC = CalculatedCRC16
            .DestinationAddressBT = ReadBinaryUInt64(Packet, ParsePosition)
            .SourceAddressBT = ReadBinaryUInt64(Packet, ParsePosition)
            .Command = ReadBinaryUInt16(Packet, ParsePosition)
            .PayLoadLength = ReadBinaryUInt16(Packet, ParsePosition)
            .Length = ReadBinaryInt16(Packet, ParsePosition)
            .Block.Value = ReadBinaryUInt16(Packet, ParsePosition)
            .Offset = ReadBinaryUInt32(Packet, ParsePosition)
        End With
        Return fwr
    End Function



    ''' <summary>
    ''' Copies a whole block, after its 4 header bytes, from SourceBlockID to DestinationBlockID in
    ''' chunks of up to 1024 bytes. Each chunk is read from the source, written to the destination,
    ''' read back and compared. SourceBlockBytes and DestinationBlockBytes are rebuilt as full block
    ''' images, headers included. The result comes back through boolSuccess and strErrorMessage.
    ''' </summary>
    Friend Sub CopyCompareBlock(ByVal f As System.Windows.Forms.Form, ByRef CommPort As System.IO.Ports.SerialPort, ByVal SourceBlockID As UInt16, _
                         ByVal SourceBlockHeader As FFSHeader_Type, ByVal DestinationBlockID As UInt16, ByRef boolSuccess As Boolean, ByRef strErrorMessage As String, _
                         ByRef SourceBlockBytes() As Byte, ByRef DestinationBlockBytes() As Byte)
        Dim boolAbort As Boolean
        Dim blankNACK As UInt16, blankNACKCorrection As UInt16

        ' The owner form stays hidden while the progress dialog runs; every way out of the loop
        ' reaches the code at the end that shows it again.
        f.Visible = False

        Dim SourceReceivedCommand_ReadResponse As New FFSReadResponse_Type
        Dim SourceSentCommand_ReadCommand As New FFSReadCommand_Type

        Dim DestinationReceivedCommand_WriteResponse As New FFSWriteResponse_Type
        Dim DestinationSentCommand_WriteCommand As New FFSWriteCommand_Type

        Dim DestinationReceivedCommand_ReadResponse As New FFSReadResponse_Type
        Dim DestinationSentCommand_ReadCommand As New FFSReadCommand_Type

        boolAbort = False

        Dim f2 As New dxfrmProgress
        f2.sbtnAbort.Visible = True
        f2.picWait.Image = My.Resources.absball
        f2.lcProgressMessage.Text = "Copy Memory Block..."
        f2.lcSubMessage.Text = ""
        f2.pbcShowProgress.Properties.Minimum = 0
        ' The bar's range is the whole block, and its position is set to BytesRead after each
        ' verified chunk.
        f2.pbcShowProgress.Properties.Maximum = My.Settings.DeviceBlockSize
        f2.pbcShowProgress.Position = 0
        f2.Show(f)
        f2.Refresh()
        ' Lets the dialog paint before the first blocking serial exchange.
        Application.DoEvents()

        Dim watch As New Stopwatch()
        With watch
            .Reset()
            .Start()
        End With

        boolSuccess = False

        ' Resizes the caller's buffer to exactly 4 bytes and fills them from the caller-supplied
        ' header, DataTypeValue at 0 and Flags at 2; the device header is not read for this.
        ReDim Preserve SourceBlockBytes(0 To 3)
        BitConverter.GetBytes(SourceBlockHeader.DataTypeValue).CopyTo(SourceBlockBytes, 0)
        BitConverter.GetBytes(SourceBlockHeader.Flags).CopyTo(SourceBlockBytes, 2)

        Dim BytesRead As UInt16
        Dim BytesReadThisTime As UInt16
        Dim BytesWrittenThisTime As UInt16
        Dim BytesWritten As UInt16

        BytesRead = 4       'This is because the first 4 bytes in each block is the header, which we do NOT want to copy
        ' BytesWritten is both the device offset used in every read and write and the index into
        ' both byte arrays; it starts at 4 and moves in step with BytesRead, so they stay equal.
        BytesWritten = 4
        BytesReadThisTime = 1024
        BytesWrittenThisTime = 0

        Dim boolDataMatched As Boolean
        boolDataMatched = False
        ' With a block size of 4096 the chunks are 1024, 1024, 1024 and 1020, ending with
        ' BytesRead at 4096; a final remainder of exactly 1024 also takes the Else branch and
        ' gives 1024.
        While BytesRead < My.Settings.DeviceBlockSize And boolAbort = False
            If My.Settings.DeviceBlockSize - BytesRead > 1024 Then
                BytesReadThisTime = 1024
            Else
                BytesReadThisTime = My.Settings.DeviceBlockSize - BytesRead
            End If

            'This code segment reads from the Source Block
            f2.lcProgressMessage.Text = String.Format("Copying Memory Block {0:###,##0}... {1:###,##0} of {2:###,##0} bytes read from Source Block", SourceBlockID, BytesRead, My.Settings.DeviceBlockSize)
            ' Reads BytesReadThisTime bytes from the source block at the current offset.
            Init_FFSReadCommand(SourceSentCommand_ReadCommand, BytesReadThisTime, SourceBlockID, BytesWritten)
            SourceReceivedCommand_ReadResponse.SentPacket = ToBytes_FFSReadCommand(SourceSentCommand_ReadCommand, True)
            ' GetPacket sets boolSuccess and strErrorMessage and returns two UInt16 values through
            ' the last two arguments, which are passed on to the parser.
            SourceReceivedCommand_ReadResponse.ReceivedPacket = GetPacket(CommPort, My.Settings.TOMS_FFSRead, My.Settings.TA_FFSRead, My.Settings.PBMS_FFSRead, My.Settings.PAMS_FFSRead, boolSuccess, strErrorMessage, SourceReceivedCommand_ReadResponse.SentPacket, blankNACKCorrection, blankNACK)
            If boolSuccess = True Then
                SourceReceivedCommand_ReadResponse = Parse_FFSReadCommand(SourceReceivedCommand_ReadResponse.SentPacket, SourceReceivedCommand_ReadResponse.ReceivedPacket, SourceSentCommand_ReadCommand.CRC, blankNACKCorrection, blankNACK)
                ' Preserve keeps earlier chunks while the array grows to cover this one; after the
                ' first 1024-byte chunk it spans indexes 0 to 1027.
                ReDim Preserve SourceBlockBytes(0 To BytesRead + BytesReadThisTime - 1)
                Array.Copy(SourceReceivedCommand_ReadResponse.BlockData, 0, SourceBlockBytes, BytesWritten, BytesReadThisTime)
            Else
                boolAbort = True
                Exit While
            End If

            'This code segment writes to the Destination Block (overwrites its 1st buffer)
            f2.lcProgressMessage.Text = String.Format("Copying Memory Block {0:###,##0}... {1:###,##0} of {2:###,##0} bytes written to Destination Block", SourceBlockID, BytesRead, My.Settings.DeviceBlockSize)
            ' Writes the chunk just read to the same offset in the destination, so both blocks
            ' keep the same layout.
            Init_FFSWriteCommand(DestinationSentCommand_WriteCommand, BytesReadThisTime, DestinationBlockID, BytesWritten, SourceReceivedCommand_ReadResponse.BlockData)
            DestinationReceivedCommand_WriteResponse.SentPacket = ToBytes_FFSWriteCommand(DestinationSentCommand_WriteCommand, True)
            DestinationReceivedCommand_WriteResponse.ReceivedPacket = GetPacket(CommPort, My.Settings.TOMS_FFSWrite, My.Settings.TA_FFSWrite, My.Settings.PBMS_FFSWrite, My.Settings.PAMS_FFSWrite, boolSuccess, strErrorMessage, DestinationReceivedCommand_WriteResponse.SentPacket, blankNACKCorrection, blankNACK)
            If boolSuccess = True Then
                DestinationReceivedCommand_WriteResponse = Parse_FFSWriteCommand(DestinationReceivedCommand_WriteResponse.SentPacket, DestinationReceivedCommand_WriteResponse.ReceivedPacket, DestinationSentCommand_WriteCommand.CRC, blankNACKCorrection, blankNACK)
                ' When the echoed count differs, boolSuccess is still True from GetPacket; the
                ' abort makes the code after the loop set it to False.
                If DestinationReceivedCommand_WriteResponse.Length <> BytesReadThisTime Then
                    strErrorMessage = "Number of bytes written do not match number of bytes read!"
                    boolAbort = True
                    Exit While
                End If
            Else
                boolAbort = True
                Exit While
            End If

            'This code segment reads from the Destiation Block
            f2.lcProgressMessage.Text = String.Format("Copying Memory Block {0:###,##0}... {1:###,##0} of {2:###,##0} bytes read back from Destination Block", DestinationBlockID, BytesRead, My.Settings.DeviceBlockSize)
            ' Reads the same range back from the destination so what is compared is what the
            ' device stored, not what was sent.
            Init_FFSReadCommand(DestinationSentCommand_ReadCommand, BytesReadThisTime, DestinationBlockID, BytesWritten)
            DestinationReceivedCommand_ReadResponse.SentPacket = ToBytes_FFSReadCommand(DestinationSentCommand_ReadCommand, True)
            DestinationReceivedCommand_ReadResponse.ReceivedPacket = GetPacket(CommPort, My.Settings.TOMS_FFSRead, My.Settings.TA_FFSRead, My.Settings.PBMS_FFSRead, My.Settings.PAMS_FFSRead, boolSuccess, strErrorMessage, DestinationReceivedCommand_ReadResponse.SentPacket, blankNACKCorrection, blankNACK)
            If boolSuccess = True Then
                DestinationReceivedCommand_ReadResponse = Parse_FFSReadCommand(DestinationReceivedCommand_ReadResponse.SentPacket, DestinationReceivedCommand_ReadResponse.ReceivedPacket, DestinationSentCommand_ReadCommand.CRC, blankNACKCorrection, blankNACK)
                ' Only indexes from 4 on are filled here; the first 4 bytes of this image are set
                ' after the loop from the destination's re-read header.
                ReDim Preserve DestinationBlockBytes(0 To BytesRead + BytesReadThisTime - 1)
                Array.Copy(DestinationReceivedCommand_ReadResponse.BlockData, 0, DestinationBlockBytes, BytesWritten, BytesReadThisTime)
            Else
                boolAbort = True
                Exit While
            End If

            'This code segment compares both buffers
            f2.lcProgressMessage.Text = String.Format("Copying Memory Block {0:###,##0}... {1:###,##0} of {2:###,##0} bytes compared", SourceBlockID, BytesRead, My.Settings.DeviceBlockSize)
            'The following line uses CRC comparison to compare the data... as it is easier... can compare the data directly as well
            If (clsCRC.CalcCRC(SourceReceivedCommand_ReadResponse.BlockData, SourceReceivedCommand_ReadResponse.BlockData.Length) = clsCRC.CalcCRC(DestinationReceivedCommand_ReadResponse.BlockData, DestinationReceivedCommand_ReadResponse.BlockData.Length)) And SourceReceivedCommand_ReadResponse.BlockData.Length = DestinationReceivedCommand_ReadResponse.BlockData.Length Then
                ' A matching CRC and length only let the chunk through to the byte-by-byte check
                ' that follows, which decides the match.
                boolDataMatched = True
                ' BytesWrittenThisTime is reused here only as the loop index; it carries no byte
                ' count.
                For BytesWrittenThisTime = 0 To SourceReceivedCommand_ReadResponse.BlockData.Length - 1
                    If SourceReceivedCommand_ReadResponse.BlockData(BytesWrittenThisTime) <> DestinationReceivedCommand_ReadResponse.BlockData(BytesWrittenThisTime) Then
                        boolDataMatched = False
                        Exit For
                    End If
                Next
                If boolDataMatched = False Then
                    boolSuccess = False
                    ' Replaces whatever message GetPacket left, so the caller sees the reason for
                    ' this abort.
                    strErrorMessage = "Data compare failed!"
                    boolAbort = True
                    Exit While
                End If
            Else
                ' A CRC or length mismatch aborts here, and boolSuccess becomes False after the
                ' loop.
                boolAbort = True
                Exit While
            End If

            ' Counters advance only after the chunk has been read, written and verified, so an
            ' abort leaves them at the last verified offset.
            BytesRead = BytesRead + BytesReadThisTime
            BytesWritten = BytesWritten + BytesReadThisTime
            ' Integer division gives whole elapsed seconds.
            f2.lcSubMessage.Text = String.Format("Elapsed time: {0:###,##0} second(s)", watch.ElapsedMilliseconds \ 1000)
            f2.pbcShowProgress.Position = BytesRead
            Application.DoEvents()
            ' The dialog's abort request is checked once per chunk, so a chunk already started
            ' always finishes its read, write and verify.
            If f2.boolAbort = True Then
                boolAbort = True
                Exit While
            End If
        End While
        watch = Nothing

        ' Header work happens only after the whole block has copied and verified; the call clears
        ' the completed bit (&H0004) in the destination's flags and leaves the sent bit alone.
        If boolAbort = False Then
            'Modify the Destination Block's Header flags accordingly
            If WriteBlockHeaderFlag(DestinationBlockID, CommPort, False, True) = False Then
                boolSuccess = False
                strErrorMessage = "Error occurred while modifying Destination Block Header flags!"
            Else
                'Update the Destination Block Header double buffer
                Dim HB As FFSHeader_Type = ReadBlockHeader(DestinationBlockID, CommPort)
                If HB.SuccessfulHeaderRetrieval Then
                    BitConverter.GetBytes(HB.DataTypeValue).CopyTo(DestinationBlockBytes, 0)
                    BitConverter.GetBytes(HB.Flags).CopyTo(DestinationBlockBytes, 2)
                    boolSuccess = True
                Else
                    boolSuccess = False
                    strErrorMessage = "Error occurred while retrieving the Destination Block Header!"
                End If
            End If
        Else
            ' Any abort, including one from the dialog, reports failure, whatever boolSuccess held
            ' when the loop exited.
            boolSuccess = False
        End If

        ' The progress dialog is closed and disposed before the owner form is shown again.
        f2.Close()
        f2.Dispose()
        GC.Collect()

        f.Visible = True
    End Sub

    ''' <summary>
    ''' Reads the block header, clears the requested bits in its Flags word and writes the 2-byte
    ''' result back at block offset 2. A True argument clears a bit: SetSentFlag clears bit 0 and
    ''' SetCompletedFlag clears bit 2, so &amp;HFFFF with both becomes &amp;HFFFA. Messages from
    ''' GetPacket stay local; the caller gets only the Boolean.
    ''' </summary>
    Public Function WriteBlockHeaderFlag(ByVal BlockID As UInt16, ByRef CommPort As System.IO.Ports.SerialPort, ByVal SetSentFlag As Boolean, ByVal SetCompletedFlag As Boolean) As Boolean
        Dim boolSuccess As Boolean = False
        Dim strErrorMessage As String = ""
        Dim blankNACKCOrrection As UInt16
        Dim blankNACK As UInt16

        Dim boolSuccessOperation As Boolean = False

        ' The write starts from the flags currently on the device, so bits not named by the
        ' arguments keep their values.
        Dim BlockHeader As FFSHeader_Type = ReadBlockHeader(BlockID, CommPort)

        If BlockHeader.SuccessfulHeaderRetrieval = True Then
            Dim NewFlagsValues As UInt16 = BlockHeader.Flags
            If SetSentFlag = True Then
                NewFlagsValues = NewFlagsValues And &HFFFE
            End If
            If SetCompletedFlag = True Then
                NewFlagsValues = NewFlagsValues And &HFFFB
            End If

            Dim fwr As New modWrite.FFSWriteResponse_Type
            Dim fwc As New modWrite.FFSWriteCommand_Type
            Dim NewFlagsBytes() As Byte
            ReDim NewFlagsBytes(0 To 1)
            BitConverter.GetBytes(NewFlagsValues).CopyTo(NewFlagsBytes, 0)
            ' Offset 2 is where Flags sits in the 4-byte header, matching the layout
            ' CopyCompareBlock uses for its block images.
            modWrite.Init_FFSWriteCommand(fwc, NewFlagsBytes.Length, BlockID, 2, NewFlagsBytes)
            fwr.SentPacket = modWrite.ToBytes_FFSWriteCommand(fwc, True)
            fwr.ReceivedPacket = modPackets.GetPacket(CommPort, My.Settings.TOMS_FFSWrite, My.Settings.TA_FFSWrite, My.Settings.PBMS_FFSWrite, My.Settings.PAMS_FFSWrite, boolSuccess, strErrorMessage, fwr.SentPacket, blankNACKCOrrection, blankNACK)
            If boolSuccess = True Then
                fwr = modWrite.Parse_FFSWriteCommand(fwr.SentPacket, fwr.ReceivedPacket, fwc.CRC, blankNACKCOrrection, blankNACK)
                ' True is returned only when the device reports writing exactly the 2 flag bytes.
                If fwr.Length <> 2 Then
                    strErrorMessage = "Number of bytes written do not match (when modifying Block Header flags)!"
                Else
                    boolSuccessOperation = True
                End If
            End If
        Else
            ' A failed header read skips the write entirely and returns False.
            boolSuccessOperation = False
        End If

        Return boolSuccessOperation
    End Function

    ''' <summary>
    ''' Writes DataLength bytes from the start of BlockData into block BlockID beginning at
    ''' StartOffset, in chunks of up to 1024 bytes. The result is both returned and set in
    ''' boolSuccess. A DataLength of 2500 gives chunks of 1024, 1024 and 452 at StartOffset,
    ''' StartOffset + 1024 and StartOffset + 2048.
    ''' </summary>
    Public Function WriteLongBlock(ByVal BlockID As UInt16, ByRef CommPort As System.IO.Ports.SerialPort, ByVal StartOffset As UInt16, ByVal BlockData() As Byte, ByVal DataLength As UInt16, ByRef strErrorMessage As String, ByRef boolSuccess As Boolean) As Boolean
        Dim boolAbort As Boolean
        Dim blankNACK As UInt16, blankNACKCorrection As UInt16

        Dim WriteMoreDOStructure As New FFSWriteCommand_Type
        Dim WriteMoreDIStructure As New FFSWriteResponse_Type


        boolAbort = False

        Dim watch As New Stopwatch()
        With watch
            .Reset()
            .Start()
        End With

        ' With DataLength 0 the loop never runs and the function returns False.
        boolSuccess = False

        Dim BytesWritten As UInt16
        Dim BytesWrittenThisTime As UInt16
        ' UInt16 arithmetic is checked in VB, so StartOffset plus DataLength past 65535 raises
        ' OverflowException when the offset is advanced.
        Dim BlockDataOffset As UInt16

        BytesWritten = 0
        BytesWrittenThisTime = 0
        BlockDataOffset = StartOffset

        Dim NumberOfRetries As UInt16 = 0
        While BytesWritten < DataLength And boolAbort = False
            If DataLength - BytesWritten > 1024 Then
                BytesWrittenThisTime = 1024
            Else
                BytesWrittenThisTime = DataLength - BytesWritten
            End If

            Dim BytesToWrite() As Byte
            ' Each chunk gets its own array because Init_FFSWriteCommand copies from index 0 of
            ' the data it is given.
            ReDim BytesToWrite(0 To BytesWrittenThisTime - 1)
            Array.Copy(BlockData, BytesWritten, BytesToWrite, 0, BytesWrittenThisTime)
            modWrite.Init_FFSWriteCommand(WriteMoreDOStructure, BytesWrittenThisTime, BlockID, BlockDataOffset, BytesToWrite)
            WriteMoreDIStructure.SentPacket = ToBytes_FFSWriteCommand(WriteMoreDOStructure, True)
            ' On success GetPacket leaves boolSuccess True; after the last chunk that value is
            ' what the function returns.
            WriteMoreDIStructure.ReceivedPacket = GetPacket(CommPort, My.Settings.TOMS_FFSWrite, My.Settings.TA_FFSWrite, My.Settings.PBMS_FFSWrite, My.Settings.PAMS_FFSWrite, boolSuccess, strErrorMessage, WriteMoreDIStructure.SentPacket, blankNACKCorrection, blankNACK)
            If boolSuccess = True Then
                WriteMoreDIStructure = Parse_FFSWriteCommand(WriteMoreDIStructure.SentPacket, WriteMoreDIStructure.ReceivedPacket, WriteMoreDOStructure.CRC, blankNACKCorrection, blankNACK)
                ' The device must report the full chunk; a short count stops the write with the
                ' chunk's bytes possibly partly stored.
                If WriteMoreDIStructure.Length <> BytesWrittenThisTime Then
                    strErrorMessage = String.Format("Number of bytes actually written ({0:###,##0}) do not match number of bytes that were supposed to be written ({1:###,##0})!", WriteMoreDIStructure.Length, BytesWrittenThisTime)
                    boolSuccess = False
                    boolAbort = True
                    Exit While
                End If
            Else
                ' Replaces GetPacket's message with one giving how many bytes were confirmed
                ' before the failure.
                strErrorMessage = String.Format("Write failed after writing {0:###,##0} bytes!", BytesWritten)
                boolAbort = True
                Exit While
            End If

            ' BytesWritten indexes the caller's buffer and BlockDataOffset the device block; they
            ' advance by the same amount but start from different bases.
            BytesWritten = BytesWritten + BytesWrittenThisTime
            BlockDataOffset = BlockDataOffset + BytesWrittenThisTime
        End While
        watch = Nothing

        Return boolSuccess
    End Function
End Module
