' Reads a device's personalization record over a serial link and turns it into a
' DevicePersonalization_Type. GetPersonalizationInfo first finds the record's block through
' GetBlocks, then reads only the two-byte element count from that block. Only when that count fits
' the configured block size does it fetch the whole record with ReadPersonalizationBytes, which
' reads in chunks of at most 1024 bytes. ParsePersonalizationInfo then decodes the fixed header
' and the 128-byte name/value elements. Any failed check ends the sequence, and the caller gets
' the structure as filled so far.
Imports System.IO.Ports
Imports System.Diagnostics

Module modDevicePersonalization
    'Defines the length of the elements in the device description database
    Friend Const cstDeviceDescriptionLength As UInt16 = 116
    Friend Const cstDeviceNotesLength As UInt16 = 128
    ''' <summary>
    ''' Each element is a 28-byte name followed by a 100-byte value, so the two lengths below must
    ''' add up to this one.
    ''' </summary>
    Friend Const cstDeviceElementLength As UInt16 = 128
    Friend Const cstDeviceElementNameLength As UInt16 = 28
    Friend Const cstDeviceElementValueLength As UInt16 = 100

    '*****************************************************************************************************
    '*****************************************************************************************************
    '--------------------------------------------------------- Device description database
    Friend Structure DevicePersonalization_Type
        Dim InfoSaveVersion As UInt16
        Dim DeviceDescription As String
        ''' <summary>
        ''' Derived from PurchaseLeaseDateValue, read as a count of days after a fixed base date.
        ''' </summary>
        Dim PurchaseLeaseDate As Date
        Dim PurchaseLeaseDateValue As UInt32
        Dim DeviceNotes As String
        ''' <summary>
        ''' Number of 128-byte elements after the header; it also fixes the record length at 252 +
        ''' count * 128.
        ''' </summary>
        Dim TotalDiscreteElements As UInt16
        Dim CompanyName As String
        Dim AddressLine1 As String
        Dim AddressLine2 As String
        Dim City As String
        Dim ProvinceState As String
        Dim Country As String
        Dim PostalZipCode As String
        Dim CompanyPhoneNumbers As String
        Dim CompanyFaxNumbers As String
        Dim CompanyEmailAddresses As String
        Dim CompanyContacts As String
        Dim OperatorNames As String
        Dim OperatorPhoneNumbers As String
        Dim OperatorFaxNumbers As String
        Dim OperatorEmailAddresses As String
        Dim FieldName As String
        Dim AreaName As String
    End Structure

    ''' <summary>
    ''' Returns the personalization held in the first DEVICE_PERSONALIZATION block found and writes
    ''' that block's ID to BlockID. If no such block exists, BlockID is left unchanged and a default
    ''' structure is returned.
    ''' </summary>
    Friend Function GetPersonalizationInfo(ByRef CommPort As SerialPort, ByRef BlockID As Short) As DevicePersonalization_Type
        '--------------------------------------------------------- Check for existing device description database
        Dim d As Object = FFSDataType_Type.DEVICE_PERSONALIZATION
        Dim FoundBlocks() As FFSHandle_Type = GetBlocks(CType(d, FFSDataType_Type), CommPort)
        Dim dp As New DevicePersonalization_Type
        Dim boolSuccess As Boolean
        Dim CRC_S2S As UInt16
        Dim CRC_Calculated As UInt16
        If FoundBlocks IsNot Nothing Then
            If FoundBlocks.Length > 0 Then
                ' Only the first matching block is used; any further ones are ignored.
                BlockID = FoundBlocks(0).Value
                Dim ffc As modRead.FFSReadCommand_Type
                Dim ffr As New modRead.FFSReadResponse_Type
                boolSuccess = False
                Dim strErrorMessage As String = ""
                ' Reads just 2 bytes at block offset 254, which is the element count. The record
                ' starts at block offset 4 (see ReadPersonalizationBytes), and the count sits 250
                ' bytes into it.
                modRead.Init_FFSReadCommand(ffc, 2, CUShort(BlockID), 254)
                ffr.SentPacket = modRead.ToBytes_FFSReadCommand(ffc, True)
                ffr.ReceivedPacket = GetPacket(CommPort, My.Settings.TOMS_FFSRead, My.Settings.TA_FFSRead, My.Settings.PBMS_FFSRead, My.Settings.PAMS_FFSRead, boolSuccess, strErrorMessage, ffr.SentPacket, CRC_S2S, CRC_Calculated)
                If boolSuccess Then
                    Dim ffr_parsed As New modRead.FFSReadResponse_Type
                    ffr_parsed = modRead.Parse_FFSReadCommand(ffr.SentPacket, ffr.ReceivedPacket, ffc.CRC, CRC_S2S, CRC_Calculated)
                    Dim BytePosition As UInt16 = 0
                    Dim RawPersonalizationData As Byte()
                    Dim BytePos As UInt16 = 0
                    dp.TotalDiscreteElements = ReadBinaryUInt16(ffr_parsed.BlockData, BytePos)
                    ' Rejects a blank or corrupt count before the long read. The count must be at
                    ' least one, and its elements plus a 256-byte header area must fit the block;
                    ' a block size of 4096, for example, allows (4096 - 256) \ 128 = 30 elements.
                    If dp.TotalDiscreteElements > 0 And dp.TotalDiscreteElements <= CUShort((My.Settings.DeviceBlockSize - 256) \ 128) Then
                        RawPersonalizationData = ReadPersonalizationBytes(CommPort, CUShort(BlockID), dp.TotalDiscreteElements, boolSuccess, strErrorMessage)
                        If boolSuccess Then
                            If RawPersonalizationData IsNot Nothing Then
                                ' The record must be exactly 252 + count * 128 bytes; with 3
                                ' elements that is 636. On a short or failed read, dp keeps only
                                ' the count read above.
                                If RawPersonalizationData.Length = ((dp.TotalDiscreteElements * 128) + 256 - 4) Then
                                    ' Replaces dp entirely, so the count is taken again from the
                                    ' record itself.
                                    dp = ParsePersonalizationInfo(RawPersonalizationData)
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If
        Return dp
    End Function

    ''' <summary>
    ''' Expects byte 0 of the array to be the first header field. Header strings are trimmed.
    ''' </summary>
    Friend Function ParsePersonalizationInfo(ByVal PersonalizationBytes As Byte()) As DevicePersonalization_Type
        Dim dp As New DevicePersonalization_Type
        Dim BytePosition As UInt16 = 0
        dp.InfoSaveVersion = ReadBinaryUInt16(PersonalizationBytes, BytePosition)
        dp.DeviceDescription = ReadBinaryFixedLengthString(PersonalizationBytes, BytePosition, cstDeviceDescriptionLength).Trim
        dp.PurchaseLeaseDateValue = ReadBinaryUInt32(PersonalizationBytes, BytePosition)
        ' A stored value of 10 gives the base date plus ten days.
        dp.PurchaseLeaseDate = DateAdd(DateInterval.Day, dp.PurchaseLeaseDateValue, New Date(2006, 1, 1))
        dp.DeviceNotes = ReadBinaryFixedLengthString(PersonalizationBytes, BytePosition, cstDeviceNotesLength).Trim
        dp.TotalDiscreteElements = ReadBinaryUInt16(PersonalizationBytes, BytePosition)
        ' Elements are decoded only when the count is 1 to 254 and the array length matches 252 +
        ' count * 128 exactly; otherwise only the header fields are filled.
        If dp.TotalDiscreteElements > 0 And dp.TotalDiscreteElements <= CShort((254)) Then
            If PersonalizationBytes.Length = ((dp.TotalDiscreteElements * 128) + 256 - 4) Then
                Dim Element As String = ""
                Dim ElementName As String = ""
                Dim ElementValue As String = ""
                For K As UInt16 = 1 To dp.TotalDiscreteElements
                    ' Each element's position is computed from its index, not carried over from
                    ' the last read: element 1 starts at byte 252 and element 2 at 380.
                    BytePosition = CUShort(252 + ((K - 1) * 128))
                    Element = ReadBinaryFixedLengthString(PersonalizationBytes, BytePosition, cstDeviceElementLength)
                    ' The name is trimmed and uppercased, so matching ignores case and padding;
                    ' the value keeps its case.
                    ElementName = Element.Substring(0, cstDeviceElementNameLength).Trim.ToUpper
                    ElementValue = Element.Substring(cstDeviceElementNameLength, cstDeviceElementValueLength).Trim
                    ' If a name appears twice, the later element wins; names not listed here are
                    ' dropped.
                    Select Case ElementName
                        Case "COMPANY NAME"
                            dp.CompanyName = ElementValue
                        Case "ADDRESS LINE 1"
                            dp.AddressLine1 = ElementValue
                        Case "ADDRESS LINE 2"
                            dp.AddressLine2 = ElementValue
                        Case "CITY"
                            dp.City = ElementValue
                        Case "PROVINCE/STATE"
                            dp.ProvinceState = ElementValue
                        Case "COUNTRY"
                            dp.Country = ElementValue
                        Case "POSTAL/ZIP CODE"
                            dp.PostalZipCode = ElementValue
                        Case "COMPANY TELEPHONE NUMBER(S)"
                            dp.CompanyPhoneNumbers = ElementValue
                        Case "COMPANY FAX NUMBER(S)"
                            dp.CompanyFaxNumbers = ElementValue
                        Case "COMPANY E-MAIL ADDRESS(ES)"
                            dp.CompanyEmailAddresses = ElementValue
                        Case "COMPANY CONTACT(S)"
                            dp.CompanyContacts = ElementValue
                        Case "OPERATOR NAME(S)"
                            dp.OperatorNames = ElementValue
                        Case "OPERATOR TELEPHONE NUMBER(S)"
                            dp.OperatorPhoneNumbers = ElementValue
                        Case "OPERATOR FAX NUMBER(S)"
                            dp.OperatorFaxNumbers = ElementValue
                        Case "OPERATOR E-MAIL ADDRESS(ES)"
                            dp.OperatorEmailAddresses = ElementValue
                        Case "FIELD NAME"
                            dp.FieldName = ElementValue
                        Case "AREA NAME"
                            dp.AreaName = ElementValue
                    End Select
                Next
            End If
        End If
        Return dp
    End Function

    ''' <summary>
    ''' Reads the record for TotalElements elements from block offset 4 onward and returns it with
    ''' the record's first byte at index 0. boolSuccess and strErrorMessage carry the outcome of the
    ''' last packet exchange.
    ''' </summary>
    Friend Function ReadPersonalizationBytes(ByRef CommPort As SerialPort, ByVal BlockID As UInt16, ByVal TotalElements As UInt16, ByRef boolSuccess As Boolean, ByRef strErrorMessage As String) As Byte()
        Dim ReadLength As UInt16 = 0
        Dim IFBD() As Byte = New Byte() {}


        Dim ffr As New modRead.FFSReadResponse_Type
        Dim ffc As modRead.FFSReadCommand_Type
        Dim CRC_S2S As UInt16
        Dim CRC_Calculated As UInt16
        Dim boolError As Boolean = False
        Dim CurrentDataLength As UInt16 = 1024
        Dim CurrentHeaderOffset As UInt16 = 4
        ' Record length: the 252-byte header plus 128 bytes per element.
        Dim TotalDataAvailableLength As UInt16 = CUShort(252 + (TotalElements * 128))

        Dim st As New Stopwatch
        st.Reset()
        st.Start()
        boolSuccess = False
        ' Stops once the whole record or a full block has been read, or after a failed exchange.
        ' On failure, the bytes gathered so far are returned with boolSuccess False.
        Do Until ReadLength >= My.Settings.DeviceBlockSize Or ReadLength >= TotalDataAvailableLength Or boolError
            ' For 10 elements (1532 bytes), the reads are 1024 bytes at offset 4 and then 508
            ' bytes at offset 1028.
            If TotalDataAvailableLength - ReadLength > 1024 Then
                CurrentDataLength = 1024
            Else
                CurrentDataLength = CUShort(TotalDataAvailableLength - ReadLength)
            End If
            modRead.Init_FFSReadCommand(ffc, CurrentDataLength, BlockID, CurrentHeaderOffset)
            ffr.SentPacket = modRead.ToBytes_FFSReadCommand(ffc, True)
            ffr.ReceivedPacket = GetPacket(CommPort, My.Settings.TOMS_FFSRead, My.Settings.TA_FFSRead, My.Settings.PBMS_FFSRead, My.Settings.PAMS_FFSRead, boolSuccess, strErrorMessage, ffr.SentPacket, CRC_S2S, CRC_Calculated)
            If boolSuccess Then
                ffr = modRead.Parse_FFSReadCommand(ffr.SentPacket, ffr.ReceivedPacket, ffc.CRC, CRC_S2S, CRC_Calculated)
                ReadLength += CurrentDataLength
                ReDim Preserve IFBD(ReadLength - 1)
                ' Block offset minus 4 is the position inside the record, since the record begins
                ' at block offset 4.
                Array.Copy(ffr.BlockData, 0, IFBD, CurrentHeaderOffset - 4, CurrentDataLength)
                CurrentHeaderOffset += CurrentDataLength
            Else
                boolError = True
            End If
        Loop

        st.Stop()
        st = Nothing
        Return IFBD
    End Function

End Module
