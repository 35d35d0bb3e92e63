' Reads a calibration log from a unit over a serial port in two stages. ReadCalibrationLogHeader
' asks for the first 256 bytes of a flash block and decodes its type word, flag word, data header
' and start and end times. It also works out how many points the log holds.
' ReadCalibrationLogBlockBytes takes that decoded header and pulls the block's data in pieces of
' at most 1024 bytes, optionally showing a progress form over the caller's form. Both build a read
' command, send it through GetPacket with the FFS read timing settings and decode the reply with
' Parse_FFSReadCommand, so the header must be read first to know how many bytes to fetch.
Imports System.IO.Ports

Module modCalibrationShot

#Region "Variable Declarations"

#Region "Structures"

    ''' <summary>
    ''' Decoded form of a calibration log block header. When the read fails, only BlockID and
    ''' boolReadSuccessful are set and every other field stays at its default. TotalPoints is worked
    ''' out from DataHeader.DataLength rather than read from the block.
    ''' </summary>
    Friend Structure CalibrationHeader_Type
        Dim BlockID As UShort
        Dim boolReadSuccessful As Boolean

        ''' <summary>
        ''' Raw type word from bytes 0 and 1 of the block. DataType holds the same value only when
        ''' it matches one of the accepted types.
        ''' </summary>
        Dim DataTypeValue As UShort
        Dim DataType As FFSDataType_Type
        ''' <summary>
        ''' Raw flag word from bytes 2 and 3; Sent, Allocated and Completed are taken from its bits.
        ''' </summary>
        Dim Flags As UShort
        Dim Sent As Boolean
        Dim Allocated As Boolean
        Dim Completed As Boolean

        Dim DataHeader As DataHeader_Type

        Dim StartTime As TimeDate_Type
        Dim EndTime As TimeDate_Type
        Dim TotalPoints As Short
    End Structure

    ''' <summary>
    ''' One sample with raw ADC counts for pressure and temperature, in the form that
    ''' CalculateGaugePressure and CalculateGaugeTemperature take as input.
    ''' </summary>
    Friend Structure PressureData_Type
        Dim Time As TimeDate_Type
        Dim ADCPressure As Integer
        Dim ADCTemperature As Integer
    End Structure

#End Region

#Region "Constants"
    ' DataHeader section
    Friend Const CALHEADERVERSION As UShort = 1US
    ''' <summary>
    ''' Size in bytes of the header part counted in DataLength; whatever lies past it is counted as
    ''' points of 12 bytes each.
    ''' </summary>
    Friend Const cstCalibrationLogHeaderSize As UShort = 132US
#End Region

#End Region

