' Reads and validates binary shot files and unpacks them into a ShotFileInfo_type record.
' IsValidFileNRT checks the size bounds, a 16-bit CRC, a fixed tag and a stored length, then hands
' back the file bytes minus the leading 2-byte CRC. ParseFileBytes walks that stripped array, so
' every offset it uses is relative to the byte after the CRC. GetCalliperSpacings chains the two
' to pull out only the calliper points, and IsDiskFileValidNRT repeats the same checks when only a
' yes or no is needed. ParseFileBytes must be given an array that came out of IsValidFileNRT, not
' the raw file bytes.
Option Explicit On
Module modShotFile

    ''' <summary>
    ''' On failed validation this returns an empty array. On success it returns whatever
    ''' CalliperPoints holds after a full parse, which stays unset if the file has no calliper
    ''' section or ParseFileBytes stops at its size checks.
    ''' </summary>
    Friend Function GetCalliperSpacings(strFilePathName As String) As Integer()
        ' Be careful when calling this function - this could be a transmitter time history file, which would break your code
        Dim aShotFileInfo As New modAnalysisInfo.ShotFileInfo_type
        aShotFileInfo.FileName = strFilePathName
        Dim strErrorMessage As String = ""
        ' IsValidFileNRT signals failure with both an empty array and a non-empty message, so both
        ' are tested before parsing.
        Dim aryFileBytes() As Byte = IsValidFileNRT(aShotFileInfo.FileName, strErrorMessage)
        If aryFileBytes IsNot Nothing Then
            If aryFileBytes.Length > 0 And strErrorMessage.Length = 0 Then
                ' True makes ParseFileBytes also unpack the sample data, even though only the
                ' calliper points are used here.
                ParseFileBytes(aryFileBytes, aShotFileInfo, True)
                Return aShotFileInfo.CalliperPoints

            Else
                Return New Integer() {}

            End If

        Else
            Return New Integer() {}

        End If

    End Function

    ''' <summary>
    ''' Fills ShotFile from a CRC-stripped file image. That array starts with the 4-byte tag and the
    ''' 4-byte length, so the save version sits at index 8 and the section table at 10. If the total
    ''' size or any section bound fails its check, the sub returns with ShotFile only partly filled,
    ''' since the save version is already set. Sections of zero length are skipped and keep their
    ''' prior values, except AnalysisInfo, which is given defaults.
    ''' </summary>
    Friend Sub ParseFileBytes(FileBytes() As Byte, ByRef ShotFile As modAnalysisInfo.ShotFileInfo_type, boolParseDataSamples As Boolean)
        ' Index 8 skips the tag and length fields; the CRC was already removed by IsValidFileNRT.
        Dim ByteIndex As UInt32 = 8              ' Buffer index is initialized with the starting offset
        With ShotFile
            .FileSaveVersion = ReadBinaryUInt16(FileBytes, ByteIndex)

            ' The section table starts right after the 2-byte save version (8 + 2 = 10). It holds
            ' six offset/length pairs of UInt32, which is 6 × 2 × 4 = 48 bytes.
            Dim uintFileDataOffset As UInt32 = 10
            Dim uintFileDataLength As UInt32 = 48
            ByteIndex = uintFileDataOffset

            'Parse shotfile header
            Dim uintFileDeviceInfoOffset As UInt32 = ReadBinaryUInt32(FileBytes, ByteIndex)
            Dim uintFileDeviceInfoLength As UInt32 = ReadBinaryUInt32(FileBytes, ByteIndex)

            ' Each section is described by an offset followed by a length, and the same ByteIndex
            ' is passed to every read so they take the table's fields in this fixed order.
            Dim uintFileCoeffArrayOffset As UInt32 = ReadBinaryUInt32(FileBytes, ByteIndex)
            Dim uintFileCoeffArrayLength As UInt32 = ReadBinaryUInt32(FileBytes, ByteIndex)

            Dim uintFileShotHeaderOffset As UInt32 = ReadBinaryUInt32(FileBytes, ByteIndex)
            Dim uintFileShotHeaderLength As UInt32 = ReadBinaryUInt32(FileBytes, ByteIndex)

            Dim uintFileShotDataOffset As UInt32 = ReadBinaryUInt32(FileBytes, ByteIndex)
            Dim uintFileShotDataLength As UInt32 = ReadBinaryUInt32(FileBytes, ByteIndex)

            Dim uintFileAnalysisInfoOffset As UInt32 = ReadBinaryUInt32(FileBytes, ByteIndex)
            Dim uintFileAnalysisInfoLength As UInt32 = ReadBinaryUInt32(FileBytes, ByteIndex)

            Dim uintFileCalliperOffset As UInt32 = ReadBinaryUInt32(FileBytes, ByteIndex)
            ' The table ends at index 58 (10 + 48). The size check that follows requires the array
            ' to be exactly 58 plus the six section lengths, summed as Long so large UInt32 values
            ' cannot wrap. For example, sections of 100, 200, 64, 4000, 300 and 40 bytes need a
            ' 4762-byte array, which is a 4764-byte file on disk once the CRC is counted.
            Dim uintFileCalliperLength As UInt32 = ReadBinaryUInt32(FileBytes, ByteIndex)

            ' do a sanity check on the input byte array size

            If FileBytes.LongLength <> CLng(uintFileDataOffset) + CLng(uintFileDataLength) + CLng(uintFileDeviceInfoLength) + CLng(uintFileCoeffArrayLength) + CLng(uintFileShotHeaderLength) + CLng(uintFileShotDataLength) + CLng(uintFileAnalysisInfoLength) + CLng(uintFileCalliperLength) Then Exit Sub

            ' each section has to lie inside the byte array
            If Not SectionFits(FileBytes, uintFileDeviceInfoOffset, uintFileDeviceInfoLength) OrElse
               Not SectionFits(FileBytes, uintFileCoeffArrayOffset, uintFileCoeffArrayLength) OrElse
               Not SectionFits(FileBytes, uintFileShotHeaderOffset, uintFileShotHeaderLength) OrElse
               Not SectionFits(FileBytes, uintFileShotDataOffset, uintFileShotDataLength) OrElse
               Not SectionFits(FileBytes, uintFileAnalysisInfoOffset, uintFileAnalysisInfoLength) OrElse
               Not SectionFits(FileBytes, uintFileCalliperOffset, uintFileCalliperLength) Then Exit Sub

            ' Gather the Device Info tokens
            If uintFileDeviceInfoLength > 0 Then
                ' ReDim takes the upper bound, hence length − 1. The raw section bytes are kept on
                ' the record alongside the parsed result.
                ReDim .DeviceInfoBytes(uintFileDeviceInfoLength - 1)
                Array.Copy(FileBytes, uintFileDeviceInfoOffset, .DeviceInfoBytes, 0, uintFileDeviceInfoLength)
                .DeviceInfo = ParsePersonalizationInfo(.DeviceInfoBytes)
            End If

            ' The coefficients parsed here feed the pressure and temperature conversions at the
            ' end of this sub.
            If uintFileCoeffArrayLength > 0 Then
                ReDim .CoefficientsBytes(uintFileCoeffArrayLength - 1)
                Array.Copy(FileBytes, uintFileCoeffArrayOffset, .CoefficientsBytes, 0, uintFileCoeffArrayLength)
                .Coefficients = ParseCoefficients(.CoefficientsBytes)
            End If

            ' Gather the shot time waveform headers. These values are used frequently.
            If uintFileShotHeaderLength > 0 Then
                ReDim .ShotHeaderBytes(uintFileShotHeaderLength - 1)
                Array.Copy(FileBytes, uintFileShotHeaderOffset, .ShotHeaderBytes, 0, uintFileShotHeaderLength)
                ' Later steps read ShotHeader: the sample parse needs it and the gauge conversions
                ' use its ADC fields.
                .ShotHeader = ParseShotHeaderBytes(.ShotHeaderBytes)
            End If

            If boolParseDataSamples Then
                ReDim .JustShotDataBytes(uintFileShotDataLength - 1)
                Array.Copy(FileBytes, uintFileShotDataOffset, .JustShotDataBytes, 0, uintFileShotDataLength)
                ' ParseAcousticShotData receives the header parsed just above, so this step has to
                ' come after the header section.
                .DataSamples = ParseAcousticShotData(.ShotHeader, .JustShotDataBytes)
            End If

            If uintFileAnalysisInfoLength > 0 Then
                ReDim .AnalysisInfoBytes(uintFileAnalysisInfoLength - 1)
                Array.Copy(FileBytes, uintFileAnalysisInfoOffset, .AnalysisInfoBytes, 0, uintFileAnalysisInfoLength)
                ' FileSaveVersion, read before the size checks, is handed on to ParseAnalysisInfo
                ' together with the section bytes.
                .AnalysisInfo = modAnalysisInfo.ParseAnalysisInfo(.AnalysisInfoBytes, .FileSaveVersion)
            Else
                ' A file with no analysis section still gets an initialized AnalysisInfo, so later
                ' code such as the pressure writer can set fields on it.
                .AnalysisInfo = modAnalysisInfo.InitializeAnalysisInfo()
            End If

            If uintFileCalliperLength > 0 Then
                ReDim .CalliperPointsBytes(uintFileCalliperLength - 1)
                Array.Copy(FileBytes, uintFileCalliperOffset, .CalliperPointsBytes, 0, uintFileCalliperLength)
                ' Each calliper point is a 4-byte Int32, so a 40-byte section gives 10 points.
                ' Trailing bytes are ignored, so a 42-byte section also gives 10 points.
                Dim intCalliperCount As Integer = uintFileCalliperLength \ 4
                ' A section of 1 to 3 bytes yields zero points and leaves CalliperPoints as it
                ' was.
                If intCalliperCount >= 1 Then
                    ReDim .CalliperPoints(intCalliperCount - 1)
                    Dim uint16Addr As New UInt16
                    ' The cursor is relative to the copied calliper bytes, so it starts at 0
                    ' rather than at the section offset.
                    uint16Addr = 0

                    For intCalliperIndex As Integer = 0 To intCalliperCount - 1
                        .CalliperPoints(intCalliperIndex) = ReadBinaryInt32(.CalliperPointsBytes, uint16Addr)
                    Next

                End If

            End If

            ' Pressure takes both the pressure and temperature ADC readings from the header, while
            ' temperature takes only its own. Both run even when the header or coefficient section
            ' was empty, using whatever those fields already held.
            .Pressure = CalculateGaugePressure(.ShotHeader.ADCPressure, .ShotHeader.ADCTemperature, .Coefficients)
            .Temperature = CalculateGaugeTemperature(.ShotHeader.ADCTemperature, .Coefficients)

        End With
    End Sub

    ''' <summary>
    ''' Offset and length are widened to Long before adding, so a sum beyond UInt32 range is
    ''' compared rather than wrapped. For example, offset 4294967295 with length 2 fails here
    ''' instead of wrapping to 1.
    ''' </summary>
    Private Function SectionFits(FileBytes() As Byte, uintOffset As UInt32, uintLength As UInt32) As Boolean
        Return CLng(uintOffset) + CLng(uintLength) <= FileBytes.LongLength
    End Function

    ''' <summary>
    ''' Returns the file bytes without the first two, which hold the stored CRC, ready for
    ''' ParseFileBytes. Every failure returns an empty array and sets strErrorMessage. Accepted file
    ''' sizes are 1024 to 102400 bytes inclusive.
    ''' </summary>
    Friend Function IsValidFileNRT(strFilePathNameNRT As String, ByRef strErrorMessage As String) As Byte()
        Dim aryFileBytesNRT() As Byte = {}
        If My.Computer.FileSystem.FileExists(strFilePathNameNRT) = False Then
            strErrorMessage = "File does not exist!"
            Return aryFileBytesNRT
        End If
        If My.Computer.FileSystem.GetFileInfo(strFilePathNameNRT).Length < 1024 Then
            strErrorMessage = "The file is too small to be a valid file!"
            Return aryFileBytesNRT
        End If

        If My.Computer.FileSystem.GetFileInfo(strFilePathNameNRT).Length > 102400 Then
            strErrorMessage = "The file is too big to be a valid file!"
            Return aryFileBytesNRT
        End If

        Try
            aryFileBytesNRT = IO.File.ReadAllBytes(strFilePathNameNRT)

        Catch ex As Exception
            strErrorMessage = "Error occurred while trying to access file!" & vbCrLf & vbCrLf & Err.Description
            aryFileBytesNRT = {}
            Return aryFileBytesNRT

        End Try
        'CRC = 2 bytes
        'ID = 4 bytes
        'FILE LENGTH = 4 bytes
        Dim uint16Addr As New UInt16
        ' Header fields are read from the full array, so these offsets include the CRC: the CRC is
        ' at 0, the tag at 2 and the length at 6.
        uint16Addr = 0
        'compute the CRC
        Dim uint16SavedCRC As UInt16 = ReadBinaryUInt16(aryFileBytesNRT, uint16Addr)
        Dim uintFileTag As Integer = ReadBinaryInt32(aryFileBytesNRT, uint16Addr)
        Dim uintFileLength As UInt32 = ReadBinaryUInt32(aryFileBytesNRT, uint16Addr)
        Dim uint16ComputedCRC2 As UInt16 = ReadBinaryUInt16(aryFileBytesNRT, uint16Addr)
        Dim aryFileBytesNoCRC(-1) As Byte
        ReDim aryFileBytesNoCRC(aryFileBytesNRT.Length - 2 - 1)
        ' Copies everything after the 2-byte CRC; a 4764-byte file gives 4762 bytes. The CRC is
        ' computed over exactly this range, and this same array is what the function returns on
        ' success.
        Array.Copy(aryFileBytesNRT, 2, aryFileBytesNoCRC, 0, aryFileBytesNRT.Length - 2)

        If uint16SavedCRC <> clsCRC.CalcCRC(aryFileBytesNoCRC, aryFileBytesNoCRC.Length) Then
            strErrorMessage = "File data failed CRC validation!" & vbCrLf & vbCrLf & Err.Description
            aryFileBytesNRT = {}
            Return aryFileBytesNRT
        End If

        ' The tag is read as a signed Int32 and must equal this fixed value exactly.
        If uintFileTag <> &H55AA6CF Then
            strErrorMessage = "Magic number did not match!" & vbCrLf & vbCrLf & Err.Description
            aryFileBytesNRT = {}
            Return aryFileBytesNRT
        End If

        ' The stored length counts the whole file, CRC included, so it is compared to the on-disk
        ' size rather than to the stripped array.
        If uintFileLength <> My.Computer.FileSystem.GetFileInfo(strFilePathNameNRT).Length Then
            strErrorMessage = "File size did not match contents!" & vbCrLf & vbCrLf & Err.Description
            aryFileBytesNRT = {}
            Return aryFileBytesNRT
        End If
        ' The stripped array is returned, not aryFileBytesNRT, so ParseFileBytes sees the tag at
        ' index 0.
        Return aryFileBytesNoCRC

    End Function

    ''' <summary>
    ''' Runs the same checks as IsValidFileNRT, in the same order and with the same messages, but
    ''' discards the bytes and reports only pass or fail. Every False return comes with
    ''' strErrorMessage set.
    ''' </summary>
    Friend Function IsDiskFileValidNRT(strFilePathNameNRT As String, ByRef strErrorMessage As String) As Boolean
        If My.Computer.FileSystem.FileExists(strFilePathNameNRT) = False Then
            strErrorMessage = "File does not exist!"
            Return False
        End If

        If My.Computer.FileSystem.GetFileInfo(strFilePathNameNRT).Length < 1024 Then
            strErrorMessage = "The file is too small to be a valid file!"
            Return False
        End If

        If My.Computer.FileSystem.GetFileInfo(strFilePathNameNRT).Length > 102400 Then
            strErrorMessage = "The file is too big to be a valid file!"
            Return False
        End If
        Dim aryFileBytesNRT() As Byte = {}
        Try
            aryFileBytesNRT = IO.File.ReadAllBytes(strFilePathNameNRT)
        Catch ex As Exception
            strErrorMessage = "Error occurred while trying to access file!" & vbCrLf & vbCrLf & Err.Description
            Return False
        End Try
        'CRC = 2 bytes
        'ID = 4 bytes
        'FILE LENGTH = 4 bytes
        Dim uint16Addr As New UInt16
        uint16Addr = 0
        'compute the CRC
        Dim uint16SavedCRC As UInt16 = ReadBinaryUInt16(aryFileBytesNRT, uint16Addr)
        Dim uintFileTag As Integer = ReadBinaryInt32(aryFileBytesNRT, uint16Addr)
        Dim uintFileLength As UInt32 = ReadBinaryUInt32(aryFileBytesNRT, uint16Addr)
        Dim uint16ComputedCRC2 As UInt16 = ReadBinaryUInt16(aryFileBytesNRT, uint16Addr)
        Dim aryFileBytesNoCRC(-1) As Byte
        ReDim aryFileBytesNoCRC(aryFileBytesNRT.Length - 2 - 1)
        Array.Copy(aryFileBytesNRT, 2, aryFileBytesNoCRC, 0, aryFileBytesNRT.Length - 2)
        If uint16SavedCRC <> clsCRC.CalcCRC(aryFileBytesNoCRC, aryFileBytesNoCRC.Length) Then
            strErrorMessage = "File data failed CRC validation!" & vbCrLf & vbCrLf & Err.Description
            Return False
        End If

        If uintFileTag <> &H55AA6CF Then
            strErrorMessage = "Magic number did not match!" & vbCrLf & vbCrLf & Err.Description
            Return False
        End If

        If uintFileLength <> My.Computer.FileSystem.GetFileInfo(strFilePathNameNRT).Length Then
            strErrorMessage = "File size did not match contents!" & vbCrLf & vbCrLf & Err.Description
            Return False
        End If
        Return True

    End Function

End Module
