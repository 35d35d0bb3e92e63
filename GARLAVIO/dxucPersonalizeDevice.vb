' A user control that lets the operator enter device personalization details, then upload them to
' the connected S2S device or read them back into the editors. Uploading follows a fixed order. It
' allocates a new FFS block of the DEVICE_PERSONALIZATION type, packs every field into a fixed
' 2,428-byte layout and writes it. It then sets that block's header flags and frees every other
' personalization block on the device. Loading leaves parsing to GetPersonalizationInfo and only
' copies the result into the editors. Both paths exchange packets over the single serial port
' handed to the constructor.
Imports System.IO.Ports
Imports DevExpress.XtraEditors

Public Class dxucPersonalizeDevice

#Region " Variables "

    ''' <summary>
    ''' Port supplied by the constructor and used for every allocation, write, free and read in this
    ''' control; nothing here opens or closes it, so the caller must keep it connected.
    ''' </summary>
    Private ConnectedSerialPort As SerialPort
    Friend fMainForm As dxfrmCommunications

#End Region ' Variables

#Region " Sub New / Form Events "

    ''' <summary>
    ''' Only stores the caller's port after designer setup; no device traffic happens until a button
    ''' is clicked.
    ''' </summary>
    Public Sub New(ByRef thisSerialPort As SerialPort)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ConnectedSerialPort = thisSerialPort

    End Sub

#End Region ' Sub New / Form Events

