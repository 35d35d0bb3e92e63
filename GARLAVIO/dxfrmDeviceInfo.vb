' Fills a DevExpress form with one device's details and hides it again when OK is clicked.
' DisplayDeviceInformation matches the unit address against the authorized list from
' modMain.GetAuthorizedList to find a display name. It then copies the caller's version strings
' and the shot file's DeviceInfo fields (device, company, operator and area) into the form's
' labels and editors.
Imports DevExpress.XtraEditors

Public Class dxfrmDeviceInfo

#Region "Public"
    Friend Sub DisplayDeviceInformation( _
            ByVal ShotDataFile As modAnalysisInfo.ShotFileInfo_type, _
            ByVal strUnitAddress As String, _
            ByVal strFirmwareVersion As String, _
            ByVal strHardwareVersion As String)
        ' Stays empty when the list is Nothing or no entry matches, so the name label then shows
        ' nothing.
        Dim strDeviceName As String = ""

        'See if this bluetooth address is internal or external
        Dim straryList() As String = modMain.GetAuthorizedList
        If Not straryList Is Nothing Then
            Dim strTemp() As String
            For i As Int16 = 0 To (straryList.Length - 1)
                ' Each entry is read as "name|address"; for example, "Unit7|ABC123" gives the name
                ' "Unit7" for the address "ABC123". An entry that splits into any other number of
                ' parts is skipped.
                strTemp = straryList(i).Split("|"c)
                If Not strTemp Is Nothing AndAlso strTemp.Length = 2 Then
                    ' The match is plain, case-sensitive string equality, with no trimming or
                    ' normalising of the address.
                    If strUnitAddress = strTemp(1) Then
                        'Found this key value pair therefore replace name with Key
                        strDeviceName = strTemp(0)
                        ' Because the loop stops here, the first entry wins when an address
                        ' appears more than once.
                        Exit For 'exit the loop since we found the key value pair
                    End If
                End If
            Next i
        End If

        ' String.Format turns a Nothing argument into an empty string, so the labels never receive
        ' Nothing.
        lcDeviceName.Text = String.Format("{0}", strDeviceName)
        lcUnitAddress.Text = String.Format("{0}", strUnitAddress)
        lcFileSaveVersion.Text = String.Format("{0}", ShotDataFile.FileSaveVersion)
        lcFirmwareVersion.Text = String.Format("{0}", strFirmwareVersion)
        lcHardwareVersion.Text = String.Format("{0}", strHardwareVersion)

        teditDeviceDescription.Text = ShotDataFile.DeviceInfo.DeviceDescription
        DateEditPurchaseLeaseDate.EditValue = ShotDataFile.DeviceInfo.PurchaseLeaseDate
        meditDeviceNotes.Text = ShotDataFile.DeviceInfo.DeviceNotes

        teditCompanyName.Text = ShotDataFile.DeviceInfo.CompanyName
        teditCompanyAddressLine1.Text = ShotDataFile.DeviceInfo.AddressLine1
        teditCompanyAddressLine2.Text = ShotDataFile.DeviceInfo.AddressLine2
        teditCompanyCity.Text = ShotDataFile.DeviceInfo.City
        teditCompanyProvinceState.Text = ShotDataFile.DeviceInfo.ProvinceState
        teditCompanyCountry.Text = ShotDataFile.DeviceInfo.Country
        teditCompanyPostalZipCode.Text = ShotDataFile.DeviceInfo.PostalZipCode
        teditCompanyTelephoneNumbers.Text = ShotDataFile.DeviceInfo.CompanyPhoneNumbers
        teditCompanyFaxNumbers.Text = ShotDataFile.DeviceInfo.CompanyFaxNumbers
        teditCompanyEmailAddresses.Text = ShotDataFile.DeviceInfo.CompanyEmailAddresses
        teditCompanyContacts.Text = ShotDataFile.DeviceInfo.CompanyContacts

        teditOperatorNames.Text = ShotDataFile.DeviceInfo.OperatorNames
        teditOperatorTelephoneNumbers.Text = ShotDataFile.DeviceInfo.OperatorPhoneNumbers
        teditOperatorFaxNumbers.Text = ShotDataFile.DeviceInfo.OperatorFaxNumbers
        teditOperatorEmailAddresses.Text = ShotDataFile.DeviceInfo.OperatorEmailAddresses

        teditAreaName.Text = ShotDataFile.DeviceInfo.AreaName
        teditFieldName.Text = ShotDataFile.DeviceInfo.FieldName

    End Sub
#End Region

    Private Sub sbtnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles sbtnOK.Click
        ' Hiding rather than closing keeps this form instance, so a later DisplayDeviceInformation
        ' call can refill and show it again.
        Me.Hide()
    End Sub
End Class
