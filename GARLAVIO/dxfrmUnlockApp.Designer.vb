<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dxfrmUnlockApp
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dxfrmUnlockApp))
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem48 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem58 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim ToolTipSeparatorItem2 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem
        Dim ToolTipTitleItem49 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem50 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem59 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim ToolTipSeparatorItem89 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem
        Dim ToolTipTitleItem51 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim SuperToolTip3 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem52 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem60 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim ToolTipSeparatorItem90 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem
        Dim ToolTipTitleItem53 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim SuperToolTip4 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem54 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem61 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim ToolTipSeparatorItem91 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem
        Dim ToolTipTitleItem55 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim SuperToolTip5 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem56 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem62 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim ToolTipSeparatorItem92 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem
        Dim ToolTipTitleItem57 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim SuperToolTip6 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem58 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem63 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim ToolTipSeparatorItem93 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem
        Dim ToolTipTitleItem59 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim SuperToolTip7 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem60 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem64 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        Me.ToolTipController1 = New DevExpress.Utils.ToolTipController(Me.components)
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.txtFileName = New System.Windows.Forms.TextBox
        Me.txtSeedNumber = New System.Windows.Forms.TextBox
        Me.lblFileName = New System.Windows.Forms.Label
        Me.lblPassword = New System.Windows.Forms.Label
        Me.lblSeedNumber = New System.Windows.Forms.Label
        Me.picStop = New System.Windows.Forms.PictureBox
        Me.picLocked = New System.Windows.Forms.PictureBox
        Me.lcStop = New DevExpress.XtraEditors.LabelControl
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
        Me.stnCancel = New DevExpress.XtraEditors.SimpleButton
        Me.ddbtnLoadFromFile = New DevExpress.XtraEditors.DropDownButton
        Me.PopupMenuLoadFromFile = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.bbiLoadFromZipFile = New DevExpress.XtraBars.BarButtonItem
        Me.bbiLoadFromLicenseFiles = New DevExpress.XtraBars.BarButtonItem
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
        Me.images16x16 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.images24x24 = New DevExpress.Utils.ImageCollection(Me.components)
        CType(Me.picStop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLocked, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.teLicensedUser.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.teCompanyName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.teComputerID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.teRandomNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.teAuthorizationCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenuLoadFromFile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.images16x16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.images24x24, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.txtPassword.TabIndex = 18
        Me.txtPassword.Visible = False
        '
        'txtFileName
        '
        Me.txtFileName.Location = New System.Drawing.Point(103, 12)
        Me.txtFileName.Name = "txtFileName"
        Me.txtFileName.Size = New System.Drawing.Size(100, 21)
        Me.txtFileName.TabIndex = 17
        Me.txtFileName.Visible = False
        '
        'txtSeedNumber
        '
        Me.txtSeedNumber.Location = New System.Drawing.Point(103, 64)
        Me.txtSeedNumber.Name = "txtSeedNumber"
        Me.txtSeedNumber.Size = New System.Drawing.Size(100, 21)
        Me.txtSeedNumber.TabIndex = 19
        Me.txtSeedNumber.Visible = False
        '
        'lblFileName
        '
        Me.lblFileName.AutoSize = True
        Me.lblFileName.Location = New System.Drawing.Point(24, 12)
        Me.lblFileName.Name = "lblFileName"
        Me.lblFileName.Size = New System.Drawing.Size(57, 13)
        Me.lblFileName.TabIndex = 14
        Me.lblFileName.Text = "File Name:"
        Me.lblFileName.Visible = False
        '
        'lblPassword
        '
        Me.lblPassword.AutoSize = True
        Me.lblPassword.Location = New System.Drawing.Point(25, 38)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(57, 13)
        Me.lblPassword.TabIndex = 15
        Me.lblPassword.Text = "Password:"
        Me.lblPassword.Visible = False
        '
        'lblSeedNumber
        '
        Me.lblSeedNumber.AutoSize = True
        Me.lblSeedNumber.Location = New System.Drawing.Point(24, 64)
        Me.lblSeedNumber.Name = "lblSeedNumber"
        Me.lblSeedNumber.Size = New System.Drawing.Size(75, 13)
        Me.lblSeedNumber.TabIndex = 16
        Me.lblSeedNumber.Text = "Seed Number:"
        Me.lblSeedNumber.Visible = False
        '
        'picStop
        '
        Me.picStop.Image = CType(resources.GetObject("picStop.Image"), System.Drawing.Image)
        Me.picStop.Location = New System.Drawing.Point(12, 283)
        Me.picStop.Name = "picStop"
        Me.picStop.Size = New System.Drawing.Size(51, 50)
        Me.picStop.TabIndex = 51
        Me.picStop.TabStop = False
        '
        'picLocked
        '
        Me.picLocked.Image = CType(resources.GetObject("picLocked.Image"), System.Drawing.Image)
        Me.picLocked.Location = New System.Drawing.Point(12, 12)
        Me.picLocked.Name = "picLocked"
        Me.picLocked.Size = New System.Drawing.Size(256, 256)
        Me.picLocked.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picLocked.TabIndex = 0
        Me.picLocked.TabStop = False
        '
        'lcStop
        '
        Me.lcStop.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lcStop.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.lcStop.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.lcStop.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lcStop.Location = New System.Drawing.Point(69, 283)
        Me.lcStop.LookAndFeel.SkinName = "Office 2007 Blue"
        Me.lcStop.Name = "lcStop"
        Me.lcStop.Size = New System.Drawing.Size(500, 50)
        Me.lcStop.TabIndex = 13
        Me.lcStop.Text = "The application you are attempting to use is locked to prevent unauthorized use. " & _
            " You must either exit the application or attempt to unlock it in order to proceed" & _
            " further."
        '
        'lcLicensedUser
        '
        Me.lcLicensedUser.Location = New System.Drawing.Point(286, 38)
        Me.lcLicensedUser.Name = "lcLicensedUser"
        Me.lcLicensedUser.Size = New System.Drawing.Size(70, 13)
        Me.lcLicensedUser.TabIndex = 8
        Me.lcLicensedUser.Text = "Licensed User:"
        '
        'lcCompanyName
        '
        Me.lcCompanyName.Location = New System.Drawing.Point(286, 72)
        Me.lcCompanyName.Name = "lcCompanyName"
        Me.lcCompanyName.Size = New System.Drawing.Size(79, 13)
        Me.lcCompanyName.TabIndex = 9
        Me.lcCompanyName.Text = "Company Name:"
        '
        'lcComputerID
        '
        Me.lcComputerID.Location = New System.Drawing.Point(286, 106)
        Me.lcComputerID.Name = "lcComputerID"
        Me.lcComputerID.Size = New System.Drawing.Size(65, 13)
        Me.lcComputerID.TabIndex = 10
        Me.lcComputerID.Text = "Computer ID:"
        '
        'lcRandomNumber
        '
        Me.lcRandomNumber.Location = New System.Drawing.Point(286, 140)
        Me.lcRandomNumber.Name = "lcRandomNumber"
        Me.lcRandomNumber.Size = New System.Drawing.Size(83, 13)
        Me.lcRandomNumber.TabIndex = 11
        Me.lcRandomNumber.Text = "Random Number:"
        '
        'teLicensedUser
        '
        Me.teLicensedUser.Location = New System.Drawing.Point(377, 31)
        Me.teLicensedUser.Name = "teLicensedUser"
        Me.teLicensedUser.Size = New System.Drawing.Size(192, 20)
        ToolTipTitleItem48.Text = "Licensed User"
        ToolTipItem58.LeftIndent = 6
        ToolTipItem58.Text = "The name of the computer user that is being licensed to use this application."
        ToolTipTitleItem49.LeftIndent = 6
        ToolTipTitleItem49.Text = "This field is optional but should be filled in for licensing purposes."
        SuperToolTip1.Items.Add(ToolTipTitleItem48)
        SuperToolTip1.Items.Add(ToolTipItem58)
        SuperToolTip1.Items.Add(ToolTipSeparatorItem2)
        SuperToolTip1.Items.Add(ToolTipTitleItem49)
        Me.teLicensedUser.SuperTip = SuperToolTip1
        Me.teLicensedUser.TabIndex = 4
        '
        'teCompanyName
        '
        Me.teCompanyName.Location = New System.Drawing.Point(377, 65)
        Me.teCompanyName.Name = "teCompanyName"
        Me.teCompanyName.Size = New System.Drawing.Size(192, 20)
        ToolTipTitleItem50.Text = "Company Name"
        ToolTipItem59.LeftIndent = 6
        ToolTipItem59.Text = "The name of the organization that is being licensed to use this application."
        ToolTipTitleItem51.LeftIndent = 6
        ToolTipTitleItem51.Text = "This field is optional."
        SuperToolTip2.Items.Add(ToolTipTitleItem50)
        SuperToolTip2.Items.Add(ToolTipItem59)
        SuperToolTip2.Items.Add(ToolTipSeparatorItem89)
        SuperToolTip2.Items.Add(ToolTipTitleItem51)
        Me.teCompanyName.SuperTip = SuperToolTip2
        Me.teCompanyName.TabIndex = 5
        '
        'teComputerID
        '
        Me.teComputerID.Location = New System.Drawing.Point(377, 99)
        Me.teComputerID.Name = "teComputerID"
        Me.teComputerID.Properties.ReadOnly = True
        Me.teComputerID.Size = New System.Drawing.Size(192, 20)
        ToolTipTitleItem52.Text = "Computer ID"
        ToolTipItem60.LeftIndent = 6
        ToolTipItem60.Text = "This number is based on your particular computer information."
        ToolTipTitleItem53.LeftIndent = 6
        ToolTipTitleItem53.Text = "You must provide this number whether you receive the Authorization Code over the " & _
            "'phone or whether you get an authorized license file e-mailed to you."
        SuperToolTip3.Items.Add(ToolTipTitleItem52)
        SuperToolTip3.Items.Add(ToolTipItem60)
        SuperToolTip3.Items.Add(ToolTipSeparatorItem90)
        SuperToolTip3.Items.Add(ToolTipTitleItem53)
        Me.teComputerID.SuperTip = SuperToolTip3
        Me.teComputerID.TabIndex = 6
        '
        'teRandomNumber
        '
        Me.teRandomNumber.Location = New System.Drawing.Point(377, 133)
        Me.teRandomNumber.Name = "teRandomNumber"
        Me.teRandomNumber.Properties.ReadOnly = True
        Me.teRandomNumber.Size = New System.Drawing.Size(192, 20)
        ToolTipTitleItem54.Text = "Random Number"
        ToolTipItem61.LeftIndent = 6
        ToolTipItem61.Text = "This is a number that will be different every time that this screen is loaded." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "If " & _
            "you are getting your Authorization Code over the 'phone then you will need to pr" & _
            "ovide this number."
        ToolTipTitleItem55.LeftIndent = 6
        ToolTipTitleItem55.Text = "In case you are e-mailing in your Computer ID in order to get back an authorized " & _
            "license file then you can disregard this number."
        SuperToolTip4.Items.Add(ToolTipTitleItem54)
        SuperToolTip4.Items.Add(ToolTipItem61)
        SuperToolTip4.Items.Add(ToolTipSeparatorItem91)
        SuperToolTip4.Items.Add(ToolTipTitleItem55)
        Me.teRandomNumber.SuperTip = SuperToolTip4
        Me.teRandomNumber.TabIndex = 7
        '
        'lcAuthorizationCode
        '
        Me.lcAuthorizationCode.Location = New System.Drawing.Point(286, 194)
        Me.lcAuthorizationCode.Name = "lcAuthorizationCode"
        Me.lcAuthorizationCode.Size = New System.Drawing.Size(96, 13)
        Me.lcAuthorizationCode.TabIndex = 12
        Me.lcAuthorizationCode.Text = "Authorization Code:"
        '
        'teAuthorizationCode
        '
        Me.teAuthorizationCode.EditValue = ""
        Me.teAuthorizationCode.Location = New System.Drawing.Point(286, 213)
        Me.teAuthorizationCode.Name = "teAuthorizationCode"
        Me.teAuthorizationCode.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.teAuthorizationCode.Properties.Appearance.Options.UseFont = True
        Me.teAuthorizationCode.Size = New System.Drawing.Size(202, 22)
        ToolTipTitleItem56.Text = "Authorization Code"
        ToolTipItem62.LeftIndent = 6
        ToolTipItem62.Text = "This is the code that you should type in to unlock the application."
        ToolTipTitleItem57.LeftIndent = 6
        ToolTipTitleItem57.Text = "Typically, this code will be provided to you, over the 'phone, once you have prov" & _
            "ided the Computer ID and the Random Number."
        SuperToolTip5.Items.Add(ToolTipTitleItem56)
        SuperToolTip5.Items.Add(ToolTipItem62)
        SuperToolTip5.Items.Add(ToolTipSeparatorItem92)
        SuperToolTip5.Items.Add(ToolTipTitleItem57)
        Me.teAuthorizationCode.SuperTip = SuperToolTip5
        Me.teAuthorizationCode.TabIndex = 0
        '
        'sbtnUnlock
        '
        Me.sbtnUnlock.Enabled = False
        Me.sbtnUnlock.Location = New System.Drawing.Point(494, 213)
        Me.sbtnUnlock.Name = "sbtnUnlock"
        Me.sbtnUnlock.Size = New System.Drawing.Size(75, 23)
        ToolTipTitleItem58.Text = "Unlock"
        ToolTipItem63.LeftIndent = 6
        ToolTipItem63.Text = "Click on this button after you have typed in the Authorization Code."
        ToolTipTitleItem59.LeftIndent = 6
        ToolTipTitleItem59.Text = "If successful then you will be able to start using the application."
        SuperToolTip6.Items.Add(ToolTipTitleItem58)
        SuperToolTip6.Items.Add(ToolTipItem63)
        SuperToolTip6.Items.Add(ToolTipSeparatorItem93)
        SuperToolTip6.Items.Add(ToolTipTitleItem59)
        Me.sbtnUnlock.SuperTip = SuperToolTip6
        Me.sbtnUnlock.TabIndex = 2
        Me.sbtnUnlock.Text = "Unlock"
        '
        'stnCancel
        '
        Me.stnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.stnCancel.Location = New System.Drawing.Point(494, 245)
        Me.stnCancel.Name = "stnCancel"
        Me.stnCancel.Size = New System.Drawing.Size(75, 23)
        ToolTipTitleItem60.Text = "Cancel"
        ToolTipItem64.LeftIndent = 6
        ToolTipItem64.Text = "Discard any changes and quit the application."
        SuperToolTip7.Items.Add(ToolTipTitleItem60)
        SuperToolTip7.Items.Add(ToolTipItem64)
        Me.stnCancel.SuperTip = SuperToolTip7
        Me.stnCancel.TabIndex = 3
        Me.stnCancel.Text = "Cancel"
        '
        'ddbtnLoadFromFile
        '
        Me.ddbtnLoadFromFile.DropDownControl = Me.PopupMenuLoadFromFile
        Me.ddbtnLoadFromFile.Location = New System.Drawing.Point(286, 245)
        Me.ddbtnLoadFromFile.Name = "ddbtnLoadFromFile"
        Me.ddbtnLoadFromFile.Size = New System.Drawing.Size(202, 23)
        Me.ddbtnLoadFromFile.TabIndex = 1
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
        Me.bbiLoadFromZipFile.Caption = "Load (License(s)) from &ZIP file..."
        Me.bbiLoadFromZipFile.Id = 0
        Me.bbiLoadFromZipFile.ImageIndex = 0
        Me.bbiLoadFromZipFile.LargeImageIndex = 0
        Me.bbiLoadFromZipFile.Name = "bbiLoadFromZipFile"
        '
        'bbiLoadFromLicenseFiles
        '
        Me.bbiLoadFromLicenseFiles.Caption = "Load from (&LF) license file(s)..."
        Me.bbiLoadFromLicenseFiles.Id = 1
        Me.bbiLoadFromLicenseFiles.ImageIndex = 1
        Me.bbiLoadFromLicenseFiles.LargeImageIndex = 1
        Me.bbiLoadFromLicenseFiles.Name = "bbiLoadFromLicenseFiles"
        '
        'BarManager1
        '
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Images = Me.images16x16
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.bbiLoadFromZipFile, Me.bbiLoadFromLicenseFiles})
        Me.BarManager1.LargeImages = Me.images24x24
        Me.BarManager1.MaxItemId = 2
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Size = New System.Drawing.Size(581, 0)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 345)
        Me.barDockControlBottom.Size = New System.Drawing.Size(581, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 345)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(581, 0)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 345)
        '
        'images16x16
        '
        Me.images16x16.ImageStream = CType(resources.GetObject("images16x16.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.images16x16.Images.SetKeyName(0, "compress_video_unlock_16.png")
        Me.images16x16.Images.SetKeyName(1, "file_unlock_16.png")
        '
        'images24x24
        '
        Me.images24x24.ImageSize = New System.Drawing.Size(24, 24)
        Me.images24x24.ImageStream = CType(resources.GetObject("images24x24.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.images24x24.Images.SetKeyName(0, "compress_video_unlock_24.png")
        Me.images24x24.Images.SetKeyName(1, "file_unlock_24.png")
        '
        'dxfrmUnlockApp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.stnCancel
        Me.ClientSize = New System.Drawing.Size(581, 345)
        Me.ControlBox = False
        Me.Controls.Add(Me.ddbtnLoadFromFile)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.txtFileName)
        Me.Controls.Add(Me.txtSeedNumber)
        Me.Controls.Add(Me.lblFileName)
        Me.Controls.Add(Me.lblPassword)
        Me.Controls.Add(Me.lblSeedNumber)
        Me.Controls.Add(Me.stnCancel)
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
        Me.Controls.Add(Me.lcStop)
        Me.Controls.Add(Me.picStop)
        Me.Controls.Add(Me.picLocked)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dxfrmUnlockApp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "dxfrmUnlockApp"
        CType(Me.picStop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLocked, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.teLicensedUser.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.teCompanyName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.teComputerID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.teRandomNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.teAuthorizationCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenuLoadFromFile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.images16x16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.images24x24, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents picLocked As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTipController1 As DevExpress.Utils.ToolTipController
    Friend WithEvents DefaultLookAndFeel1 As DevExpress.LookAndFeel.DefaultLookAndFeel
    Friend WithEvents picStop As System.Windows.Forms.PictureBox
    Friend WithEvents lcStop As DevExpress.XtraEditors.LabelControl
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
    Friend WithEvents stnCancel As DevExpress.XtraEditors.SimpleButton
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
    Friend WithEvents images16x16 As DevExpress.Utils.ImageCollection
    Friend WithEvents images24x24 As DevExpress.Utils.ImageCollection
End Class
