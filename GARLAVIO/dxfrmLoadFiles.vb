' Dialog for choosing a folder of new license files and comparing them with the files already in
' the application's license folder. Changing either folder label's text re-lists that folder's
' top-level files whose names start with PPP_LICENSE_FILE. Selecting a listed file builds a
' TestS2S_CopyAuthentication from the three PPP fields, reads that file, and shows its license
' type, feature states, licensee, devices and computers. The PPP fields must be set before either
' folder text changes, because both the file search and the decoding use them. The form ends by
' hiding itself with OK or Cancel, so it and its fields can still be read once it is no longer
' shown.
Imports DevExpress.XtraEditors

Public Class dxfrmLoadFiles

#Region "Class-level variable declarations..."
    ''' <summary>
    ''' File-name prefix used as the search pattern (prefix &amp; "*") and passed to every
    ''' TestS2S_CopyAuthentication; left empty, the pattern becomes "*" and every top-level file is
    ''' listed.
    ''' </summary>
    Friend PPP_LICENSE_FILE As String = ""
    ''' <summary>
    ''' Passed unchanged, along with the prefix and seed, to each TestS2S_CopyAuthentication built
    ''' on selection.
    ''' </summary>
    Friend PPP_PASSWORD As String = ""
    Friend PPP_SEED_NUMBER As Integer = 0
#End Region

    ''' <summary>
    ''' Lets the user pick the source folder, but refuses the application's own license folder,
    ''' since the source and destination would then be the same place.
    ''' </summary>
    Private Sub sbtnChangeFolderPath_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles sbtnChangeFolderPath.Click
        '*******************************
        ' Choose software license files
        ' folder path...
        '*******************************
        Dim strFolderPath As String
        Dim strErrMsg As String
        With FolderBrowserDialog1
            .Description = "Change Folder Path (for software license files)"
            ' Opens the browser at the current source path so the user starts from the last
            ' choice.
            .SelectedPath = lcLicenseFileSourcePath.Text
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                strFolderPath = .SelectedPath
                strFolderPath = .SelectedPath
                ' Paths are later built by plain concatenation of folder text and file name, so a
                ' separator is appended here: "C:\Lic" becomes "C:\Lic\", and "X" then yields
                ' "C:\Lic\X".
                If Not strFolderPath.EndsWith("\") Then strFolderPath = strFolderPath & "\"
                ' Compared case-insensitively as text, so it matches only when the other label
                ' holds the same spelling, including its trailing backslash.
                If strFolderPath.ToUpper = lcSoftwareLicenseFileFolder.Text.ToUpper Then
                    strErrMsg = "Please choose a folder other than the Software License Files folder for the application." & vbNewLine & vbNewLine & _
                                "If you have already moved you license file(s) to this folder then there is no need to " & vbNewLine & _
                                "LOAD those files to this location as all this process is doing is moving the license " & vbNewLine & _
                                "files to the Software License Files folder for the application." & vbNewLine & vbNewLine
                    DevExpress.XtraEditors.XtraMessageBox.Show(strErrMsg, "This folder is not allowed!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Else
                    ' Setting the label's text raises its TextChanged handler, which rebuilds the
                    ' new-files list.
                    lcLicenseFileSourcePath.Text = strFolderPath
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Rebuilds the new-files list from the source folder; a missing folder or no matches leaves
    ''' the list empty.
    ''' </summary>
    Private Sub lcLicenseFileSourcePath_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lcLicenseFileSourcePath.TextChanged
        With lbcNewFiles
            .Items.Clear()
            If My.Computer.FileSystem.DirectoryExists(lcLicenseFileSourcePath.Text) Then
                ' Only the top level is searched, and only bare file names are stored, so later
                ' handlers must prepend the folder text to get a full path.
                For Each FileItem As String In My.Computer.FileSystem.GetFiles(lcLicenseFileSourcePath.Text, FileIO.SearchOption.SearchTopLevelOnly, PPP_LICENSE_FILE & "*")
                    .Items.Add(My.Computer.FileSystem.GetFileInfo(FileItem).Name)
                Next
            End If
            ' The load button and the details group depend on at least one file being listed, so
            ' sbtnLoadFiles_Click is reachable only with a non-empty list.
            If .Items.Count > 0 Then
                '***************************************************
                ' Found file(s) to be moved - enable open button...
                '***************************************************
                sbtnLoadFiles.Enabled = True
                gcNewFileInformation.Visible = True
            Else
                '*********************************
                ' No eligible file(s) to be moved
                '*********************************
                sbtnLoadFiles.Enabled = False
                gcNewFileInformation.Visible = False
            End If
        End With
    End Sub

    ''' <summary>
    ''' Hides instead of closing, so the form and its fields stay usable after it is dismissed.
    ''' </summary>
    Private Sub stnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles stnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Shows the decoded contents of the selected new file; the existing-files handler repeats the
    ''' same steps for the other panel.
    ''' </summary>
    Private Sub lbcNewFiles_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbcNewFiles.SelectedIndexChanged
        ' Clearing the list moves the index to -1, and this guard skips that case.
        If lbcNewFiles.SelectedIndex >= 0 Then
            ' Device and computer lists are emptied first because AddRange below appends rather
            ' than replaces.
            lbcNewFileComputers.Items.Clear()
            lbcNewFileDevices.Items.Clear()

            ' Relies on the trailing separator added in sbtnChangeFolderPath_Click; the folder
            ' text and file name are joined with nothing between them.
            Dim strNewLicenseFilePath As String = lcLicenseFileSourcePath.Text & _
                                                    lbcNewFiles.Items(lbcNewFiles.SelectedIndex)
            ' A fresh instance for every selection, so no results carry over from a previously
            ' selected file.
            Dim frmTestS2S_CopyAuthentication As New TestS2S_CopyAuthentication(PPP_LICENSE_FILE,
                                                                            PPP_PASSWORD,
                                                                            PPP_SEED_NUMBER)
            ' All properties read below are taken after this call on the same instance; the
            ' returned text is shown as an error when it is not empty.
            Dim strErrMsg As String = frmTestS2S_CopyAuthentication.GetLicenseFileInfo(strNewLicenseFilePath)

            ' Four outcomes: authenticated and not a demo gives "<Authorized Copy>"; an
            ' authenticated demo shows its expiration text; not authenticated and not a demo gives
            ' "<Unauthorized Copy>"; otherwise the expiration text plus " [Expired]".
            If frmTestS2S_CopyAuthentication.Authenticated Then
                If Not frmTestS2S_CopyAuthentication.Demonstration Then
                    lcNewFileLicenseType.Text = "<Authorized Copy>"
                Else
                    lcNewFileLicenseType.Text = frmTestS2S_CopyAuthentication.DemoExpirationDate
                End If
            Else
                If Not frmTestS2S_CopyAuthentication.Demonstration Then
                    lcNewFileLicenseType.Text = "<Unauthorized Copy>"
                Else
                    lcNewFileLicenseType.Text = frmTestS2S_CopyAuthentication.DemoExpirationDate & " [Expired]"
                End If
            End If

            '************************************
            ' Get SmartShot Technology info...
            '************************************
            Dim intSmartShotMode As Integer = frmTestS2S_CopyAuthentication.SmartShotFeatureAuthorizationMode
            ' The raw integer mode is turned into an AuthorizationModeEnum value here.
            Dim SmartShotAuthState As AuthorizationModeEnum
            ' IsDefined lets Parse see only numbers that are declared members; any other number
            ' falls back to UninitializedOrDisabled, so an unknown mode is treated as disabled.
            If [Enum].IsDefined(GetType(AuthorizationModeEnum), intSmartShotMode) Then
                SmartShotAuthState = [Enum].Parse(GetType(AuthorizationModeEnum), CStr(intSmartShotMode), True)
            Else
                SmartShotAuthState = AuthorizationModeEnum.UninitializedOrDisabled
            End If
            Dim datSmartShotExpirationDate As Date = frmTestS2S_CopyAuthentication.SmartShotFeatureExpirationDate
            ' The enabled/disabled wording comes from IsSmartShotFeatureEnabled alone; the mode
            ' chooses only the suffix appended below.
            If frmTestS2S_CopyAuthentication.IsSmartShotFeatureEnabled Then
                lcNewFileSmartShotFeature.Text = "    [S]mart[S]hot [T]echnology enabled"
            Else
                lcNewFileSmartShotFeature.Text = "    [S]mart[S]hot [T]echnology disabled"
            End If
            ' A date-limited mode shows "expires" or "expired" depending on the enabled flag, with
            ' the date as four-digit year, abbreviated month name and two-digit day. Every branch
            ' ends the text with a period.
            If SmartShotAuthState = AuthorizationModeEnum.EnabledUntilSpecifiedDate Then
                If frmTestS2S_CopyAuthentication.IsSmartShotFeatureEnabled Then
                    lcNewFileSmartShotFeature.Text &= String.Format(" (expires {0:yyyy-MMM-dd}).", datSmartShotExpirationDate)
                Else
                    lcNewFileSmartShotFeature.Text &= String.Format(" (expired {0:yyyy-MMM-dd}).", datSmartShotExpirationDate)
                End If
            ElseIf SmartShotAuthState = AuthorizationModeEnum.EnabledWithMainApp Then
                lcNewFileSmartShotFeature.Text &= " (along with main application)."
            Else
                lcNewFileSmartShotFeature.Text &= "."
            End If

            '*************************
            ' Get Wizard Feature info...
            '*************************
            Dim intWizardMode As Integer = frmTestS2S_CopyAuthentication.WizardFeatureAuthorizationMode
            ' Same decoding as the SmartShot block: the mode is checked with IsDefined, undefined
            ' values become UninitializedOrDisabled, and the enabled flag picks between "expires"
            ' and "expired".
            Dim WizardAuthState As AuthorizationModeEnum
            If [Enum].IsDefined(GetType(AuthorizationModeEnum), intWizardMode) Then
                WizardAuthState = [Enum].Parse(GetType(AuthorizationModeEnum), CStr(intWizardMode), True)
            Else
                WizardAuthState = AuthorizationModeEnum.UninitializedOrDisabled
            End If
            Dim datWizardExpirationDate As Date = frmTestS2S_CopyAuthentication.WizardFeatureExpirationDate
            If frmTestS2S_CopyAuthentication.IsWizardFeatureEnabled Then
                lcNewFileWizardFeature.Text = "    [WIZ]ard Feature enabled"
            Else
                lcNewFileWizardFeature.Text = "    [WIZ]ard Feature disabled"
            End If
            If WizardAuthState = AuthorizationModeEnum.EnabledUntilSpecifiedDate Then
                If frmTestS2S_CopyAuthentication.IsWizardFeatureEnabled Then
                    lcNewFileWizardFeature.Text &= String.Format(" (expires {0:yyyy-MMM-dd}).", datWizardExpirationDate)
                Else
                    lcNewFileWizardFeature.Text &= String.Format(" (expired {0:yyyy-MMM-dd}).", datWizardExpirationDate)
                End If
            ElseIf WizardAuthState = AuthorizationModeEnum.EnabledWithMainApp Then
                lcNewFileWizardFeature.Text &= " (along with main application)."
            Else
                lcNewFileWizardFeature.Text &= "."
            End If

            ' Licensee and company are trimmed before display.
            lcNewFileLicensedTo.Text = "Licensed To:  " & frmTestS2S_CopyAuthentication.LicensedUser.Trim
            lcNewFileCompanyName.Text = frmTestS2S_CopyAuthentication.LicensedCompany.Trim
            ' An empty message hides the error label, so text left from an earlier file is never
            ' shown.
            If strErrMsg.Length = 0 Then
                lcNewFileErrorMessage.Visible = False
            Else
                lcNewFileErrorMessage.Text = strErrMsg
                lcNewFileErrorMessage.Visible = True
            End If

            ' These lists were cleared at the start of the handler, so they show only this file's
            ' entries.
            Dim strDevices() As String = frmTestS2S_CopyAuthentication.GetAuthorizedDeviceListFromSingleFile
            lbcNewFileDevices.Items.AddRange(strDevices)
            Dim strComputers() As String = frmTestS2S_CopyAuthentication.GetAuthorizedComputersFromSingleFile
            lbcNewFileComputers.Items.AddRange(strComputers)

            '************************
            'Clean up
            '************************
            frmTestS2S_CopyAuthentication = Nothing
            GC.Collect()
        End If
    End Sub

    ''' <summary>
    ''' Mirrors lbcNewFiles_SelectedIndexChanged for a file already in the application's folder, and
    ''' also flags whether a new file with the same name exists.
    ''' </summary>
    Private Sub lbcExistingFiles_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbcExistingFiles.SelectedIndexChanged
        If lbcExistingFiles.SelectedIndex >= 0 Then
            lbcExistingFileComputers.Items.Clear()
            lbcExistingFileDevices.Items.Clear()

            ' No handler here appends a separator to this folder text, so it must already end with
            ' one for the path to be valid.
            Dim strExistingLicenseFilePath As String = lcSoftwareLicenseFileFolder.Text & _
                                                        lbcExistingFiles.Items(lbcExistingFiles.SelectedIndex)
            Dim frmTestS2S_CopyAuthentication As New TestS2S_CopyAuthentication(PPP_LICENSE_FILE,
                                                                    PPP_PASSWORD,
                                                                    PPP_SEED_NUMBER)
            Dim strErrMsg As String = frmTestS2S_CopyAuthentication.GetLicenseFileInfo(strExistingLicenseFilePath)

            If frmTestS2S_CopyAuthentication.Authenticated Then
                If Not frmTestS2S_CopyAuthentication.Demonstration Then
                    lcExistingFileLicenseType.Text = "<Authorized Copy>"
                Else
                    lcExistingFileLicenseType.Text = frmTestS2S_CopyAuthentication.DemoExpirationDate
                End If
            Else
                If Not frmTestS2S_CopyAuthentication.Demonstration Then
                    lcExistingFileLicenseType.Text = "<Unauthorized Copy>"
                Else
                    lcExistingFileLicenseType.Text = frmTestS2S_CopyAuthentication.DemoExpirationDate & " [Expired]"
                End If
            End If

            '************************************
            ' Get SmartShot Technology info...
            '************************************
            Dim intSmartShotMode As Integer = frmTestS2S_CopyAuthentication.SmartShotFeatureAuthorizationMode
            ' Same mode decoding as the new-file panel: undefined integers fall back to
            ' UninitializedOrDisabled.
            Dim SmartShotAuthState As AuthorizationModeEnum
            If [Enum].IsDefined(GetType(AuthorizationModeEnum), intSmartShotMode) Then
                SmartShotAuthState = [Enum].Parse(GetType(AuthorizationModeEnum), CStr(intSmartShotMode), True)
            Else
                SmartShotAuthState = AuthorizationModeEnum.UninitializedOrDisabled
            End If
            Dim datSmartShotExpirationDate As Date = frmTestS2S_CopyAuthentication.SmartShotFeatureExpirationDate
            If frmTestS2S_CopyAuthentication.IsSmartShotFeatureEnabled Then
                lcExistingFileSmartShotFeature.Text = "    [S]mart[S]hot [T]echnology enabled"
            Else
                lcExistingFileSmartShotFeature.Text = "    [S]mart[S]hot [T]echnology disabled"
            End If
            If SmartShotAuthState = AuthorizationModeEnum.EnabledUntilSpecifiedDate Then
                If frmTestS2S_CopyAuthentication.IsSmartShotFeatureEnabled Then
                    lcExistingFileSmartShotFeature.Text &= String.Format(" (expires {0:yyyy-MMM-dd}).", datSmartShotExpirationDate)
                Else
                    lcExistingFileSmartShotFeature.Text &= String.Format(" (expired {0:yyyy-MMM-dd}).", datSmartShotExpirationDate)
                End If
            ElseIf SmartShotAuthState = AuthorizationModeEnum.EnabledWithMainApp Then
                lcExistingFileSmartShotFeature.Text &= " (along with main application)."
            Else
                lcExistingFileSmartShotFeature.Text &= "."
            End If

            '*************************
            ' Get Wizard Feature info...
            '*************************
            Dim intWizardMode As Integer = frmTestS2S_CopyAuthentication.WizardFeatureAuthorizationMode
            ' Wizard mode is decoded the same way; only declared values are parsed.
            Dim WizardAuthState As AuthorizationModeEnum
            If [Enum].IsDefined(GetType(AuthorizationModeEnum), intWizardMode) Then
                WizardAuthState = [Enum].Parse(GetType(AuthorizationModeEnum), CStr(intWizardMode), True)
            Else
                WizardAuthState = AuthorizationModeEnum.UninitializedOrDisabled
            End If
            Dim datWizardExpirationDate As Date = frmTestS2S_CopyAuthentication.WizardFeatureExpirationDate
            If frmTestS2S_CopyAuthentication.IsWizardFeatureEnabled Then
                lcExistingFileWizardFeature.Text = "    [WIZ]ard Feature enabled"
            Else
                lcExistingFileWizardFeature.Text = "    [WIZ]ard Feature disabled"
            End If
            If WizardAuthState = AuthorizationModeEnum.EnabledUntilSpecifiedDate Then
                If frmTestS2S_CopyAuthentication.IsWizardFeatureEnabled Then
                    lcExistingFileWizardFeature.Text &= String.Format(" (expires {0:yyyy-MMM-dd}).", datWizardExpirationDate)
                Else
                    lcExistingFileWizardFeature.Text &= String.Format(" (expired {0:yyyy-MMM-dd}).", datWizardExpirationDate)
                End If
            ElseIf WizardAuthState = AuthorizationModeEnum.EnabledWithMainApp Then
                lcExistingFileWizardFeature.Text &= " (along with main application)."
            Else
                lcExistingFileWizardFeature.Text &= "."
            End If

            lcExistingFileLicensedTo.Text = "Licensed To:  " & frmTestS2S_CopyAuthentication.LicensedUser.Trim
            lcExistingFileCompanyName.Text = frmTestS2S_CopyAuthentication.LicensedCompany.Trim
            If strErrMsg.Length = 0 Then
                lcExistingFileErrorMessage.Visible = False
            Else
                lcExistingFileErrorMessage.Text = strErrMsg
                lcExistingFileErrorMessage.Visible = True
            End If

            Dim strDevices() As String = frmTestS2S_CopyAuthentication.GetAuthorizedDeviceListFromSingleFile
            lbcExistingFileDevices.Items.AddRange(strDevices)
            Dim strComputers() As String = frmTestS2S_CopyAuthentication.GetAuthorizedComputersFromSingleFile
            lbcExistingFileComputers.Items.AddRange(strComputers)

            '************************
            'Clean up
            '************************
            frmTestS2S_CopyAuthentication = Nothing
            GC.Collect()

            ' The rename notice is reset for each selection and shown only when a match is found
            ' below.
            lcExistingFileWillBeRenamed.Visible = False
            Dim iCount As Short
            ' Names are compared case-insensitively, so an existing "ABC" and a new "abc" count as
            ' the same file; the loop stops at the first match.
            For iCount = 0 To lbcNewFiles.Items.Count - 1
                If lbcExistingFiles.Items(lbcExistingFiles.SelectedIndex).ToString.ToUpper = lbcNewFiles.Items(iCount).ToString.ToUpper Then
                    lcExistingFileWillBeRenamed.Visible = True
                    Exit For
                End If
            Next

        End If
        ' Runs outside the selection check, so the group becomes visible even when the index is
        ' -1.
        gcExistingFileInformation.Visible = True
    End Sub

    ''' <summary>
    ''' Rebuilds the existing-files list with the same prefix search as the source folder. Here only
    ''' the group's visibility is set, with no button to enable.
    ''' </summary>
    Private Sub lcSoftwareLicenseFileFolder_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lcSoftwareLicenseFileFolder.TextChanged
        With lbcExistingFiles
            .Items.Clear()
            If My.Computer.FileSystem.DirectoryExists(lcSoftwareLicenseFileFolder.Text) Then
                For Each FileItem As String In My.Computer.FileSystem.GetFiles(lcSoftwareLicenseFileFolder.Text, FileIO.SearchOption.SearchTopLevelOnly, PPP_LICENSE_FILE & "*")
                    .Items.Add(My.Computer.FileSystem.GetFileInfo(FileItem).Name)
                Next
            End If
            If .Items.Count > 0 Then
                '******************************************************
                ' Found existing eligible license file(s)
                '******************************************************
                gcExistingFileInformation.Visible = True
            Else
                '********************************************
                ' No existing eligible license file(s) to select
                '********************************************
                gcExistingFileInformation.Visible = False
            End If
        End With
    End Sub

    ''' <summary>
    ''' Returns OK only when at least one new file is listed; with an empty list the click does
    ''' nothing and the form stays open.
    ''' </summary>
    Private Sub sbtnLoadFiles_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles sbtnLoadFiles.Click
        If lbcNewFiles.Items.Count > 0 Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Hide()
        End If
    End Sub
End Class
