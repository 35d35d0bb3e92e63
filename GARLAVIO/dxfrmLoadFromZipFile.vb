' Lets the user browse two folders, one holding new license files and one holding the current
' license files, and shows the details of whichever file is picked in either list. Each folder
' text box rescans its folder on every text change and lists the top-level files whose names start
' with PPP_LICENSE_FILE. Picking a file builds its path and creates a fresh
' TestS2S_CopyAuthentication from the three Friend fields. The handler then reads the file through
' that object and fills the labels and the device and computer lists from its properties. The
' caller has to set those fields before either folder text is filled, and it gets OK or Cancel
' through DialogResult once the form hides.
Imports System.IO
Imports Microsoft.VisualBasic.FileIO

Public Class dxfrmLoadFromZipFile

#Region "   Local Objects   "

    ''' <summary>
    ''' Used both as the file-name prefix in the folder scans and as the first constructor argument
    ''' for each authentication object. A change only affects later scans and selections, so it must
    ''' be set before a folder path is entered.
    ''' </summary>
    Friend PPP_LICENSE_FILE As String = ""
    ''' <summary>
    ''' Passed unchanged to every TestS2S_CopyAuthentication this form creates, together with
    ''' PPP_LICENSE_FILE and PPP_SEED_NUMBER.
    ''' </summary>
    Friend PPP_PASSWORD As String = ""
    Friend PPP_SEED_NUMBER As Int32 = 0

#End Region

#Region "   Control Events  "

    ''' <summary>
    ''' Runs on every edit of the source path, so typing a path one character at a time rescans the
    ''' folder on each keystroke. A path that does not exist yet simply leaves the list empty.
    ''' </summary>
    Private Sub lcLicenseFileSourcePath_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lcLicenseFileSourcePath.TextChanged
        Dim sFileName As String

        With lbcNewFiles
            .Items.Clear()
            If My.Computer.FileSystem.DirectoryExists(lcLicenseFileSourcePath.Text) Then
                ' The pattern is the prefix followed by "*", so only top-level files whose names
                ' begin with PPP_LICENSE_FILE are listed. Subfolders are never searched.
                For Each sFileName In My.Computer.FileSystem.GetFiles(lcLicenseFileSourcePath.Text, FileIO.SearchOption.SearchTopLevelOnly, PPP_LICENSE_FILE & "*")
                    ' Only the bare file name is stored, which is why the selection handler has to
                    ' join it back onto the folder text.
                    .Items.Add(My.Computer.FileSystem.GetFileInfo(sFileName).Name)
                Next
            End If
            ' Loading is offered only while at least one matching file is listed, and the detail
            ' group box is hidden along with the disabled button when there is none.
            If .Items.Count > 0 Then
                sbtnLoadFiles.Enabled = True
                gcNewFileInformation.Visible = True
            Else
                sbtnLoadFiles.Enabled = False
                gcNewFileInformation.Visible = False
            End If
        End With
    End Sub

    Private Sub stnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stnCancel.Click
        ' Hide is used rather than Close, so the instance and its controls stay intact for the
        ' code that showed the dialog. The Cancel result tells that code that nothing is to be
        ' loaded.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Hide()
    End Sub

    Private Sub lbcNewFiles_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbcNewFiles.SelectedIndexChanged

        Dim sLicenseFileStatusMessage As String
        Dim sNewFileToLoad As String
        Dim sComputerIDs As String()
        Dim sDevices As String()

        Dim lSmartShotFeatureExpirationDate As Date
        Dim eSmartShotAuthorizationMode As AuthorizationModeEnum
        Dim iSmartShotAuthorizationMode As Int32
        Dim lWizardFeatureExpirationDate As Date
        Dim eWizardAuthorizationMode As AuthorizationModeEnum
        Dim iWizardAuthorizationMode As Int32

        ' An index of -1 occurs when the list is cleared by a rescan. In that case the previous
        ' details are left on screen unchanged.
        If lbcNewFiles.SelectedIndex >= 0 Then

            lbcNewFileComputers.Items.Clear()
            lbcNewFileDevices.Items.Clear()

            ' The path is plain concatenation with no separator added, so the folder text must end
            ' with a path separator to name the listed file.
            sNewFileToLoad = lcLicenseFileSourcePath.Text & lbcNewFiles.Items.Item(lbcNewFiles.SelectedIndex)

            ' A new authentication object is built for each selection, so nothing read from one
            ' file carries over to the next.
            With New TestS2S_CopyAuthentication(PPP_LICENSE_FILE, PPP_PASSWORD, PPP_SEED_NUMBER)

                ' The returned status message is kept and only shown further down, after all the
                ' properties have been displayed.
                sLicenseFileStatusMessage = .GetLicenseFileInfo(sNewFileToLoad)

                '*** License Type Information 
                If .Authenticated Then
                    'this is an authenticated copy
                    If Not (.Demonstration) Then
                        lcNewFileLicenseType.Text = "<Authorized Copy>"
                    Else
                        ' For a demonstration copy the label shows DemoExpirationDate instead of a
                        ' fixed tag. The unauthenticated branch below shows the same value with "
                        ' [Expired]" appended.
                        lcNewFileLicenseType.Text = .DemoExpirationDate
                    End If
                Else
                    'this is an un-authenticated copy
                    If Not (.Demonstration) Then
                        lcNewFileLicenseType.Text = "<Unauthorized Copy>"
                    Else
                        lcNewFileLicenseType.Text = .DemoExpirationDate & " [Expired]"
                    End If
                End If

                '*** SmartShot Feature Membership 
                iSmartShotAuthorizationMode = .SmartShotFeatureAuthorizationMode
                ' Only values defined in AuthorizationModeEnum are converted. Any other integer is
                ' treated as UninitializedOrDisabled, which produces the plain "." ending further
                ' down.
                If [Enum].IsDefined(GetType(AuthorizationModeEnum), iSmartShotAuthorizationMode) Then
                    ' The integer is turned into its decimal string and parsed back, so for
                    ' example a 2 selects the member whose value is 2.
                    eSmartShotAuthorizationMode = CType([Enum].Parse(GetType(AuthorizationModeEnum), CType(iSmartShotAuthorizationMode, String), True), AuthorizationModeEnum)
                Else
                    eSmartShotAuthorizationMode = AuthorizationModeEnum.UninitializedOrDisabled
                End If
                lSmartShotFeatureExpirationDate = .SmartShotFeatureExpirationDate
                If .IsSmartShotFeatureEnabled Then
                    lcNewFileSmartShotFeature.Text = "    [S]mart[S]hot [T]echnology enabled"
                Else
                    lcNewFileSmartShotFeature.Text = "    [S]mart[S]hot [T]echnology disabled"
                End If
                ' The suffix depends on both the mode and the enabled flag. A date-limited feature
                ' reads "(expires ...)" while enabled and "(expired ...)" once disabled, with the
                ' date written as year, abbreviated month name and two-digit day.
                If eSmartShotAuthorizationMode = AuthorizationModeEnum.EnabledUntilSpecifiedDate Then
                    If .IsSmartShotFeatureEnabled Then
                        lcNewFileSmartShotFeature.Text += String.Format(" (expires {0:yyyy-MMM-dd}).", lSmartShotFeatureExpirationDate)
                    Else
                        lcNewFileSmartShotFeature.Text += String.Format(" (expired {0:yyyy-MMM-dd}).", lSmartShotFeatureExpirationDate)
                    End If
                ElseIf eSmartShotAuthorizationMode = AuthorizationModeEnum.EnabledWithMainApp Then
                    ' The result reads "    [S]mart[S]hot [T]echnology enabled (along with main
                    ' application)." or the same text with "disabled".
                    lcNewFileSmartShotFeature.Text += " (along with main application)."
                Else
                    lcNewFileSmartShotFeature.Text += "."
                End If

                '*** Wizard Feature Membership 
                iWizardAuthorizationMode = .WizardFeatureAuthorizationMode
                ' The same defined-value check and fallback as for SmartShot, applied to the
                ' wizard mode.
                If [Enum].IsDefined(GetType(AuthorizationModeEnum), iWizardAuthorizationMode) Then
                    eWizardAuthorizationMode = CType([Enum].Parse(GetType(AuthorizationModeEnum), CType(iWizardAuthorizationMode, String), True), AuthorizationModeEnum)
                Else
                    eWizardAuthorizationMode = AuthorizationModeEnum.UninitializedOrDisabled
                End If
                lWizardFeatureExpirationDate = .WizardFeatureExpirationDate
                If .IsWizardFeatureEnabled Then
                    lcNewFileWizardFeature.Text = "    [WIZ]ard Feature enabled"
                Else
                    lcNewFileWizardFeature.Text = "    [WIZ]ard Feature disabled"
                End If
                ' The same three-way suffix rule as SmartShot, built from the wizard mode, the
                ' wizard enabled flag and the wizard expiration date.
                If eWizardAuthorizationMode = AuthorizationModeEnum.EnabledUntilSpecifiedDate Then
                    If .IsWizardFeatureEnabled Then
                        lcNewFileWizardFeature.Text += String.Format(" (expires {0:yyyy-MMM-dd}).", lWizardFeatureExpirationDate)
                    Else
                        lcNewFileWizardFeature.Text += String.Format(" (expired {0:yyyy-MMM-dd}).", lWizardFeatureExpirationDate)
                    End If
                ElseIf eWizardAuthorizationMode = AuthorizationModeEnum.EnabledWithMainApp Then
                    lcNewFileWizardFeature.Text += " (along with main application)."
                Else
                    lcNewFileWizardFeature.Text += "."
                End If

                lcNewFileLicensedTo.Text = "Licensed To:  " & .LicensedUser.Trim()
                lcNewFileCompanyName.Text = .LicensedCompany.Trim()

                ' An empty status message hides the error label. Any other text is shown as is,
                ' while the details above stay filled from whatever the object exposes.
                If sLicenseFileStatusMessage.Length = 0 Then
                    lcNewFileErrorMessage.Visible = False
                Else
                    lcNewFileErrorMessage.Text = sLicenseFileStatusMessage
                    lcNewFileErrorMessage.Visible = True
                End If

                sDevices = .GetAuthorizedDeviceListFromSingleFile()
                ' AddRange appends to the lists that were cleared at the start of this handler, so
                ' they hold only the selected file's entries.
                lbcNewFileDevices.Items.AddRange(sDevices)

                sComputerIDs = .GetAuthorizedComputersFromSingleFile()
                lbcNewFileComputers.Items.AddRange(sComputerIDs)

            End With

            ' Forces a collection after the With block, by which point the authentication object
            ' created for this selection is no longer referenced.
            System.GC.Collect()

        End If
    End Sub

    ''' <summary>
    ''' Mirrors the new-file handler for the current license folder and fills the Existing set of
    ''' controls. In addition, it checks whether the new-file list holds a file with the same name.
    ''' </summary>
    Private Sub lbcExistingFiles_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbcExistingFiles.SelectedIndexChanged

        Dim sLicenseFileStatusMessage As String
        Dim sNewFileToLoad As String
        Dim sComputerIDs As String()
        Dim sDevices As String()

        Dim lSmartShotFeatureExpirationDate As Date
        Dim eSmartShotAuthorizationMode As AuthorizationModeEnum
        Dim iSmartShotAuthorizationMode As Int32
        Dim lWizardFeatureExpirationDate As Date
        Dim eWizardAuthorizationMode As AuthorizationModeEnum
        Dim iWizardAuthorizationMode As Int32

        Dim iCtr As Int16

        If lbcExistingFiles.SelectedIndex >= 0 Then

            lbcExistingFileComputers.Items.Clear()
            lbcExistingFileDevices.Items.Clear()

            ' The selected name is joined onto the current-folder text, with the same
            ' trailing-separator requirement as the new-file path.
            sNewFileToLoad = lcSoftwareLicenseFileFolder.Text & lbcExistingFiles.Items.Item(lbcExistingFiles.SelectedIndex)

            With New TestS2S_CopyAuthentication(PPP_LICENSE_FILE, PPP_PASSWORD, PPP_SEED_NUMBER)

                sLicenseFileStatusMessage = .GetLicenseFileInfo(sNewFileToLoad)

                '*** License Type Information 
                If .Authenticated Then
                    'this is an authenticated copy
                    If Not (.Demonstration) Then
                        lcExistingFileLicenseType.Text = "<Authorized Copy>"
                    Else
                        lcExistingFileLicenseType.Text = .DemoExpirationDate
                    End If
                Else
                    'this is an un-authenticated copy
                    If Not (.Demonstration) Then
                        lcExistingFileLicenseType.Text = "<Unauthorized Copy>"
                    Else
                        lcExistingFileLicenseType.Text = .DemoExpirationDate & " [Expired]"
                    End If
                End If

                '*** SmartShot Feature Membership 
                iSmartShotAuthorizationMode = .SmartShotFeatureAuthorizationMode
                If [Enum].IsDefined(GetType(AuthorizationModeEnum), iSmartShotAuthorizationMode) Then
                    eSmartShotAuthorizationMode = CType([Enum].Parse(GetType(AuthorizationModeEnum), CType(iSmartShotAuthorizationMode, String), True), AuthorizationModeEnum)
                Else
                    eSmartShotAuthorizationMode = AuthorizationModeEnum.UninitializedOrDisabled
                End If
                lSmartShotFeatureExpirationDate = .SmartShotFeatureExpirationDate
                If .IsSmartShotFeatureEnabled Then
                    lcExistingFileSmartShotFeature.Text = "    [S]mart[S]hot [T]echnology enabled"
                Else
                    lcExistingFileSmartShotFeature.Text = "    [S]mart[S]hot [T]echnology disabled"
                End If
                If eSmartShotAuthorizationMode = AuthorizationModeEnum.EnabledUntilSpecifiedDate Then
                    If .IsSmartShotFeatureEnabled Then
                        lcExistingFileSmartShotFeature.Text += String.Format(" (expires {0:yyyy-MMM-dd}).", lSmartShotFeatureExpirationDate)
                    Else
                        lcExistingFileSmartShotFeature.Text += String.Format(" (expired {0:yyyy-MMM-dd}).", lSmartShotFeatureExpirationDate)
                    End If
                ElseIf eSmartShotAuthorizationMode = AuthorizationModeEnum.EnabledWithMainApp Then
                    lcExistingFileSmartShotFeature.Text += " (along with main application)."
                Else
                    lcExistingFileSmartShotFeature.Text += "."
                End If

                '*** Wizard Feature Membership 
                iWizardAuthorizationMode = .WizardFeatureAuthorizationMode
                If [Enum].IsDefined(GetType(AuthorizationModeEnum), iWizardAuthorizationMode) Then
                    eWizardAuthorizationMode = CType([Enum].Parse(GetType(AuthorizationModeEnum), CType(iWizardAuthorizationMode, String), True), AuthorizationModeEnum)
                Else
                    eWizardAuthorizationMode = AuthorizationModeEnum.UninitializedOrDisabled
                End If
                lWizardFeatureExpirationDate = .WizardFeatureExpirationDate
                If .IsWizardFeatureEnabled Then
                    lcExistingFileWizardFeature.Text = "    [WIZ]ard Feature enabled"
                Else
                    lcExistingFileWizardFeature.Text = "    [WIZ]ard Feature disabled"
                End If
                If eWizardAuthorizationMode = AuthorizationModeEnum.EnabledUntilSpecifiedDate Then
                    If .IsWizardFeatureEnabled Then
                        lcExistingFileWizardFeature.Text += String.Format(" (expires {0:yyyy-MMM-dd}).", lWizardFeatureExpirationDate)
                    Else
                        lcExistingFileWizardFeature.Text += String.Format(" (expired {0:yyyy-MMM-dd}).", lWizardFeatureExpirationDate)
                    End If
                ElseIf eWizardAuthorizationMode = AuthorizationModeEnum.EnabledWithMainApp Then
                    lcExistingFileWizardFeature.Text += " (along with main application)."
                Else
                    lcExistingFileWizardFeature.Text += "."
                End If

                lcExistingFileLicensedTo.Text = "Licensed To:  " & .LicensedUser.Trim()
                lcExistingFileCompanyName.Text = .LicensedCompany.Trim()

                If sLicenseFileStatusMessage.Length = 0 Then
                    lcExistingFileErrorMessage.Visible = False
                Else
                    lcExistingFileErrorMessage.Text = sLicenseFileStatusMessage
                    lcExistingFileErrorMessage.Visible = True
                End If

                sDevices = .GetAuthorizedDeviceListFromSingleFile()
                lbcExistingFileDevices.Items.AddRange(sDevices)

                sComputerIDs = .GetAuthorizedComputersFromSingleFile()
                lbcExistingFileComputers.Items.AddRange(sComputerIDs)

            End With

            System.GC.Collect()

            ' The flag is reset first, so it reflects only the current selection. Otherwise it
            ' would stay visible after switching to a file with no match.
            lcExistingFileWillBeRenamed.Visible = False
            For iCtr = 0 To lbcNewFiles.Items.Count - 1
                ' The names are compared case-insensitively by upper-casing both sides. For
                ' example, a new file and an existing file whose names differ only in letter case
                ' still count as a match.
                If lbcExistingFiles.Items.Item(lbcExistingFiles.SelectedIndex).ToString.ToUpper = lbcNewFiles.Items.Item(iCtr).ToString.ToUpper Then
                    lcExistingFileWillBeRenamed.Visible = True
                    Exit For
                End If
            Next

        End If

        ' This sits outside the index check, so the group box is shown even when the selection
        ' event fires with no item selected.
        gcExistingFileInformation.Visible = True

    End Sub

    ''' <summary>
    ''' Rescans the current-license folder the same way the source path does. It only toggles the
    ''' group box and never enables or disables the load button.
    ''' </summary>
    Private Sub lcSoftwareLicenseFileFolder_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lcSoftwareLicenseFileFolder.TextChanged
        Dim sFileName As String
        With lbcExistingFiles
            .Items.Clear()
            If My.Computer.FileSystem.DirectoryExists(lcSoftwareLicenseFileFolder.Text) Then
                For Each sFileName In My.Computer.FileSystem.GetFiles(lcSoftwareLicenseFileFolder.Text, FileIO.SearchOption.SearchTopLevelOnly, PPP_LICENSE_FILE & "*")
                    .Items.Add(My.Computer.FileSystem.GetFileInfo(sFileName).Name)
                Next
            End If
            If .Items.Count > 0 Then
                gcExistingFileInformation.Visible = True
            Else
                gcExistingFileInformation.Visible = False
            End If
        End With
    End Sub

    Private Sub sbtnLoadFiles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnLoadFiles.Click
        ' Repeats the non-empty check that also governs the button's Enabled state, so OK is
        ' returned only while some new file is listed.
        If lbcNewFiles.Items.Count > 0 Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Hide()
        End If
    End Sub

#End Region

End Class
