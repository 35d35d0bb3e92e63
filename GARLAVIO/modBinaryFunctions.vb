' Reads primitive values out of byte packets through a shared UInt16 cursor, and builds the NRT
' binary save file from device, calibration, shot, optional analysis and calliper sections. The
' numeric and byte-array readers decode at the cursor, fall back to zero, False or a zero-filled
' array when the read fails, and advance the cursor by the field width either way, so a caller can
' chain reads field by field. CreateBinaryFileBytesNRT calls the MakeBytes builders first, because
' the section lengths they return fix every offset in its 48-byte section table. The finished file
' is prefixed with a 16-bit CRC over everything after it.
Option Explicit On
Option Infer Off
Imports System.Text

Module modBinaryFunctions
    ''' <summary>
    ''' Written as the first 4 bytes after the CRC, ahead of the total length and the save version.
    ''' </summary>
    Friend Const cstBinaryFileMagicNumberNRT As Integer = &H55AA6CF
    ''' <summary>
    ''' Stored as 2 bytes at offset 8 after the CRC, directly after the magic number and the 4-byte
    ''' total file length.
    ''' </summary>
    Friend Const cstBinaryFileSaveVersionNRT As UInt16 = 4
    '****************************************************************************************************************************
    Friend Function ReadBinaryByteArray(ByVal Packet() As Byte, ByRef ArrayIndex As UInt16, ByVal ByteArrayLength As UInt16) As Byte()
        ' Copies ByteArrayLength bytes starting at ArrayIndex. If the packet is too short, the
        ' copy fails silently and a zero-filled array of the requested length is returned, so a
        ' short packet looks the same as real zero bytes. Because the cursor is a UInt16, every
        ' reader here can only address the first 65,535 bytes of a packet.
        Dim RetVal(0 To ByteArrayLength - 1) As Byte
        Try
            Array.Copy(Packet, ArrayIndex, RetVal, 0, ByteArrayLength)
        Catch
        End Try

        ' The cursor moves by the requested length even after a failed copy, so the following
        ' fields are still read at their expected offsets.
        ArrayIndex += ByteArrayLength
        Return RetVal
    End Function

    Friend Function ReadBinaryFixedLengthString(ByVal Packet() As Byte, ByRef ArrayIndex As UInt16, ByVal StringLength As UInt16) As String
        Dim RetVal As String = " ".PadRight(StringLength)
        Try
            RetVal = System.Text.ASCIIEncoding.ASCII.GetString(Packet, ArrayIndex, StringLength)
        Catch
        End Try
        Dim sb As New StringBuilder(StringLength)
        Dim i As UInt16
        ' Each byte becomes one character. Printable ASCII 32 to 126 is kept, and so are LF (10),
        ' CR (13) and backspace (8); any other byte becomes a space. For example, bytes 72, 0, 105
        ' give "H i". This loop sits outside the Try, so a packet shorter than ArrayIndex +
        ' StringLength raises an exception here instead of returning a default.
        For i = 0 To CType(StringLength - 1, UInt16)
            If (Packet(ArrayIndex + i) <> 10) And (Packet(ArrayIndex + i) <> 13) And (Packet(ArrayIndex + i) <> 8) And (Packet(ArrayIndex + i) < 32 Or Packet(ArrayIndex + i) > 126) Then
                sb.Append(" ")
            Else
                sb.Append(Chr(Packet(ArrayIndex + i)))
            End If
        Next

        ' The cursor moves by the full slot width whatever characters were found, because
        ' fixed-length strings occupy their whole slot in the packet.
        ArrayIndex += StringLength
        RetVal = sb.ToString
        Return RetVal
    End Function

    Friend Function ReadBinarySingle(ByVal Packet() As Byte, ByRef ArrayIndex As UInt16) As Single
        ' Reads 4 bytes at the cursor in BitConverter's machine byte order. A read past the end of
        ' the packet yields 0 instead of an exception.
        Dim RetVal As Single
        Try
            RetVal = BitConverter.ToSingle(Packet, ArrayIndex)
        Catch
            RetVal = 0
        End Try

        ' The cursor advances by the 4-byte width of a Single even when the read failed, keeping
        ' later fields aligned.
        ArrayIndex += 4
        Return RetVal
    End Function

    Friend Function ReadBinaryDouble(ByVal Packet() As Byte, ByRef ArrayIndex As UInt16) As Double
        Dim RetVal As Double
        Try
            ' Needs 8 bytes from ArrayIndex onward; fewer remaining bytes fall through to the 0
            ' default.
            RetVal = BitConverter.ToDouble(Packet, ArrayIndex)
        Catch
            RetVal = 0
        End Try

        ArrayIndex += 8
        Return RetVal
    End Function

    Friend Function ReadBinaryBoolean(ByVal Packet() As Byte, ByRef ArrayIndex As UInt16) As Boolean
        Dim RetVal As Boolean
        Try
            ' Only the single byte at the cursor is examined; any nonzero value reads as True.
            RetVal = BitConverter.ToBoolean(Packet, ArrayIndex)
        Catch
            RetVal = False
        End Try

        ArrayIndex += 1
        Return RetVal
    End Function

    Friend Function ReadBinaryInt16(ByVal Packet() As Byte, ByRef ArrayIndex As UInt16) As Short
        Dim RetVal As Short
        Try
            ' A signed 16-bit read; for example, bytes FF FF give -1 in little-endian order.
            RetVal = BitConverter.ToInt16(Packet, ArrayIndex)
        Catch
            RetVal = 0
        End Try

        ' Each reader's advance equals the byte width of its type: 2 here, 4 for Int32 and UInt32,
        ' 8 for Int64 and UInt64.
        ArrayIndex += 2
        Return RetVal
    End Function

    Friend Function ReadBinaryInt32(ByVal Packet() As Byte, ByRef ArrayIndex As UInt16) As Integer
        Dim RetVal As Integer
        Try
            RetVal = BitConverter.ToInt32(Packet, ArrayIndex)
        Catch
            RetVal = 0
        End Try

        ArrayIndex += 4
        Return RetVal
    End Function

    Friend Function ReadBinaryInt64(ByVal Packet() As Byte, ByRef ArrayIndex As UInt16) As Int64
        Dim RetVal As Int64
        Try
            RetVal = BitConverter.ToInt64(Packet, ArrayIndex)
        Catch
            RetVal = 0
        End Try

        ArrayIndex += 8
        Return RetVal
    End Function

    Friend Function ReadBinaryUInt16(ByVal Packet() As Byte, ByRef ArrayIndex As UInt16) As UInt16
        Dim RetVal As UInt16
        Try
            ' Same two bytes as ReadBinaryInt16 but unsigned, so FF FF reads as 65535.
            RetVal = BitConverter.ToUInt16(Packet, ArrayIndex)
        Catch
            RetVal = 0
        End Try

        ArrayIndex += 2
        Return RetVal
    End Function
    Friend Function ReadBinaryUInt32(ByVal Packet() As Byte, ByRef ArrayIndex As UInt16) As UInt32
        Dim RetVal As UInt32
        Try
            ' Falls back to 0 on a short packet, like the other numeric readers.
            RetVal = BitConverter.ToUInt32(Packet, ArrayIndex)
        Catch
            RetVal = 0
        End Try

        ArrayIndex += 4
        Return RetVal
    End Function
    Friend Function ReadBinaryUInt64(ByVal Packet() As Byte, ByRef ArrayIndex As UInt16) As UInt64
        Dim RetVal As UInt64
        Try
            ' An 8-byte unsigned read; the cursor below moves by 8 even on failure.
            RetVal = BitConverter.ToUInt64(Packet, ArrayIndex)
        Catch ex As Exception
            RetVal = 0
        End Try

        ArrayIndex += 8
        Return RetVal
    End Function
    '****************************************************************************************************************************
    Friend Function CreateBinaryFileBytesNRT(DeviceInfo As modDevicePersonalization.DevicePersonalization_Type, ByVal Coefficients As modCoefficients.CalibrationCoeffients_Type, ByVal ShotHeader As modAcousticShot.ShotHeader_Type, ByVal JustShotDataBytes() As Byte, ByVal SampleValues() As Integer, ByVal boolSaveAnalysisInfo As Boolean, ByVal AnalysisInfo As modAnalysisInfo.AnalysisInfo_Type, ByVal boolSaveCalliperPoints As Boolean, ByVal CalliperPoints() As Integer) As Byte()
        Dim RetVal() As Byte = {}
        Dim index As UInt16 = 0
        ' The 10-byte prefix is the 4-byte magic number, the 4-byte total file length and the
        ' 2-byte save version.
        Dim FileMagicNumberLength As UInt32 = 10
        ' The table holds six pairs of a 4-byte offset and a 4-byte length, one pair per section,
        ' in the order the sections are laid out.
        Dim FileHeaderLength As UInt32 = 48
        ' Offsets count from the first byte after the 2-byte CRC. The first section therefore
        ' starts at 10 + 48 = 58 within BinaryFileSaveBytes, which is position 60 in the returned
        ' file.
        Dim OffsetToDevicePersonalizationInfo As UInt32 = FileMagicNumberLength + FileHeaderLength
        ' Every section is built before the table is filled, because each offset is the previous
        ' offset plus the previous section's actual byte length.
        Dim DevicePersonalizationInfoBytes As Byte() = MakeBytes_DevicePersonalizationInfo(DeviceInfo)
        Dim DevicePersonalizationInfoLength As UInt32 = DevicePersonalizationInfoBytes.Length
        Dim OffsetToCoefficients As UInt32 = OffsetToDevicePersonalizationInfo + DevicePersonalizationInfoLength
        Dim CoefficientBytes As Byte() = MakeBytes_CalibrationCoefficients(Coefficients)
        Dim CoefficientsLength As UInt32 = CoefficientBytes.Length
        Dim OffsetToShotHeader As UInt32 = OffsetToCoefficients + CoefficientsLength
        Dim ShotHeaderBytesArray As Byte() = MakeBytes_ShotHeader(ShotHeader)
        Dim ShotHeaderLength As UInt32 = ShotHeaderBytesArray.Length
        Dim OffsetToShotDataBytes As UInt32 = OffsetToShotHeader + ShotHeaderLength
        Dim ShotDataBytesLength As UInt32 = JustShotDataBytes.Length
        Dim OffsetToAnalysisInfoBytes As UInt32 = OffsetToShotDataBytes + ShotDataBytesLength
        Dim AnalysisInfoBytesLength As UInt32 = 0
        Dim AnalysisInfoBytes As Byte() = {}
        ' When analysis info is not saved, its length stays 0. Its offset then equals the calliper
        ' offset and the section takes no space.
        If boolSaveAnalysisInfo Then
            AnalysisInfoBytes = modAnalysisInfo.MakeBytes_AnalysisInfo(AnalysisInfo)
            AnalysisInfoBytesLength = AnalysisInfoBytes.Length
        End If
        Dim OffsetToCalliperPointsBytes As UInt32 = OffsetToAnalysisInfoBytes + AnalysisInfoBytesLength
        Dim CalliperPointsLength As UInt32 = 0
        Dim CalliperPointBytes As Byte() = {}
        ' Each calliper point is written as a 4-byte Integer in BitConverter order, so 10 points
        ' give a 40-byte section.
        If ((Not CalliperPoints Is Nothing) AndAlso CalliperPoints.Length > 0) Then
            ' The calliper length comes from the array alone. boolSaveCalliperPoints only decides,
            ' at the copy below, whether those bytes are filled; if it is False the reserved space
            ' is recorded in the table but stays zero.
            CalliperPointsLength = CalliperPoints.Length * 4
            ReDim CalliperPointBytes(0 To CalliperPointsLength - 1)
            For i As Integer = 0 To CalliperPoints.Length - 1
                BitConverter.GetBytes(CalliperPoints(i)).CopyTo(CalliperPointBytes, i * 4)
            Next
        End If
        Dim FileHeaderBytes(0 To FileHeaderLength - 1) As Byte
        ' ui16 steps by 8 per section, so the pairs land at 0, 8, 16, 24, 32 and 40 within the
        ' table.
        Dim ui16 As UInt16 = 0
        BitConverter.GetBytes(OffsetToDevicePersonalizationInfo).CopyTo(FileHeaderBytes, ui16)                                          'Offset to Device Personalization Info
        BitConverter.GetBytes(DevicePersonalizationInfoLength).CopyTo(FileHeaderBytes, ui16 + 4)                                        'Length of Device Personalization Info
        ui16 += 8
        BitConverter.GetBytes(OffsetToCoefficients).CopyTo(FileHeaderBytes, ui16)                                                       'Offset to Coefficients
        BitConverter.GetBytes(CoefficientsLength).CopyTo(FileHeaderBytes, ui16 + 4)                                                     'Coefficients Length
        ui16 += 8
        BitConverter.GetBytes(OffsetToShotHeader).CopyTo(FileHeaderBytes, ui16)                                                         'Offset to Shot Header
        BitConverter.GetBytes(ShotHeaderLength).CopyTo(FileHeaderBytes, ui16 + 4)                                                       'Shot Header Length
        ui16 += 8
        BitConverter.GetBytes(OffsetToShotDataBytes).CopyTo(FileHeaderBytes, ui16)                                                      'Offset to Shot Data
        BitConverter.GetBytes(ShotDataBytesLength).CopyTo(FileHeaderBytes, ui16 + 4)                                                    'Shot Data Length
        ui16 += 8
        BitConverter.GetBytes(OffsetToAnalysisInfoBytes).CopyTo(FileHeaderBytes, ui16)                                                  'Offset to Analysis Info
        BitConverter.GetBytes(AnalysisInfoBytesLength).CopyTo(FileHeaderBytes, ui16 + 4)                                                'Analysis Info Length
        ui16 += 8
        BitConverter.GetBytes(OffsetToCalliperPointsBytes).CopyTo(FileHeaderBytes, ui16)                                                'Offset to Calliper Points
        BitConverter.GetBytes(CalliperPointsLength).CopyTo(FileHeaderBytes, ui16 + 4)                                                  'Calliper Points Length
        'End of File Header Block
        Dim BinaryFileLength As UInt32 = 2 + FileMagicNumberLength + FileHeaderLength + DevicePersonalizationInfoLength + CoefficientsLength + ShotHeaderLength + ShotDataBytesLength + AnalysisInfoBytesLength + CalliperPointsLength
        ' BinaryFileLength counts the 2 CRC bytes. The upper bound BinaryFileLength - 3 gives this
        ' buffer BinaryFileLength - 2 bytes, which is everything after the CRC. For example,
        ' sections of 2428, 286, 212, 1000, 0 and 40 bytes give offsets 58, 2486, 2772, 2984, 3984
        ' and 3984. BinaryFileLength is then 4026, and this 4024-byte buffer ends exactly where
        ' the calliper section ends.
        Dim BinaryFileSaveBytes(0 To BinaryFileLength - 1 - 1 - 1) As Byte
        ui16 = 0
        BitConverter.GetBytes(cstBinaryFileMagicNumberNRT).CopyTo(BinaryFileSaveBytes, ui16)                                                            'First 4 bytes are the identification number for this file
        ' The length written at offset 4 is the full file size including the CRC, not the size of
        ' this buffer.
        BitConverter.GetBytes(BinaryFileLength).CopyTo(BinaryFileSaveBytes, ui16 + 4)
        BitConverter.GetBytes(cstBinaryFileSaveVersionNRT).CopyTo(BinaryFileSaveBytes, ui16 + 4 + 4)
        ' The table sits right after the 10-byte prefix, at offsets 10 to 57.
        System.Array.Copy(FileHeaderBytes, 0, BinaryFileSaveBytes, FileMagicNumberLength, FileHeaderLength)
        System.Array.Copy(DevicePersonalizationInfoBytes, 0, BinaryFileSaveBytes, OffsetToDevicePersonalizationInfo, DevicePersonalizationInfoLength)
        System.Array.Copy(CoefficientBytes, 0, BinaryFileSaveBytes, OffsetToCoefficients, CoefficientsLength)
        System.Array.Copy(ShotHeaderBytesArray, 0, BinaryFileSaveBytes, OffsetToShotHeader, ShotHeaderLength)
        System.Array.Copy(JustShotDataBytes, 0, BinaryFileSaveBytes, OffsetToShotDataBytes, ShotDataBytesLength)
        ' Optional sections are copied only when requested; otherwise their ranges keep the zeros
        ' of the newly allocated array.
        If (boolSaveAnalysisInfo) Then
            System.Array.Copy(AnalysisInfoBytes, 0, BinaryFileSaveBytes, OffsetToAnalysisInfoBytes, AnalysisInfoBytesLength)
        End If
        If (boolSaveCalliperPoints) Then
            System.Array.Copy(CalliperPointBytes, 0, BinaryFileSaveBytes, OffsetToCalliperPointsBytes, CalliperPointsLength)
        End If
        Dim crc As UInt16
        ' The CRC covers every byte after the CRC itself. Any change to the layout or contents
        ' must therefore happen before this call, or the stored CRC will not match.
        crc = clsCRC.CalcCRC(BinaryFileSaveBytes, BinaryFileSaveBytes.Length)
        ReDim RetVal(0 To BinaryFileLength - 1)
        ' The 16-bit CRC takes bytes 0 and 1 in BitConverter byte order, and the body is shifted
        ' by 2 behind it.
        BitConverter.GetBytes(crc).CopyTo(RetVal, 0)
        Array.Copy(BinaryFileSaveBytes, 0, RetVal, 2, BinaryFileSaveBytes.Length)

        Return RetVal
    End Function

    Friend Function MakeBytes_DevicePersonalizationInfo(ByVal DeviceInfo As modDevicePersonalization.DevicePersonalization_Type) As Byte()
        ' The fixed part is 252 bytes (2 + 116 + 4 + 128 + 2), plus 128 bytes per
        ' TotalDiscreteElements. Seventeen 128-byte label/value blocks follow and end at 2428, so
        ' TotalDiscreteElements must be at least 17 for them to fit. With 17 the packet is exactly
        ' 2428 bytes; extra elements leave zero-filled blocks at the end.
        Dim DeviceInfoPacketLength As UInt32 = CUShort(2 + 116 + 4 + 128 + 2) + CUShort(128) * DeviceInfo.TotalDiscreteElements
        Dim RetVal As Byte() = New Byte((DeviceInfoPacketLength) - 1) {}
        Dim LastIndex As UInt16 = 0
        BitConverter.GetBytes(DeviceInfo.InfoSaveVersion).CopyTo(RetVal, LastIndex)                                                             '[2] Version
        ' PadRight only lengthens a string, never cuts it. A description whose UTF-8 encoding
        ' exceeds 116 bytes would run into the next field or fail the copy at the end of the
        ' buffer. The same width limit applies to every padded field in this function.
        Encoding.UTF8.GetBytes(DeviceInfo.DeviceDescription.PadRight(116, " ")).CopyTo(RetVal, LastIndex + 2)                                  '[116] Device Name
        BitConverter.GetBytes(DeviceInfo.PurchaseLeaseDateValue).CopyTo(RetVal, LastIndex + 2 + 116)                                           '[4] Purchase/Lease Date
        Encoding.UTF8.GetBytes(DeviceInfo.DeviceNotes.PadRight(128, " ")).CopyTo(RetVal, LastIndex + 2 + 116 + 4)                               '[128] Notes
        BitConverter.GetBytes(DeviceInfo.TotalDiscreteElements).CopyTo(RetVal, LastIndex + 2 + 116 + 4 + 128)                                  '[2] TotalDiscreteElements
        ' From here on, each block is a 28-byte space-padded label followed by a 100-byte
        ' space-padded value, so each step adds 128.
        LastIndex = 2 + 116 + 4 + 128 + 2 '252
        Encoding.UTF8.GetBytes("COMPANY NAME".PadRight(28, " ")).CopyTo(RetVal, LastIndex)                                               '[28] "COMPANY_NAME"
        Encoding.UTF8.GetBytes(DeviceInfo.CompanyName.PadRight(100, " ")).CopyTo(RetVal, LastIndex + 28)                                   '[100] CompanyName
        LastIndex += 128 '380
        Encoding.UTF8.GetBytes("ADDRESS LINE 1".PadRight(28, " ")).CopyTo(RetVal, LastIndex)                                               '[28] "ADDRESS_LINE_1"
        Encoding.UTF8.GetBytes(DeviceInfo.AddressLine1.PadRight(100, " ")).CopyTo(RetVal, LastIndex + 28)                                   '[100] CompanyAddressLine1
        LastIndex += 128 '508
        Encoding.UTF8.GetBytes("ADDRESS LINE 2".PadRight(28, " ")).CopyTo(RetVal, LastIndex)                                                '[28] "ADDRESS_LINE_2"
        Encoding.UTF8.GetBytes(DeviceInfo.AddressLine2.PadRight(100, " ")).CopyTo(RetVal, LastIndex + 28)                                    '[100] CompanyAddressLine2
        LastIndex += 128 '636
        Encoding.UTF8.GetBytes("CITY".PadRight(28, " ")).CopyTo(RetVal, LastIndex)                                                        '[28] "CITY"
        Encoding.UTF8.GetBytes(DeviceInfo.City.PadRight(100, " ")).CopyTo(RetVal, LastIndex + 28)                                         '[100] CompanyCity
        LastIndex += 128 '764
        Encoding.UTF8.GetBytes("PROVINCE/STATE".PadRight(28, " ")).CopyTo(RetVal, LastIndex)                                               '[28] "PROVINCE/STATE"
        Encoding.UTF8.GetBytes(DeviceInfo.ProvinceState.PadRight(100, " ")).CopyTo(RetVal, LastIndex + 28)                                 '[100] CompanyProvinceState
        LastIndex += 128 '892
        Encoding.UTF8.GetBytes("COUNTRY".PadRight(28, " ")).CopyTo(RetVal, LastIndex)                                                  '[28] "COUNTRY"
        Encoding.UTF8.GetBytes(DeviceInfo.Country.PadRight(100, " ")).CopyTo(RetVal, LastIndex + 28)                                      '[100] CompanyCountry
        LastIndex += 128 '1020
        Encoding.UTF8.GetBytes("POSTAL/ZIP CODE".PadRight(28, " ")).CopyTo(RetVal, LastIndex)                                              '[28] "POSTAL/ZIP CODE"
        Encoding.UTF8.GetBytes(DeviceInfo.PostalZipCode.PadRight(100, " ")).CopyTo(RetVal, LastIndex + 28)                                '[100] CompanyPostalZipCode
        LastIndex += 128 '1148
        Encoding.UTF8.GetBytes("COMPANY TELEPHONE NUMBER(S)".PadRight(28, " ")).CopyTo(RetVal, LastIndex)                                  '[28] "COMPANY TELEPHONE NUMBER(S)"
        Encoding.UTF8.GetBytes(DeviceInfo.CompanyPhoneNumbers.PadRight(100, " ")).CopyTo(RetVal, LastIndex + 28)                          '[100] CompanyPhoneNumbers
        LastIndex += 128 '1276
        Encoding.UTF8.GetBytes("COMPANY FAX NUMBER(S)".PadRight(28, " ")).CopyTo(RetVal, LastIndex)                                        '[28] "COMPANY FAX NUMBER(S)"
        Encoding.UTF8.GetBytes(DeviceInfo.CompanyFaxNumbers.PadRight(100, " ")).CopyTo(RetVal, LastIndex + 28)                            '[100] CompanyFaxNumbers
        LastIndex += 128 '1404
        Encoding.UTF8.GetBytes("COMPANY E-MAIL ADDRESS(ES)".PadRight(28, " ")).CopyTo(RetVal, LastIndex)                                  '[28] "COMPANY E-MAIL ADDRESS(ES)"
        Encoding.UTF8.GetBytes(DeviceInfo.CompanyEmailAddresses.PadRight(100, " ")).CopyTo(RetVal, LastIndex + 28)                        '[100] CompanyEMails
        LastIndex += 128 '1532
        Encoding.UTF8.GetBytes("COMPANY CONTACT(S)".PadRight(28, " ")).CopyTo(RetVal, LastIndex)                                          '[28] "COMPANY CONTACT(S)"
        Encoding.UTF8.GetBytes(DeviceInfo.CompanyContacts.PadRight(100, " ")).CopyTo(RetVal, LastIndex + 28)                              '[100] CompanyContacts
        LastIndex += 128 '1660
        Encoding.UTF8.GetBytes("OPERATOR NAME(S)".PadRight(28, " ")).CopyTo(RetVal, LastIndex)                                            '[28] "OPERATOR NAME(S)"
        Encoding.UTF8.GetBytes(DeviceInfo.OperatorNames.PadRight(100, " ")).CopyTo(RetVal, LastIndex + 28)                                '[100] OperatorNames
        LastIndex += 128 '1788
        ' This label is exactly 28 characters and fills its slot with no padding; a longer label
        ' would overwrite the value after it.
        Encoding.UTF8.GetBytes("OPERATOR TELEPHONE NUMBER(S)".PadRight(28, " ")).CopyTo(RetVal, LastIndex)                               '[28] "OPERATOR TELEPHONE NUMBER(S)"
        Encoding.UTF8.GetBytes(DeviceInfo.OperatorPhoneNumbers.PadRight(100, " ")).CopyTo(RetVal, LastIndex + 28)                         '[100] OperatorPhoneNumbers
        LastIndex += 128 '1916
        Encoding.UTF8.GetBytes("OPERATOR FAX NUMBER(S)".PadRight(28, " ")).CopyTo(RetVal, LastIndex)                                     '[28] "OPERATOR FAX NUMBER(S)"
        Encoding.UTF8.GetBytes(DeviceInfo.OperatorFaxNumbers.PadRight(100, " ")).CopyTo(RetVal, LastIndex + 28)                           '[100] OperatorFaxNumbers
        LastIndex += 128 '2044
        Encoding.UTF8.GetBytes("OPERATOR E-MAIL ADDRESS(ES)".PadRight(28, " ")).CopyTo(RetVal, LastIndex)                                '[28] "OPERATOR E-MAIL ADDRESS(ES)"
        Encoding.UTF8.GetBytes(DeviceInfo.OperatorEmailAddresses.PadRight(100, " ")).CopyTo(RetVal, LastIndex + 28)                      '[100] OperatorEMails
        LastIndex += 128 '2172
        Encoding.UTF8.GetBytes("FIELD NAME".PadRight(28, " ")).CopyTo(RetVal, LastIndex)                                                 '[28] "FIELD_NAME"
        Encoding.UTF8.GetBytes(DeviceInfo.FieldName.PadRight(100, " ")).CopyTo(RetVal, LastIndex + 28)                                     '[100] FieldName
        LastIndex += 128 '2300
        Encoding.UTF8.GetBytes("AREA NAME".PadRight(28, " ")).CopyTo(RetVal, LastIndex)                                                 '[28] "AREA_NAME"
        ' The last block ends at 2300 + 128 = 2428, the minimum packet size this layout needs.
        Encoding.UTF8.GetBytes(DeviceInfo.AreaName.PadRight(100, " ")).CopyTo(RetVal, LastIndex + 28)                                   '[100] AreaName
        Return RetVal
    End Function

    Friend Function MakeBytes_CalibrationCoefficients(ByVal Coefficients As modCoefficients.CalibrationCoeffients_Type) As Byte()
        ' The layout is a 2-byte version, a 4-byte date, then seven groups (a to f and t) of five
        ' 8-byte values: 2 + 4 + 40 + 6 × 40 = 286 bytes.
        Dim CoefficientPacketLength As UInt32 = 2 + 4 + 5 * 8 + (6 * (5 * 8))
        Dim RetVal As Byte() = New Byte(CoefficientPacketLength - 1) {}
        Dim LastIndex As UInt16 = 0
        BitConverter.GetBytes(Coefficients.CoefficientHeaderVersion).CopyTo(RetVal, LastIndex)
        BitConverter.GetBytes(Coefficients.CalibrationDateValue).CopyTo(RetVal, LastIndex + 2)
        BitConverter.GetBytes(Coefficients.a0).CopyTo(RetVal, LastIndex + 2 + 4)
        BitConverter.GetBytes(Coefficients.a1).CopyTo(RetVal, LastIndex + 2 + 4 + 8)
        BitConverter.GetBytes(Coefficients.a2).CopyTo(RetVal, LastIndex + 2 + 4 + 8 + 8)
        BitConverter.GetBytes(Coefficients.a3).CopyTo(RetVal, LastIndex + 2 + 4 + 8 + 8 + 8)
        BitConverter.GetBytes(Coefficients.a4).CopyTo(RetVal, LastIndex + 2 + 4 + 8 + 8 + 8 + 8)
        ' The a group ends at 6 + 40 = 46. Each later group starts 40 bytes on, so t occupies 246
        ' to 285 and fills the buffer exactly.
        LastIndex += 46 '46
        BitConverter.GetBytes(Coefficients.b0).CopyTo(RetVal, LastIndex)
        BitConverter.GetBytes(Coefficients.b1).CopyTo(RetVal, LastIndex + 8)
        BitConverter.GetBytes(Coefficients.b2).CopyTo(RetVal, LastIndex + 8 + 8)
        BitConverter.GetBytes(Coefficients.b3).CopyTo(RetVal, LastIndex + 8 + 8 + 8)
        BitConverter.GetBytes(Coefficients.b4).CopyTo(RetVal, LastIndex + 8 + 8 + 8 + 8)
        LastIndex += 40 '86
        BitConverter.GetBytes(Coefficients.c0).CopyTo(RetVal, LastIndex)
        BitConverter.GetBytes(Coefficients.c1).CopyTo(RetVal, LastIndex + 8)
        BitConverter.GetBytes(Coefficients.c2).CopyTo(RetVal, LastIndex + 8 + 8)
        BitConverter.GetBytes(Coefficients.c3).CopyTo(RetVal, LastIndex + 8 + 8 + 8)
        BitConverter.GetBytes(Coefficients.c4).CopyTo(RetVal, LastIndex + 8 + 8 + 8 + 8)
        LastIndex += 40 '126
        BitConverter.GetBytes(Coefficients.d0).CopyTo(RetVal, LastIndex)
        BitConverter.GetBytes(Coefficients.d1).CopyTo(RetVal, LastIndex + 8)
        BitConverter.GetBytes(Coefficients.d2).CopyTo(RetVal, LastIndex + 8 + 8)
        BitConverter.GetBytes(Coefficients.d3).CopyTo(RetVal, LastIndex + 8 + 8 + 8)
        BitConverter.GetBytes(Coefficients.d4).CopyTo(RetVal, LastIndex + 8 + 8 + 8 + 8)
        LastIndex += 40 '166
        BitConverter.GetBytes(Coefficients.e0).CopyTo(RetVal, LastIndex)
        BitConverter.GetBytes(Coefficients.e1).CopyTo(RetVal, LastIndex + 8)
        BitConverter.GetBytes(Coefficients.e2).CopyTo(RetVal, LastIndex + 8 + 8)
        BitConverter.GetBytes(Coefficients.e3).CopyTo(RetVal, LastIndex + 8 + 8 + 8)
        BitConverter.GetBytes(Coefficients.e4).CopyTo(RetVal, LastIndex + 8 + 8 + 8 + 8)
        LastIndex += 40 '206
        BitConverter.GetBytes(Coefficients.f0).CopyTo(RetVal, LastIndex)
        BitConverter.GetBytes(Coefficients.f1).CopyTo(RetVal, LastIndex + 8)
        BitConverter.GetBytes(Coefficients.f2).CopyTo(RetVal, LastIndex + 8 + 8)
        BitConverter.GetBytes(Coefficients.f3).CopyTo(RetVal, LastIndex + 8 + 8 + 8)
        BitConverter.GetBytes(Coefficients.f4).CopyTo(RetVal, LastIndex + 8 + 8 + 8 + 8)
        LastIndex += 40 '246
        BitConverter.GetBytes(Coefficients.t0).CopyTo(RetVal, LastIndex)
        BitConverter.GetBytes(Coefficients.t1).CopyTo(RetVal, LastIndex + 8)
        BitConverter.GetBytes(Coefficients.t2).CopyTo(RetVal, LastIndex + 8 + 8)
        BitConverter.GetBytes(Coefficients.t3).CopyTo(RetVal, LastIndex + 8 + 8 + 8)
        BitConverter.GetBytes(Coefficients.t4).CopyTo(RetVal, LastIndex + 8 + 8 + 8 + 8)
        Return RetVal
    End Function

    Friend Function MakeBytes_ShotHeader(ByVal ShotHeader As modAcousticShot.ShotHeader_Type) As Byte()
        ' The base is 208 bytes: a 128-byte data header, 4 for time, 4 for sample rate, two
        ' 32-byte well strings and two 4-byte ADC readings. Header version 2 or above adds 4 bytes
        ' for ShotCount, giving 212.
        Dim ShotHeaderPacketLength As UInt32 = (128 + 4 + 4 + 32 + 32 + 4 + 4)
        If (ShotHeader.DataHeader.HeaderVersion >= 2) Then
            ShotHeaderPacketLength += 4
        End If
        Dim RetVal As Byte() = New Byte((ShotHeaderPacketLength) - 1) {}
        '------------------------------------------------------------------------
        BitConverter.GetBytes(ShotHeader.DataTypeValue).CopyTo(RetVal, 0)                                                                       '[2] Type
        BitConverter.GetBytes(ShotHeader.Flags).CopyTo(RetVal, 2)                                                                               '[2] Flags
        BitConverter.GetBytes(ShotHeader.DataHeader.HeaderLength).CopyTo(RetVal, 4)                                                             '[2] Data Header length in bytes
        ' Version and compression method are stored as single bytes at fixed positions 6 and 7.
        RetVal(6) = ShotHeader.DataHeader.HeaderVersion                                                                                         '[1] Data Header Version
        RetVal(7) = ShotHeader.DataHeader.CompressionMethod                                                                                     '[1] Compression Method
        BitConverter.GetBytes(ShotHeader.DataHeader.FirmwareVersion).CopyTo(RetVal, 8)                                                          '[4] Software Version number
        BitConverter.GetBytes(ShotHeader.DataHeader.HardwareVersion).CopyTo(RetVal, 12)                                                         '[2] Hardware Version number
        BitConverter.GetBytes(ShotHeader.DataHeader.BatteryVoltage).CopyTo(RetVal, 14)                                                          '[2] Battery voltage
        ' Offsets 20 to 23 are never written, so they stay zero from the array allocation.
        BitConverter.GetBytes(ShotHeader.DataHeader.UnitAddress).CopyTo(RetVal, 16)                                                             '[4] Unit Address
        'empty [4-byte] space to be used in future                                                                                      '[4] Space filler = 0's
        Encoding.UTF8.GetBytes(ShotHeader.DataHeader.Notes.PadRight(100, " ")).CopyTo(RetVal, 24)                                               '[100] Notes
        ' This field ends the data header at offset 127, matching the 128 bytes counted for it in
        ' the length.
        BitConverter.GetBytes(ShotHeader.DataHeader.DataLength).CopyTo(RetVal, 124)                                                             '[4] Data size in bytes
        '------------------------------------------------------------------------                                                        '(128) the size in bytes of the shot data header info
        BitConverter.GetBytes(ShotHeader.Time.Value).CopyTo(RetVal, 128)                                                                        'Time
        BitConverter.GetBytes(ShotHeader.SampleRate).CopyTo(RetVal, 132)                                                                        '[4] Sample Rate
        '------------------------------------------------------------------------
        Encoding.UTF8.GetBytes(ShotHeader.Well.UWI.PadRight(32, " ")).CopyTo(RetVal, 136)                                                       '[32] UWI
        Encoding.UTF8.GetBytes(ShotHeader.Well.Name.PadRight(32, " ")).CopyTo(RetVal, 168)                                                      '[32] Well Name
        '------------------------------------------------------------------------
        BitConverter.GetBytes(ShotHeader.ADCPressure).CopyTo(RetVal, 200)                                                                       '[4] ADCPressure
        BitConverter.GetBytes(ShotHeader.ADCTemperature).CopyTo(RetVal, 204)                                                                    '[4] ADCTemperature
        ' This test must match the sizing test above. Writing at 208 needs the extra 4 bytes that
        ' only version 2 and above allocate.
        If (ShotHeader.DataHeader.HeaderVersion >= 2) Then
            BitConverter.GetBytes(ShotHeader.ShotCount).CopyTo(RetVal, 208)                                                                     '[4] Shot Count
        End If
        Return RetVal
    End Function

    Friend Function FixedWidthBytes(ByVal text As String, ByVal width As Integer) As Byte()
        ' Returns exactly width bytes: the text's UTF-8 bytes cut to fit, followed by spaces (byte
        ' 32). Width 0 gives an empty array.
        Dim slot(width - 1) As Byte
        For i As Integer = 0 To width - 1
            slot(i) = 32
        Next
        Dim encoded() As Byte = System.Text.Encoding.UTF8.GetBytes(text)
        ' The cut starts at the shorter of the encoded length and the slot width. Text that
        ' already fits is copied whole.
        Dim count As Integer = Math.Min(encoded.Length, width)
        ' A cut never falls inside a multi-byte character.
        While count > 0 AndAlso count < encoded.Length AndAlso (encoded(count) And &HC0) = &H80
            ' A byte of the form 10xxxxxx continues a character, so while the first byte left out
            ' is one, the cut steps back. For example, "abé" in width 3 encodes as 61 62 C3 A9.
            ' encoded(3) is A9, so count drops to 2, and the slot becomes "ab" plus one space.
            count -= 1
        End While
        ' Only count bytes overwrite the leading spaces; the rest of the slot keeps its space
        ' padding.
        Array.Copy(encoded, slot, count)
        Return slot
    End Function

End Module
