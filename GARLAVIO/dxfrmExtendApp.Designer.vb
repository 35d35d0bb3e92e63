<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dxfrmExtendApp
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dxfrmExtendApp))
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim TitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ToolTipSeparatorItem1 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim TitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim TitleItem3 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ToolTipSeparatorItem2 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim TitleItem4 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim SuperToolTip3 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim TitleItem5 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem3 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ToolTipSeparatorItem3 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim TitleItem6 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim SuperToolTip4 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim TitleItem7 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem4 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ToolTipSeparatorItem4 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim TitleItem8 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim SuperToolTip5 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim TitleItem9 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem5 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ToolTipSeparatorItem5 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim TitleItem10 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim SuperToolTip6 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim TitleItem11 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem6 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip7 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim TitleItem12 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem7 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        Me.ToolTipController1 = New DevExpress.Utils.ToolTipController(Me.components)
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.txtFileName = New System.Windows.Forms.TextBox
        Me.txtSeedNumber = New System.Windows.Forms.TextBox
        Me.lblFileName = New System.Windows.Forms.Label
        Me.lblPassword = New System.Windows.Forms.Label
        Me.lblSeedNumber = New System.Windows.Forms.Label
        Me.picLocked = New System.Windows.Forms.PictureBox
        Me.lcLicensedUser = New DevExpress.XtraEditors.LabelControl
        Me.lcCompanyName = New DevExpress.XtraEditors.LabelControl
        Me.lcComputerID = New DevExpress.XtraEditors.LabelControl
        Me.lcRandomNumber = New DevExpress.XtraEditors.LabelControl
        Me.teLicensedUser = New DevExpress.XtraEditors.TextEdit
        Me.teCompanyName = New DevExpress.XtraEditors.TextEdit
        Me.teComputerID = New DevExpress.XtraEditors.TextEdit
        Me.teRandomNumber = New DevExpress.XtraEditors.TextEdit
        Me.lcAuthorizationCode = New DevExpress.XtraEditors.LabelControl
        Me.teAuthorizationCode = New DevExpress.XtraEditors.TextEdit
        Me.sbtnUnlock = New DevExpress.XtraEditors.SimpleButton
        Me.stnBack = New DevExpress.XtraEditors.SimpleButton
        Me.ddbtnLoadFromFile = New DevExpress.XtraEditors.DropDownButton
        Me.PopupMenuLoadFromFile = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.bbiLoadFromZipFile = New DevExpress.XtraBars.BarButtonItem
        Me.bbiLoadFromLicenseFiles = New DevExpress.XtraBars.BarButtonItem
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
        Me.lcCurrentLicenseType = New DevExpress.XtraEditors.LabelControl
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.gcExistingFileInformation = New DevExpress.XtraEditors.GroupControl
        Me.lcExistingFileErrorMessage = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.lcExistingFileLicenseType = New DevExpress.XtraEditors.LabelControl
        Me.lcExistingFileCompanyName = New DevExpress.XtraEditors.LabelControl
        Me.lcExistingFileLicensedTo = New DevExpress.XtraEditors.LabelControl
        Me.lbcExistingFileDevices = New DevExpress.XtraEditors.ListBoxControl
        Me.lbcExistingFileComputers = New DevExpress.XtraEditors.ListBoxControl
        Me.lcSoftwareLicenseFileFolder = New DevExpress.XtraEditors.LabelControl
        Me.lbcExistingFiles = New DevExpress.XtraEditors.ListBoxControl
        Me.lcWizardFeature = New DevExpress.XtraEditors.LabelControl
        Me.lcSmartShotFeature = New DevExpress.XtraEditors.LabelControl
        CType(Me.picLocked, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.teLicensedUser.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.teCompanyName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.teComputerID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.teRandomNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.teAuthorizationCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenuLoadFromFile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.gcExistingFileInformation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gcExistingFileInformation.SuspendLayout()
        CType(Me.lbcExistingFileDevices, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbcExistingFileComputers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbcExistingFiles, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DefaultLookAndFeel1
        '
        Me.DefaultLookAndFeel1.LookAndFeel.SkinName = "Office 2007 Blue"
        '
        'ToolTipController1
        '
        Me.ToolTipController1.AutoPopDelay = 10000
        Me.ToolTipController1.InitialDelay = 100
        Me.ToolTipController1.Rounded = True
        Me.ToolTipController1.ShowBeak = True
        Me.ToolTipController1.ToolTipType = DevExpress.Utils.ToolTipType.SuperTip
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(103, 38)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Size = New System.Drawing.Size(100, 21)
        Me.txtPassword.TabIndex = 6
        Me.txtPassword.Visible = False
        '
        'txtFileName
        '
        Me.txtFileName.Location = New System.Drawing.Point(103, 12)
        Me.txtFileName.Name = "txtFileName"
        Me.txtFileName.Size = New System.Drawing.Size(100, 21)
        Me.txtFileName.TabIndex = 5
        Me.txtFileName.Visible = False
        '
        'txtSeedNumber
        '
        Me.txtSeedNumber.Location = New System.Drawing.Point(103, 64)
        Me.txtSeedNumber.Name = "txtSeedNumber"
        Me.txtSeedNumber.Size = New System.Drawing.Size(100, 21)
        Me.txtSeedNumber.TabIndex = 7
        Me.txtSeedNumber.Visible = False
        '
        'lblFileName
        '
        Me.lblFileName.AutoSize = True
        Me.lblFileName.Location = New System.Drawing.Point(24, 12)
        Me.lblFileName.Name = "lblFileName"
        Me.lblFileName.Size = New System.Drawing.Size(57, 13)
        Me.lblFileName.TabIndex = 2
        Me.lblFileName.Text = "File Name:"
        Me.lblFileName.Visible = False
        '
        'lblPassword
        '
        Me.lblPassword.AutoSize = True
        Me.lblPassword.Location = New System.Drawing.Point(25, 38)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(57, 13)
        Me.lblPassword.TabIndex = 3
        Me.lblPassword.Text = "Password:"
        Me.lblPassword.Visible = False
        '
        'lblSeedNumber
        '
        Me.lblSeedNumber.AutoSize = True
        Me.lblSeedNumber.Location = New System.Drawing.Point(24, 64)
        Me.lblSeedNumber.Name = "lblSeedNumber"
        Me.lblSeedNumber.Size = New System.Drawing.Size(75, 13)
        Me.lblSeedNumber.TabIndex = 4
        Me.lblSeedNumber.Text = "Seed Number:"
        Me.lblSeedNumber.Visible = False
        '
        'picLocked
        '
        Me.picLocked.Image = CType(resources.GetObject("picLocked.Image"), System.Drawing.Image)
        Me.picLocked.Location = New System.Drawing.Point(12, 12)
        Me.picLocked.Name = "picLocked"
        Me.picLocked.Size = New System.Drawing.Size(128, 128)
        Me.picLocked.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picLocked.TabIndex = 0
        Me.picLocked.TabStop = False
        '
        'lcLicensedUser
        '
        Me.lcLicensedUser.Location = New System.Drawing.Point(171, 46)
        Me.lcLicensedUser.Name = "lcLicensedUser"
        Me.lcLicensedUser.Size = New System.Drawing.Size(70, 13)
        Me.lcLicensedUser.TabIndex = 9
        Me.lcLicensedUser.Text = "Licensed User:"
        '
        'lcCompanyName
        '
        Me.lcCompanyName.Location = New System.Drawing.Point(171, 72)
        Me.lcCompanyName.Name = "lcCompanyName"
        Me.lcCompanyName.Size = New System.Drawing.Size(79, 13)
        Me.lcCompanyName.TabIndex = 11
        Me.lcCompanyName.Text = "Company Name:"
        '
        'lcComputerID
        '
        Me.lcComputerID.Location = New System.Drawing.Point(171, 98)
        Me.lcComputerID.Name = "lcComputerID"
        Me.lcComputerID.Size = New System.Drawing.Size(65, 13)
        Me.lcComputerID.TabIndex = 13
        Me.lcComputerID.Text = "Computer ID:"
        '
        'lcRandomNumber
        '
        Me.lcRandomNumber.Location = New System.Drawing.Point(171, 127)
        Me.lcRandomNumber.Name = "lcRandomNumber"
        Me.lcRandomNumber.Size = New System.Drawing.Size(83, 13)
        Me.lcRandomNumber.TabIndex = 15
        Me.lcRandomNumber.Text = "Random Number:"
        '
        'teLicensedUser
        '
        Me.teLicensedUser.Location = New System.Drawing.Point(262, 39)
        Me.teLicensedUser.Name = "teLicensedUser"
        Me.teLicensedUser.Size = New System.Drawing.Size(192, 20)
        TitleItem1.Text = "Licensed User"
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "The name of the computer user that is being licensed to use this application."
        TitleItem2.LeftIndent = 6
        TitleItem2.Text = "This field is optional but should be filled in for licensing purposes."
        SuperToolTip1.Items.Add(TitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        SuperToolTip1.Items.Add(ToolTipSeparatorItem1)
        SuperToolTip1.Items.Add(TitleItem2)
        Me.teLicensedUser.SuperTip = SuperToolTip1
        Me.teLicensedUser.TabIndex = 10
        '
        'teCompanyName
        '
        Me.teCompanyName.Location = New System.Drawing.Point(262, 65)
        Me.teCompanyName.Name = "teCompanyName"
        Me.teCompanyName.Size = New System.Drawing.Size(192, 20)
        TitleItem3.Text = "Company Name"
        ToolTipItem2.LeftIndent = 6
        ToolTipItem2.Text = "The name of the organization that is being licensed to use this application."
        TitleItem4.LeftIndent = 6
        TitleItem4.Text = "This field is optional."
        SuperToolTip2.Items.Add(TitleItem3)
        SuperToolTip2.Items.Add(ToolTipItem2)
        SuperToolTip2.Items.Add(ToolTipSeparatorItem2)
        SuperToolTip2.Items.Add(TitleItem4)
        Me.teCompanyName.SuperTip = SuperToolTip2
        Me.teCompanyName.TabIndex = 12
        '
        'teComputerID
        '
        Me.teComputerID.Location = New System.Drawing.Point(262, 91)
        Me.teComputerID.Name = "teComputerID"
        Me.teComputerID.Properties.ReadOnly = True
        Me.teComputerID.Size = New System.Drawing.Size(192, 20)
        TitleItem5.Text = "Computer ID"
        ToolTipItem3.LeftIndent = 6
        ToolTipItem3.Text = "This number is based on your particular computer information."
        TitleItem6.LeftIndent = 6
        TitleItem6.Text = "You must provide this number whether you receive the Authorization Code over the" & _
            " 'phone or whether you get an authorized license file e-mailed to you."
        SuperToolTip3.Items.Add(TitleItem5)
        SuperToolTip3.Items.Add(ToolTipItem3)
        SuperToolTip3.Items.Add(ToolTipSeparatorItem3)
        SuperToolTip3.Items.Add(TitleItem6)
        Me.teComputerID.SuperTip = SuperToolTip3
        Me.teComputerID.TabIndex = 14
        '
        'teRandomNumber
        '
        Me.teRandomNumber.Location = New System.Drawing.Point(262, 120)
        Me.teRandomNumber.Name = "teRandomNumber"
        Me.teRandomNumber.Properties.ReadOnly = True
        Me.teRandomNumber.Size = New System.Drawing.Size(192, 20)
        TitleItem7.Text = "Random Number"
        ToolTipItem4.LeftIndent = 6
        ToolTipItem4.Text = "This is a number that will be different every time that this screen is loaded." & _
            vbCrLf & vbCrLf & "If you are getting your Authorization Code over the 'phone then you wi" & _
            "ll need to provide this number."
        TitleItem8.LeftIndent = 6
        TitleItem8.Text = "In case you are e-mailing in your Computer ID in order to get back an authorized " & _
            "license file then you can disregard this number."
        SuperToolTip4.Items.Add(TitleItem7)
        SuperToolTip4.Items.Add(ToolTipItem4)
        SuperToolTip4.Items.Add(ToolTipSeparatorItem4)
        SuperToolTip4.Items.Add(TitleItem8)
        Me.teRandomNumber.SuperTip = SuperToolTip4
        Me.teRandomNumber.TabIndex = 16
        '
        'lcAuthorizationCode
        '
        Me.lcAuthorizationCode.Location = New System.Drawing.Point(482, 12)
        Me.lcAuthorizationCode.Name = "lcAuthorizationCode"
        Me.lcAuthorizationCode.Size = New System.Drawing.Size(96, 13)
        Me.lcAuthorizationCode.TabIndex = 17
        Me.lcAuthorizationCode.Text = "Authorization Code:"
        '
        'teAuthorizationCode
        '
        Me.teAuthorizationCode.EditValue = ""
        Me.teAuthorizationCode.Location = New System.Drawing.Point(482, 37)
        Me.teAuthorizationCode.Name = "teAuthorizationCode"
        Me.teAuthorizationCode.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.teAuthorizationCode.Properties.Appearance.Options.UseFont = True
        Me.teAuthorizationCode.Size = New System.Drawing.Size(162, 22)
        TitleItem9.Text = "Authorization Code"
        ToolTipItem5.LeftIndent = 6
        ToolTipItem5.Text = "This is the code that you should type in to change the application authorization."
        TitleItem10.LeftIndent = 6
        TitleItem10.Text = "Typically, this code will be provided to you, over the 'phone, once you h" & _
            "ave provided the Computer ID and the Random Number."
        SuperToolTip5.Items.Add(TitleItem9)
        SuperToolTip5.Items.Add(ToolTipItem5)
        SuperToolTip5.Items.Add(ToolTipSeparatorItem5)
        SuperToolTip5.Items.Add(TitleItem10)
        Me.teAuthorizationCode.SuperTip = SuperToolTip5
        Me.teAuthorizationCode.TabIndex = 18
        '
        'sbtnUnlock
        '
        Me.sbtnUnlock.Enabled = False
        Me.sbtnUnlock.Location = New System.Drawing.Point(650, 38)
        Me.sbtnUnlock.Name = "sbtnUnlock"
        Me.sbtnUnlock.Size = New System.Drawing.Size(115, 23)
        TitleItem11.Text = "Change License"
        ToolTipItem6.LeftIndent = 6
        ToolTipItem6.Text = "Click on this button after you have typed in the Authorization Code."
        SuperToolTip6.Items.Add(TitleItem11)
        SuperToolTip6.Items.Add(ToolTipItem6)
        Me.sbtnUnlock.SuperTip = SuperToolTip6
        Me.sbtnUnlock.TabIndex = 19
        Me.sbtnUnlock.Text = "Change License"
        '
        'stnBack
        '
        Me.stnBack.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.stnBack.Location = New System.Drawing.Point(649, 70)
        Me.stnBack.Name = "stnBack"
        Me.stnBack.Size = New System.Drawing.Size(115, 23)
        TitleItem12.Text = "Back"
        ToolTipItem7.LeftIndent = 6
        ToolTipItem7.Text = "Return to the main application."
        SuperToolTip7.Items.Add(TitleItem12)
        SuperToolTip7.Items.Add(ToolTipItem7)
        Me.stnBack.SuperTip = SuperToolTip7
        Me.stnBack.TabIndex = 0
        Me.stnBack.Text = "Back"
        '
        'ddbtnLoadFromFile
        '
        Me.ddbtnLoadFromFile.DropDownControl = Me.PopupMenuLoadFromFile
        Me.ddbtnLoadFromFile.Location = New System.Drawing.Point(482, 70)
        Me.ddbtnLoadFromFile.Name = "ddbtnLoadFromFile"
        Me.ddbtnLoadFromFile.Size = New System.Drawing.Size(162, 23)
        Me.ddbtnLoadFromFile.TabIndex = 20
        Me.ddbtnLoadFromFile.Text = "Load From File"
        '
        'PopupMenuLoadFromFile
        '
        Me.PopupMenuLoadFromFile.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.bbiLoadFromZipFile), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiLoadFromLicenseFiles, True)})
        Me.PopupMenuLoadFromFile.Manager = Me.BarManager1
        Me.PopupMenuLoadFromFile.Name = "PopupMenuLoadFromFile"
        '
        'bbiLoadFromZipFile
        '
        Me.bbiLoadFromZipFile.Caption = "Load from &ZIP file..."
        Me.bbiLoadFromZipFile.Id = 0
        Me.bbiLoadFromZipFile.Name = "bbiLoadFromZipFile"
        '
        'bbiLoadFromLicenseFiles
        '
        Me.bbiLoadFromLicenseFiles.Caption = "Load from (&LF) license file(s)..."
        Me.bbiLoadFromLicenseFiles.Id = 1
        Me.bbiLoadFromLicenseFiles.Name = "bbiLoadFromLicenseFiles"
        '
        'BarManager1
        '
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.bbiLoadFromZipFile, Me.bbiLoadFromLicenseFiles})
        Me.BarManager1.MaxItemId = 2
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Size = New System.Drawing.Size(794, 0)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 548)
        Me.barDockControlBottom.Size = New System.Drawing.Size(794, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 548)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(794, 0)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 548)
        '
        'lcCurrentLicenseType
        '
        Me.lcCurrentLicenseType.Location = New System.Drawing.Point(171, 12)
        Me.lcCurrentLicenseType.Name = "lcCurrentLicenseType"
        Me.lcCurrentLicenseType.Size = New System.Drawing.Size(106, 13)
        Me.lcCurrentLicenseType.TabIndex = 8
        Me.lcCurrentLicenseType.Text = "Current License Type:"
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.gcExistingFileInformation)
        Me.PanelControl1.Controls.Add(Me.lcSoftwareLicenseFileFolder)
        Me.PanelControl1.Controls.Add(Me.lbcExistingFiles)
        Me.PanelControl1.Location = New System.Drawing.Point(171, 146)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(593, 390)
        Me.PanelControl1.TabIndex = 1
        '
        'gcExistingFileInformation
        '
        Me.gcExistingFileInformation.Controls.Add(Me.lcWizardFeature)
        Me.gcExistingFileInformation.Controls.Add(Me.lcSmartShotFeature)
        Me.gcExistingFileInformation.Controls.Add(Me.lcExistingFileErrorMessage)
        Me.gcExistingFileInformation.Controls.Add(Me.LabelControl4)
        Me.gcExistingFileInformation.Controls.Add(Me.LabelControl5)
        Me.gcExistingFileInformation.Controls.Add(Me.lcExistingFileLicenseType)
        Me.gcExistingFileInformation.Controls.Add(Me.lcExistingFileCompanyName)
        Me.gcExistingFileInformation.Controls.Add(Me.lcExistingFileLicensedTo)
        Me.gcExistingFileInformation.Controls.Add(Me.lbcExistingFileDevices)
        Me.gcExistingFileInformation.Controls.Add(Me.lbcExistingFileComputers)
        Me.gcExistingFileInformation.Location = New System.Drawing.Point(23, 90)
        Me.gcExistingFileInformation.Name = "gcExistingFileInformation"
        Me.gcExistingFileInformation.Size = New System.Drawing.Size(544, 295)
        Me.gcExistingFileInformation.TabIndex = 2
        Me.gcExistingFileInformation.Text = "File Information"
        '
        'lcExistingFileErrorMessage
        '
        Me.lcExistingFileErrorMessage.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lcExistingFileErrorMessage.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.lcExistingFileErrorMessage.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.lcExistingFileErrorMessage.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcExistingFileErrorMessage.Location = New System.Drawing.Point(23, 224)
        Me.lcExistingFileErrorMessage.Name = "lcExistingFileErrorMessage"
        Me.lcExistingFileErrorMessage.Size = New System.Drawing.Size(484, 66)
        Me.lcExistingFileErrorMessage.TabIndex = 7
        Me.lcExistingFileErrorMessage.Text = "Error Message"
        Me.lcExistingFileErrorMessage.Visible = False
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(276, 134)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(117, 13)
        Me.LabelControl4.TabIndex = 5
        Me.LabelControl4.Text = "Authorized S2S Devices:"
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(23, 134)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(127, 13)
        Me.LabelControl5.TabIndex = 3
        Me.LabelControl5.Text = "Authorized Computer ID's:"
        '
        'lcExistingFileLicenseType
        '
        Me.lcExistingFileLicenseType.Location = New System.Drawing.Point(23, 30)
        Me.lcExistingFileLicenseType.Name = "lcExistingFileLicenseType"
        Me.lcExistingFileLicenseType.Size = New System.Drawing.Size(66, 13)
        Me.lcExistingFileLicenseType.TabIndex = 0
        Me.lcExistingFileLicenseType.Text = "License Type:"
        '
        'lcExistingFileCompanyName
        '
        Me.lcExistingFileCompanyName.Location = New System.Drawing.Point(23, 114)
        Me.lcExistingFileCompanyName.Name = "lcExistingFileCompanyName"
        Me.lcExistingFileCompanyName.Size = New System.Drawing.Size(79, 13)
        Me.lcExistingFileCompanyName.TabIndex = 2
        Me.lcExistingFileCompanyName.Text = "Company Name:"
        '
        'lcExistingFileLicensedTo
        '
        Me.lcExistingFileLicensedTo.Location = New System.Drawing.Point(23, 94)
        Me.lcExistingFileLicensedTo.Name = "lcExistingFileLicensedTo"
        Me.lcExistingFileLicensedTo.Size = New System.Drawing.Size(60, 13)
        Me.lcExistingFileLicensedTo.TabIndex = 1
        Me.lcExistingFileLicensedTo.Text = "Licensed To:"
        '
        'lbcExistingFileDevices
        '
        Me.lbcExistingFileDevices.Location = New System.Drawing.Point(276, 154)
        Me.lbcExistingFileDevices.Name = "lbcExistingFileDevices"
        Me.lbcExistingFileDevices.Size = New System.Drawing.Size(231, 64)
        Me.lbcExistingFileDevices.TabIndex = 6
        '
        'lbcExistingFileComputers
        '
        Me.lbcExistingFileComputers.Location = New System.Drawing.Point(23, 154)
        Me.lbcExistingFileComputers.Name = "lbcExistingFileComputers"
        Me.lbcExistingFileComputers.Size = New System.Drawing.Size(231, 64)
        Me.lbcExistingFileComputers.TabIndex = 4
        '
        'lcSoftwareLicenseFileFolder
        '
        Me.lcSoftwareLicenseFileFolder.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lcSoftwareLicenseFileFolder.AutoEllipsis = True
        Me.lcSoftwareLicenseFileFolder.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcSoftwareLicenseFileFolder.LineVisible = True
        Me.lcSoftwareLicenseFileFolder.Location = New System.Drawing.Point(23, 5)
        Me.lcSoftwareLicenseFileFolder.Name = "lcSoftwareLicenseFileFolder"
        Me.lcSoftwareLicenseFileFolder.Size = New System.Drawing.Size(544, 23)
        Me.lcSoftwareLicenseFileFolder.TabIndex = 0
        Me.lcSoftwareLicenseFileFolder.Text = "lcSoftwareLicenseFileFolder"
        '
        'lbcExistingFiles
        '
        Me.lbcExistingFiles.Location = New System.Drawing.Point(23, 34)
        Me.lbcExistingFiles.Name = "lbcExistingFiles"
        Me.lbcExistingFiles.Size = New System.Drawing.Size(544, 50)
        Me.lbcExistingFiles.TabIndex = 1
        '
        'lcWizardFeature
        '
        Me.lcWizardFeature.Location = New System.Drawing.Point(24, 68)
        Me.lcWizardFeature.Name = "lcWizardFeature"
        Me.lcWizardFeature.Size = New System.Drawing.Size(78, 13)
        Me.lcWizardFeature.TabIndex = 25
        Me.lcWizardFeature.Text = "Wizard Feature:"
        '
        'lcSmartShotFeature
        '
        Me.lcSmartShotFeature.Location = New System.Drawing.Point(23, 49)
        Me.lcSmartShotFeature.Name = "lcSmartShotFeature"
        Me.lcSmartShotFeature.Size = New System.Drawing.Size(95, 13)
        Me.lcSmartShotFeature.TabIndex = 24
        Me.lcSmartShotFeature.Text = "SmartShot Feature:"
        '
        'dxfrmExtendApp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.stnBack
        Me.ClientSize = New System.Drawing.Size(794, 548)
        Me.ControlBox = False
        Me.Controls.Add(Me.PanelControl1)
        Me.Controls.Add(Me.lcCurrentLicenseType)
        Me.Controls.Add(Me.ddbtnLoadFromFile)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.txtFileName)
        Me.Controls.Add(Me.txtSeedNumber)
        Me.Controls.Add(Me.lblFileName)
        Me.Controls.Add(Me.lblPassword)
        Me.Controls.Add(Me.lblSeedNumber)
        Me.Controls.Add(Me.stnBack)
        Me.Controls.Add(Me.sbtnUnlock)
        Me.Controls.Add(Me.teAuthorizationCode)
        Me.Controls.Add(Me.lcAuthorizationCode)
        Me.Controls.Add(Me.teRandomNumber)
        Me.Controls.Add(Me.teComputerID)
        Me.Controls.Add(Me.teCompanyName)
        Me.Controls.Add(Me.teLicensedUser)
        Me.Controls.Add(Me.lcRandomNumber)
        Me.Controls.Add(Me.lcComputerID)
        Me.Controls.Add(Me.lcCompanyName)
        Me.Controls.Add(Me.lcLicensedUser)
        Me.Controls.Add(Me.picLocked)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dxfrmExtendApp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "dxfrmExtendApp"
        CType(Me.picLocked, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.teLicensedUser.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.teCompanyName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.teComputerID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.teRandomNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.teAuthorizationCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenuLoadFromFile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.gcExistingFileInformation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gcExistingFileInformation.ResumeLayout(False)
        Me.gcExistingFileInformation.PerformLayout()
        CType(Me.lbcExistingFileDevices, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbcExistingFileComputers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbcExistingFiles, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents picLocked As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTipController1 As DevExpress.Utils.ToolTipController
    Friend WithEvents DefaultLookAndFeel1 As DevExpress.LookAndFeel.DefaultLookAndFeel
    Friend WithEvents lcLicensedUser As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcCompanyName As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcComputerID As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcRandomNumber As DevExpress.XtraEditors.LabelControl
    Friend WithEvents teLicensedUser As DevExpress.XtraEditors.TextEdit
    Friend WithEvents teCompanyName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents teComputerID As DevExpress.XtraEditors.TextEdit
    Friend WithEvents teRandomNumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lcAuthorizationCode As DevExpress.XtraEditors.LabelControl
    Friend WithEvents teAuthorizationCode As DevExpress.XtraEditors.TextEdit
    Friend WithEvents sbtnUnlock As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents stnBack As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents txtFileName As System.Windows.Forms.TextBox
    Friend WithEvents txtSeedNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblFileName As System.Windows.Forms.Label
    Friend WithEvents lblPassword As System.Windows.Forms.Label
    Friend WithEvents lblSeedNumber As System.Windows.Forms.Label
    Friend WithEvents ddbtnLoadFromFile As DevExpress.XtraEditors.DropDownButton
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents PopupMenuLoadFromFile As DevExpress.XtraBars.PopupMenu
    Friend WithEvents bbiLoadFromZipFile As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiLoadFromLicenseFiles As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents lcCurrentLicenseType As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents gcExistingFileInformation As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lcExistingFileErrorMessage As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcExistingFileLicenseType As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcExistingFileCompanyName As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcExistingFileLicensedTo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lbcExistingFileDevices As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents lbcExistingFileComputers As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents lcSoftwareLicenseFileFolder As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lbcExistingFiles As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents lcWizardFeature As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcSmartShotFeature As DevExpress.XtraEditors.LabelControl
End Class
