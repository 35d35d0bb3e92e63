Imports DevExpress.XtraEditors

Public Class dxfrmUnlockApp

    ''' <summary>
    ''' These fields are meaningful only after a successful attempt. Before that they keep their
    ''' defaults or values from an earlier success.
    ''' </summary>
    Friend Authentic As Boolean
    Friend Demo As Boolean
    Friend DemoExpires As String
    Friend UserName As String
    Friend LicensedCompany As String


    Private Sub sbtnUnlock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnUnlock.Click

        ' The hidden text boxes supply the license file name, password and seed. Val turns empty
        ' or non-numeric seed text into 0.
        Dim s2s As New TestS2S_CopyAuthentication(Me.txtFileName.Text, Me.txtPassword.Text, Val(Me.txtSeedNumber.Text))

        Dim strSoftwareLicenseFileFolder As String = DoesFolderExist("\Software License Files")

        ' Authentic is reset before each attempt, so a failed attempt never leaves an earlier True
        ' in place.
        Me.Authentic = False

        If Not s2s.CheckLicenseFile(strSoftwareLicenseFileFolder) Then
            XtraMessageBox.Show("Unable to access license file!", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            ' Val reads only leading digits. "123abc" gives 123, and text with no leading digits
            ' gives 0.
            s2s.AuthorizeLicenseFiles(Me.teComputerID.Text, Me.teRandomNumber.Text, Val(Me.teAuthorizationCode.Text), Me.teLicensedUser.Text, Me.teCompanyName.Text, strSoftwareLicenseFileFolder)

            If s2s.Authenticated = False Then
                XtraMessageBox.Show("Authorization failed... please try again!", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ' After a failure the displayed random number is refreshed from the checker, so
                ' the next code is requested against what it now holds.
                Me.teRandomNumber.Text = s2s.RandomNumber
                Me.teAuthorizationCode.Focus()
            Else
                Me.Authentic = s2s.Authenticated
                Me.Demo = s2s.Demonstration
                Me.DemoExpires = s2s.DemoExpirationDate
                Me.UserName = s2s.LicensedUser.Trim
                Me.LicensedCompany = s2s.LicensedCompany.Trim
            End If
        End If

        s2s = Nothing
        GC.Collect()

        ' DialogResult OK with Hide keeps the form undisposed, so the caller can still read
        ' Authentic, Demo, DemoExpires, UserName and LicensedCompany.
        If Me.Authentic = True Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Hide()
        End If

    End Sub

    Private Sub stnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stnCancel.Click

        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Hide()

    End Sub

    Private Sub teAuthorizationCode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles teAuthorizationCode.TextChanged

        ' Unlock is enabled only when all three values are above 0. Computer ID and random number
        ' are read-only and filled at load. If the load check failed they stay empty, Val gives 0,
        ' and the button stays disabled.
        If Val(Me.teComputerID.Text) > 0 And Val(Me.teRandomNumber.Text) > 0 And Val(Me.teAuthorizationCode.Text) > 0 Then
            Me.sbtnUnlock.Enabled = True
        Else
            Me.sbtnUnlock.Enabled = False
        End If

    End Sub

    Private Sub dxfrmUnlockApp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim s2s As New TestS2S_CopyAuthentication(Me.txtFileName.Text, Me.txtPassword.Text, Val(Me.txtSeedNumber.Text))

        Dim strSoftwareLicenseFileFolder As String = DoesFolderExist("\Software License Files")

        ' If the license file cannot be checked, Computer ID and Random Number stay blank.
        If s2s.CheckLicenseFile(strSoftwareLicenseFileFolder) Then
            Me.teComputerID.Text = s2s.ComputerNumber.ToString
            Me.teRandomNumber.Text = s2s.RandomNumber.ToString
        End If

        s2s = Nothing
        GC.Collect()

    End Sub


#Region "Load From File"

    Private Sub ddbtnLoadFromFile_Click(sender As System.Object, e As System.EventArgs) Handles ddbtnLoadFromFile.Click

        ' Clicking the button face opens the same menu as its arrow.
        Me.ddbtnLoadFromFile.ShowDropDown()

    End Sub

    Private Sub bbiLoadFromZipFile_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiLoadFromZipFile.ItemClick

        ' Show an OpenFileDialog form to have the user specify the Zip file...
        Dim OpenFileDialog1 As New OpenFileDialog()
        OpenFileDialog1.CheckFileExists = True
        OpenFileDialog1.CheckPathExists = True
        OpenFileDialog1.DefaultExt = "zip"
        OpenFileDialog1.Filter = "ZIP files (*.zip)|*.zip"
        OpenFileDialog1.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.Desktop
        OpenFileDialog1.Multiselect = False
        OpenFileDialog1.ShowHelp = True
        OpenFileDialog1.DereferenceLinks = True
        OpenFileDialog1.ValidateNames = True

        Dim result As DialogResult = OpenFileDialog1.ShowDialog(Me)

        ' Exit gracefully if the user clicks Cancel...
        If result <> Windows.Forms.DialogResult.OK Then Exit Sub


        ' Check if temporary folder exists [\Folder.tmp.xxx\]...
        Dim strSoftwareLicenseFileFolder As String = DoesFolderExist("\Software License Files")
        Dim i As UInt16 = 1US

        ' This finds the first unused "Folder.tmp.N", starting at 1. The suffix is appended
        ' directly to the returned folder path. The counter is UInt16, so with 65535 existing
        ' folders the increment throws OverflowException.
        Do Until My.Computer.FileSystem.DirectoryExists(strSoftwareLicenseFileFolder & "Folder.tmp." & i.ToString) = False
            i += 1US
        Loop

        ' Create the new temporary folder...
        Try
            strSoftwareLicenseFileFolder = strSoftwareLicenseFileFolder & "Folder.tmp." & i.ToString
            My.Computer.FileSystem.CreateDirectory(strSoftwareLicenseFileFolder)
        Catch ex As Exception
            XtraMessageBox.Show("Error occurred while creating temporary folder for ZIP file contents!" & vbCrLf & vbCrLf & ex.Message & vbCrLf & vbCrLf, "Load (License(s)) from ZIP File", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End Try

        ' The trailing backslash here is what makes the extraction target and strTemporaryFolder a
        ' proper folder path.
        If Not strSoftwareLicenseFileFolder.EndsWith("\") = True Then strSoftwareLicenseFileFolder = strSoftwareLicenseFileFolder & "\"


        ' Business logic to verify ZIP file and to copy license file(s) from the ZIP file into our new temporary folder...
        Dim myFile As New C1.C1Zip.C1ZipFile()

        If C1.C1Zip.C1ZipFile.IsZipFile(OpenFileDialog1.FileName) = False Then
            XtraMessageBox.Show("Invalid ZIP file [" & OpenFileDialog1.FileName & "]!" & vbCrLf & vbCrLf, "Load (License(s)) from ZIP File", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Try
            myFile.Open(OpenFileDialog1.FileName)
        Catch ex As Exception
            XtraMessageBox.Show("Error occurred while opening ZIP file [" & OpenFileDialog1.FileName & "]!" & vbCrLf & vbCrLf & ex.Message & vbCrLf & vbCrLf, "Load (License(s)) from ZIP File", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End Try

        Dim ent As C1.C1Zip.C1ZipEntry
        For Each ent In myFile.Entries
            ' An entry is extracted only when its CRC matches, its name contains the license file
            ' name (case-insensitive), and it lands inside the temporary folder. InStr returns 0
            ' for no match, but an empty txtFileName matches every entry.
            If ent.CheckCRC32() = True AndAlso InStr(ent.FileName, Me.txtFileName.Text, CompareMethod.Text) <> 0 AndAlso IsEntryInsideFolder(strSoftwareLicenseFileFolder, ent.FileName) Then
                myFile.Entries.Extract(ent.FileName, strSoftwareLicenseFileFolder)
            End If
        Next
        myFile.Close()
        'End of business logic to verify ZIP file and to copy license file(s) from the ZIP file into our new temporary folder...


        ' Show the Load From ZIP File form to the user...
        Dim frm As New dxfrmLoadFromZipFile
        frm.PPP_LICENSE_FILE = Me.txtFileName.Text
        frm.PPP_PASSWORD = Me.txtPassword.Text
        ' Convert.ToUInt32 throws on empty or non-numeric seed text, unlike the Val calls
        ' elsewhere, which yield 0.
        frm.PPP_SEED_NUMBER = System.Convert.ToUInt32(Me.txtSeedNumber.Text)

        Dim strTemporaryFolder As String = strSoftwareLicenseFileFolder
        If Not strTemporaryFolder.EndsWith("\") Then strTemporaryFolder = strTemporaryFolder & "\"

        frm.lcLicenseFileSourcePath.Text = strTemporaryFolder
        ' The destination path ends with a backslash, so file names can be appended directly to
        ' it.
        Dim strSoftwareLicenseFileFolder2 As String = DoesFolderExist("\Software License Files")
        If Not strSoftwareLicenseFileFolder2.EndsWith("\") Then strSoftwareLicenseFileFolder2 = strSoftwareLicenseFileFolder2 & "\"
        frm.lcSoftwareLicenseFileFolder.Text = strSoftwareLicenseFileFolder2
        frm.lcZIPFile.Text = OpenFileDialog1.FileName

        result = frm.ShowDialog(Me)

        ' The dialog may change the source path, so files are read from this value. The folder
        ' deleted afterwards is still the one created above.
        strTemporaryFolder = frm.lcLicenseFileSourcePath.Text
        Dim blnClearFolderFirst As Boolean = frm.ceditClearFolderFirst.Checked
        Dim blnMoveZIPFile As Boolean = frm.ceditMoveZIPFile.Checked

        ' Close, dispose, and free up memory VERY important...
        frm.Close()
        frm.Dispose()
        GC.Collect()

        'Exit gracefully if the user clicks Cancel...
        If result = Windows.Forms.DialogResult.OK Then

            'Check to see if the specified folder still exists... we must ensure that the user did not delete it...
            If My.Computer.FileSystem.DirectoryExists(strTemporaryFolder) Then

                ' Existing files that start with the license file name are deleted before new ones
                ' arrive. A failed delete is ignored, and that file is then handled by the rename
                ' step below.
                If blnClearFolderFirst Then
                    ' Proceed to remove all software license files in our destination folder
                    ' if requested to do so by the user...
                    For Each strFileName As String In My.Computer.FileSystem.GetFiles(strSoftwareLicenseFileFolder2, Microsoft.VisualBasic.FileIO.SearchOption.SearchTopLevelOnly, Me.txtFileName.Text & "*")
                        Try
                            My.Computer.FileSystem.DeleteFile(strFileName)
                        Catch ex As Exception
                            ' Nothing to do here just yet... we will decide what to do once
                            ' we move over newer files.
                        End Try
                    Next
                End If


                ' Get the license file(s) from the temporary folder that the user specified...
                For Each strFileName As String In My.Computer.FileSystem.GetFiles(strTemporaryFolder, Microsoft.VisualBasic.FileIO.SearchOption.SearchTopLevelOnly, Me.txtFileName.Text & "*")

                    ' The destination keeps the source file name.
                    Dim strMoveFileName As String = strSoftwareLicenseFileFolder2 & My.Computer.FileSystem.GetFileInfo(strFileName).Name

                    ' Before moving over the new file(s) to our destination folder we must
                    ' first make sure that they are not of the same name as what exists
                    ' in our destination folder... so if the file being moved over already exists
                    ' then we need to rename it to an extension that has not yet been used
                    ' on our target folder...

                    If My.Computer.FileSystem.FileExists(strMoveFileName) Then

                        ' An existing file of the same name is kept by renaming it to the first
                        ' free numeric suffix. For example, if "abc.lic" and "abc.lic.2" both
                        ' exist, the old "abc.lic" becomes "abc.lic.3".
                        Dim j As UInt16 = 2US
                        Dim blnFound As Boolean = False

                        Do Until blnFound = True
                            Dim strOldName As String = My.Computer.FileSystem.GetFileInfo(strFileName).Name & "." & j.ToString
                            If My.Computer.FileSystem.FileExists(strSoftwareLicenseFileFolder2 & strOldName) = False Then
                                blnFound = True
                                ' Proceed to rename the file...
                                Try
                                    My.Computer.FileSystem.RenameFile(strMoveFileName, strOldName)
                                Catch ex As Exception
                                    XtraMessageBox.Show("Error occurred while renaming file [" & strOldName & "] in Software License Files folder!" & vbCrLf & vbCrLf & ex.Message & vbCrLf & vbCrLf, "Load (License(s)) from ZIP File", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                End Try

                            End If
                            j += 1US
                        Loop

                    End If
                    ' We are now ready to move over the new file(s) to our destination folder...
                    Try
                        ' Overwrite is True. If the rename above failed, the existing file is
                        ' replaced by the incoming one.
                        My.Computer.FileSystem.MoveFile(strTemporaryFolder & My.Computer.FileSystem.GetFileInfo(strFileName).Name, strMoveFileName, True)
                    Catch ex As Exception
                        XtraMessageBox.Show("Error occurred while moving file [" & strFileName & "] to Software License Files folder!" & vbCrLf & vbCrLf & ex.Message & vbCrLf & vbCrLf, "Load (License(s)) from ZIP File", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End Try

                Next

                If blnMoveZIPFile = True Then
                    ' Move the ZIP file to our destination folder if the user wants us to...
                    Dim strZIPFileName As String = strSoftwareLicenseFileFolder2 & My.Computer.FileSystem.GetFileInfo(OpenFileDialog1.FileName).Name
                    ' The case-insensitive compare skips the move when the ZIP already sits in the
                    ' license folder, which would otherwise be a move onto itself.
                    If OpenFileDialog1.FileName.ToUpper <> strZIPFileName.ToUpper Then
                        Try
                            ' No overwrite flag is passed, so an existing ZIP of the same name in
                            ' the license folder makes this throw, and the message below is shown.
                            My.Computer.FileSystem.MoveFile(OpenFileDialog1.FileName, strSoftwareLicenseFileFolder2 & My.Computer.FileSystem.GetFileInfo(OpenFileDialog1.FileName).Name)
                        Catch ex As Exception
                            XtraMessageBox.Show("Error occurred while moving ZIP file to Software License Files folder!" & vbCrLf & vbCrLf & ex.Message & vbCrLf & vbCrLf, "Load (License(s)) from ZIP File", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        End Try
                    End If
                End If

                ' Remove the temporary folder...
                Try
                    ' This removes the folder created for the ZIP contents with everything left in
                    ' it. Extracted files that did not match the name pattern go with it.
                    My.Computer.FileSystem.DeleteDirectory(strSoftwareLicenseFileFolder, Microsoft.VisualBasic.FileIO.DeleteDirectoryOption.DeleteAllContents)
                Catch ex As Exception
                    ' Nothing to do here... ignore and cautiously proceed with our license procedure...
                End Try

                ' We are now ready to retrieve the Computer ID and the Random Number because
                ' the user has hopefully copied over the correct license files into our destination folder.
                ' Let's process the authorization code...
                Dim s2s As New TestS2S_CopyAuthentication(Me.txtFileName.Text, Me.txtPassword.Text, Val(Me.txtSeedNumber.Text))

                Dim strSoftwareLicenseFileFolder3 As String = DoesFolderExist("\Software License Files")

                If Not s2s.CheckLicenseFile(strSoftwareLicenseFileFolder3) Then
                    XtraMessageBox.Show("Unable to access license file!", "Load (License(s)) from ZIP File", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Else
                    ' No authorization code is submitted on this path. The result comes from
                    ' CheckLicenseFile on the newly copied files alone.
                    Me.Authentic = False

                    If s2s.Authenticated = False Then
                        Me.teRandomNumber.Text = s2s.RandomNumber
                        Me.teAuthorizationCode.Focus()
                    Else
                        Me.Authentic = s2s.Authenticated
                        Me.Demo = s2s.Demonstration
                        Me.DemoExpires = s2s.DemoExpirationDate
                        Me.UserName = s2s.LicensedUser.Trim
                        Me.LicensedCompany = s2s.LicensedCompany.Trim
                    End If
                End If

                s2s = Nothing
                GC.Collect()

                If Me.Authentic = True Then
                    ' Close the dialog if we are authentic...
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                    Me.Hide()
                Else
                    ' If we are not authentic then inform the user that the application is not ready for use yet...
                    XtraMessageBox.Show("Loading complete but the application is still not authorized." & vbCrLf & vbCrLf & "Please proceed with the authorization procedure." & vbCrLf & vbCrLf, "Load (License(s)) from ZIP File", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            Else
                XtraMessageBox.Show("Unable to find folder [" & strTemporaryFolder & "]!", "Load (License(s)) from ZIP File", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        Else
            ' Cleanup... remove the temporary folder...
            Try
                ' On Cancel nothing is moved, and the extracted files are discarded with the
                ' temporary folder.
                My.Computer.FileSystem.DeleteDirectory(strSoftwareLicenseFileFolder, Microsoft.VisualBasic.FileIO.DeleteDirectoryOption.DeleteAllContents)
            Catch ex As Exception
                ' Nothing to do here... ignore and cautiously proceed with our license procedure...
            End Try
        End If

    End Sub

    Private Sub bbiLoadFromLicenseFiles_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiLoadFromLicenseFiles.ItemClick

        ' Show the "Load from (LF) License File(s)" form first...
        Dim frm As New dxfrmLoadFiles
        frm.PPP_LICENSE_FILE = Me.txtFileName.Text
        frm.PPP_PASSWORD = Me.txtPassword.Text
        frm.PPP_SEED_NUMBER = System.Convert.ToUInt32(Me.txtSeedNumber.Text)
        ' The source folder defaults to the Desktop, and the dialog can change it.
        Dim strSoftwareLicenseFileFolder As String = My.Computer.FileSystem.SpecialDirectories.Desktop
        If Not strSoftwareLicenseFileFolder.EndsWith("\") Then strSoftwareLicenseFileFolder = strSoftwareLicenseFileFolder & "\"
        frm.lcLicenseFileSourcePath.Text = strSoftwareLicenseFileFolder
        Dim strSoftwareLicenseFileFolder2 As String = DoesFolderExist("\Software License Files")
        If Not strSoftwareLicenseFileFolder2.EndsWith("\") Then strSoftwareLicenseFileFolder2 = strSoftwareLicenseFileFolder2 & "\"
        frm.lcSoftwareLicenseFileFolder.Text = strSoftwareLicenseFileFolder2
        Dim result As DialogResult = frm.ShowDialog(Me)
        ' The path is read back before the form is disposed, because the user may have picked
        ' another folder.
        strSoftwareLicenseFileFolder = frm.lcLicenseFileSourcePath.Text
        Dim blnClearFolderFirst As Boolean = frm.ceditClearFolderFirst.Checked
        frm.Close()
        frm.Dispose()
        GC.Collect()

        'Exit gracefully if the user clicks Cancel...
        If result = Windows.Forms.DialogResult.OK Then

            'Check to see if the specified folder still exists... we must ensure that the user did not delete it...
            If My.Computer.FileSystem.DirectoryExists(strSoftwareLicenseFileFolder) Then

                If blnClearFolderFirst Then
                    ' Proceed to remove all software license files in our destination folder
                    ' if requested to do so by the user...
                    For Each strFileName As String In My.Computer.FileSystem.GetFiles(strSoftwareLicenseFileFolder2, Microsoft.VisualBasic.FileIO.SearchOption.SearchTopLevelOnly, Me.txtFileName.Text & "*")
                        Try
                            My.Computer.FileSystem.DeleteFile(strFileName)
                        Catch ex As Exception
                            ' Nothing to do here just yet... we will decide what to do once
                            ' we move over newer files.
                        End Try
                    Next
                End If

                ' Get the license file(s) from the folder that the user specified...
                For Each strFileName As String In My.Computer.FileSystem.GetFiles(strSoftwareLicenseFileFolder, Microsoft.VisualBasic.FileIO.SearchOption.SearchTopLevelOnly, Me.txtFileName.Text & "*")

                    Dim strMoveFileName As String = strSoftwareLicenseFileFolder2 & My.Computer.FileSystem.GetFileInfo(strFileName).Name

                    ' Before moving over the new file(s) to our destination folder we must
                    ' first make sure that they are not of the same name as what exists
                    ' in our destination folder... so if the file being moved over already exists
                    ' then we need to rename it to an extension that has not yet been used
                    ' on our target folder...

                    If My.Computer.FileSystem.FileExists(strMoveFileName) Then

                        ' This is the same suffix search as for ZIP import. The suffixes start at
                        ' 2.
                        Dim i As UInt16 = 2US
                        Dim blnFound As Boolean = False

                        Do Until blnFound = True
                            Dim strOldName As String = My.Computer.FileSystem.GetFileInfo(strFileName).Name & "." & i.ToString
                            If My.Computer.FileSystem.FileExists(strSoftwareLicenseFileFolder2 & strOldName) = False Then
                                blnFound = True
                                ' Proceed to rename the file...
                                Try
                                    My.Computer.FileSystem.RenameFile(strMoveFileName, strOldName)
                                Catch ex As Exception
                                    XtraMessageBox.Show("Error occurred while renaming file [" & strOldName & "] in Software License Files folder!" & vbCrLf & vbCrLf & ex.Message & vbCrLf & vbCrLf, "Load from (LF) License File(s)", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                End Try
                            End If
                            i += 1US
                        Loop

                    End If
                    ' We are now ready to move over the new file(s) to our destination folder...
                    Try
                        ' The file is moved, not copied, so it leaves the folder the user chose.
                        My.Computer.FileSystem.MoveFile(strSoftwareLicenseFileFolder & My.Computer.FileSystem.GetFileInfo(strFileName).Name, strMoveFileName, True)
                    Catch ex As Exception
                        XtraMessageBox.Show("Error occurred while moving file [" & strFileName & "] to Software License Files folder!" & vbCrLf & vbCrLf & ex.Message & vbCrLf & vbCrLf, "Load from (LF) License File(s)", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End Try
                Next

                'We are now ready to retrieve the Computer ID and the Random Number since the user
                'has hopefully copied over the correct license files into our destination folder.
                'Let's process the authorization code...
                Dim s2s As New TestS2S_CopyAuthentication(Me.txtFileName.Text, Me.txtPassword.Text, Val(Me.txtSeedNumber.Text))

                Dim strSoftwareLicenseFileFolder3 As String = DoesFolderExist("\Software License Files")

                If Not s2s.CheckLicenseFile(strSoftwareLicenseFileFolder3) Then
                    XtraMessageBox.Show("Unable to access license file!", "Load from (LF) License File(s)", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Else
                    ' As with ZIP import, only the copied license files decide this, and no code
                    ' is submitted.
                    Me.Authentic = False

                    If s2s.Authenticated = False Then
                        Me.teRandomNumber.Text = s2s.RandomNumber
                        Me.teAuthorizationCode.Focus()
                    Else
                        Me.Authentic = s2s.Authenticated
                        Me.Demo = s2s.Demonstration
                        Me.DemoExpires = s2s.DemoExpirationDate
                        Me.UserName = s2s.LicensedUser.Trim
                        Me.LicensedCompany = s2s.LicensedCompany.Trim
                    End If
                End If

                s2s = Nothing
                GC.Collect()

                If Me.Authentic = True Then
                    ' Close the dialog if we are authentic...
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                    Me.Hide()
                Else
                    ' If we are not authentic then inform the user that the application is not ready for use yet...
                    XtraMessageBox.Show("Loading complete but the application is still not authorized." & vbCrLf & vbCrLf & "Please proceed with the authorization procedure." & vbCrLf & vbCrLf, "Load from (LF) License File(s)", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            Else
                XtraMessageBox.Show("Unable to find folder [" & strSoftwareLicenseFileFolder & "]!", "Load from (LF) License File(s)", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Resolves the entry name against the folder and accepts it only if the result stays under the
    ''' folder. GetFullPath collapses ".." segments, so an entry such as "..\x.lic" inside
    ''' "C:\L\Folder.tmp.1\" resolves to "C:\L\x.lic" and is rejected. Any exception from an
    ''' unusable name returns False, so that entry is skipped rather than extracted.
    ''' </summary>
    Private Function IsEntryInsideFolder(ByVal strFolder As String, ByVal strEntryName As String) As Boolean
        Try
            ' GetFullPath also makes a relative folder absolute, so both sides compare in the same
            ' form.
            Dim strBase As String = System.IO.Path.GetFullPath(strFolder)
            ' The trailing separator keeps a sibling with the same prefix out. Without it,
            ' "C:\L\Folder.tmp.10\a" would pass as inside "C:\L\Folder.tmp.1". It is the platform's
            ' separator, the one GetFullPath returns ("/" under Mono).
            If Not strBase.EndsWith(System.IO.Path.DirectorySeparatorChar) Then strBase = strBase & System.IO.Path.DirectorySeparatorChar
            Dim strTarget As String = System.IO.Path.GetFullPath(System.IO.Path.Combine(strBase, strEntryName))
            Return strTarget.StartsWith(strBase, StringComparison.OrdinalIgnoreCase)
        Catch ex As Exception
            Return False
        End Try
    End Function


#End Region


End Class
