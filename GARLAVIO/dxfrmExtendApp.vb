' Authorizes the application's license file against a computer ID and random number. It also
' imports license files from a ZIP archive or from a folder into the "Software License Files"
' folder. Each action builds a fresh TestS2S_CopyAuthentication from the file-name, password and
' seed boxes, uses it, then drops it and forces a collection. The folder label
' lcSoftwareLicenseFileFolder links the parts: setting its text triggers RefreshListView, and the
' selection handler joins that text with a listed file name, so the label must end with a
' backslash. After a successful unlock or import, the license details are copied into Friend
' fields that other code in the assembly can read.
Imports DevExpress.XtraEditors
Imports C1.C1Zip
Public Class dxfrmExtendApp
    ''' <summary>
    ''' Set only from a TestS2S_CopyAuthentication whose Authenticated is True. The unlock handler
    ''' clears it before checking and closes the dialog with OK only while it is True.
    ''' </summary>
    Friend Authentic As Boolean
    Friend Demo As Boolean
    Friend DemoExpires As String
    Friend UserName As String
    Friend LicensedCompany As String
    Friend IsSmartShotFeatureEnabled As Boolean
    Friend IsWizardFeatureEnabled As Boolean
    ''' <summary>
    ''' Kept as a plain Integer. The list selection handler maps values of this kind to
    ''' AuthorizationModeEnum and treats undefined values as UninitializedOrDisabled.
    ''' </summary>
    Friend WizardFeatureAuthorizationMode As Integer
    Friend WizardFeatureExpirationDate As Date
    Friend SmartShotFeatureAuthorizationMode As Integer
    Friend SmartShotFeatureExpirationDate As Date

    ''' <summary>
    ''' On form load, reads the license file from the license folder to show the computer number and
    ''' random number needed for an authorization code, then shows the folder path. Setting
    ''' lcSoftwareLicenseFileFolder.Text raises its TextChanged handler, which fills the
    ''' existing-files list.
    ''' </summary>
    Private Sub dxfrmExtendApp_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sLicenseFileFolder As String
        Dim cLicenseFile As TestS2S_CopyAuthentication

        ' Val turns the seed text into a number and yields 0 for text that doesn't start with
        ' digits, so a blank seed box does not throw here.
        cLicenseFile = New TestS2S_CopyAuthentication(Me.txtFileName.Text, Me.txtPassword.Text, Val(Me.txtSeedNumber.Text))
        sLicenseFileFolder = DoesFolderExist("\Software License Files")
        ' When the check fails, the computer ID and random number boxes are left as they were.
        If cLicenseFile.CheckLicenseFile(sLicenseFileFolder) Then
            Me.teComputerID.Text = cLicenseFile.ComputerNumber.ToString
            Me.teRandomNumber.Text = cLicenseFile.RandomNumber.ToString
        End If
        cLicenseFile = Nothing
        GC.Collect()

        ' The trailing backslash matters because lbcExistingFiles_SelectedIndexChanged builds a
        ' full path by appending a bare file name to this label's text.
        If Not sLicenseFileFolder.EndsWith("\") Then sLicenseFileFolder &= "\"
        lcSoftwareLicenseFileFolder.Text = sLicenseFileFolder
    End Sub


    ''' <summary>
    ''' Passes the computer ID, random number, authorization code and licensee details to
    ''' AuthorizeLicenseFiles. When the object then reports Authenticated, it copies every license
    ''' property into the Friend fields and ends the dialog with OK.
    ''' </summary>
    Private Sub sbtnUnlock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnUnlock.Click
        Dim cLicenseFile As TestS2S_CopyAuthentication
        Dim sLicenseFileFolder As String

        cLicenseFile = New TestS2S_CopyAuthentication(Me.txtFileName.Text, Me.txtPassword.Text, Val(Me.txtSeedNumber.Text))

        sLicenseFileFolder = DoesFolderExist("\Software License Files")
        ' Cleared first so a failed attempt never keeps a True from an earlier click; the OK/Hide
        ' step at the end depends on this value alone.
        Authentic = False
        If Not cLicenseFile.CheckLicenseFile(sLicenseFileFolder) Then
            XtraMessageBox.Show("Unable to access license file!", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            ' The authorization code goes through Val, so "123abc" is sent as 123, and text with
            ' no leading digits is sent as 0.
            cLicenseFile.AuthorizeLicenseFiles(Me.teComputerID.Text, Me.teRandomNumber.Text, Val(Me.teAuthorizationCode.Text), Me.teLicensedUser.Text, Me.teCompanyName.Text, sLicenseFileFolder)

            If Not cLicenseFile.Authenticated Then
                XtraMessageBox.Show("Authorization failed... please try again!", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ' After a failed attempt, the box shows whatever RandomNumber the object holds at
                ' that point.
                Me.teRandomNumber.Text = cLicenseFile.RandomNumber
                Me.teAuthorizationCode.Focus()
            Else
                Authentic = cLicenseFile.Authenticated
                Demo = cLicenseFile.Demonstration
                DemoExpires = cLicenseFile.DemoExpirationDate
                ' These are trimmed copies; the import handlers write the untrimmed LicensedUser
                ' and LicensedCompany to My.Settings.
                UserName = cLicenseFile.LicensedUser.Trim
                LicensedCompany = cLicenseFile.LicensedCompany.Trim
                IsSmartShotFeatureEnabled = cLicenseFile.IsSmartShotFeatureEnabled
                IsWizardFeatureEnabled = cLicenseFile.IsWizardFeatureEnabled
                WizardFeatureAuthorizationMode = cLicenseFile.WizardFeatureAuthorizationMode
                WizardFeatureExpirationDate = cLicenseFile.WizardFeatureExpirationDate
                SmartShotFeatureAuthorizationMode = cLicenseFile.SmartShotFeatureAuthorizationMode
                SmartShotFeatureExpirationDate = cLicenseFile.SmartShotFeatureExpirationDate
            End If
        End If

        cLicenseFile = Nothing
        GC.Collect()

        ' Hiding instead of closing leaves the form object alive, so the Friend fields stay
        ' readable after ShowDialog returns. On failure the dialog stays open for another try.
        If Authentic Then
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Hide()
        End If
    End Sub

    ''' <summary>
    ''' Ends the dialog with Cancel and leaves the Friend fields unchanged.
    ''' </summary>
    Private Sub stnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stnBack.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Unlock is enabled only when the computer ID, random number and authorization code all give a
    ''' Val above zero. For example, ID "1042", random "77" and code "0" keep it disabled. The
    ''' handler runs only when the code box changes, so edits to the other two boxes count on the
    ''' next change to the code box.
    ''' </summary>
    Private Sub teAuthorizationCode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles teAuthorizationCode.TextChanged
        If Val(Me.teComputerID.Text) > 0 And Val(Me.teRandomNumber.Text) > 0 And Val(Me.teAuthorizationCode.Text) > 0 Then
            Me.sbtnUnlock.Enabled = True
        Else
            Me.sbtnUnlock.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' A second handler on the same Load event. It repeats the license read and refills the
    ''' computer ID and random number, but does not touch the folder label.
    ''' </summary>
    Private Sub dxfrmUnlockApp_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sLicenseFileFolder As String
        Dim cLicenseFile As TestS2S_CopyAuthentication

        cLicenseFile = New TestS2S_CopyAuthentication(Me.txtFileName.Text, Me.txtPassword.Text, Val(Me.txtSeedNumber.Text))
        sLicenseFileFolder = DoesFolderExist("\Software License Files")
        If cLicenseFile.CheckLicenseFile(sLicenseFileFolder) Then
            Me.teComputerID.Text = cLicenseFile.ComputerNumber.ToString
            Me.teRandomNumber.Text = cLicenseFile.RandomNumber.ToString
        End If
        cLicenseFile = Nothing
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Clicking the button body only opens its drop-down.
    ''' </summary>
    Private Sub ddbtnLoadFromFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddbtnLoadFromFile.Click
        Me.ddbtnLoadFromFile.ShowDropDown()
    End Sub

    ''' <summary>
    ''' Imports license files from a ZIP archive. It extracts matching entries into a new temporary
    ''' folder whose path starts with the license folder path, and lets dxfrmLoadFromZipFile confirm
    ''' the source folder and options. It then moves the files into the license folder, renaming any
    ''' same-named files first, optionally moves the ZIP there too, and deletes the temporary
    ''' folder. Finally it rereads the license and saves the licensee details to My.Settings.
    ''' </summary>
    Private Sub bbiLoadFromZipFile_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiLoadFromZipFile.ItemClick
        Dim dlgOpenFile As OpenFileDialog
        Dim dlgResults As System.Windows.Forms.DialogResult

        Dim bClearFolderFirst As Boolean
        Dim bMoveZIPFile As Boolean

        Dim sLicenseFileFolder As String
        Dim sTempLicenseFileFolder As String

        Dim dwFolderSuffix As UInt16

        Dim zf As C1ZipFile
        Dim czZIPEntry As C1ZipEntry

        Dim sTestLicenseFileFolder As String

        Dim sSourceFileName As String
        Dim wszFileName As String
        Dim bPassed As Boolean
        Dim dwSuffix As UInt16

        Dim sTargetFileName As String

        Dim sNewFileName As String
        Dim sCurrentFileName As String

        dlgOpenFile = New OpenFileDialog()
        dlgOpenFile.CheckFileExists = True
        dlgOpenFile.CheckPathExists = True
        dlgOpenFile.DefaultExt = "zip"
        dlgOpenFile.Filter = "ZIP files (*.zip)|*.zip"
        dlgOpenFile.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.Desktop
        dlgOpenFile.Multiselect = False
        dlgOpenFile.ShowHelp = True
        dlgOpenFile.DereferenceLinks = True
        dlgOpenFile.ValidateNames = True

        dlgResults = dlgOpenFile.ShowDialog(Me)
        ' Cancelling the file dialog leaves everything untouched.
        If dlgResults <> Windows.Forms.DialogResult.OK Then Exit Sub

        sLicenseFileFolder = DoesFolderExist("\Software License Files")
        dwFolderSuffix = 1
        ' Finds the first unused suffix. If "Folder.tmp.1" and "Folder.tmp.2" already exist, the
        ' loop stops at 3, so an existing extraction folder is never reused.
        Do While True
            If Not My.Computer.FileSystem.DirectoryExists(sLicenseFileFolder & "Folder.tmp." & dwFolderSuffix.ToString) Then Exit Do
            dwFolderSuffix += 1US
        Loop

        Try
            sLicenseFileFolder &= "Folder.tmp." & dwFolderSuffix.ToString
            My.Computer.FileSystem.CreateDirectory(sLicenseFileFolder)
        Catch exError As Exception
            XtraMessageBox.Show("Error occurred while creating temporary folder for ZIP file contents!" & vbCrLf & vbCrLf & exError.Message & vbCrLf & vbCrLf, "Load (License(s)) from ZIP File", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End Try

        ' This string is used below both as the extraction target and as the folder deleted at the
        ' end, with or without the user's changes to the source path.
        If Not sLicenseFileFolder.EndsWith("\") Then sLicenseFileFolder &= "\"

        zf = New C1ZipFile
        ' Select and extract the file(s)
        If Not C1ZipFile.IsZipFile(dlgOpenFile.FileName) Then
            XtraMessageBox.Show("Invalid ZIP file [" & dlgOpenFile.FileName & "]!" & vbCrLf & vbCrLf, "Load (License(s)) from ZIP File", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Try
            zf.Open(dlgOpenFile.FileName)
        Catch exError As Exception
            XtraMessageBox.Show("Error occurred while opening ZIP file [" & dlgOpenFile.FileName & "]!" & vbCrLf & vbCrLf & exError.Message & vbCrLf & vbCrLf, "Load (License(s)) from ZIP File", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End Try

        ' An entry is extracted only if it passes its CRC check, its name contains the license
        ' file name (case-insensitive, anywhere in the path), and its resolved path stays inside
        ' the temporary folder. Everything else in the archive is ignored.
        For Each czZIPEntry In zf.Entries
            If czZIPEntry.CheckCRC32 Then
                ' IsEntryInsideFolder rejects names such as "..\name.lf" that would resolve
                ' outside the temporary folder.
                If InStr(czZIPEntry.FileName, Me.txtFileName.Text, CompareMethod.Text) AndAlso IsEntryInsideFolder(czZIPEntry.FileName, sLicenseFileFolder) Then zf.Entries.Extract(czZIPEntry.FileName, sLicenseFileFolder)
            End If
        Next

        ' The archive is closed before the dialog opens; nothing below reads it through zf again,
        ' and the ZIP file itself may be moved later.
        zf.Close()

        ' Load the license data and add to the license file here...
        Dim dlgForm As dxfrmLoadFromZipFile

        dlgForm = New dxfrmLoadFromZipFile

        dlgForm.PPP_LICENSE_FILE = Me.txtFileName.Text
        dlgForm.PPP_PASSWORD = Me.txtPassword.Text
        ' Unlike Val in the other handlers, Convert.ToUInt32 throws on a blank, negative or
        ' non-numeric seed.
        dlgForm.PPP_SEED_NUMBER = Convert.ToUInt32(Me.txtSeedNumber.Text)

        ' The dialog starts at the temporary extraction folder. The user may point it elsewhere,
        ' and whatever path it holds when closed becomes the source for the move loop.
        sTempLicenseFileFolder = sLicenseFileFolder
        If Not sTempLicenseFileFolder.EndsWith("\") Then sTempLicenseFileFolder &= "\"
        dlgForm.lcLicenseFileSourcePath.Text = sTempLicenseFileFolder

        sTestLicenseFileFolder = DoesFolderExist("\Software License Files")
        If Not sTestLicenseFileFolder.EndsWith("\") Then sTestLicenseFileFolder &= "\"
        dlgForm.lcSoftwareLicenseFileFolder.Text = sTestLicenseFileFolder
        dlgForm.lcZIPFile.Text = dlgOpenFile.FileName

        dlgResults = dlgForm.ShowDialog(Me)

        ' The options are read after ShowDialog returns but before Dispose, while the dialog's
        ' controls still exist.
        sTempLicenseFileFolder = dlgForm.lcLicenseFileSourcePath.Text
        bClearFolderFirst = dlgForm.ceditClearFolderFirst.Checked
        bMoveZIPFile = dlgForm.ceditMoveZIPFile.Checked

        dlgForm.Close()
        dlgForm.Dispose()
        GC.Collect()

        ' On any result other than OK, the extracted files are discarded with their folder and
        ' nothing in the license folder changes.
        If dlgResults <> Windows.Forms.DialogResult.OK Then
            ' get rid of the temporary ZIP file extraction folder
            Try
                My.Computer.FileSystem.DeleteDirectory(sLicenseFileFolder, FileIO.DeleteDirectoryOption.DeleteAllContents)
            Catch exError As Exception
                ' do nothing, carry on
            End Try
            Exit Sub
        End If


        If Not My.Computer.FileSystem.DirectoryExists(sTempLicenseFileFolder) Then
            XtraMessageBox.Show("Unable to find folder [" & sTempLicenseFileFolder & "]!", "Load (License(s)) from ZIP File", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' With the clear option, every top-level file in the license folder whose name starts with
        ' the license file name is deleted, including renamed copies ending in ".2" and so on.
        ' Files that can't be deleted are skipped silently.
        If bClearFolderFirst Then
            For Each sSourceFileName In My.Computer.FileSystem.GetFiles(sTestLicenseFileFolder, FileIO.SearchOption.SearchTopLevelOnly, Me.txtFileName.Text & "*")
                Try
                    My.Computer.FileSystem.DeleteFile(sSourceFileName)
                Catch
                    ' do nothing, keep going
                End Try
            Next
        End If

        ' Only top-level files in the source folder whose name starts with the license file name
        ' are moved.
        For Each sSourceFileName In My.Computer.FileSystem.GetFiles(sTempLicenseFileFolder, FileIO.SearchOption.SearchTopLevelOnly, Me.txtFileName.Text & "*")
            sTargetFileName = sTestLicenseFileFolder & My.Computer.FileSystem.GetFileInfo(sSourceFileName).Name
            ' When a file of the same name already exists in the license folder, that file is
            ' renamed to "<name>.N" using the first free N from 2 upwards. For example, if
            ' "GARLAVIO.lf" and "GARLAVIO.lf.2" both exist, the old file becomes "GARLAVIO.lf.3". The
            ' loop stops at the first free name even if the rename fails.
            If My.Computer.FileSystem.FileExists(sTargetFileName) Then
                dwSuffix = 2
                bPassed = False
                Do While Not bPassed
                    wszFileName = My.Computer.FileSystem.GetFileInfo(sSourceFileName).Name & "." & dwSuffix.ToString
                    If Not My.Computer.FileSystem.FileExists(sTestLicenseFileFolder & wszFileName) Then
                        bPassed = True
                        Try
                            My.Computer.FileSystem.RenameFile(sTargetFileName, wszFileName)
                        Catch exError As Exception
                            XtraMessageBox.Show("Error occurred while renaming file [" & wszFileName & "] in Software License Files folder!" & vbCrLf & vbCrLf & exError.Message & vbCrLf & vbCrLf, "Load (License(s)) from ZIP File", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        End Try
                    End If
                    dwSuffix += 1US
                Loop
            End If
            Try
                ' The overwrite flag is True, so an existing target is replaced even if the rename
                ' above failed. A failed move is reported and the loop goes on with the next file.
                My.Computer.FileSystem.MoveFile(sTempLicenseFileFolder & My.Computer.FileSystem.GetFileInfo(sSourceFileName).Name, sTargetFileName, True)
            Catch exError As Exception
                XtraMessageBox.Show("Error occurred while moving file [" & sSourceFileName & "] to Software License Files folder!" & vbCrLf & vbCrLf & exError.Message & vbCrLf & vbCrLf, "Load (License(s)) from ZIP File", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        Next

        If bMoveZIPFile Then
            sNewFileName = sTestLicenseFileFolder & My.Computer.FileSystem.GetFileInfo(dlgOpenFile.FileName).Name

            sCurrentFileName = dlgOpenFile.FileName
            ' The paths are compared upper-cased, so "...\License\A.ZIP" and "...\license\a.zip"
            ' count as the same place and no move is tried.
            If sCurrentFileName.ToUpper <> sNewFileName.ToUpper Then
                ' only moving the ZIP file to the Software License Files folder if it isn't already located there 
                Try
                    My.Computer.FileSystem.MoveFile(dlgOpenFile.FileName, sTestLicenseFileFolder & My.Computer.FileSystem.GetFileInfo(dlgOpenFile.FileName).Name)
                Catch exError As Exception
                    XtraMessageBox.Show("Error occurred while moving ZIP file to Software License Files folder!" & vbCrLf & vbCrLf & exError.Message & vbCrLf & vbCrLf, "Load (License(s)) from ZIP File", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End Try
            End If
        End If

        ' get rid of the temporary ZIP file extraction folder
        Try
            ' Removing the temporary folder also discards any extracted file that did not match
            ' the move pattern or was left in place because another source folder was chosen. A
            ' failure to delete is ignored.
            My.Computer.FileSystem.DeleteDirectory(sLicenseFileFolder, FileIO.DeleteDirectoryOption.DeleteAllContents)
        Catch exError As Exception
            ' do nothing, carry on
        End Try

        Dim cLicenseFile As TestS2S_CopyAuthentication
        Dim sCurrentLicenseFileFolder As String

        ' A new object rereads the license folder after the import, so the form's fields reflect
        ' the files now in place.
        cLicenseFile = New TestS2S_CopyAuthentication(Me.txtFileName.Text, Me.txtPassword.Text, Val(Me.txtSeedNumber.Text))

        sCurrentLicenseFileFolder = DoesFolderExist("\Software License Files")
        ' If the license file can't be read, Authentic and the other Friend fields keep their
        ' earlier values, and the settings below are still written from this object.
        If Not cLicenseFile.CheckLicenseFile(sCurrentLicenseFileFolder) Then
            XtraMessageBox.Show("Unable to access license file!", "Load (License(s)) from ZIP File", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            Authentic = False
            ' Authenticated is read straight after CheckLicenseFile, with no AuthorizeLicenseFiles
            ' call. When it is False, the random number box is refreshed for a new authorization
            ' code.
            If Not cLicenseFile.Authenticated Then
                Me.teRandomNumber.Text = cLicenseFile.RandomNumber
                Me.teAuthorizationCode.Focus()
            Else
                Authentic = cLicenseFile.Authenticated
                Demo = cLicenseFile.Demonstration
                DemoExpires = cLicenseFile.DemoExpirationDate
                UserName = cLicenseFile.LicensedUser.Trim
                LicensedCompany = cLicenseFile.LicensedCompany.Trim
                IsSmartShotFeatureEnabled = cLicenseFile.IsSmartShotFeatureEnabled
                IsWizardFeatureEnabled = cLicenseFile.IsWizardFeatureEnabled
                WizardFeatureAuthorizationMode = cLicenseFile.WizardFeatureAuthorizationMode
                WizardFeatureExpirationDate = cLicenseFile.WizardFeatureExpirationDate
                SmartShotFeatureAuthorizationMode = cLicenseFile.SmartShotFeatureAuthorizationMode
                SmartShotFeatureExpirationDate = cLicenseFile.SmartShotFeatureExpirationDate
            End If
        End If

        ' These settings are written whatever the outcome above, then copied into the licensee
        ' boxes and saved, so the next unlock attempt starts with the imported names.
        My.Settings.LicensedUser = cLicenseFile.LicensedUser
        My.Settings.LicensedCompany = cLicenseFile.LicensedCompany
        My.Settings.AuthorizedCopy = cLicenseFile.Authenticated
        My.Settings.DemoCopy = cLicenseFile.Demonstration
        My.Settings.DemoExpirationDate = cLicenseFile.DemoExpirationDate

        Me.teLicensedUser.Text = My.Settings.LicensedUser
        Me.teCompanyName.Text = My.Settings.LicensedCompany
        My.Settings.Save()
        cLicenseFile = Nothing
        GC.Collect()

        ' The two messages differ only in whether Authentic ended up True.
        If Authentic Then ' only show this message if the license is still authentic
            XtraMessageBox.Show("Loading is complete and the application is still authorized." & vbCrLf & vbCrLf & _
                                "Please proceed with the authorization procedure if there are multiple license files and not all of them have been authorized properly." & vbCrLf & vbCrLf, "Load (License(s)) from ZIP File", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            XtraMessageBox.Show("Loading complete but the application is no longer authorized." & vbCrLf & vbCrLf & _
                "Please proceed with the authorization procedure" & vbCrLf & vbCrLf, "Load (License(s)) from ZIP File", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        ' Reloads the file list explicitly, because the folder label's text did not change and its
        ' TextChanged handler will not fire.
        Me.RefreshListView()
    End Sub


    ''' <summary>
    ''' Does the same import as the ZIP handler without extraction. dxfrmLoadFiles picks a source
    ''' folder, starting at the Desktop, and the clear option. The matching files are then moved
    ''' into the license folder with the same renaming of existing files. Finally the license is
    ''' reread and the details are saved to My.Settings.
    ''' </summary>
    Private Sub bbiLoadFromLicenseFiles_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiLoadFromLicenseFiles.ItemClick
        Dim dlgLoadFiles As dxfrmLoadFiles
        Dim dlgResults As System.Windows.Forms.DialogResult

        Dim bClearFolderFirst As Boolean

        Dim sTempLicenseFileFolder As String

        Dim sTestLicenseFileFolder As String

        Dim sSourceFileName As String
        Dim wszFileName As String
        Dim bPassed As Boolean
        Dim dwSuffix As UInt16

        Dim sTargetFileName As String

        ' Load the license data and add to the license file here...
        dlgLoadFiles = New dxfrmLoadFiles()

        dlgLoadFiles.PPP_LICENSE_FILE = Me.txtFileName.Text
        dlgLoadFiles.PPP_PASSWORD = Me.txtPassword.Text
        dlgLoadFiles.PPP_SEED_NUMBER = Convert.ToUInt32(Me.txtSeedNumber.Text)

        sTempLicenseFileFolder = My.Computer.FileSystem.SpecialDirectories.Desktop
        If Not sTempLicenseFileFolder.EndsWith("\") Then sTempLicenseFileFolder &= "\"
        dlgLoadFiles.lcLicenseFileSourcePath.Text = sTempLicenseFileFolder

        sTestLicenseFileFolder = DoesFolderExist("\Software License Files")
        If Not sTestLicenseFileFolder.EndsWith("\") Then sTestLicenseFileFolder &= "\"
        dlgLoadFiles.lcSoftwareLicenseFileFolder.Text = sTestLicenseFileFolder

        dlgResults = dlgLoadFiles.ShowDialog(Me)

        sTempLicenseFileFolder = dlgLoadFiles.lcLicenseFileSourcePath.Text
        bClearFolderFirst = dlgLoadFiles.ceditClearFolderFirst.Checked
        dlgLoadFiles.Close()
        dlgLoadFiles.Dispose()
        GC.Collect()

        ' Cancel exits before anything on disk is touched.
        If dlgResults <> Windows.Forms.DialogResult.OK Then Exit Sub


        If Not My.Computer.FileSystem.DirectoryExists(sTempLicenseFileFolder) Then
            XtraMessageBox.Show("Unable to find folder [" & sTempLicenseFileFolder & "]!", "Load from (LF) License File(s)", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If bClearFolderFirst Then
            For Each sSourceFileName In My.Computer.FileSystem.GetFiles(sTestLicenseFileFolder, FileIO.SearchOption.SearchTopLevelOnly, Me.txtFileName.Text & "*")
                Try
                    My.Computer.FileSystem.DeleteFile(sSourceFileName)
                Catch
                    ' do nothing, keep going
                End Try
            Next
        End If

        For Each sSourceFileName In My.Computer.FileSystem.GetFiles(sTempLicenseFileFolder, FileIO.SearchOption.SearchTopLevelOnly, Me.txtFileName.Text & "*")
            sTargetFileName = sTestLicenseFileFolder & My.Computer.FileSystem.GetFileInfo(sSourceFileName).Name
            ' Uses the same scheme as the ZIP handler: the existing file takes the first free ".N"
            ' suffix from 2 upwards before the new file is moved in.
            If My.Computer.FileSystem.FileExists(sTargetFileName) Then
                dwSuffix = 2
                bPassed = False
                Do While Not bPassed
                    wszFileName = My.Computer.FileSystem.GetFileInfo(sSourceFileName).Name & "." & dwSuffix.ToString
                    If Not My.Computer.FileSystem.FileExists(sTestLicenseFileFolder & wszFileName) Then
                        bPassed = True
                        Try
                            My.Computer.FileSystem.RenameFile(sTargetFileName, wszFileName)
                        Catch exError As Exception
                            XtraMessageBox.Show("Error occurred while renaming file [" & wszFileName & "] in Software License Files folder!" & vbCrLf & vbCrLf & exError.Message & vbCrLf & vbCrLf, "Load from (LF) License File(s)", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        End Try
                    End If
                    dwSuffix += 1US
                Loop
            End If
            Try
                My.Computer.FileSystem.MoveFile(sTempLicenseFileFolder & My.Computer.FileSystem.GetFileInfo(sSourceFileName).Name, sTargetFileName, True)
            Catch exError As Exception
                XtraMessageBox.Show("Error occurred while moving file [" & sSourceFileName & "] to Software License Files folder!" & vbCrLf & vbCrLf & exError.Message & vbCrLf & vbCrLf, "Load from (LF) License File(s)", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        Next

        Dim cLicenseFile As TestS2S_CopyAuthentication
        Dim sLicenseFileFolder As String

        cLicenseFile = New TestS2S_CopyAuthentication(Me.txtFileName.Text, Me.txtPassword.Text, Val(Me.txtSeedNumber.Text))

        sLicenseFileFolder = DoesFolderExist("\Software License Files")
        ' As in the ZIP handler, the settings below are written even when this check fails.
        If Not cLicenseFile.CheckLicenseFile(sLicenseFileFolder) Then
            XtraMessageBox.Show("Unable to access license file!", "Load from (LF) License File(s)", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            Authentic = False
            If Not cLicenseFile.Authenticated Then
                Me.teRandomNumber.Text = cLicenseFile.RandomNumber
                Me.teAuthorizationCode.Focus()
            Else
                Authentic = cLicenseFile.Authenticated
                Demo = cLicenseFile.Demonstration
                DemoExpires = cLicenseFile.DemoExpirationDate
                UserName = cLicenseFile.LicensedUser.Trim
                LicensedCompany = cLicenseFile.LicensedCompany.Trim
                IsSmartShotFeatureEnabled = cLicenseFile.IsSmartShotFeatureEnabled
                IsWizardFeatureEnabled = cLicenseFile.IsWizardFeatureEnabled
                WizardFeatureAuthorizationMode = cLicenseFile.WizardFeatureAuthorizationMode
                WizardFeatureExpirationDate = cLicenseFile.WizardFeatureExpirationDate
                SmartShotFeatureAuthorizationMode = cLicenseFile.SmartShotFeatureAuthorizationMode
                SmartShotFeatureExpirationDate = cLicenseFile.SmartShotFeatureExpirationDate
            End If
        End If

        My.Settings.LicensedUser = cLicenseFile.LicensedUser
        My.Settings.LicensedCompany = cLicenseFile.LicensedCompany
        My.Settings.AuthorizedCopy = cLicenseFile.Authenticated
        My.Settings.DemoCopy = cLicenseFile.Demonstration
        My.Settings.DemoExpirationDate = cLicenseFile.DemoExpirationDate

        Me.teLicensedUser.Text = My.Settings.LicensedUser
        Me.teCompanyName.Text = My.Settings.LicensedCompany
        My.Settings.Save()
        cLicenseFile = Nothing
        GC.Collect()

        If Authentic Then ' only show this message if the license is still authentic
            XtraMessageBox.Show("Loading is complete and the application is still authorized." & vbCrLf & vbCrLf & _
                                "Please proceed with the authorization procedure if there are multiple license files and not all of them have been authorized properly." & vbCrLf & vbCrLf, "Load from (LF) License File(s)", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            XtraMessageBox.Show("Loading is complete but the application is no longer authorized." & vbCrLf & vbCrLf & _
                "Please proceed with the authorization procedure" & vbCrLf & vbCrLf, "Load from (LF) License File(s)", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        Me.RefreshListView()
    End Sub


    ''' <summary>
    ''' Shows the details of the selected license file: license type, both feature states with their
    ''' authorization modes and dates, the licensee, any message from GetLicenseFileInfo, and the
    ''' authorized device and computer lists.
    ''' </summary>
    Private Sub lbcExistingFiles_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbcExistingFiles.SelectedIndexChanged
        Dim olevarAuthorizedComputers() As String
        Dim olevarAuthorizedDevices() As String
        Dim cLicenseFile As TestS2S_CopyAuthentication
        Dim sLicenseFileName As String
        Dim sFileInformation As String
        Dim enuAuthorizationType As AuthorizationModeEnum
        Dim expirationdate As Date
        Dim nAuthorizationType As Integer
        Dim nWizardAuthorizationType As Integer
        Dim enuWizardAuthorizationType As AuthorizationModeEnum
        Dim wizardexpirationdate As Date

        If Me.lbcExistingFiles.SelectedIndex >= 0 Then
            Me.lbcExistingFileComputers.Items.Clear()
            Me.lbcExistingFileDevices.Items.Clear()

            ' Relies on the folder label ending with a backslash, which the first Load handler
            ' ensures; the list item is a bare file name from RefreshListView.
            sLicenseFileName = Me.lcSoftwareLicenseFileFolder.Text & lbcExistingFiles.Items(lbcExistingFiles.SelectedIndex)

            ' Unlike the other handlers, this object is built from a fixed file name, password and
            ' seed rather than the text boxes, and it reads the chosen file by full path.
            cLicenseFile = New TestS2S_CopyAuthentication("GARLAVIO.lf", "<LICENSE_FILE_PASSWORD>", 999789)
            ' A non-empty returned string is shown beneath the details; an empty one hides the
            ' message label.
            sFileInformation = cLicenseFile.GetLicenseFileInfo(sLicenseFileName)
            ' Four cases are shown: an authorized full copy, a demo that is still authenticated
            ' (shown with its expiry), an unauthorized full copy, and a demo that is no longer
            ' authenticated (shown with its expiry marked "[Expired]").
            If cLicenseFile.Authenticated Then
                If Not cLicenseFile.Demonstration Then
                    Me.lcExistingFileLicenseType.Text = "<Authorized Copy>"
                Else
                    Me.lcExistingFileLicenseType.Text = cLicenseFile.DemoExpirationDate
                End If
            Else
                If Not cLicenseFile.Demonstration Then
                    Me.lcExistingFileLicenseType.Text = "<Unauthorized Copy>"
                Else
                    Me.lcExistingFileLicenseType.Text = cLicenseFile.DemoExpirationDate & " [Expired]"
                End If
            End If

            nAuthorizationType = cLicenseFile.SmartShotFeatureAuthorizationMode
            ' IsDefined guards Enum.Parse, which would otherwise accept any number. A stored mode
            ' with no matching member is treated as UninitializedOrDisabled and gets only a "."
            ' suffix.
            If [Enum].IsDefined(GetType(AuthorizationModeEnum), nAuthorizationType) Then
                enuAuthorizationType = CType([Enum].Parse(GetType(AuthorizationModeEnum), nAuthorizationType, True), AuthorizationModeEnum)
            Else
                enuAuthorizationType = AuthorizationModeEnum.UninitializedOrDisabled
            End If
            expirationdate = cLicenseFile.SmartShotFeatureExpirationDate

            If cLicenseFile.IsSmartShotFeatureEnabled Then
                Me.lcSmartShotFeature.Text = "    [S]mart[S]hot [T]echnology enabled"
            Else
                Me.lcSmartShotFeature.Text = "    [S]mart[S]hot [T]echnology disabled"
            End If

            ' For a dated mode, the same stored date reads "expires" while the feature is enabled
            ' and "expired" once it is not. The format gives a four-digit year, an abbreviated
            ' month name and a two-digit day.
            If enuAuthorizationType = AuthorizationModeEnum.EnabledUntilSpecifiedDate Then
                If cLicenseFile.IsSmartShotFeatureEnabled Then
                    Me.lcSmartShotFeature.Text &= String.Format(" (expires {0:yyyy-MMM-dd}).", expirationdate)
                Else
                    Me.lcSmartShotFeature.Text &= String.Format(" (expired {0:yyyy-MMM-dd}).", expirationdate)
                End If
            ElseIf enuAuthorizationType = AuthorizationModeEnum.EnabledWithMainApp Then
                Me.lcSmartShotFeature.Text &= " (along with main application)."
            Else
                Me.lcSmartShotFeature.Text &= "."
            End If

            ' Uses the same mapping as the SmartShot block above, applied to the wizard feature.
            nWizardAuthorizationType = cLicenseFile.WizardFeatureAuthorizationMode
            If [Enum].IsDefined(GetType(AuthorizationModeEnum), nWizardAuthorizationType) Then
                enuWizardAuthorizationType = CType([Enum].Parse(GetType(AuthorizationModeEnum), nWizardAuthorizationType, True), AuthorizationModeEnum)
            Else
                enuWizardAuthorizationType = AuthorizationModeEnum.UninitializedOrDisabled
            End If
            wizardexpirationdate = cLicenseFile.WizardFeatureExpirationDate

            If cLicenseFile.IsWizardFeatureEnabled Then
                Me.lcWizardFeature.Text = "    [WIZ]ard Feature enabled"
            Else
                Me.lcWizardFeature.Text = "    [WIZ]ard Feature disabled"
            End If

            If enuWizardAuthorizationType = AuthorizationModeEnum.EnabledUntilSpecifiedDate Then
                If cLicenseFile.IsWizardFeatureEnabled Then
                    Me.lcWizardFeature.Text &= String.Format(" (expires {0:yyyy-MMM-dd}).", wizardexpirationdate)
                Else
                    Me.lcWizardFeature.Text &= String.Format(" (expired {0:yyyy-MMM-dd}).", wizardexpirationdate)
                End If
            ElseIf enuWizardAuthorizationType = AuthorizationModeEnum.EnabledWithMainApp Then
                Me.lcWizardFeature.Text &= " (along with main application)."
            Else
                Me.lcWizardFeature.Text &= "."
            End If

            Me.lcExistingFileLicensedTo.Text = "Licensed To:  " & cLicenseFile.LicensedUser.Trim
            Me.lcExistingFileCompanyName.Text = "    " & cLicenseFile.LicensedCompany.Trim
            If sFileInformation.Length = 0 Then
                Me.lcExistingFileErrorMessage.Visible = False
            Else
                Me.lcExistingFileErrorMessage.Text = sFileInformation
                Me.lcExistingFileErrorMessage.Visible = True
            End If

            ' The device and computer lists were cleared at the top, so each selection shows only
            ' the chosen file's entries.
            olevarAuthorizedDevices = cLicenseFile.GetAuthorizedDeviceListFromSingleFile
            Me.lbcExistingFileDevices.Items.AddRange(olevarAuthorizedDevices)
            olevarAuthorizedComputers = cLicenseFile.GetAuthorizedComputersFromSingleFile
            Me.lbcExistingFileComputers.Items.AddRange(olevarAuthorizedComputers)
            cLicenseFile = Nothing
            GC.Collect()
        End If

        ' Runs even when nothing is selected (index -1), so the group stays visible with whatever
        ' it last showed.
        Me.gcExistingFileInformation.Visible = True

    End Sub

    ''' <summary>
    ''' Checks that a ZIP entry name, joined to sFolder and fully resolved, still lies inside that
    ''' folder. The separator appended to the base stops a sibling folder with a longer name from
    ''' passing. For example, with base "...\Folder.tmp.1\", the entry "..\Folder.tmp.10\x" resolves
    ''' to "...\Folder.tmp.10\x", which does not start with the base. Names that GetFullPath rejects
    ''' return False, so those entries are not extracted.
    ''' </summary>
    Private Shared Function IsEntryInsideFolder(ByVal sEntryName As String, ByVal sFolder As String) As Boolean
        Dim sBase As String
        Dim sTarget As String

        Try
            sBase = System.IO.Path.GetFullPath(sFolder)
            If Not sBase.EndsWith(System.IO.Path.DirectorySeparatorChar.ToString) Then sBase &= System.IO.Path.DirectorySeparatorChar.ToString
            sTarget = System.IO.Path.GetFullPath(System.IO.Path.Combine(sBase, sEntryName))
        Catch
            Return False
        End Try

        ' The comparison is case-insensitive, matching how Windows treats file names.
        Return sTarget.StartsWith(sBase, StringComparison.OrdinalIgnoreCase)
    End Function

    ''' <summary>
    ''' Any change to the folder path, including the one made on load, rebuilds the existing-files
    ''' list.
    ''' </summary>
    Private Sub lcSoftwareLicenseFileFolder_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lcSoftwareLicenseFileFolder.TextChanged
        Me.RefreshListView()
    End Sub

    ''' <summary>
    ''' Lists the top-level license files in the folder shown by lcSoftwareLicenseFileFolder. The
    ''' details group is shown only when at least one file is found, so a missing folder gives an
    ''' empty list and hides the group. The name pattern here is fixed, not taken from txtFileName
    ''' as in the import handlers.
    ''' </summary>
    Private Sub RefreshListView()
        Dim sLicenseFileName As String

        With Me.lbcExistingFiles
            .Items.Clear()

            If My.Computer.FileSystem.DirectoryExists(Me.lcSoftwareLicenseFileFolder.Text) Then
                ' The trailing "*" also lists renamed copies such as "GARLAVIO.lf.2" alongside the
                ' main file.
                For Each sLicenseFileName In My.Computer.FileSystem.GetFiles(Me.lcSoftwareLicenseFileFolder.Text, FileIO.SearchOption.SearchTopLevelOnly, "GARLAVIO.lf*")
                    .Items.Add(My.Computer.FileSystem.GetFileInfo(sLicenseFileName).Name)
                Next
            End If

            If .Items.Count > 0 Then
                Me.gcExistingFileInformation.Visible = True
            Else
                Me.gcExistingFileInformation.Visible = False
            End If
        End With
    End Sub


End Class
