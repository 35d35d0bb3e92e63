<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dxfrmLoadFromZipFile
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dxfrmLoadFromZipFile))
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem7 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim SuperToolTip3 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem8 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem9 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem3 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim ToolTipSeparatorItem2 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem
        Dim ToolTipTitleItem14 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Me.lbcNewFiles = New DevExpress.XtraEditors.ListBoxControl
        Me.picPanel = New System.Windows.Forms.PictureBox
        Me.lbcExistingFiles = New DevExpress.XtraEditors.ListBoxControl
        Me.lcLicenseFileSourcePath = New DevExpress.XtraEditors.LabelControl
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.lcSoftwareLicenseFileFolder = New DevExpress.XtraEditors.LabelControl
        Me.xtcLoadFiles = New DevExpress.XtraTab.XtraTabControl
        Me.xtpNewFiles = New DevExpress.XtraTab.XtraTabPage
        Me.lcZIPFile = New DevExpress.XtraEditors.LabelControl
        Me.gcNewFileInformation = New DevExpress.XtraEditors.GroupControl
        Me.lcNewFileErrorMessage = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.lcNewFileLicenseType = New DevExpress.XtraEditors.LabelControl
        Me.lcNewFileCompanyName = New DevExpress.XtraEditors.LabelControl
        Me.lcNewFileLicensedTo = New DevExpress.XtraEditors.LabelControl
        Me.lbcNewFileDevices = New DevExpress.XtraEditors.ListBoxControl
        Me.lbcNewFileComputers = New DevExpress.XtraEditors.ListBoxControl
        Me.xtpExistingFiles = New DevExpress.XtraTab.XtraTabPage
        Me.gcExistingFileInformation = New DevExpress.XtraEditors.GroupControl
        Me.lcExistingFileErrorMessage = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.lcExistingFileLicenseType = New DevExpress.XtraEditors.LabelControl
        Me.lcExistingFileCompanyName = New DevExpress.XtraEditors.LabelControl
        Me.lcExistingFileLicensedTo = New DevExpress.XtraEditors.LabelControl
        Me.lbcExistingFileDevices = New DevExpress.XtraEditors.ListBoxControl
        Me.lbcExistingFileComputers = New DevExpress.XtraEditors.ListBoxControl
        Me.lcExistingFileWillBeRenamed = New DevExpress.XtraEditors.LabelControl
        Me.stnCancel = New DevExpress.XtraEditors.SimpleButton
        Me.sbtnLoadFiles = New DevExpress.XtraEditors.SimpleButton
        Me.ceditMoveZIPFile = New DevExpress.XtraEditors.CheckEdit
        Me.ceditClearFolderFirst = New DevExpress.XtraEditors.CheckEdit
        Me.lcExistingFileWizardFeature = New DevExpress.XtraEditors.LabelControl
        Me.lcExistingFileSmartShotFeature = New DevExpress.XtraEditors.LabelControl
        Me.lcNewFileWizardFeature = New DevExpress.XtraEditors.LabelControl
        Me.lcNewFileSmartShotFeature = New DevExpress.XtraEditors.LabelControl
        CType(Me.lbcNewFiles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbcExistingFiles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.xtcLoadFiles, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.xtcLoadFiles.SuspendLayout()
        Me.xtpNewFiles.SuspendLayout()
        CType(Me.gcNewFileInformation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gcNewFileInformation.SuspendLayout()
        CType(Me.lbcNewFileDevices, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbcNewFileComputers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.xtpExistingFiles.SuspendLayout()
        CType(Me.gcExistingFileInformation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gcExistingFileInformation.SuspendLayout()
        CType(Me.lbcExistingFileDevices, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbcExistingFileComputers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditMoveZIPFile.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditClearFolderFirst.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lbcNewFiles
        '
        Me.lbcNewFiles.Location = New System.Drawing.Point(18, 44)
        Me.lbcNewFiles.Name = "lbcNewFiles"
        Me.lbcNewFiles.Size = New System.Drawing.Size(533, 73)
        Me.lbcNewFiles.TabIndex = 2
        '
        'picPanel
        '
        Me.picPanel.Image = CType(resources.GetObject("picPanel.Image"), System.Drawing.Image)
        Me.picPanel.Location = New System.Drawing.Point(12, 12)
        Me.picPanel.Name = "picPanel"
        Me.picPanel.Size = New System.Drawing.Size(128, 128)
        Me.picPanel.TabIndex = 16
        Me.picPanel.TabStop = False
        '
        'lbcExistingFiles
        '
        Me.lbcExistingFiles.Location = New System.Drawing.Point(18, 44)
        Me.lbcExistingFiles.Name = "lbcExistingFiles"
        Me.lbcExistingFiles.Size = New System.Drawing.Size(533, 63)
        Me.lbcExistingFiles.TabIndex = 1
        '
        'lcLicenseFileSourcePath
        '
        Me.lcLicenseFileSourcePath.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lcLicenseFileSourcePath.AutoEllipsis = True
        Me.lcLicenseFileSourcePath.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcLicenseFileSourcePath.LineVisible = True
        Me.lcLicenseFileSourcePath.Location = New System.Drawing.Point(18, 3)
        Me.lcLicenseFileSourcePath.Name = "lcLicenseFileSourcePath"
        Me.lcLicenseFileSourcePath.Size = New System.Drawing.Size(533, 23)
        Me.lcLicenseFileSourcePath.TabIndex = 0
        Me.lcLicenseFileSourcePath.Text = "lcLicenseFileSourcePath"
        Me.lcLicenseFileSourcePath.Visible = False
        '
        'FolderBrowserDialog1
        '
        Me.FolderBrowserDialog1.Description = "Select new folder path"
        '
        'lcSoftwareLicenseFileFolder
        '
        Me.lcSoftwareLicenseFileFolder.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lcSoftwareLicenseFileFolder.AutoEllipsis = True
        Me.lcSoftwareLicenseFileFolder.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcSoftwareLicenseFileFolder.LineVisible = True
        Me.lcSoftwareLicenseFileFolder.Location = New System.Drawing.Point(18, 15)
        Me.lcSoftwareLicenseFileFolder.Name = "lcSoftwareLicenseFileFolder"
        Me.lcSoftwareLicenseFileFolder.Size = New System.Drawing.Size(528, 23)
        Me.lcSoftwareLicenseFileFolder.TabIndex = 0
        Me.lcSoftwareLicenseFileFolder.Text = "lcSoftwareLicenseFileFolder"
        '
        'xtcLoadFiles
        '
        Me.xtcLoadFiles.Location = New System.Drawing.Point(161, 12)
        Me.xtcLoadFiles.Name = "xtcLoadFiles"
        Me.xtcLoadFiles.SelectedTabPage = Me.xtpNewFiles
        Me.xtcLoadFiles.Size = New System.Drawing.Size(581, 467)
        Me.xtcLoadFiles.TabIndex = 1
        Me.xtcLoadFiles.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.xtpNewFiles, Me.xtpExistingFiles})
        '
        'xtpNewFiles
        '
        Me.xtpNewFiles.Controls.Add(Me.lcLicenseFileSourcePath)
        Me.xtpNewFiles.Controls.Add(Me.lcZIPFile)
        Me.xtpNewFiles.Controls.Add(Me.gcNewFileInformation)
        Me.xtpNewFiles.Controls.Add(Me.lbcNewFiles)
        Me.xtpNewFiles.Name = "xtpNewFiles"
        Me.xtpNewFiles.Size = New System.Drawing.Size(576, 442)
        Me.xtpNewFiles.Text = "File(s) to be Loaded"
        '
        'lcZIPFile
        '
        Me.lcZIPFile.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lcZIPFile.AutoEllipsis = True
        Me.lcZIPFile.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcZIPFile.LineVisible = True
        Me.lcZIPFile.Location = New System.Drawing.Point(18, 15)
        Me.lcZIPFile.Name = "lcZIPFile"
        Me.lcZIPFile.Size = New System.Drawing.Size(533, 23)
        ToolTipTitleItem7.Text = "Save Folder Path"
        SuperToolTip1.Items.Add(ToolTipTitleItem7)
        Me.lcZIPFile.SuperTip = SuperToolTip1
        Me.lcZIPFile.TabIndex = 4
        Me.lcZIPFile.Text = "Contents of ZIP File"
        '
        'gcNewFileInformation
        '
        Me.gcNewFileInformation.Controls.Add(Me.lcNewFileWizardFeature)
        Me.gcNewFileInformation.Controls.Add(Me.lcNewFileSmartShotFeature)
        Me.gcNewFileInformation.Controls.Add(Me.lcNewFileErrorMessage)
        Me.gcNewFileInformation.Controls.Add(Me.LabelControl3)
        Me.gcNewFileInformation.Controls.Add(Me.LabelControl2)
        Me.gcNewFileInformation.Controls.Add(Me.lcNewFileLicenseType)
        Me.gcNewFileInformation.Controls.Add(Me.lcNewFileCompanyName)
        Me.gcNewFileInformation.Controls.Add(Me.lcNewFileLicensedTo)
        Me.gcNewFileInformation.Controls.Add(Me.lbcNewFileDevices)
        Me.gcNewFileInformation.Controls.Add(Me.lbcNewFileComputers)
        Me.gcNewFileInformation.Location = New System.Drawing.Point(18, 123)
        Me.gcNewFileInformation.Name = "gcNewFileInformation"
        Me.gcNewFileInformation.Size = New System.Drawing.Size(533, 316)
        Me.gcNewFileInformation.TabIndex = 3
        Me.gcNewFileInformation.Text = "File Information"
        '
        'lcNewFileErrorMessage
        '
        Me.lcNewFileErrorMessage.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lcNewFileErrorMessage.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.lcNewFileErrorMessage.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.lcNewFileErrorMessage.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcNewFileErrorMessage.Location = New System.Drawing.Point(23, 255)
        Me.lcNewFileErrorMessage.Name = "lcNewFileErrorMessage"
        Me.lcNewFileErrorMessage.Size = New System.Drawing.Size(484, 55)
        Me.lcNewFileErrorMessage.TabIndex = 7
        Me.lcNewFileErrorMessage.Text = "Error Message"
        Me.lcNewFileErrorMessage.Visible = False
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(277, 128)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(117, 13)
        Me.LabelControl3.TabIndex = 5
        Me.LabelControl3.Text = "Authorized S2S Devices:"
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(23, 128)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(127, 13)
        Me.LabelControl2.TabIndex = 3
        Me.LabelControl2.Text = "Authorized Computer ID's:"
        '
        'lcNewFileLicenseType
        '
        Me.lcNewFileLicenseType.Location = New System.Drawing.Point(23, 32)
        Me.lcNewFileLicenseType.Name = "lcNewFileLicenseType"
        Me.lcNewFileLicenseType.Size = New System.Drawing.Size(66, 13)
        Me.lcNewFileLicenseType.TabIndex = 0
        Me.lcNewFileLicenseType.Text = "License Type:"
        '
        'lcNewFileCompanyName
        '
        Me.lcNewFileCompanyName.Location = New System.Drawing.Point(23, 108)
        Me.lcNewFileCompanyName.Name = "lcNewFileCompanyName"
        Me.lcNewFileCompanyName.Size = New System.Drawing.Size(79, 13)
        Me.lcNewFileCompanyName.TabIndex = 2
        Me.lcNewFileCompanyName.Text = "Company Name:"
        '
        'lcNewFileLicensedTo
        '
        Me.lcNewFileLicensedTo.Location = New System.Drawing.Point(23, 89)
        Me.lcNewFileLicensedTo.Name = "lcNewFileLicensedTo"
        Me.lcNewFileLicensedTo.Size = New System.Drawing.Size(60, 13)
        Me.lcNewFileLicensedTo.TabIndex = 1
        Me.lcNewFileLicensedTo.Text = "Licensed To:"
        '
        'lbcNewFileDevices
        '
        Me.lbcNewFileDevices.Location = New System.Drawing.Point(276, 147)
        Me.lbcNewFileDevices.Name = "lbcNewFileDevices"
        Me.lbcNewFileDevices.Size = New System.Drawing.Size(231, 102)
        Me.lbcNewFileDevices.TabIndex = 6
        '
        'lbcNewFileComputers
        '
        Me.lbcNewFileComputers.Location = New System.Drawing.Point(23, 147)
        Me.lbcNewFileComputers.Name = "lbcNewFileComputers"
        Me.lbcNewFileComputers.Size = New System.Drawing.Size(231, 102)
        Me.lbcNewFileComputers.TabIndex = 4
        '
        'xtpExistingFiles
        '
        Me.xtpExistingFiles.Controls.Add(Me.gcExistingFileInformation)
        Me.xtpExistingFiles.Controls.Add(Me.lcExistingFileWillBeRenamed)
        Me.xtpExistingFiles.Controls.Add(Me.lcSoftwareLicenseFileFolder)
        Me.xtpExistingFiles.Controls.Add(Me.lbcExistingFiles)
        Me.xtpExistingFiles.Name = "xtpExistingFiles"
        Me.xtpExistingFiles.Size = New System.Drawing.Size(576, 442)
        Me.xtpExistingFiles.Text = "File(s) Found in Software License Files Folder"
        '
        'gcExistingFileInformation
        '
        Me.gcExistingFileInformation.Controls.Add(Me.lcExistingFileWizardFeature)
        Me.gcExistingFileInformation.Controls.Add(Me.lcExistingFileSmartShotFeature)
        Me.gcExistingFileInformation.Controls.Add(Me.lcExistingFileErrorMessage)
        Me.gcExistingFileInformation.Controls.Add(Me.LabelControl4)
        Me.gcExistingFileInformation.Controls.Add(Me.LabelControl5)
        Me.gcExistingFileInformation.Controls.Add(Me.lcExistingFileLicenseType)
        Me.gcExistingFileInformation.Controls.Add(Me.lcExistingFileCompanyName)
        Me.gcExistingFileInformation.Controls.Add(Me.lcExistingFileLicensedTo)
        Me.gcExistingFileInformation.Controls.Add(Me.lbcExistingFileDevices)
        Me.gcExistingFileInformation.Controls.Add(Me.lbcExistingFileComputers)
        Me.gcExistingFileInformation.Location = New System.Drawing.Point(18, 154)
        Me.gcExistingFileInformation.Name = "gcExistingFileInformation"
        Me.gcExistingFileInformation.Size = New System.Drawing.Size(533, 285)
        Me.gcExistingFileInformation.TabIndex = 3
        Me.gcExistingFileInformation.Text = "File Information"
        '
        'lcExistingFileErrorMessage
        '
        Me.lcExistingFileErrorMessage.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lcExistingFileErrorMessage.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.lcExistingFileErrorMessage.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.lcExistingFileErrorMessage.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcExistingFileErrorMessage.Location = New System.Drawing.Point(23, 223)
        Me.lcExistingFileErrorMessage.Name = "lcExistingFileErrorMessage"
        Me.lcExistingFileErrorMessage.Size = New System.Drawing.Size(485, 57)
        Me.lcExistingFileErrorMessage.TabIndex = 7
        Me.lcExistingFileErrorMessage.Text = "Error Message"
        Me.lcExistingFileErrorMessage.Visible = False
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(277, 125)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(117, 13)
        Me.LabelControl4.TabIndex = 5
        Me.LabelControl4.Text = "Authorized S2S Devices:"
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(23, 124)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(127, 13)
        Me.LabelControl5.TabIndex = 3
        Me.LabelControl5.Text = "Authorized Computer ID's:"
        '
        'lcExistingFileLicenseType
        '
        Me.lcExistingFileLicenseType.Location = New System.Drawing.Point(23, 29)
        Me.lcExistingFileLicenseType.Name = "lcExistingFileLicenseType"
        Me.lcExistingFileLicenseType.Size = New System.Drawing.Size(66, 13)
        Me.lcExistingFileLicenseType.TabIndex = 0
        Me.lcExistingFileLicenseType.Text = "License Type:"
        '
        'lcExistingFileCompanyName
        '
        Me.lcExistingFileCompanyName.Location = New System.Drawing.Point(23, 105)
        Me.lcExistingFileCompanyName.Name = "lcExistingFileCompanyName"
        Me.lcExistingFileCompanyName.Size = New System.Drawing.Size(79, 13)
        Me.lcExistingFileCompanyName.TabIndex = 2
        Me.lcExistingFileCompanyName.Text = "Company Name:"
        '
        'lcExistingFileLicensedTo
        '
        Me.lcExistingFileLicensedTo.Location = New System.Drawing.Point(23, 86)
        Me.lcExistingFileLicensedTo.Name = "lcExistingFileLicensedTo"
        Me.lcExistingFileLicensedTo.Size = New System.Drawing.Size(60, 13)
        Me.lcExistingFileLicensedTo.TabIndex = 1
        Me.lcExistingFileLicensedTo.Text = "Licensed To:"
        '
        'lbcExistingFileDevices
        '
        Me.lbcExistingFileDevices.Location = New System.Drawing.Point(276, 144)
        Me.lbcExistingFileDevices.Name = "lbcExistingFileDevices"
        Me.lbcExistingFileDevices.Size = New System.Drawing.Size(231, 73)
        Me.lbcExistingFileDevices.TabIndex = 6
        '
        'lbcExistingFileComputers
        '
        Me.lbcExistingFileComputers.Location = New System.Drawing.Point(23, 144)
        Me.lbcExistingFileComputers.Name = "lbcExistingFileComputers"
        Me.lbcExistingFileComputers.Size = New System.Drawing.Size(231, 73)
        Me.lbcExistingFileComputers.TabIndex = 4
        '
        'lcExistingFileWillBeRenamed
        '
        Me.lcExistingFileWillBeRenamed.Appearance.ForeColor = System.Drawing.Color.Maroon
        Me.lcExistingFileWillBeRenamed.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.lcExistingFileWillBeRenamed.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.lcExistingFileWillBeRenamed.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcExistingFileWillBeRenamed.Location = New System.Drawing.Point(18, 113)
        Me.lcExistingFileWillBeRenamed.Name = "lcExistingFileWillBeRenamed"
        Me.lcExistingFileWillBeRenamed.Size = New System.Drawing.Size(533, 35)
        Me.lcExistingFileWillBeRenamed.TabIndex = 2
        Me.lcExistingFileWillBeRenamed.Text = resources.GetString("lcExistingFileWillBeRenamed.Text")
        Me.lcExistingFileWillBeRenamed.Visible = False
        '
        'stnCancel
        '
        Me.stnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.stnCancel.Location = New System.Drawing.Point(586, 513)
        Me.stnCancel.Name = "stnCancel"
        Me.stnCancel.Size = New System.Drawing.Size(75, 23)
        ToolTipTitleItem9.Text = "Cancel"
        ToolTipItem2.LeftIndent = 6
        ToolTipItem2.Text = "Discard any changes and return to the previous window."
        SuperToolTip2.Items.Add(ToolTipTitleItem9)
        SuperToolTip2.Items.Add(ToolTipItem2)
        Me.stnCancel.SuperTip = SuperToolTip2
        Me.stnCancel.TabIndex = 4
        Me.stnCancel.Text = "Cancel"
        '
        'sbtnLoadFiles
        '
        Me.sbtnLoadFiles.Enabled = False
        Me.sbtnLoadFiles.Location = New System.Drawing.Point(667, 513)
        Me.sbtnLoadFiles.Name = "sbtnLoadFiles"
        Me.sbtnLoadFiles.Size = New System.Drawing.Size(75, 23)
        ToolTipTitleItem8.Text = "Load File(s)"
        ToolTipItem3.LeftIndent = 6
        ToolTipItem3.Text = resources.GetString("ToolTipItem6.Text")
        ToolTipTitleItem14.LeftIndent = 6
        ToolTipTitleItem14.Text = resources.GetString("ToolTipTitleItem12.Text")
        SuperToolTip3.Items.Add(ToolTipTitleItem8)
        SuperToolTip3.Items.Add(ToolTipItem3)
        SuperToolTip3.Items.Add(ToolTipSeparatorItem2)
        SuperToolTip3.Items.Add(ToolTipTitleItem14)
        Me.sbtnLoadFiles.SuperTip = SuperToolTip3
        Me.sbtnLoadFiles.TabIndex = 0
        Me.sbtnLoadFiles.Text = "Load File(s)"
        '
        'ceditMoveZIPFile
        '
        Me.ceditMoveZIPFile.EditValue = True
        Me.ceditMoveZIPFile.Location = New System.Drawing.Point(163, 518)
        Me.ceditMoveZIPFile.Name = "ceditMoveZIPFile"
        Me.ceditMoveZIPFile.Properties.Caption = "Move ZIP file to Software License Files folder"
        Me.ceditMoveZIPFile.Size = New System.Drawing.Size(411, 19)
        Me.ceditMoveZIPFile.TabIndex = 3
        '
        'ceditClearFolderFirst
        '
        Me.ceditClearFolderFirst.EditValue = True
        Me.ceditClearFolderFirst.Location = New System.Drawing.Point(163, 485)
        Me.ceditClearFolderFirst.Name = "ceditClearFolderFirst"
        Me.ceditClearFolderFirst.Properties.Caption = "Clear Software License Files folder before proceeding - this will delete any exis" & _
            "ting license files there."
        Me.ceditClearFolderFirst.Size = New System.Drawing.Size(579, 19)
        Me.ceditClearFolderFirst.TabIndex = 2
        '
        'lcExistingFileWizardFeature
        '
        Me.lcExistingFileWizardFeature.Location = New System.Drawing.Point(23, 67)
        Me.lcExistingFileWizardFeature.Name = "lcExistingFileWizardFeature"
        Me.lcExistingFileWizardFeature.Size = New System.Drawing.Size(78, 13)
        Me.lcExistingFileWizardFeature.TabIndex = 25
        Me.lcExistingFileWizardFeature.Text = "Wizard Feature:"
        '
        'lcExistingFileSmartShotFeature
        '
        Me.lcExistingFileSmartShotFeature.Location = New System.Drawing.Point(23, 48)
        Me.lcExistingFileSmartShotFeature.Name = "lcExistingFileSmartShotFeature"
        Me.lcExistingFileSmartShotFeature.Size = New System.Drawing.Size(95, 13)
        Me.lcExistingFileSmartShotFeature.TabIndex = 24
        Me.lcExistingFileSmartShotFeature.Text = "SmartShot Feature:"
        '
        'lcNewFileWizardFeature
        '
        Me.lcNewFileWizardFeature.Location = New System.Drawing.Point(23, 70)
        Me.lcNewFileWizardFeature.Name = "lcNewFileWizardFeature"
        Me.lcNewFileWizardFeature.Size = New System.Drawing.Size(78, 13)
        Me.lcNewFileWizardFeature.TabIndex = 27
        Me.lcNewFileWizardFeature.Text = "Wizard Feature:"
        '
        'lcNewFileSmartShotFeature
        '
        Me.lcNewFileSmartShotFeature.Location = New System.Drawing.Point(23, 51)
        Me.lcNewFileSmartShotFeature.Name = "lcNewFileSmartShotFeature"
        Me.lcNewFileSmartShotFeature.Size = New System.Drawing.Size(95, 13)
        Me.lcNewFileSmartShotFeature.TabIndex = 26
        Me.lcNewFileSmartShotFeature.Text = "SmartShot Feature:"
        '
        'dxfrmLoadFromZipFile
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.stnCancel
        Me.ClientSize = New System.Drawing.Size(760, 548)
        Me.ControlBox = False
        Me.Controls.Add(Me.ceditClearFolderFirst)
        Me.Controls.Add(Me.ceditMoveZIPFile)
        Me.Controls.Add(Me.stnCancel)
        Me.Controls.Add(Me.sbtnLoadFiles)
        Me.Controls.Add(Me.xtcLoadFiles)
        Me.Controls.Add(Me.picPanel)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dxfrmLoadFromZipFile"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Load (License(s)) from ZIP File"
        CType(Me.lbcNewFiles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPanel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbcExistingFiles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.xtcLoadFiles, System.ComponentModel.ISupportInitialize).EndInit()
        Me.xtcLoadFiles.ResumeLayout(False)
        Me.xtpNewFiles.ResumeLayout(False)
        CType(Me.gcNewFileInformation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gcNewFileInformation.ResumeLayout(False)
        Me.gcNewFileInformation.PerformLayout()
        CType(Me.lbcNewFileDevices, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbcNewFileComputers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.xtpExistingFiles.ResumeLayout(False)
        CType(Me.gcExistingFileInformation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gcExistingFileInformation.ResumeLayout(False)
        Me.gcExistingFileInformation.PerformLayout()
        CType(Me.lbcExistingFileDevices, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbcExistingFileComputers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditMoveZIPFile.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditClearFolderFirst.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents picPanel As System.Windows.Forms.PictureBox
    Friend WithEvents lbcNewFiles As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents lbcExistingFiles As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents lcLicenseFileSourcePath As DevExpress.XtraEditors.LabelControl
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents lcSoftwareLicenseFileFolder As DevExpress.XtraEditors.LabelControl
    Friend WithEvents xtcLoadFiles As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents xtpNewFiles As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents xtpExistingFiles As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents gcNewFileInformation As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lbcNewFileDevices As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents lbcNewFileComputers As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents stnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sbtnLoadFiles As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lcNewFileLicenseType As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcNewFileCompanyName As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcNewFileLicensedTo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcNewFileErrorMessage As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents gcExistingFileInformation As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lcExistingFileErrorMessage As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcExistingFileLicenseType As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcExistingFileCompanyName As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcExistingFileLicensedTo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lbcExistingFileDevices As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents lbcExistingFileComputers As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents lcExistingFileWillBeRenamed As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcZIPFile As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ceditMoveZIPFile As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ceditClearFolderFirst As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents lcNewFileWizardFeature As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcNewFileSmartShotFeature As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcExistingFileWizardFeature As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcExistingFileSmartShotFeature As DevExpress.XtraEditors.LabelControl
End Class