#Region " Subroutines and Functions "

    ''' <summary>
    ''' Upload path. It fills a DevicePersonalization_Type from the editors, requests a new block,
    ''' serializes the data, writes it, flags the block and frees older personalization blocks. Each
    ''' failure shows a message and stops there, so older blocks are freed only after the new one is
    ''' written and flagged.
    ''' </summary>
    Private Sub sbtnGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnGo.Click

        'function to acquire all the information in all the edit boxes and store it in the Personalization Block
        Dim dpInfo As New DevicePersonalization_Type
        With dpInfo
            ' Layout version; the header reserves the first two bytes of the block for it.
            .InfoSaveVersion = 1
            .DeviceDescription = teditDeviceDescription.Text.Trim
            .PurchaseLeaseDate = CDate(Me.DateEditPurchaseLeaseDate.EditValue)
            ' An empty date editor yields CDate(Nothing), the minimum date, which is stored as 0
            ' instead of a huge negative day count.
            If (IsDate(.PurchaseLeaseDate) And (.PurchaseLeaseDate <> CDate(Nothing))) Then
                ' Stored as whole days since the base date in the code. The base date itself gives
                ' 0, the same as an empty editor, a date one week later gives 7, and earlier dates
                ' come out negative.
                .PurchaseLeaseDateValue = DateDiff(DateInterval.Day, New DateTime(2006, 1, 1), .PurchaseLeaseDate)
            Else
                .PurchaseLeaseDateValue = 0
            End If
            .DeviceNotes = meditDeviceNotes.Text.Trim
            ' Must equal the number of 128-byte label/value records written below (17, COMPANY
            ' NAME through AREA NAME). It both sizes the buffer and is stored in the header.
            .TotalDiscreteElements = 17
            .CompanyName = teditCompanyName.Text.Trim
            .AddressLine1 = teditCompanyAddressLine1.Text.Trim
            .AddressLine2 = teditCompanyAddressLine2.Text.Trim
            .City = teditCompanyCity.Text.Trim
            .ProvinceState = teditCompanyProvinceState.Text.Trim
            .Country = teditCompanyCountry.Text.Trim
            .PostalZipCode = teditCompanyPostalZipCode.Text.Trim
            .CompanyPhoneNumbers = teditCompanyTelephoneNumbers.Text.Trim
            .CompanyFaxNumbers = teditCompanyFaxNumbers.Text.Trim
            .CompanyEmailAddresses = teditCompanyEmailAddresses.Text.Trim
            .CompanyContacts = teditCompanyContacts.Text.Trim
            .OperatorNames = teditOperatorNames.Text.Trim
            .OperatorPhoneNumbers = teditOperatorTelephoneNumbers.Text.Trim
            .OperatorFaxNumbers = teditOperatorFaxNumbers.Text.Trim
            .OperatorEmailAddresses = teditOperatorEmailAddresses.Text.Trim
            .AreaName = teditAreaName.Text.Trim
            .FieldName = teditFieldName.Text.Trim
        End With

        Dim AllocCommand As New AllocCommand_Type
        ' Requests one new block of the personalization data type; the parsed response's Block is
        ' -1 when the device has no room.
        Init_AllocCommand(AllocCommand, FFSDataType_Type.DEVICE_PERSONALIZATION)
        Dim AllocResponse As New AllocResponse_Type
        AllocResponse.SentPacket = ToBytes_AllocCommand(AllocCommand, True)
        Dim ok As Boolean = False
        Dim CharactersReceived As UInt16 = 0, CharactersSent As UInt16 = 0
        Dim errorMessage As String = ("")
        ' GetPacket sends the command with the allocation-specific settings and reports failure
        ' through ok and errorMessage, which are tested right after.
        AllocResponse.ReceivedPacket = GetPacket(ConnectedSerialPort, My.Settings.TOMS_FFSAlloc, My.Settings.TA_FFSAlloc, My.Settings.PBMS_FFSAlloc, My.Settings.PAMS_FFSAlloc, ok, errorMessage, AllocResponse.SentPacket, CharactersSent, CharactersReceived)
        If Not ok Then
            XtraMessageBox.Show(String.Format("{0}", errorMessage), "Block Allocation Failed!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        Else
            ' Parsing needs the sent packet, the command CRC and both character counts alongside
            ' the reply.
            AllocResponse = Parse_AllocCommand(AllocResponse.SentPacket, AllocResponse.ReceivedPacket, AllocCommand.CRC, CharactersSent, CharactersReceived)
            If AllocResponse.Block.Value = -1 Then
                ok = False
                XtraMessageBox.Show(String.Format("{0}", "There was no room to allocate a new block!"), "Block Allocation Failed!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
        End If

        'At this point we have a container to store data in on the S2S device
        'Instead we have to modify packet header flags to tell the S2S that this device has device personalization stored in it
        'This will unfortunately require modifying the block header flags manually.
        Dim NewBlockID As UInt16 = AllocResponse.Block.Value
        Dim PersonalizationBlock() As Byte = New Byte() {}
        Dim BufferIndex As UInt16
        ' 252 header bytes plus 17 × 128 = 2,176 record bytes gives 2,428 in total; ReDim takes
        ' the upper bound, hence the - 1.
        ReDim PersonalizationBlock(CUShort(252 + CUShort(dpInfo.TotalDiscreteElements * 128)) - 1)
        BufferIndex = 0
        ' Header layout: version at 0, description at 2 (116 bytes), day count at 118 (4 bytes),
        ' notes at 122 (128 bytes) and element count at 250, ending at 252.
        System.BitConverter.GetBytes(dpInfo.InfoSaveVersion).CopyTo(PersonalizationBlock, BufferIndex)
        ' The widths count bytes; each text is encoded, then padded with spaces or cut to fit its
        ' slot. The editor MaxLength values (116, 128, 100) count characters, so only text with
        ' multi-byte characters can be cut.
        FixedWidthBytes(dpInfo.DeviceDescription, 116).CopyTo(PersonalizationBlock, BufferIndex + 2)
        System.BitConverter.GetBytes(dpInfo.PurchaseLeaseDateValue).CopyTo(PersonalizationBlock, BufferIndex + 2 + 116)
        FixedWidthBytes(dpInfo.DeviceNotes, 128).CopyTo(PersonalizationBlock, BufferIndex + 2 + 116 + 4)
        System.BitConverter.GetBytes(dpInfo.TotalDiscreteElements).CopyTo(PersonalizationBlock, BufferIndex + 2 + 116 + 4 + 128)

        ' Records begin right after the 252-byte header. Each is a 28-byte space-padded label
        ' followed by a 100-byte value, so BufferIndex advances 128 per record.
        BufferIndex = 252

        System.Text.Encoding.UTF8.GetBytes("COMPANY NAME".PadRight(28, " "c)).CopyTo(PersonalizationBlock, BufferIndex)
        FixedWidthBytes(dpInfo.CompanyName, 100).CopyTo(PersonalizationBlock, BufferIndex + 28)
        BufferIndex = BufferIndex + 128

        System.Text.Encoding.UTF8.GetBytes("ADDRESS LINE 1".PadRight(28, " "c)).CopyTo(PersonalizationBlock, BufferIndex)
        FixedWidthBytes(dpInfo.AddressLine1, 100).CopyTo(PersonalizationBlock, BufferIndex + 28)
        BufferIndex = BufferIndex + 128

        System.Text.Encoding.UTF8.GetBytes("ADDRESS LINE 2".PadRight(28, " "c)).CopyTo(PersonalizationBlock, BufferIndex)
        FixedWidthBytes(dpInfo.AddressLine2, 100).CopyTo(PersonalizationBlock, BufferIndex + 28)
        BufferIndex = BufferIndex + 128

        System.Text.Encoding.UTF8.GetBytes("CITY".PadRight(28, " "c)).CopyTo(PersonalizationBlock, BufferIndex)
        FixedWidthBytes(dpInfo.City, 100).CopyTo(PersonalizationBlock, BufferIndex + 28)
        BufferIndex = BufferIndex + 128

        System.Text.Encoding.UTF8.GetBytes("PROVINCE/STATE".PadRight(28, " "c)).CopyTo(PersonalizationBlock, BufferIndex)
        FixedWidthBytes(dpInfo.ProvinceState, 100).CopyTo(PersonalizationBlock, BufferIndex + 28)
        BufferIndex = BufferIndex + 128

        System.Text.Encoding.UTF8.GetBytes("COUNTRY".PadRight(28, " "c)).CopyTo(PersonalizationBlock, BufferIndex)
        FixedWidthBytes(dpInfo.Country, 100).CopyTo(PersonalizationBlock, BufferIndex + 28)
        BufferIndex = BufferIndex + 128

        System.Text.Encoding.UTF8.GetBytes("POSTAL/ZIP CODE".PadRight(28, " "c)).CopyTo(PersonalizationBlock, BufferIndex)
        FixedWidthBytes(dpInfo.PostalZipCode, 100).CopyTo(PersonalizationBlock, BufferIndex + 28)
        BufferIndex = BufferIndex + 128

        System.Text.Encoding.UTF8.GetBytes("COMPANY TELEPHONE NUMBER(S)".PadRight(28, " "c)).CopyTo(PersonalizationBlock, BufferIndex)
        FixedWidthBytes(dpInfo.CompanyPhoneNumbers, 100).CopyTo(PersonalizationBlock, BufferIndex + 28)
        BufferIndex = BufferIndex + 128

        System.Text.Encoding.UTF8.GetBytes("COMPANY FAX NUMBER(S)".PadRight(28, " "c)).CopyTo(PersonalizationBlock, BufferIndex)
        FixedWidthBytes(dpInfo.CompanyFaxNumbers, 100).CopyTo(PersonalizationBlock, BufferIndex + 28)
        BufferIndex = BufferIndex + 128

        System.Text.Encoding.UTF8.GetBytes("COMPANY E-MAIL ADDRESS(ES)".PadRight(28, " "c)).CopyTo(PersonalizationBlock, BufferIndex)
        FixedWidthBytes(dpInfo.CompanyEmailAddresses, 100).CopyTo(PersonalizationBlock, BufferIndex + 28)
        BufferIndex = BufferIndex + 128

        System.Text.Encoding.UTF8.GetBytes("COMPANY CONTACT(S)".PadRight(28, " "c)).CopyTo(PersonalizationBlock, BufferIndex)
        FixedWidthBytes(dpInfo.CompanyContacts, 100).CopyTo(PersonalizationBlock, BufferIndex + 28)
        BufferIndex = BufferIndex + 128

        System.Text.Encoding.UTF8.GetBytes("OPERATOR NAME(S)".PadRight(28, " "c)).CopyTo(PersonalizationBlock, BufferIndex)
        FixedWidthBytes(dpInfo.OperatorNames, 100).CopyTo(PersonalizationBlock, BufferIndex + 28)
        BufferIndex = BufferIndex + 128

        ' Labels are padded but never cut, so each must fit in 28 characters. This one is exactly
        ' 28; a longer label would spill into its own value slot.
        System.Text.Encoding.UTF8.GetBytes("OPERATOR TELEPHONE NUMBER(S)".PadRight(28, " "c)).CopyTo(PersonalizationBlock, BufferIndex)
        FixedWidthBytes(dpInfo.OperatorPhoneNumbers, 100).CopyTo(PersonalizationBlock, BufferIndex + 28)
        BufferIndex = BufferIndex + 128

        System.Text.Encoding.UTF8.GetBytes("OPERATOR FAX NUMBER(S)".PadRight(28, " "c)).CopyTo(PersonalizationBlock, BufferIndex)
        FixedWidthBytes(dpInfo.OperatorFaxNumbers, 100).CopyTo(PersonalizationBlock, BufferIndex + 28)
        BufferIndex = BufferIndex + 128

        System.Text.Encoding.UTF8.GetBytes("OPERATOR E-MAIL ADDRESS(ES)".PadRight(28, " "c)).CopyTo(PersonalizationBlock, BufferIndex)
        FixedWidthBytes(dpInfo.OperatorEmailAddresses, 100).CopyTo(PersonalizationBlock, BufferIndex + 28)
        BufferIndex = BufferIndex + 128

        ' FIELD NAME is written before AREA NAME, the reverse of the order the editors are read
        ' above. Anything reading this block depends on these positions, not on the label text.
        System.Text.Encoding.UTF8.GetBytes("FIELD NAME".PadRight(28, " "c)).CopyTo(PersonalizationBlock, BufferIndex)
        FixedWidthBytes(dpInfo.FieldName, 100).CopyTo(PersonalizationBlock, BufferIndex + 28)
        BufferIndex = BufferIndex + 128

        System.Text.Encoding.UTF8.GetBytes("AREA NAME".PadRight(28, " "c)).CopyTo(PersonalizationBlock, BufferIndex)
        ' The last record starts at 252 + 16 × 128 = 2,300, so its value ends at byte 2,428,
        ' exactly the buffer length; no final advance is needed.
        FixedWidthBytes(dpInfo.AreaName, 100).CopyTo(PersonalizationBlock, BufferIndex + 28)

        ' Writes the full buffer into the newly allocated block; the returned flag replaces ok.
        ok = WriteLongBlock(NewBlockID, ConnectedSerialPort, 4, PersonalizationBlock, CUShort(PersonalizationBlock.Length), errorMessage, ok)
        If (ok) Then
            ' Flags are set only after a successful write, so a failed write never leaves a
            ' flagged block behind. Older blocks are also kept when this step fails.
            If (Not WriteBlockHeaderFlag(NewBlockID, ConnectedSerialPort, False, True)) Then
                errorMessage = ("Error occurred while modifying Destination Block Header flags!")
                XtraMessageBox.Show(errorMessage, "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                ' Older blocks are freed only at this point. A failure in any earlier step leaves
                ' the previous personalization in place. NewBlockID is passed so the new block is
                ' skipped.
                ok = ErasePreviousPersonalizationBlocks(NewBlockID)
                If ok Then
                    Dim strMsg As String = ("")
                    ' {0:###,##0} groups thousands, so block 1234 shows as 1,234.
                    strMsg = ((strMsg & String.Format("Device Personalization information stored in Block {0:###,##0}.", NewBlockID)) & System.Environment.NewLine & System.Environment.NewLine)
                    XtraMessageBox.Show(strMsg, "Device Personalization", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
        Else
            XtraMessageBox.Show(String.Format("{0}", errorMessage), "Device Personalization - Write Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

    End Sub

    ''' <summary>
    ''' Frees every DEVICE_PERSONALIZATION block except NewBlockID, sending one free command per
    ''' block. It returns True when there are no such blocks or every free succeeds. On the first
    ''' failure it shows a message and returns Nothing, which a Boolean function turns into False,
    ''' and leaves the remaining blocks allocated.
    ''' </summary>
    Private Function ErasePreviousPersonalizationBlocks(ByVal NewBlockID As UInt16) As Boolean

        Dim result As Boolean = True ' return value

        'check for any other device personalization blocks and remove these
        Dim ThisFFSDataType As Object
        Dim BlockHandles() As FFSHandle_Type = Nothing
        Dim CharactersReceived As UInt16 = 0, CharactersSent As UInt16 = 0
        Dim errorMessage As String = ("")
        ThisFFSDataType = FFSDataType_Type.DEVICE_PERSONALIZATION
        ' GetBlocks may return Nothing or an empty array; both skip the loop and keep result True.
        BlockHandles = GetBlocks(ThisFFSDataType, ConnectedSerialPort)
        If ((BlockHandles IsNot Nothing) AndAlso (BlockHandles.Length > 0)) Then
            'assign values to command framework
            Dim ThisFreeCommand As New FreeCommand_Type
            Dim ThisFreeResponse As New FreeResponse_Type
            ' Walks the handles from last to first, sending one free per block other than the new
            ' one.
            For I As Int16 = (BlockHandles.Length - 1) To 0 Step -1
                If (BlockHandles(I).Value <> NewBlockID) Then
                    ' The start and end of the free range are both this block, so the range covers
                    ' only this block.
                    Init_FreeCommand(ThisFreeCommand, BlockHandles(I).Value, BlockHandles(I).Value)
                    ThisFreeResponse.SentPacket = ToBytes_FreeCommand(ThisFreeCommand, True)
                    ' result goes in the slot that carries ok in sbtnGo_Click and is tested right
                    ' after, so a transport failure ends the method.
                    ThisFreeResponse.ReceivedPacket = GetPacket(ConnectedSerialPort, My.Settings.TOMS_FFSFree, My.Settings.TA_FFSFree, My.Settings.PBMS_FFSFree, My.Settings.PAMS_FFSFree, result, errorMessage, ThisFreeResponse.SentPacket, CharactersSent, CharactersReceived)
                    If result Then
                        'received some characters back
                        ThisFreeResponse = Parse_FreeCommand(ThisFreeResponse.SentPacket, ThisFreeResponse.ReceivedPacket, ThisFreeCommand.CRC, CharactersSent, CharactersReceived)
                        ' A free counts as done only when both LastBlock and ReturnValue echo the
                        ' block just freed; any other reply aborts the loop.
                        If ThisFreeResponse.LastBlock.Value = BlockHandles(I).Value _
                                And ThisFreeResponse.ReturnValue.Value = BlockHandles(I).Value Then
                            'don't show any successful response message until finished erasing all personalization blocks
                        Else
                            XtraMessageBox.Show(String.Format("Unable to de-Allocate existing Device Personalization Block {0:###,##0}!", BlockHandles(I).Value), "Device Personalization Upload Failed!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            Return Nothing
                        End If
                    Else
                        XtraMessageBox.Show(String.Format("Unable to de-Allocate existing Device Personalization Block {0:###,##0}!", BlockHandles(I).Value), "Device Personalization Upload Failed!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Return Nothing
                    End If
                End If
            Next I
        End If
        Return result

    End Function

    Private Sub sbtnLoadInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnLoadInfo.Click

        Dim index As Short
        ' GetPersonalizationInfo fills index as well as returning the info; a negative index means
        ' no valid block was found and the editors stay unchanged.
        Dim dpInfo As DevicePersonalization_Type = GetPersonalizationInfo(ConnectedSerialPort, index)

        If (index < 0) Then
            XtraMessageBox.Show(String.Format("Unable to load any valid Device Personalization information!"), _
                                "Device Personalization Data Retrieval Failed!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        Else

            ' Puts each field back into the editor it was read from in sbtnGo_Click, so the
            ' operator can edit it and upload again with Go.
            teditDeviceDescription.Text = dpInfo.DeviceDescription
            Me.DateEditPurchaseLeaseDate.EditValue = dpInfo.PurchaseLeaseDate
            meditDeviceNotes.Text = dpInfo.DeviceNotes

            teditCompanyName.Text = dpInfo.CompanyName
            teditCompanyAddressLine1.Text = dpInfo.AddressLine1
            teditCompanyAddressLine2.Text = dpInfo.AddressLine2
            teditCompanyCity.Text = dpInfo.City
            teditCompanyProvinceState.Text = dpInfo.ProvinceState
            teditCompanyCountry.Text = dpInfo.Country
            teditCompanyPostalZipCode.Text = dpInfo.PostalZipCode
            teditCompanyTelephoneNumbers.Text = dpInfo.CompanyPhoneNumbers
            teditCompanyFaxNumbers.Text = dpInfo.CompanyFaxNumbers
            teditCompanyEmailAddresses.Text = dpInfo.CompanyEmailAddresses
            teditCompanyContacts.Text = dpInfo.CompanyContacts

            teditOperatorNames.Text = dpInfo.OperatorNames
            teditOperatorTelephoneNumbers.Text = dpInfo.OperatorPhoneNumbers
            teditOperatorFaxNumbers.Text = dpInfo.OperatorFaxNumbers
            teditOperatorEmailAddresses.Text = dpInfo.OperatorEmailAddresses

            teditAreaName.Text = dpInfo.AreaName
            teditFieldName.Text = dpInfo.FieldName

        End If

    End Sub

#End Region ' Subroutines and Functions

End Class
