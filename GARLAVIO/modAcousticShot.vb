''' <summary>
''' Builds and parses the serial packets for a manual acoustic shot. It also reads a stored shot
''' from a device block over a serial port, decodes its compressed samples to integers and writes
''' them to a validated .NRT file. SaveFileAsNRT drives the export: it checks the block header
''' through modRead and reads the 256-byte shot header with ReadAcousticShotHeader, which uses
''' ParseShotHeaderBytes. It then fetches DataLength + 4 bytes with ReadShotBlockBytes, drops the
''' first 256 and decodes the rest with ParseAcousticShotData. The header's DataLength links these
''' steps, setting how many bytes are read, copied and decoded as 256-byte segments.
''' Init_ManualShotCommand must run before ToBytes_ManualShotCommand so the stored CRC matches the
''' fields.
''' </summary>
Module modAcousticShot
    Friend Const SHOTHEADERVERSION As Byte = 1I
    Friend Const SHOTCOMPRESSIONMETHOD As Byte = 0I
    ''' <summary>
    ''' ParseShotHeaderBytes decodes text fields at these fixed byte widths;
    ''' ToBytes_ManualShotCommand writes the same widths (100, 32, 32) as literals, so changing a
    ''' constant here does not change the packet.
    ''' </summary>
    Friend Const SHOTNOTESLENGTH As UShort = 100I
    Friend Const cstUWILength As UShort = 32I
    Friend Const cstWellNameLength As UShort = 32I
    ''' <summary>
    ''' Samples per 256-byte compressed segment: 8 bytes of Length, Gain and Offset plus 124
    ''' two-byte samples fill the segment exactly (8 + 248 = 256).
    ''' </summary>
    Friend Const cstCompressedSamplesPerBlock As Integer = 124

    ''' <summary>
    ''' In-memory form of the manual-shot request. ToBytes_ManualShotCommand lays it out as 4 sync
    ''' bytes, a 20-byte header (two 8-byte addresses, 2-byte command, 2-byte payload length), a
    ''' 168-byte payload and a 2-byte CRC, 194 bytes in all.
    ''' </summary>
    Friend Structure ManualShotCommand_Type
        Dim SyncStart() As Byte
        Dim DestinationAddressBT As ULong
        Dim SourceAddressBT As ULong
        Dim Command As COMMCOMMAND
        Dim PayLoadLength As UShort

        Dim ShotType As FFSDataType_Type
        Dim ShotLength As UShort
        Dim Well As WellID_Type
        Dim Notes As String

        Dim CRC As UShort
    End Structure

    ''' <summary>
    ''' Result of Parse_ManualShotCommand: the raw sent and received packets and their three CRC
    ''' values, kept beside the decoded reply header and the block handle the device returns.
    ''' </summary>
    Friend Structure ManualShotResponse_Type
        Dim InfoCollectionDateTime As DateTime
        Dim SentPacket() As Byte
        Dim SentPacketCRC As UShort
        Dim S2S_CRC As UShort
        Dim ReceivedPacket() As Byte
        Dim CalculatedCRC As UShort

        Dim DestinationAddressBT As ULong
        Dim SourceAddressBT As ULong
        Dim Command As COMMCOMMAND
        Dim PayLoadLength As UShort

        Dim Block As FFSHandle_Type
    End Structure

    ''' <summary>
    ''' Fills every field of a manual-shot request from the arguments and application settings, then
    ''' computes the CRC last because it is taken over the serialized fields.
    ''' </summary>
    Friend Sub Init_ManualShotCommand(ByRef msc As modAcousticShot.ManualShotCommand_Type,
                                      ByVal ShotType As FFSDataType_Type,
                                      ByVal ShotLength As UShort,
                                      ByVal strWellName As String,
                                      ByVal strUWI As String,
                                      ByVal strNotes As String)

        With msc
            ' Sync preamble sent ahead of the packet; it is not part of the CRC-covered bytes.
            .SyncStart = New Byte() {&HAA, &HAA, &HAA, &H55}

            ' Addresses are kept in settings as hex text; the "&H" prefix makes Val read them as
            ' hexadecimal, and an empty setting yields 0.
            .DestinationAddressBT = CLng(Val("&H" & My.Settings.BluetoothAddressS2S))

            ' Only a positive dongle address is used; a missing or zero setting leaves the source
            ' address at 0.
            If Val("&H" & My.Settings.DongleAddress) > 0 Then
                .SourceAddressBT = CLng(Val("&H" & My.Settings.DongleAddress))
            Else
                .SourceAddressBT = CLng(Val("&H0"))
            End If

            .Command = COMMCOMMAND.CMD_MANUALSHOT
            ' 168 = 2 shot type + 2 shot length + 32 UWI + 32 name + 100 notes. The CRC covers 20
            ' + 168 = 188 bytes, which is exactly the length of the CRC-less serialization.
            .PayLoadLength = 168

            .ShotType = ShotType
            .ShotLength = ShotLength
            .Well.Name = strWellName
            .Well.UWI = strUWI
            .Notes = strNotes

            'This MUST be the last step in the initialization process...
            .CRC = clsCRC.CalcCRC(modAcousticShot.ToBytes_ManualShotCommand(msc, False), 20 + .PayLoadLength)
        End With

    End Sub

    ''' <summary>
    ''' Serializes the request field by field in BitConverter byte order. With boolIncludeCRC it
    ''' returns the full 194-byte wire packet, from the sync bytes to the CRC. Otherwise it returns
    ''' the 188 bytes from the destination address through the notes, the span the CRC is computed
    ''' over.
    ''' </summary>
    Friend Function ToBytes_ManualShotCommand(ByVal msc As modAcousticShot.ManualShotCommand_Type, ByVal boolIncludeCRC As Boolean) As Byte()

        Dim packetLength As UShort
        Dim packet() As Byte

        If boolIncludeCRC Then
            ' 4 sync + 8 + 8 + 2 + 2 + 2 + 2 + 32 + 32 + 100 + 2 CRC = 194. Reading
            ' SyncStart.Length throws if Init_ManualShotCommand has not set SyncStart.
            packetLength = msc.SyncStart.Length +
                           8 +
                           8 +
                           2 +
                           2 +
                           2 +
                           2 +
                           32 +
                           32 +
                           100 +
                           2
            ' Each field goes at the running sum of the widths before it: destination 4, source
            ' 12, command 20, payload length 22, shot type 24, shot length 26, UWI 28, name 60,
            ' notes 92 and CRC 192.
            ReDim packet(packetLength - 1)

            msc.SyncStart.CopyTo(packet, 0)

            BitConverter.GetBytes(msc.DestinationAddressBT).CopyTo(packet, 0 + msc.SyncStart.Length)
            BitConverter.GetBytes(msc.SourceAddressBT).CopyTo(packet, 0 + msc.SyncStart.Length + 8)
            BitConverter.GetBytes(msc.Command).CopyTo(packet, 0 + msc.SyncStart.Length + 8 + 8)
            BitConverter.GetBytes(msc.PayLoadLength).CopyTo(packet, 0 + msc.SyncStart.Length + 8 + 8 + 2)

            ' The enum is converted to a 16-bit value so it fills exactly its two reserved bytes.
            BitConverter.GetBytes(Convert.ToUInt16(msc.ShotType)).CopyTo(packet, 0 + msc.SyncStart.Length + 8 + 8 + 2 + 2)
            BitConverter.GetBytes(msc.ShotLength).CopyTo(packet, 0 + msc.SyncStart.Length + 8 + 8 + 2 + 2 + 2)
            ' Text fields are space-padded and cut to their width in UTF-8 bytes (32, 32, 100).
            ' UWI goes before Name in the packet.
            modBinaryFunctions.FixedWidthBytes(msc.Well.UWI, 32).CopyTo(packet, 0 + msc.SyncStart.Length + 8 + 8 + 2 + 2 + 2 + 2)
            modBinaryFunctions.FixedWidthBytes(msc.Well.Name, 32).CopyTo(packet, 0 + msc.SyncStart.Length + 8 + 8 + 2 + 2 + 2 + 2 + 32)
            modBinaryFunctions.FixedWidthBytes(msc.Notes, 100).CopyTo(packet, 0 + msc.SyncStart.Length + 8 + 8 + 2 + 2 + 2 + 2 + 32 + 32)

            ' Writes whatever CRC Init_ManualShotCommand stored; editing a field afterwards
            ' without recomputing leaves that CRC stale.
            BitConverter.GetBytes(msc.CRC).CopyTo(packet, 0 + msc.SyncStart.Length + 8 + 8 + 2 + 2 + 2 + 2 + 32 + 32 + 100)

            Return packet
        Else
            ' 188 minus one because ReDim takes the upper bound. The offsets below match the CRC
            ' branch shifted down by the 4 sync bytes.
            packetLength = 8 + 8 + 2 + 2 + 2 + 2 + 32 + 32 + 100 - 1
            ReDim packet(packetLength)

            BitConverter.GetBytes(msc.DestinationAddressBT).CopyTo(packet, 0)
            BitConverter.GetBytes(msc.SourceAddressBT).CopyTo(packet, 0 + 8)
            BitConverter.GetBytes(msc.Command).CopyTo(packet, 0 + 8 + 8)
            BitConverter.GetBytes(msc.PayLoadLength).CopyTo(packet, 0 + 8 + 8 + 2)

            BitConverter.GetBytes(Convert.ToUInt16(msc.ShotType)).CopyTo(packet, 0 + 8 + 8 + 2 + 2)
            BitConverter.GetBytes(msc.ShotLength).CopyTo(packet, 0 + 8 + 8 + 2 + 2 + 2)
            modBinaryFunctions.FixedWidthBytes(msc.Well.UWI, 32).CopyTo(packet, 0 + 8 + 8 + 2 + 2 + 2 + 2)
            modBinaryFunctions.FixedWidthBytes(msc.Well.Name, 32).CopyTo(packet, 0 + 8 + 8 + 2 + 2 + 2 + 2 + 32)
            modBinaryFunctions.FixedWidthBytes(msc.Notes, 100).CopyTo(packet, 0 + 8 + 8 + 2 + 2 + 2 + 2 + 32 + 32)

            Return packet
        End If

    End Function

    ''' <summary>
    ''' Decodes the device's reply to a manual shot. The reply starts directly with the addresses,
    ''' with no sync bytes, and carries a 16-bit block handle after the payload length. The CRC
    ''' arguments are only stored here, not compared.
    ''' </summary>
    Friend Function Parse_ManualShotCommand(ByVal SentPacket() As Byte,
                                            ByVal Packet() As Byte,
                                            ByVal SentPacketCRC As UShort,
                                            ByVal S2S_CRC16 As UShort,
                                            ByVal CalculatedCRC16 As UShort) As ManualShotResponse_Type
        Dim Response As ManualShotResponse_Type

        Response = New ManualShotResponse_Type
        Response.SentPacket = SentPacket
        Response.ReceivedPacket = Packet
        ' One cursor is passed to each reader in turn, and each reader advances it, so fields are
        ' taken back to back: 0-7, 8-15, 16-17, 18-19 and then the block at 20-21.
        Dim CurPos As Short = 0
        ' Stamped with the local time of parsing, not with a value from the packet.
        Response.InfoCollectionDateTime = Now
        Response.SentPacketCRC = SentPacketCRC
        Response.S2S_CRC = S2S_CRC16
        Response.CalculatedCRC = CalculatedCRC16

        Response.DestinationAddressBT = ReadBinaryUInt64(Packet, CurPos)
        Response.SourceAddressBT = ReadBinaryUInt64(Packet, CurPos)
        Response.Command = ReadBinaryUInt16(Packet, CurPos)
        Response.PayLoadLength = ReadBinaryUInt16(Packet, CurPos)

        Response.Block.Value = ReadBinaryInt16(Packet, CurPos)

        Parse_ManualShotCommand = Response
    End Function

    ''' <summary>
    ''' Members without a value count up from Idle = 0, so ReadData is 17, and inserting a member
    ''' renumbers every later one. Unknown and End sit at &amp;H8000 and &amp;HFFFF, outside the
    ''' counted range.
    ''' </summary>
    Friend Enum ShotState_Enum As Integer
        ShotState_Idle = 0
        ShotState_ChargeValve
        ShotState_WaitADCStart
        ShotState_ADCStart
        ShotState_WaitCharge

        ShotState_WaitPressureCalStart
        ShotState_WaitPressureCalRestart
        ShotState_WaitPressureCal
        ShotState_WaitPressure

        ShotState_WaitTemperatureCalStart
        ShotState_WaitTemperatureCal
        ShotState_WaitTemperature

        ShotState_WaitMicrophoneCalStart
        ShotState_WaitCalibration
        ShotState_StartDataCollection
        ShotState_TriggerValveWait
        ShotState_FilterWait
        ShotState_ReadData
        ShotState_Unknown = &H8000
        ShotState_End = &HFFFF
    End Enum

    ''' <summary>
    ''' StateValue holds the raw 16-bit state number and State its enum form.
    ''' </summary>
    Friend Structure ShotStatus_Type
        Dim ReadingCount As UShort
        Dim Last As FFSHandle_Type
        Dim [Type] As FFSDataType_Type
        Dim StateValue As UShort
        Dim State As ShotState_Enum
    End Structure

    Friend Structure WellID_Type
        Dim UWI As String   'Unique Well ID
        Dim Name As String  'Well Name
    End Structure

    ''' <summary>
    ''' Part of the 256-byte shot header beginning at byte 4. ParseShotHeaderBytes reads it as
    ''' 2+1+1+4+2+2+8+100+4 = 124 bytes, ending at byte 128.
    ''' </summary>
    Friend Structure DataHeader_Type
        Dim HeaderLength As UShort                                          ' 2 BYTES...
        Dim HeaderVersion As Byte                                           ' 1 BYTE...
        Dim CompressionMethod As Byte                                       ' 1 BYTE...
        Dim FirmwareVersion As UInteger
        Dim HardwareVersion As UShort
        Dim BatteryVoltage As UShort
        Dim UnitAddress As ULong
        Dim Notes As String
        ''' <summary>
        ''' The block is read for DataLength + 4 bytes; the first 256 are the shot header and the
        ''' remaining DataLength - 252 hold compressed segments.
        ''' </summary>
        Dim DataLength As UInteger
    End Structure

    ''' <summary>
    ''' Decoded form of a block's first 256 bytes. BlockID, boolReadSuccessful and
    ''' TotalSampleSegments are set by the readers rather than taken from the bytes.
    ''' </summary>
    Friend Structure ShotHeader_Type
        'These member variables are actually saved to/read from the starting block...
        Dim BlockID As UShort
        Dim boolReadSuccessful As Boolean   'NOT stored for this record is success/failure in reading...

        Dim DataTypeValue As UShort         ' 2 BYTES....
        Dim DataType As FFSDataType_Type    ' 2 BYTES....

        ''' <summary>
        ''' Sent and Completed are true when their bit is clear, while Allocated is true when its
        ''' bit is set; for example, Flags = &amp;H2 makes all three true.
        ''' </summary>
        Dim Flags As UShort                 ' 2 BYTES....
        Dim Sent As Boolean                 ' bit 0 of flags...
        Dim Allocated As Boolean            ' bit 1 of flags...
        Dim Completed As Boolean            ' bit 2 of flags... (TRUE if complete)

        Dim DataHeader As DataHeader_Type

        ''' <summary>
        ''' Value counts seconds from the fixed epoch used in ParseShotHeaderBytes, and DateTime is
        ''' derived from it.
        ''' </summary>
        Dim Time As TimeDate_Type
        Dim SampleRate As UInteger
        Dim Well As WellID_Type

        Dim ADCPressure As Integer
        Dim ADCTemperature As Integer
        ''' <summary>
        ''' Read only for header version 2 or later, completed shots, firmware value 12804 or above
        ''' and buffers long enough to hold it; otherwise 0.
        ''' </summary>
        Dim ShotCount As UInteger

        'These member variables are computed...
        Dim TotalSampleSegments As Integer
    End Structure

    ''' <summary>
    ''' Reads the block's first 256 bytes with a single FFS read and parses them, then sets BlockID
    ''' because the parser does not. A failed exchange returns an empty header with
    ''' boolReadSuccessful False, so callers must check that flag before using any other field.
    ''' </summary>
    Friend Function ReadAcousticShotHeader(ByVal BlockID As UShort, ByRef CommPort As System.IO.Ports.SerialPort) As modAcousticShot.ShotHeader_Type
        Dim Command As modRead.FFSReadCommand_Type
        Dim Response As modRead.FFSReadResponse_Type
        Dim boolReadSuccessful As Boolean
        Dim ReceivedPacketCRC As UShort, S2S_CRC16 As UShort
        Dim strErrorMessage As String

        Response = New modRead.FFSReadResponse_Type
        Command = New modRead.FFSReadCommand_Type
        ' 256 bytes from offset 0, the full size of the shot header.
        modRead.Init_FFSReadCommand(Command, 256, BlockID, 0)

        Response.SentPacket = modRead.ToBytes_FFSReadCommand(Command, True)

        boolReadSuccessful = False
        strErrorMessage = ""
        Response.ReceivedPacket = GetPacket(CommPort,
                                            My.Settings.TOMS_FFSRead,
                                            My.Settings.TA_FFSRead,
                                            My.Settings.PBMS_FFSRead,
                                            My.Settings.PAMS_FFSRead,
                                            boolReadSuccessful,
                                            strErrorMessage,
                                            Response.SentPacket,
                                            ReceivedPacketCRC,
                                            S2S_CRC16)

        If boolReadSuccessful Then
            Response = Parse_FFSReadCommand(Response.SentPacket, Response.ReceivedPacket, Command.CRC, ReceivedPacketCRC, S2S_CRC16)

            ReadAcousticShotHeader = ParseShotHeaderBytes(Response.BlockData)
            ReadAcousticShotHeader.BlockID = BlockID
        Else
            ReadAcousticShotHeader = New ShotHeader_Type With {.boolReadSuccessful = False, .BlockID = BlockID}
        End If
    End Function

    ''' <summary>
    ''' Decodes datatype (0), flags (2), data header (4-127), time (128), sample rate (132), UWI
    ''' (136), well name (168), ADC pressure (200), ADC temperature (204) and an optional shot count
    ''' (208). boolReadSuccessful starts True and is cleared by any failed check or any exception.
    ''' In both cases the partly filled header is still returned.
    ''' </summary>
    Friend Function ParseShotHeaderBytes(ByVal ShotHeaderBytes() As Byte) As ShotHeader_Type
        Dim CurPos As Short
        Dim Response As ShotHeader_Type

        On Error GoTo PROC_ERR
        Response = New ShotHeader_Type
        CurPos = 0
        Response.boolReadSuccessful = True

        Response.DataTypeValue = BitConverter.ToUInt16(ShotHeaderBytes, 0)
        Select Case Response.DataTypeValue
            ' Values outside this list map to UNKNOWN_TYPE, while DataTypeValue keeps the raw
            ' number.
            Case 0, 1, 2, 3, 1001, 2001, 65535
                Response.DataType = Response.DataTypeValue
            Case Else
                Response.DataType = FFSDataType_Type.UNKNOWN_TYPE
        End Select
        Response.Flags = BitConverter.ToUInt16(ShotHeaderBytes, 2)
        Response.Sent = Not (CBool(Response.Flags And &H1))
        Response.Allocated = CBool(Response.Flags And &H2)
        Response.Completed = Not (CBool(Response.Flags And &H4))

        CurPos = 4
        Response.DataHeader.HeaderLength = BitConverter.ToUInt16(ShotHeaderBytes, CurPos) : CurPos += 2
        Response.DataHeader.HeaderVersion = ShotHeaderBytes(CurPos) : CurPos += 1
        Response.DataHeader.CompressionMethod = ShotHeaderBytes(CurPos) : CurPos += 1
        Response.DataHeader.FirmwareVersion = BitConverter.ToUInt32(ShotHeaderBytes, CurPos) : CurPos += 4
        Response.DataHeader.HardwareVersion = BitConverter.ToUInt16(ShotHeaderBytes, CurPos) : CurPos += 2
        Response.DataHeader.BatteryVoltage = BitConverter.ToUInt16(ShotHeaderBytes, CurPos) : CurPos += 2
        Response.DataHeader.UnitAddress = BitConverter.ToUInt64(ShotHeaderBytes, CurPos) : CurPos += 8
        ' Text is read at its full fixed width and Trim strips the padding spaces, so a field that
        ' is all padding decodes to "".
        Response.DataHeader.Notes = System.Text.Encoding.UTF8.GetString(ShotHeaderBytes, CurPos, SHOTNOTESLENGTH).Trim() : CurPos += SHOTNOTESLENGTH
        Response.DataHeader.DataLength = BitConverter.ToUInt32(ShotHeaderBytes, CurPos) : CurPos += 4

        Response.Time.Value = BitConverter.ToUInt32(ShotHeaderBytes, CurPos) : CurPos += 4
        ' Converts Value in two steps from the fixed epoch: whole minutes first, then the leftover
        ' seconds. For example, 3725 gives the epoch plus 62 minutes and 5 seconds.
        Response.Time.DateTime = DateAdd(DateInterval.Minute,
                                         CLng(CDbl(Response.Time.Value) \ 60),
                                         New DateTime(2006, 1, 1))
        Response.Time.DateTime = DateAdd(DateInterval.Second,
                                         CDbl(Response.Time.Value Mod 60),
                                         Response.Time.DateTime)
        Response.SampleRate = BitConverter.ToUInt32(ShotHeaderBytes, CurPos) : CurPos += 4
        ' A rate outside the min..max range (scaled by 1000) is replaced by the default rate
        ' rather than rejected, so a stored 0 becomes the default.
        If Response.SampleRate < cstMinSamplesPerSecond * 1000 Then
            Response.SampleRate = cstSamplesPerSecond * 1000
        ElseIf Response.SampleRate > cstMaxSamplesPerSecond * 1000 Then
            Response.SampleRate = cstSamplesPerSecond * 1000
        End If

        Response.Well.UWI = System.Text.Encoding.UTF8.GetString(ShotHeaderBytes, CurPos, cstUWILength).Trim() : CurPos += cstUWILength
        Response.Well.Name = System.Text.Encoding.UTF8.GetString(ShotHeaderBytes, CurPos, cstWellNameLength).Trim() : CurPos += cstWellNameLength

        Response.ADCPressure = BitConverter.ToInt32(ShotHeaderBytes, CurPos) : CurPos += 4
        Response.ADCTemperature = BitConverter.ToInt32(ShotHeaderBytes, CurPos) : CurPos += 4

        ' And evaluates every operand; the length test keeps the read inside the array when the
        ' buffer is shorter than 212 bytes.
        If (Response.DataHeader.HeaderVersion >= 2 And Response.Completed And Response.DataHeader.FirmwareVersion >= 12804 And ShotHeaderBytes.Length >= CurPos + 4) Then
            Response.ShotCount = BitConverter.ToUInt32(ShotHeaderBytes, CurPos) : CurPos += 4
        Else
            Response.ShotCount = 0
        End If

        ' Segments are whole 256-byte units of the DataLength - 252 compressed bytes; for example,
        ' 2812 gives (2812 - 252) \ 256 = 10, and a partial trailing segment is dropped. Lengths
        ' below 252 or above 32764 give 0, which SaveFileAsNRT rejects.
        If Response.DataHeader.DataLength > ((32 * 1024) - 4) Or Response.DataHeader.DataLength < 252 Then
            Response.TotalSampleSegments = 0
        Else
            Response.TotalSampleSegments = (Response.DataHeader.DataLength - 252) \ 256
        End If

        ' Versions 1 and 2 need an exact header length; any other version only needs a length
        ' within the minimum and maximum constants.
        Select Case Response.DataHeader.HeaderVersion
            Case 1
                If Response.DataHeader.HeaderLength <> cstVersion1DataHeaderLength Then
                    Response.boolReadSuccessful = False
                End If
            Case 2
                If Response.DataHeader.HeaderLength <> cstVersion2DataHeaderLength Then
                    Response.boolReadSuccessful = False
                End If
            Case Else
                If Response.DataHeader.HeaderLength < cstMinimumDataHeaderLength Or Response.DataHeader.HeaderLength > cstMaximumDataHeaderLength Then
                    Response.boolReadSuccessful = False
                End If
        End Select

        ' The sum must be nonzero and at most 32768 bytes; both operands are unsigned, so the <= 0
        ' test only catches a total of 0.
        If Response.DataHeader.HeaderLength + Response.DataHeader.DataLength <= 0 Or
                Response.DataHeader.HeaderLength + Response.DataHeader.DataLength > _
                (32 * 1024) Then

            Response.boolReadSuccessful = False
        End If

PROC_EXIT:
        Return Response

' Any exception, such as an index past the end of a short array, lands here and returns the header
' as filled so far, marked unsuccessful.
PROC_ERR:
        Response.boolReadSuccessful = False
        Resume PROC_EXIT
    End Function

    ''' <summary>
    ''' Exports one stored shot block to an .NRT file and returns True only when the written file
    ''' passes IsDiskFileValidNRT. Each failure returns False with a reason in strErrorMessage, and
    ''' a file that fails validation is deleted. When boolDetermineFileName is True, strFilePathName
    ''' is taken as a folder prefix and comes back holding the full generated path.
    ''' </summary>
    Friend Function SaveFileAsNRT(ByVal Coefficients As CalibrationCoeffients_Type,
                                  ByVal DeviceInfo As DevicePersonalization_Type,
                                  ByRef strFilePathName As String,
                                  ByVal BlockID As UShort,
                                  ByRef strErrorMessage As String,
                                  ByVal pf As dxfrmProgress,
                                  ByVal sWatch As Stopwatch,
                                  ByVal AttemptNumber As UShort,
                                  ByRef fMainForm As dxfrmCommunications,
                                  ByRef ConnectedSerialPort As System.IO.Ports.SerialPort,
                                  ByVal boolDetermineFileName As Boolean,
                                  Optional ByVal boolCheckForAllocation As Boolean = True) As Boolean

        Dim boolSaved As Boolean

        Dim boolSuccess As Boolean
        Dim CurrentHeader As FFSHeader_Type
        Dim ShotBytes() As Byte, ShotHeader As ShotHeader_Type
        Dim ShotData() As Integer
        Dim strValidationMessage As String
        Dim adi As DateTime
        Dim StartingIndex As Integer, ValidFileName As String = ""
        Dim strVersionInfo As String
        Dim ai As AnalysisInfo_Type
        Dim DXArray() As Integer, t1 As Long, FileBytes() As Byte, t2 As Long
        Dim ex As Exception
        Dim sWatchLocal As Stopwatch

        sWatchLocal = sWatch

        boolSuccess = False

        ' Valid IDs run from 0 to TotalDeviceBlocks - 1; BlockID is unsigned, so only the upper
        ' bound can fail.
        If BlockID < 0 Or BlockID > My.Settings.TotalDeviceBlocks - 1 Then
            strErrorMessage = String.Format("Block ID: {0:###,##0}" & _
                                                       "There is currently no record of this Block ID!!", _
                                                       BlockID)
            Return False
        End If

        ' Each stage updates the progress form and pumps messages so the text repaints before the
        ' next blocking serial exchange.
        pf.lcProgressMessage.Text = String.Format("Reading Block Header from Block {0:###,##0} [attempt {1:0} of maximum {2:0} attempt(s)]...",
                                                  BlockID, AttemptNumber, My.Settings.MaximumSaveAttemptsNRT)
        pf.lcSubMessage.Text = String.Format("Elapsed time: {0:###,##0} second(s)", sWatchLocal.ElapsedMilliseconds \ 1000)
        pf.Refresh()
        Application.DoEvents()

        ' The block must be readable, of type ACOUSTIC_SHOT, allocated (unless
        ' boolCheckForAllocation is False) and completed before its shot header is read.
        CurrentHeader = modRead.ReadBlockHeader(BlockID, ConnectedSerialPort)
        If Not CurrentHeader.SuccessfulHeaderRetrieval Then
            strErrorMessage = String.Format("Unable to retrieve header data for Block {0:###,##0}!", BlockID)
            Return False
        End If
        If CurrentHeader.DataType <> FFSDataType_Type.ACOUSTIC_SHOT Then
            strErrorMessage = String.Format("Block {0:###,##0} does not contain Acoustic Shot data!", BlockID)
            Return False
        End If
        If (boolCheckForAllocation And (Not CurrentHeader.Allocated)) Then
            strErrorMessage = String.Format("Block {0:###,##0} has been de-Allocated!", BlockID)
            Return False
        End If
        If Not CurrentHeader.Completed Then
            strErrorMessage = String.Format("Block {0:###,##0} - recording has not been completed!", BlockID)
            Return False
        End If

        pf.lcProgressMessage.Text = String.Format("Reading Shot Header from Block {0:###,##0} [attempt {1:0} of maximum {2:0} attempt(s)]...",
                                                  BlockID, AttemptNumber, My.Settings.MaximumSaveAttemptsNRT)
        pf.lcSubMessage.Text = String.Format("Elapsed time: {0:###,##0} second(s)", sWatchLocal.ElapsedMilliseconds \ 1000)
        pf.Refresh()
        Application.DoEvents()

        ShotHeader = ReadAcousticShotHeader(BlockID, ConnectedSerialPort)
        If Not ShotHeader.boolReadSuccessful Then
            strErrorMessage = String.Format("Block {0:###,##0} - unable to successfully retrieve Shot Header!", BlockID)
            Return False
        End If
        ' A nonzero segment count means DataLength lies between 508 and 32764. So DataLength + 4
        ' fits the 16-bit counters in ReadShotBlockBytes, and DataLength - 252 is positive for the
        ' copy below.
        If ShotHeader.TotalSampleSegments = 0 Or ShotHeader.SampleRate <= 0 Then
            strErrorMessage = String.Format("Block {0:###,##0} - does not contain any valid compressed Acoustic Shot Data!", BlockID)
            Return False
        End If

        pf.lcProgressMessage.Text = String.Format("Reading Shot Data from Block {0:###,##0} [attempt {1:0} of maximum {2:0} attempt(s)]...",
                                                  BlockID, AttemptNumber, My.Settings.MaximumSaveAttemptsNRT)
        pf.lcSubMessage.Text = String.Format("Elapsed time: {0:###,##0} second(s)", sWatchLocal.ElapsedMilliseconds \ 1000)
        pf.Refresh()
        Application.DoEvents()

        ' A non-empty strErrorMessage after the read counts as failure even when boolSuccess is
        ' True. The read's own message is kept ahead of the added line.
        ShotBytes = ReadShotBlockBytes(fMainForm, ShotHeader, ConnectedSerialPort, BlockID, boolSuccess, strErrorMessage, False, False)
        If (Not boolSuccess) Or strErrorMessage.Length > 0 Then
            strErrorMessage += vbNewLine & String.Format("Block {0:###,##0} - Acoustic Shot Data Retrieve Failed!", BlockID)
            Return False
        End If
        If ShotBytes Is Nothing Then
            strErrorMessage = String.Format("Block {0:###,##0} - no usable data was found!", BlockID)
            Return False
        End If

        'Parse the Shot Data...
        Dim CompressedShotBytes() As Byte = New Byte() {}
        ' Skips the 256-byte shot header (4 * 64) and keeps the DataLength - 252 compressed bytes;
        ' for example, DataLength 2812 leaves 2560 bytes, ten segments.
        ReDim CompressedShotBytes(ShotHeader.DataHeader.DataLength - 252 - 1)
        Array.Copy(ShotBytes, 4 * 64, CompressedShotBytes, 0, ShotHeader.DataHeader.DataLength - 252)

        ShotData = modAcousticShot.ParseAcousticShotData(ShotHeader, CompressedShotBytes)
        If ShotData Is Nothing Then
            strErrorMessage = String.Format("Block {0:###,##0} - no usable samples found!", BlockID)
            Return False
        End If

        ' Replaces each of \ / : * ? < > | and " in the trimmed UWI with "_"; for example, "A/B:1"
        ' becomes "A_B_1". The MMM month text follows the current culture.
        If boolDetermineFileName Then
            'Valid FileName is UWI + " - " + Shot Creation Date and Time (i.e., UWI - YYYY-MMM-DD [HH_mm_ss]) + ".nrt"
            strVersionInfo = ShotHeader.Well.UWI.Trim()
            ' StartingIndex is zero-based for Substring, while Mid is one-based, hence the + 1.
            For StartingIndex = 0 To strVersionInfo.Length - 1
                Select Case strVersionInfo.Substring(StartingIndex, 1)
                    Case "\", "/", ":", "*", "?", "<", ">", "|", """"
                        ValidFileName = ValidFileName & "_"
                    Case Else
                        ValidFileName = ValidFileName & Mid(strVersionInfo, StartingIndex + 1, 1)
                End Select
            Next

            adi = ShotHeader.Time.DateTime
            strFilePathName = strFilePathName & ValidFileName & String.Format(" - {0:yyyy-MMM-dd} [{1:HH_mm_ss}]", adi, adi) & ".nrt"
        End If

        ' Writing an empty string creates or truncates the file, so a locked or unwritable path
        ' fails here before any file bytes are built.
        If strFilePathName <> "" Then
            Try
                My.Computer.FileSystem.WriteAllText(strFilePathName, String.Empty, False)
            Catch
                strErrorMessage = String.Format("Block ID: {0:###,##0} - {1} - " & _
                                          "Unable to create/overwrite existing file... perhaps, it is already open!", _
                                          BlockID, strFilePathName)
                Return False
            End Try
        Else
            strErrorMessage = String.Format("Block ID: {0:###,##0} - no file name specified!", BlockID)
            Return False
        End If

        Try
            pf.lcProgressMessage.Text = String.Format("Saving .NRT file using data from Block {0:###,##0} [attempt {1:0} of maximum {2:0} attempt(s)]...",
                                                      BlockID, AttemptNumber, My.Settings.MaximumSaveAttemptsNRT)
            pf.lcSubMessage.Text = String.Format("Elapsed time: {0:###,##0} second(s)", sWatchLocal.ElapsedMilliseconds \ 1000)
            pf.Refresh()
            Application.DoEvents()

            ai = New AnalysisInfo_Type
            ai.Initialize()

            DXArray = {}
            ' The builder gets the raw compressed bytes and the decoded samples together, with a
            ' freshly initialized AnalysisInfo and an empty DXArray.
            FileBytes = modBinaryFunctions.CreateBinaryFileBytesNRT(DeviceInfo, Coefficients, ShotHeader, CompressedShotBytes, ShotData, False, ai, False, DXArray)

            t1 = sWatchLocal.ElapsedMilliseconds
            My.Computer.FileSystem.WriteAllBytes(strFilePathName, FileBytes, False)
            t2 = sWatchLocal.ElapsedMilliseconds
        Catch
            strErrorMessage += vbNewLine & String.Format("Block {0:###,##0} - unable to save .NRT file!", BlockID)
            Return False
        End Try

        'Validate data...
        strValidationMessage = ""
        ' The file is re-read from disk. On failure, the validator's message is appended and the
        ' file is deleted permanently; a failed delete is only noted in the message.
        If Not modShotFile.IsDiskFileValidNRT(strFilePathName, strValidationMessage) Then
            strErrorMessage += vbNewLine & String.Format("Block {0:###,##0} - saved .NRT file could not be validated!", BlockID)
            strErrorMessage += vbNewLine & strValidationMessage
            ' Sets the return value; execution then falls through to End Function and returns
            ' False.
            SaveFileAsNRT = False

            Try
                If My.Computer.FileSystem.FileExists(strFilePathName) Then
                    Microsoft.VisualBasic.FileIO.FileSystem.DeleteFile(strFilePathName, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
                End If
            Catch ex
                strErrorMessage += vbNewLine & String.Format("Block {0:###,##0} - Unable to delete {1}!", BlockID, strFilePathName)
            End Try
        Else
            ' Clears only the local reference; the caller's stopwatch is unaffected.
            sWatchLocal = Nothing

            Return True
        End If

    End Function

    ''' <summary>
    ''' One decoded 256-byte segment: 16-bit Length, 16-bit Gain, 32-bit Offset and the samples.
    ''' NumSamples is not read from the data; it is set to cstCompressedSamplesPerBlock.
    ''' </summary>
    Friend Structure ShotData_Type
        Dim Length As UShort
        Dim Gain As UShort
        Dim Offset As Integer
        Dim NumSamples As UShort
        Dim Sample() As Short
    End Structure

    ''' <summary>
    ''' Reads the block's first DataLength + 4 bytes in requests of at most 1024 bytes, each at the
    ''' running BufferOffset, and appends the replies in order. For example, DataLength 2812 gives
    ''' 2816 bytes read as 1024, 1024 and 768. A failed request or an abort stops the loop and
    ''' returns the bytes gathered so far with boolSuccess False.
    ''' </summary>
    Friend Function ReadShotBlockBytes(ByVal f As System.Windows.Forms.Form, _
                                  ByVal ShotHeader As ShotHeader_Type, _
                                  ByRef CommPort As System.IO.Ports.SerialPort, _
                                  ByVal BlockID As UShort, _
                                  ByRef boolSuccess As Boolean, _
                                  ByRef strErrorMessage As String, _
                                 ByVal boolDisplayProgress As Boolean, _
                                 ByVal boolDisplayAbortButton As Boolean) As Byte()
        Dim boolStop As Boolean
        Dim BytesRead As UShort
        Dim BytesToRead As UShort
        Dim BufferOffset As UShort
        Dim ReadCommand As FFSReadCommand_Type
        Dim ReceivedPacketCRC As UShort, S2S_CRC16 As UShort
        Dim BlockData() As Byte
        Dim HeaderLength As UShort, FinalBytesToRead As UShort
        Dim sw As Stopwatch
        Dim Response As FFSReadResponse_Type
        Dim pf As dxfrmProgress

        Response = New FFSReadResponse_Type
        ReadCommand = New FFSReadCommand_Type

        boolStop = False
        BytesRead = 0
        BytesToRead = &H400
        BufferOffset = 0
        If boolDisplayProgress Then
            f.Visible = False
        End If

        BlockData = New Byte() {}

        ' The counters are UShort, so DataLength + 4 must not exceed 65535; SaveFileAsNRT calls
        ' this only with DataLength at most 32764.
        HeaderLength = ShotHeader.DataHeader.DataLength + 4
        FinalBytesToRead = HeaderLength

        ' Created even when not shown, so it can be closed and disposed on every path.
        pf = New dxfrmProgress
        If boolDisplayProgress Then
            If boolDisplayAbortButton Then
                pf.sbtnAbort.Visible = True
            End If
            pf.picWait.Image = My.Resources.booksmall
            pf.lcProgressMessage.Text = "Reading Acoustic Shot data..."
            pf.lcSubMessage.Text = ""
            pf.pbcShowProgress.Properties.Minimum = 0
            pf.pbcShowProgress.Properties.Maximum = HeaderLength
            pf.pbcShowProgress.Position = 0
            Application.DoEvents()

            pf.Show(f)
            pf.Refresh()
            Application.DoEvents()
        End If

        sw = New Stopwatch
        With sw
            .Reset()
            .Start()
        End With

        boolSuccess = False
        Do While (BytesRead < FinalBytesToRead) And Not (boolStop)
            ' Each request asks for 1024 bytes except the last, which asks only for what remains.
            If (FinalBytesToRead - BytesRead) > &H400 Then
                BytesToRead = &H400
            Else
                BytesToRead = FinalBytesToRead - BytesRead
            End If

            modRead.Init_FFSReadCommand(ReadCommand, BytesToRead, BlockID, BufferOffset)
            Response.SentPacket = modRead.ToBytes_FFSReadCommand(ReadCommand, True)
            Response.ReceivedPacket = GetPacket(CommPort,
                                                My.Settings.TOMS_FFSRead,
                                                My.Settings.TA_FFSRead,
                                                My.Settings.PBMS_FFSRead,
                                                My.Settings.PAMS_FFSRead,
                                                boolSuccess,
                                                strErrorMessage,
                                                Response.SentPacket,
                                                ReceivedPacketCRC,
                                                S2S_CRC16)
            If boolSuccess Then
                Response = Parse_FFSReadCommand(Response.SentPacket,
                                                Response.ReceivedPacket,
                                                ReadCommand.CRC,
                                                ReceivedPacketCRC,
                                                S2S_CRC16)
                ' The array grows to the new total first, and the copy lands at the old
                ' BufferOffset, keeping chunks in block order. The reply must hold at least
                ' BytesToRead bytes.
                BytesRead += BytesToRead
                ReDim Preserve BlockData(BytesRead - 1)
                Array.Copy(Response.BlockData, 0, BlockData, BufferOffset, BytesToRead)

                BufferOffset += BytesToRead

                If boolDisplayProgress Then
                    pf.lcProgressMessage.Text = _
                        String.Format("Reading Acoustic Shot data from Block {0:###,##0}... " & _
                                      "{1:###,##0} of {2:###,##0} bytes read", _
                                      BlockID, _
                                      BytesRead, _
                                      HeaderLength)

                    pf.lcSubMessage.Text = String.Format("Elapsed time: {0:###,##0} second(s)", _
                                                         sw.ElapsedMilliseconds \ 1000)

                    pf.pbcShowProgress.Position = BytesRead

                    ' Lets the dialog repaint and lets an Abort click set pf.boolAbort, which is
                    ' checked right after.
                    Application.DoEvents()

                    If pf.boolAbort Then
                        boolSuccess = False
                        strErrorMessage = "Abort button was pressed before all of Shot Data could be read!"
                        Exit Do
                    End If
                End If

            Else
                ' A failed exchange leaves boolSuccess False and whatever message GetPacket set.
                boolStop = True
            End If
        Loop

        sw.Stop()
        sw = Nothing

        pf.Close()
        pf.Dispose()
        GC.Collect()

        If boolDisplayProgress Then
            ' Restores the owner form hidden before the dialog was shown.
            f.Visible = True
        End If

        Return BlockData
    End Function

    ''' <summary>
    ''' Expands the segments into one integer array, 124 values per segment in order. Each value is
    ''' Sample × Gain + its segment's Offset minus the truncated mean of all offsets. For example,
    ''' offsets 1000 and 1200 give a mean of 1100, so sample 5 with gain 3 in the first segment
    ''' becomes 15 + 1000 - 1100 = -85. With no segments, an empty array is returned.
    ''' </summary>
    Friend Function ParseAcousticShotData(ByVal ShotHeader As ShotHeader_Type, ByVal CompressedData() As Byte) As Integer()
        Dim CurBytePosHeader As UShort
        Dim Pressure As Integer
        Dim ShotData() As ShotData_Type
        Dim UncompressedSampleArray() As Integer

        UncompressedSampleArray = {}
        Dim TotalNumSamples As UShort = 0

        If ShotHeader.TotalSampleSegments > 0 Then
            ReDim Preserve ShotData(ShotHeader.TotalSampleSegments - 1)

            CurBytePosHeader = 0
            Dim ui As Long = 0, i As UShort
            Dim k As UShort, x As UShort, f As UShort
            For i = 0 To ShotHeader.TotalSampleSegments - 1
                ' Each segment starts at a multiple of 256. CompressedData must hold
                ' TotalSampleSegments × 256 bytes, which a count derived from DataLength provides.
                CurBytePosHeader = i * 256

                ' Each read advances CurBytePosHeader, through Length, Gain and Offset and then
                ' the samples.
                ShotData(i).Length = ReadBinaryUInt16(CompressedData, CurBytePosHeader)
                ShotData(i).Gain = ReadBinaryUInt16(CompressedData, CurBytePosHeader)
                ShotData(i).Offset = ReadBinaryInt32(CompressedData, CurBytePosHeader)
                ' Summed in a Long: at most 127 Int32 offsets cannot overflow it.
                ui += ShotData(i).Offset
                ' The Length read above does not set the count; every segment is taken to hold 124
                ' samples.
                ShotData(i).NumSamples = modAcousticShot.cstCompressedSamplesPerBlock
                ' At most 127 segments × 124 = 15748 samples, within the UShort total.
                TotalNumSamples += ShotData(i).NumSamples
                ReDim ShotData(i).Sample(ShotData(i).NumSamples - 1)
                For k = 0 To ShotData(i).NumSamples - 1
                    ShotData(i).Sample(k) = ReadBinaryInt16(CompressedData, CurBytePosHeader)
                Next
            Next i

            ' Integer division truncates the mean toward zero.
            Pressure = ui \ ShotHeader.TotalSampleSegments

            ReDim UncompressedSampleArray(TotalNumSamples - 1)
            f = 0
            For k = 0 To ShotHeader.TotalSampleSegments - 1
                For x = 0 To ShotData(k).NumSamples - 1
                    ' f is the running output index across all segments.
                    UncompressedSampleArray(f) = (ShotData(k).Sample(x) * ShotData(k).Gain) + ShotData(k).Offset - Pressure
                    f += 1
                Next x
            Next k
        End If

        Return UncompressedSampleArray
    End Function
End Module