#Region "Functions"

    ''' <summary>
    ''' Reads the header of one block and decodes it field by field. Everything depends on
    ''' boolSuccess from GetPacket: on failure only BlockID is set and boolReadSuccessful is False,
    ''' so callers must check that flag before using any other field.
    ''' </summary>
    Friend Function ReadCalibrationLogHeader(ByVal BlockID As UShort, ByRef CommPort As SerialPort) As CalibrationHeader_Type
        Dim ReadComand As FFSReadCommand_Type
        Dim ReadResponse As FFSReadResponse_Type
        Dim LogHeader As New CalibrationHeader_Type
        Dim Index As Short
        Dim boolSuccess As Boolean
        Dim strErrorMessage As String
        Dim BytesRead As UShort
        Dim BytesExpected As UShort

        ReadComand = New FFSReadCommand_Type
        ReadResponse = New FFSReadResponse_Type
        ' Requests 256 bytes from offset 0 of the block, which covers every field decoded below.
        Init_FFSReadCommand(ReadComand, 256US, BlockID, 0)
        ReadResponse.SentPacket = ToBytes_FFSReadCommand(ReadComand, True)    'Add CRC bytes

        'Read data from unit
        boolSuccess = False
        strErrorMessage = ""
        ReadResponse.ReceivedPacket = GetPacket(CommPort, My.Settings.TOMS_FFSRead, My.Settings.TA_FFSRead, My.Settings.PBMS_FFSRead, My.Settings.PAMS_FFSRead, boolSuccess, strErrorMessage, ReadResponse.SentPacket, BytesRead, BytesExpected)

        LogHeader.BlockID = BlockID
        If boolSuccess = True Then
            LogHeader.boolReadSuccessful = True
            ' The parsed BlockData starts at byte 0 of the block, and every offset used below
            ' counts from there.
            ReadResponse = Parse_FFSReadCommand(ReadResponse.SentPacket, ReadResponse.ReceivedPacket, ReadComand.CRC, BytesRead, BytesExpected)

            Index = 0

            LogHeader.DataTypeValue = BitConverter.ToUInt16(ReadResponse.BlockData, 0)
            ' The listed types and the values 0 and 65535 are cast straight across. Any other
            ' value becomes UNKNOWN_TYPE, while DataTypeValue keeps the raw number.
            Select Case LogHeader.DataTypeValue
                Case UShort.MinValue, UInt16.MaxValue, FFSDataType_Type.ACOUSTIC_DATA, FFSDataType_Type.APPLICATION_IMAGE, FFSDataType_Type.CALIBRATION_COEFFICIENTS, FFSDataType_Type.CALIBRATION_POINTS, FFSDataType_Type.CALIBRATION_DATA, _
                     FFSDataType_Type.PRESSURE_DATA, FFSDataType_Type.TEMPERATURE_DATA
                    LogHeader.DataType = CType(LogHeader.DataTypeValue, FFSDataType_Type)
                Case Else
                    LogHeader.DataType = FFSDataType_Type.UNKNOWN_TYPE
            End Select
            LogHeader.Flags = BitConverter.ToUInt16(ReadResponse.BlockData, 2)

            ' Sent is True when the DIRTY bit is clear, Allocated is True when the ALLOCATED bit
            ' is set, and Completed is True when the FINALIZED bit is clear.
            LogHeader.Sent = Not CBool(LogHeader.Flags And FFSFileFlag_Type.DIRTY)
            LogHeader.Allocated = CBool(LogHeader.Flags And FFSFileFlag_Type.ALLOCATED)
            LogHeader.Completed = Not CBool(LogHeader.Flags And FFSFileFlag_Type.FINALIZED)

            ' The data header starts after the type and flag words. Index is advanced by hand only
            ' after the single-byte reads, so the ReadBinary helpers are relied on to move it past
            ' what they read.
            Index = 4S

            ' DataHeader section
            LogHeader.DataHeader.HeaderLength = ReadBinaryUInt16(ReadResponse.BlockData, Index)
            LogHeader.DataHeader.HeaderVersion = ReadResponse.BlockData(Index) : Index += 1S
            LogHeader.DataHeader.CompressionMethod = ReadResponse.BlockData(Index) : Index += 1S
            LogHeader.DataHeader.FirmwareVersion = ReadBinaryUInt32(ReadResponse.BlockData, Index)
            LogHeader.DataHeader.HardwareVersion = ReadBinaryUInt16(ReadResponse.BlockData, Index)
            LogHeader.DataHeader.BatteryVoltage = ReadBinaryUInt16(ReadResponse.BlockData, Index)
            LogHeader.DataHeader.UnitAddress = ReadBinaryUInt64(ReadResponse.BlockData, Index)
            ' The notes field always takes a fixed 100 bytes whatever text it holds, and Trim
            ' drops surrounding spaces.
            LogHeader.DataHeader.Notes = ReadBinaryFixedLengthString(ReadResponse.BlockData, Index, 100S).Trim()
            LogHeader.DataHeader.DataLength = ReadBinaryUInt32(ReadResponse.BlockData, Index)

            LogHeader.StartTime.Value = ReadBinaryUInt32(ReadResponse.BlockData, Index)
            ' Value counts seconds from the epoch given here, added as whole minutes and then the
            ' remaining seconds. 3725 gives 62 minutes plus 5 seconds, so 1:02:05 after the epoch.
            LogHeader.StartTime.DateTime = DateAdd(DateInterval.Minute, (LogHeader.StartTime.Value \ 60), New DateTime(2006, 1, 1))
            LogHeader.StartTime.DateTime = DateAdd(DateInterval.Second, (LogHeader.StartTime.Value Mod 60), LogHeader.StartTime.DateTime)

            ' Same decoding as StartTime, applied to the next stored value.
            LogHeader.EndTime.Value = ReadBinaryUInt32(ReadResponse.BlockData, Index)
            LogHeader.EndTime.DateTime = DateAdd(DateInterval.Minute, (LogHeader.EndTime.Value \ 60), New DateTime(2006, 1, 1))
            LogHeader.EndTime.DateTime = DateAdd(DateInterval.Second, (LogHeader.EndTime.Value Mod 60), LogHeader.EndTime.DateTime)

            ' A DataLength above DeviceBlockSize less 4, or below the header size, gives zero
            ' points instead of a wrong count. Otherwise each 12 bytes past the header is one
            ' point: a DataLength of 1332 gives (1332 - 132) \ 12 = 100 points. Any remainder
            ' under 12 bytes is dropped by the integer division.
            If (LogHeader.DataHeader.DataLength > (My.Settings.DeviceBlockSize - 4US) Or LogHeader.DataHeader.DataLength < cstCalibrationLogHeaderSize) Then
                LogHeader.TotalPoints = 0S
            Else
                LogHeader.TotalPoints = CShort((LogHeader.DataHeader.DataLength - cstCalibrationLogHeaderSize) \ 12)
            End If
        Else
            LogHeader.boolReadSuccessful = False
        End If

        Return LogHeader
    End Function

    ''' <summary>
    ''' Reads a block's data from offset 0, DataLength plus 4 bytes in all, so the result holds the
    ''' type and flag words ahead of the data. It returns whatever was gathered; boolSuccess and
    ''' strErrorMessage tell the caller whether that is complete.
    ''' </summary>
    Friend Function ReadCalibrationLogBlockBytes(ByVal f As Form, ByVal LogHeader As CalibrationHeader_Type, ByRef CommPort As SerialPort, ByVal BlockID As UShort, ByRef boolSuccess As Boolean, ByRef strErrorMessage As String, ByVal boolDisplayProgress As Boolean, ByVal boolDisplayAbortButton As Boolean) As Byte()
        Dim ReadBytes(-1) As Byte
        Dim BytesRead As UShort
        Dim BytesExpected As UShort
        Dim PacketBytesExpected As UShort
        Dim TotalBytesToBeRead As UShort
        Dim TotalBytesRead As UShort
        Dim DataOffset As UShort
        Dim ReadComand As New FFSReadCommand_Type
        Dim ReadResponse As New FFSReadResponse_Type
        Dim boolCommFailure As Boolean
        Dim frmc As dxfrmProgress

        boolCommFailure = False
        TotalBytesRead = 0US
        BytesExpected = 1024US
        DataOffset = 0US

        ' CUShort throws an OverflowException if the sum passes 65535, because every byte counter
        ' here is a UShort.
        TotalBytesToBeRead = CUShort(LogHeader.DataHeader.DataLength + 4UI)

        If (boolDisplayProgress = True) Then
            ' The caller's form is hidden while progress is shown and made visible again after the
            ' loop, whether the read finished or not.
            f.Visible = False
        End If

        ' Created even when no progress is shown, so the single close and dispose after the loop
        ' applies either way.
        frmc = New dxfrmProgress
        If (boolDisplayProgress = True) Then
            If (boolDisplayAbortButton = True) Then frmc.sbtnAbort.Visible = True
            frmc.picWait.Image = My.Resources.booksmall
            frmc.lcProgressMessage.Text = "Reading Calibration Log data..."
            frmc.lcSubMessage.Text = ""

            frmc.pbcShowProgress.Properties.Minimum = 0
            frmc.pbcShowProgress.Properties.Maximum = TotalBytesToBeRead
            frmc.pbcShowProgress.Position = 0

            ' DoEvents before and after showing the form lets it paint before the blocking serial
            ' reads begin.
            Application.DoEvents()
            frmc.Show(f)
            frmc.Refresh()
            Application.DoEvents()
        End If

        Dim timeCalLogDataReadTime As New Stopwatch
        With timeCalLogDataReadTime
            .Reset()
            .Start()
        End With

        boolSuccess = False
        ' Ends when every byte is in, when a packet fails, or on abort. Example: a DataLength of
        ' 2500 gives 2504 bytes, read as 1024, 1024 and 456 bytes at offsets 0, 1024 and 2048.
        Do While ((TotalBytesRead < TotalBytesToBeRead) And Not boolCommFailure)

            If (TotalBytesToBeRead - TotalBytesRead) > 1024US Then
                BytesExpected = 1024US
            Else
                ' The last request is cut to what remains, so the read never runs past DataLength
                ' + 4.
                BytesExpected = CUShort(TotalBytesToBeRead - TotalBytesRead)
            End If

            ' Each request asks for BytesExpected bytes at DataOffset. DataOffset moves forward by
            ' the same amount after every good reply.
            Init_FFSReadCommand(ReadComand, BytesExpected, BlockID, DataOffset)
            ReadResponse.SentPacket = ToBytes_FFSReadCommand(ReadComand, True)    'Add CRC bytes
            'Read data from unit
            ReadResponse.ReceivedPacket = GetPacket(CommPort, My.Settings.TOMS_FFSRead, My.Settings.TA_FFSRead, My.Settings.PBMS_FFSRead, My.Settings.PAMS_FFSRead, boolSuccess, strErrorMessage, ReadResponse.SentPacket, BytesRead, PacketBytesExpected)

            If boolSuccess = True Then
                ReadResponse = Parse_FFSReadCommand(ReadResponse.SentPacket, ReadResponse.ReceivedPacket, ReadComand.CRC, BytesRead, PacketBytesExpected)

                ' The counters advance by the size requested, not by BytesRead. The array grows to
                ' hold exactly the bytes received so far, so its length equals TotalBytesRead
                ' after each good reply.
                TotalBytesRead += BytesExpected
                ReDim Preserve ReadBytes(TotalBytesRead - 1)
                Array.Copy(ReadResponse.BlockData, 0, ReadBytes, DataOffset, BytesExpected)
                DataOffset += BytesExpected


                If (boolDisplayProgress = True) Then
                    frmc.lcProgressMessage.Text = String.Format("Reading Calibration Log data from Block {0:###,##0}... {1:###,##0} of {2:###,##0} bytes read", BlockID, TotalBytesRead, TotalBytesToBeRead)
                    frmc.lcSubMessage.Text = String.Format("Elapsed time: {0:###,##0} second(s)", timeCalLogDataReadTime.ElapsedMilliseconds \ 1000)
                    frmc.pbcShowProgress.Position = TotalBytesRead
                    Application.DoEvents()

                    ' The abort flag is checked only while progress is shown, since the button
                    ' lives on that form. The bytes read so far are still returned.
                    If (frmc.boolAbort = True) Then
                        boolSuccess = False
                        strErrorMessage = "Abort button was pressed before all of Calibration Log Data could be read!"
                        Exit Do
                    End If
                End If
            Else
                ' A failed packet stops the loop. boolSuccess stays False as set by GetPacket, and
                ' its error message is left for the caller.
                boolCommFailure = True
                Continue Do
            End If
        Loop

        With timeCalLogDataReadTime
            .Stop()
        End With
        timeCalLogDataReadTime = Nothing

        ' The progress form is closed and disposed on every exit from the loop, whether it was
        ' shown or not.
        frmc.Close()
        frmc.Dispose()
        GC.Collect()

        If (boolDisplayProgress = True) Then
            f.Visible = True
        End If

        Return ReadBytes
    End Function

#End Region

End Module
