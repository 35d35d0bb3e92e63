<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dxfrmOptions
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dxfrmOptions))
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem
        Dim ToolTipSeparatorItem1 As DevExpress.Utils.ToolTipSeparatorItem
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        SuperToolTip2 = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        ToolTipItem1 = New DevExpress.Utils.ToolTipItem
        ToolTipSeparatorItem1 = New DevExpress.Utils.ToolTipSeparatorItem
        Dim ToolTipTitleItem3 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Me.pic = New System.Windows.Forms.PictureBox
        Me.ceditConfirmApplicationExit = New DevExpress.XtraEditors.CheckEdit
        Me.sbtnOK = New DevExpress.XtraEditors.SimpleButton
        Me.sbtnCancel = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.rgStartFolder = New DevExpress.XtraEditors.RadioGroup
        Me.gcFixedFolder = New DevExpress.XtraEditors.GroupControl
        Me.sbtnChangeFolderPath = New DevExpress.XtraEditors.SimpleButton
        Me.lcStartFolderPath = New DevExpress.XtraEditors.LabelControl
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.pcFolderLocation = New DevExpress.XtraEditors.PanelControl
        Me.ceditGoStraightToDeviceCommunications = New DevExpress.XtraEditors.CheckEdit
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.ceditUpdateSELECTED_Before_Switch_To_Device_Options = New DevExpress.XtraEditors.CheckEdit
        Me.ceditUpdateSELECTED_Before_Exitting_Program = New DevExpress.XtraEditors.CheckEdit
        Me.ceditUpdateSELECTED_Before_Refresh = New DevExpress.XtraEditors.CheckEdit
        Me.ceditUpdateSELECTED_Before_Folder_Change = New DevExpress.XtraEditors.CheckEdit
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.sbtnDataTreatments = New DevExpress.XtraEditors.SimpleButton
        CType(Me.pic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditConfirmApplicationExit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgStartFolder.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcFixedFolder, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gcFixedFolder.SuspendLayout()
        CType(Me.pcFolderLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pcFolderLocation.SuspendLayout()
        CType(Me.ceditGoStraightToDeviceCommunications.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.ceditUpdateSELECTED_Before_Switch_To_Device_Options.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditUpdateSELECTED_Before_Exitting_Program.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditUpdateSELECTED_Before_Refresh.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditUpdateSELECTED_Before_Folder_Change.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        Me.SuspendLayout()
        '
        'pic
        '
        Me.pic.Image = CType(resources.GetObject("pic.Image"), System.Drawing.Image)
        Me.pic.Location = New System.Drawing.Point(12, 12)
        Me.pic.Name = "pic"
        Me.pic.Size = New System.Drawing.Size(128, 128)
        Me.pic.TabIndex = 5
        Me.pic.TabStop = False
        '
        'ceditConfirmApplicationExit
        '
        Me.ceditConfirmApplicationExit.Location = New System.Drawing.Point(178, 252)
        Me.ceditConfirmApplicationExit.Name = "ceditConfirmApplicationExit"
        Me.ceditConfirmApplicationExit.Properties.Caption = "Confirm before exiting application"
        Me.ceditConfirmApplicationExit.Size = New System.Drawing.Size(259, 19)
        Me.ceditConfirmApplicationExit.TabIndex = 4
        '
        'sbtnOK
        '
        Me.sbtnOK.Location = New System.Drawing.Point(707, 517)
        Me.sbtnOK.Name = "sbtnOK"
        Me.sbtnOK.Size = New System.Drawing.Size(75, 23)
        Me.sbtnOK.TabIndex = 0
        Me.sbtnOK.Text = "OK"
        '
        'sbtnCancel
        '
        Me.sbtnCancel.Location = New System.Drawing.Point(626, 517)
        Me.sbtnCancel.Name = "sbtnCancel"
        Me.sbtnCancel.Size = New System.Drawing.Size(75, 23)
        Me.sbtnCancel.TabIndex = 8
        Me.sbtnCancel.Text = "Cancel"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(180, 12)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(145, 13)
        Me.LabelControl1.TabIndex = 1
        Me.LabelControl1.Text = "When starting the application,"
        '
        'rgStartFolder
        '
        Me.rgStartFolder.EditValue = "FixedFolder"
        Me.rgStartFolder.Location = New System.Drawing.Point(17, 14)
        Me.rgStartFolder.Name = "rgStartFolder"
        Me.rgStartFolder.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("LastFolder", "start at the last folder that was accessed."), New DevExpress.XtraEditors.Controls.RadioGroupItem("FixedFolder", "start at the same folder location, every time.")})
        Me.rgStartFolder.Size = New System.Drawing.Size(355, 55)
        Me.rgStartFolder.TabIndex = 0
        '
        'gcFixedFolder
        '
        Me.gcFixedFolder.Controls.Add(Me.sbtnChangeFolderPath)
        Me.gcFixedFolder.Controls.Add(Me.lcStartFolderPath)
        Me.gcFixedFolder.Location = New System.Drawing.Point(27, 75)
        Me.gcFixedFolder.Name = "gcFixedFolder"
        Me.gcFixedFolder.Size = New System.Drawing.Size(537, 72)
        Me.gcFixedFolder.TabIndex = 1
        Me.gcFixedFolder.Text = "Fixed Folder Location"
        '
        'sbtnChangeFolderPath
        '
        Me.sbtnChangeFolderPath.Location = New System.Drawing.Point(495, 33)
        Me.sbtnChangeFolderPath.Name = "sbtnChangeFolderPath"
        Me.sbtnChangeFolderPath.Size = New System.Drawing.Size(37, 23)
        ToolTipTitleItem1.Text = "Change start folder path..."
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        Me.sbtnChangeFolderPath.SuperTip = SuperToolTip1
        Me.sbtnChangeFolderPath.TabIndex = 1
        Me.sbtnChangeFolderPath.Text = "..."
        '
        'lcStartFolderPath
        '
        Me.lcStartFolderPath.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lcStartFolderPath.AutoEllipsis = True
        Me.lcStartFolderPath.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcStartFolderPath.LineVisible = True
        Me.lcStartFolderPath.Location = New System.Drawing.Point(20, 33)
        Me.lcStartFolderPath.Name = "lcStartFolderPath"
        Me.lcStartFolderPath.Size = New System.Drawing.Size(469, 23)
        ToolTipTitleItem2.Text = "Fixed Folder Location"
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "This is the location at which the application will start."
        ToolTipTitleItem3.LeftIndent = 6
        ToolTipTitleItem3.Text = "Click on the adjacent button to change this location."
        SuperToolTip2.Items.Add(ToolTipTitleItem2)
        SuperToolTip2.Items.Add(ToolTipItem1)
        SuperToolTip2.Items.Add(ToolTipSeparatorItem1)
        SuperToolTip2.Items.Add(ToolTipTitleItem3)
        Me.lcStartFolderPath.SuperTip = SuperToolTip2
        Me.lcStartFolderPath.TabIndex = 0
        Me.lcStartFolderPath.Text = "lcStartFolderPath"
        '
        'FolderBrowserDialog1
        '
        Me.FolderBrowserDialog1.Description = "Select new folder path"
        '
        'pcFolderLocation
        '
        Me.pcFolderLocation.Controls.Add(Me.rgStartFolder)
        Me.pcFolderLocation.Controls.Add(Me.gcFixedFolder)
        Me.pcFolderLocation.Location = New System.Drawing.Point(180, 72)
        Me.pcFolderLocation.Name = "pcFolderLocation"
        Me.pcFolderLocation.Size = New System.Drawing.Size(602, 166)
        Me.pcFolderLocation.TabIndex = 3
        '
        'ceditGoStraightToDeviceCommunications
        '
        Me.ceditGoStraightToDeviceCommunications.Location = New System.Drawing.Point(197, 39)
        Me.ceditGoStraightToDeviceCommunications.Name = "ceditGoStraightToDeviceCommunications"
        Me.ceditGoStraightToDeviceCommunications.Properties.Caption = "Bypass main window and go straight to Device Communications window"
        Me.ceditGoStraightToDeviceCommunications.Size = New System.Drawing.Size(568, 19)
        Me.ceditGoStraightToDeviceCommunications.TabIndex = 2
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.ceditUpdateSELECTED_Before_Switch_To_Device_Options)
        Me.PanelControl1.Controls.Add(Me.ceditUpdateSELECTED_Before_Exitting_Program)
        Me.PanelControl1.Controls.Add(Me.ceditUpdateSELECTED_Before_Refresh)
        Me.PanelControl1.Controls.Add(Me.ceditUpdateSELECTED_Before_Folder_Change)
        Me.PanelControl1.Location = New System.Drawing.Point(180, 351)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(602, 66)
        Me.PanelControl1.TabIndex = 6
        '
        'ceditUpdateSELECTED_Before_Switch_To_Device_Options
        '
        Me.ceditUpdateSELECTED_Before_Switch_To_Device_Options.Location = New System.Drawing.Point(313, 36)
        Me.ceditUpdateSELECTED_Before_Switch_To_Device_Options.Name = "ceditUpdateSELECTED_Before_Switch_To_Device_Options"
        Me.ceditUpdateSELECTED_Before_Switch_To_Device_Options.Properties.Caption = "Before switching to Device/Communications window."
        Me.ceditUpdateSELECTED_Before_Switch_To_Device_Options.Size = New System.Drawing.Size(284, 19)
        Me.ceditUpdateSELECTED_Before_Switch_To_Device_Options.TabIndex = 3
        '
        'ceditUpdateSELECTED_Before_Exitting_Program
        '
        Me.ceditUpdateSELECTED_Before_Exitting_Program.Location = New System.Drawing.Point(17, 36)
        Me.ceditUpdateSELECTED_Before_Exitting_Program.Name = "ceditUpdateSELECTED_Before_Exitting_Program"
        Me.ceditUpdateSELECTED_Before_Exitting_Program.Properties.Caption = "Before exiting the application."
        Me.ceditUpdateSELECTED_Before_Exitting_Program.Size = New System.Drawing.Size(288, 19)
        Me.ceditUpdateSELECTED_Before_Exitting_Program.TabIndex = 2
        '
        'ceditUpdateSELECTED_Before_Refresh
        '
        Me.ceditUpdateSELECTED_Before_Refresh.Location = New System.Drawing.Point(311, 11)
        Me.ceditUpdateSELECTED_Before_Refresh.Name = "ceditUpdateSELECTED_Before_Refresh"
        Me.ceditUpdateSELECTED_Before_Refresh.Properties.Caption = "Before Refreshing folder contents."
        Me.ceditUpdateSELECTED_Before_Refresh.Size = New System.Drawing.Size(286, 19)
        Me.ceditUpdateSELECTED_Before_Refresh.TabIndex = 1
        '
        'ceditUpdateSELECTED_Before_Folder_Change
        '
        Me.ceditUpdateSELECTED_Before_Folder_Change.Location = New System.Drawing.Point(17, 11)
        Me.ceditUpdateSELECTED_Before_Folder_Change.Name = "ceditUpdateSELECTED_Before_Folder_Change"
        Me.ceditUpdateSELECTED_Before_Folder_Change.Properties.Caption = "Before Changing Folders."
        Me.ceditUpdateSELECTED_Before_Folder_Change.Size = New System.Drawing.Size(288, 19)
        Me.ceditUpdateSELECTED_Before_Folder_Change.TabIndex = 0
        '
        'LabelControl2
        '
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl2.Location = New System.Drawing.Point(180, 285)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(602, 52)
        Me.LabelControl2.TabIndex = 5
        Me.LabelControl2.Text = resources.GetString("LabelControl2.Text")
        '
        'PanelControl2
        '
        Me.PanelControl2.Controls.Add(Me.sbtnDataTreatments)
        Me.PanelControl2.Controls.Add(Me.LabelControl3)
        Me.PanelControl2.Location = New System.Drawing.Point(180, 431)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(602, 80)
        Me.PanelControl2.TabIndex = 7
        '
        'LabelControl3
        '
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl3.Location = New System.Drawing.Point(17, 8)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(568, 13)
        Me.LabelControl3.TabIndex = 0
        Me.LabelControl3.Text = "Data Treatments:"
        '
        'sbtnDataTreatments
        '
        Me.sbtnDataTreatments.Location = New System.Drawing.Point(240, 28)
        Me.sbtnDataTreatments.Name = "sbtnDataTreatments"
        Me.sbtnDataTreatments.Size = New System.Drawing.Size(123, 25)
        Me.sbtnDataTreatments.TabIndex = 1
        Me.sbtnDataTreatments.Text = "View/Edit..."
        '
        'dxfrmOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(794, 552)
        Me.ControlBox = False
        Me.Controls.Add(Me.PanelControl2)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.PanelControl1)
        Me.Controls.Add(Me.ceditGoStraightToDeviceCommunications)
        Me.Controls.Add(Me.pcFolderLocation)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.sbtnOK)
        Me.Controls.Add(Me.sbtnCancel)
        Me.Controls.Add(Me.ceditConfirmApplicationExit)
        Me.Controls.Add(Me.pic)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dxfrmOptions"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "dxfrmOptions"
        CType(Me.pic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditConfirmApplicationExit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgStartFolder.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcFixedFolder, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gcFixedFolder.ResumeLayout(False)
        CType(Me.pcFolderLocation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pcFolderLocation.ResumeLayout(False)
        CType(Me.ceditGoStraightToDeviceCommunications.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.ceditUpdateSELECTED_Before_Switch_To_Device_Options.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditUpdateSELECTED_Before_Exitting_Program.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditUpdateSELECTED_Before_Refresh.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditUpdateSELECTED_Before_Folder_Change.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pic As System.Windows.Forms.PictureBox
    Friend WithEvents ceditConfirmApplicationExit As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents sbtnOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sbtnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents rgStartFolder As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents gcFixedFolder As DevExpress.XtraEditors.GroupControl
    Friend WithEvents sbtnChangeFolderPath As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lcStartFolderPath As DevExpress.XtraEditors.LabelControl
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents pcFolderLocation As DevExpress.XtraEditors.PanelControl
    Friend WithEvents ceditGoStraightToDeviceCommunications As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents ceditUpdateSELECTED_Before_Switch_To_Device_Options As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ceditUpdateSELECTED_Before_Exitting_Program As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ceditUpdateSELECTED_Before_Refresh As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ceditUpdateSELECTED_Before_Folder_Change As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents sbtnDataTreatments As DevExpress.XtraEditors.SimpleButton
End Class
