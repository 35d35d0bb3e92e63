Option Strict On
Option Explicit On

Imports DevExpress.XtraEditors
Imports System.IO
Imports QuaveDor

Module modMain


  ' Public constants
  Friend Const PPP_FILE_NAME As String = "GARLAVIO.lf"
  Friend Const PPP_PASSWORD As String = "YOUR_LICENSE_FILE_PASSWORD"
  Friend Const PPP_SEED_NUMBER As Integer = 999789

  ' Public enumerations
  Friend Enum AuthorizationModeEnum As Integer  ' DO NOT DELETE OR CHANGE EXISTING VALUES UNLESS THEY ARE BAD!!!
    PermanentlyDisabled = -999
    UninitializedOrDisabled = 0
    EnabledWithMainApp = 555
    PermanentlyEnabled = 777
    EnabledUntilSpecifiedDate = 888
  End Enum


  Friend Sub MoveSoftwareLicenseFilesIfApplicable()

    Dim strApplicationDirectoryPath As String
    Dim strDestinationFolder As String
    Dim intLicenseFileCount As UInt16
    Dim strMessage As String
    Dim msgResult As DialogResult
    Dim strSourceFilePath As String
    Dim fiSourceFile As FileInfo

    ' Get the path to the application folder
    strApplicationDirectoryPath = My.Application.Info.DirectoryPath
    If (Not Microsoft.VisualBasic.Right(strApplicationDirectoryPath, 1) = "\") Then strApplicationDirectoryPath &= "\"

    ' Get the location of the software license file folder
    strDestinationFolder = modCommonFunctions.DoesFolderExist("\Software License Files")

    ' If there is those files then get the file information
    intLicenseFileCount = CUShort(My.Computer.FileSystem.GetFiles(strApplicationDirectoryPath, FileIO.SearchOption.SearchTopLevelOnly, "GARLAVIO.lf*").Count)

    ' If there are no files then nothing else is needed
    If (intLicenseFileCount > 0) Then
      strMessage = String.Format("It appears that there is/are {0} software license file(s) in the application folder.", intLicenseFileCount) & vbCrLf & vbCrLf
      strMessage &= "Starting with version 1.3.8.0 of the application, software license files are no longer accessed from the application folder." & vbCrLf & vbCrLf
      strMessage &= String.Format("Source folder path:  {0}", strApplicationDirectoryPath) & vbCrLf & vbCrLf
      strMessage &= String.Format("Destination folder path:  {0}", strDestinationFolder) & vbCrLf & vbCrLf
      strMessage &= "Please Note:  If you attempt to move the file(s) then any existing file(s), of the same name, will be overwritten." & vbCrLf & vbCrLf
      strMessage &= "Also, if the Source and Destination folders are on two different physical hard drives then you may have to get the application re-authorized i.e. your Computer ID might change." & vbCrLf & vbCrLf
      strMessage &= "Would you like to attempt to move the file(s)?" & vbCrLf & vbCrLf

      msgResult = XtraMessageBox.Show(strMessage, My.Application.Info.Title & " - Move Software License Files?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
      If (msgResult = Windows.Forms.DialogResult.Yes) Then
        ' Move the file(s)
        For Each strSourceFilePath In My.Computer.FileSystem.GetFiles(strApplicationDirectoryPath, FileIO.SearchOption.SearchTopLevelOnly, "GARLAVIO.lf*")
          fiSourceFile = New FileInfo(strSourceFilePath)
          Try
            My.Computer.FileSystem.MoveFile(strSourceFilePath, strDestinationFolder & fiSourceFile.Name, True)
          Catch ex As Exception
            Exit For
          End Try
        Next strSourceFilePath
      End If
    End If

  End Sub

  Friend Function GetAuthorizedList() As String()
    Dim objAuthentication As TestS2S_CopyAuthentication
    Dim sarrList() As String

    Dim strSoftwareLicenseFilesFolderPath As String

    ' Setup object with password, file name, and seed number
    objAuthentication = New TestS2S_CopyAuthentication(PPP_FILE_NAME, PPP_PASSWORD, PPP_SEED_NUMBER)

    ' Get the location of the software license file folder
    strSoftwareLicenseFilesFolderPath = modCommonFunctions.DoesFolderExist("\Software License Files")

    ' Read the license file
    sarrList = objAuthentication.GetAuthorizedDeviceList(strSoftwareLicenseFilesFolderPath)

    ' Return results
    Return sarrList

  End Function

  Friend Function IsApplicationAuthorized() As Boolean
    Dim blnReturnValue As Boolean = False
    Dim objAuthentication As TestS2S_CopyAuthentication
    Dim strSoftwareLicenseFilesFolderPath As String

    ' Setup object with password, file name, and seed number
    objAuthentication = New TestS2S_CopyAuthentication(PPP_FILE_NAME, PPP_PASSWORD, PPP_SEED_NUMBER)

    ' Get the location of the software license file folder
    strSoftwareLicenseFilesFolderPath = modCommonFunctions.DoesFolderExist("\Software License Files")

    ' Read the license file
    If (Not objAuthentication.CheckLicenseFile(strSoftwareLicenseFilesFolderPath)) Then
      XtraMessageBox.Show("Unable to access software license file!", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
      blnReturnValue = False
    Else
      If (Not objAuthentication.Authenticated) Then
        ' Setup user name and company name so they will appear by default on unlock app dialog (passed ByRef to function)
        My.Settings.ComputerID = objAuthentication.ComputerNumber
        ' Close object
        objAuthentication = Nothing
        GC.Collect()
        ' Call function to authorize the application
        If (Not modMain.Authorization(My.Application.Info.Title, PPP_FILE_NAME, PPP_PASSWORD, PPP_SEED_NUMBER, My.Settings.AuthorizedCopy, My.Settings.DemoCopy, My.Settings.DemoExpirationDate, My.Settings.LicensedUser, My.Settings.LicensedCompany)) Then
          blnReturnValue = False
        Else
          My.Settings.Save()
          blnReturnValue = True
        End If
      Else
        ' Add the additional settings we looked up
        My.Settings.AuthorizedCopy = objAuthentication.Authenticated
        My.Settings.DemoCopy = objAuthentication.Demonstration
        My.Settings.DemoExpirationDate = objAuthentication.DemoExpirationDate
        My.Settings.LicensedUser = objAuthentication.LicensedUser
        My.Settings.LicensedCompany = objAuthentication.LicensedCompany
        My.Settings.ComputerID = objAuthentication.ComputerNumber
        ' Add the info for smart shot
        My.Settings.IsSmartShotFeatureEnabled = objAuthentication.IsSmartShotFeatureEnabled
        My.Settings.IsWizardFeatureEnabled = objAuthentication.IsWizardFeatureEnabled
        ' Add the info for wizard
        My.Settings.WizardFeatureAuthorizationMode = objAuthentication.WizardFeatureAuthorizationMode
        My.Settings.WizardFeatureExpirationDate = objAuthentication.WizardFeatureExpirationDate
        My.Settings.SmartShotFeatureAuthorizationMode = objAuthentication.SmartShotFeatureAuthorizationMode
        My.Settings.SmartShotFeatureExpirationDate = objAuthentication.SmartShotFeatureExpirationDate
        If (My.Settings.SmartShotFeatureExpirationDate < My.Settings.WizardFeatureExpirationDate) Then
          My.Settings.SmartShotFeatureExpirationDate = My.Settings.WizardFeatureExpirationDate
        End If
        Try
          ' Save the authentication values
          My.Settings.Save()
        Catch ex As Exception
          ' May get "Access to the path is denied" error in Windows 7 x64 bit
        End Try
        blnReturnValue = True
      End If
    End If

    ' Close object
    objAuthentication = Nothing
    GC.Collect()

    ' Return results
    Return blnReturnValue

  End Function

  Friend Function Authorization(ByVal AppName As String, ByVal Filename As String, ByVal Password As String, ByVal SeedNumber As Integer, ByRef Authentic As Boolean, ByRef Demo As Boolean, ByRef DemoExpires As String, ByRef UserName As String, ByRef LicensedCompany As String) As Boolean
    Dim blnReturnValue As Boolean = False

    Dim dlg As dxfrmUnlockApp
    Dim msgResults As System.Windows.Forms.DialogResult

    ' Build the dialog for the user to enter data
    dlg = New dxfrmUnlockApp
    dlg.Text = AppName & " - Unlock Application"
    dlg.teLicensedUser.Text = UserName
    dlg.teCompanyName.Text = LicensedCompany
    dlg.txtFileName.Text = Filename
    dlg.txtPassword.Text = Password
    dlg.txtSeedNumber.Text = CStr(SeedNumber)

    ' Display the dialog and wait for the user to enter a response
    msgResults = dlg.ShowDialog()

    ' Verify that the dialog was closed with the cancel button - if so return error then get out
    If msgResults = System.Windows.Forms.DialogResult.Cancel Then
      blnReturnValue = False
    Else
      ' Save the results of this function - returned through the parameters
      Authentic = dlg.Authentic
      Demo = dlg.Demo
      DemoExpires = dlg.DemoExpires
      UserName = dlg.UserName
      LicensedCompany = dlg.LicensedCompany
      blnReturnValue = True
    End If
    ' Close then distroy form
    dlg.Close()
    dlg.Dispose()
    ' Force garbage collection
    GC.Collect()

    ' Return results
    Return blnReturnValue

  End Function


End Module
