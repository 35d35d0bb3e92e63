<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dxfrmSaveOptionsNRT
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dxfrmSaveOptionsNRT))
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim ToolTipSeparatorItem1 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem3 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim SuperToolTip3 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem4 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip4 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem5 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem3 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim ToolTipSeparatorItem2 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem
        Dim ToolTipTitleItem6 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim SuperToolTip5 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem7 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Me.sbtnOK = New DevExpress.XtraEditors.SimpleButton
        Me.sbtnCancel = New DevExpress.XtraEditors.SimpleButton
        Me.picJointCount = New System.Windows.Forms.PictureBox
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.lcSaveFolderPath = New DevExpress.XtraEditors.LabelControl
        Me.sbtnChangeFolderPath = New DevExpress.XtraEditors.SimpleButton
        Me.seditTotalSaveAttempts = New DevExpress.XtraEditors.SpinEdit
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.ceditChangeToDownloadFolder = New DevExpress.XtraEditors.CheckEdit
        Me.lcFolderWillBeRefreshed = New DevExpress.XtraEditors.LabelControl
        Me.ceditZIPFiles = New DevExpress.XtraEditors.CheckEdit
        Me.pcZIPFiles = New DevExpress.XtraEditors.PanelControl
        Me.ceditDeleteNRTFiles = New DevExpress.XtraEditors.CheckEdit
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.lcZIPFolderPath = New DevExpress.XtraEditors.LabelControl
        Me.lcInvalidFileName = New DevExpress.XtraEditors.LabelControl
        Me.sbtnChangeZIPPath = New DevExpress.XtraEditors.SimpleButton
        Me.ceditFileExists = New DevExpress.XtraEditors.CheckEdit
        Me.teditFileName = New DevExpress.XtraEditors.TextEdit
        CType(Me.picJointCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seditTotalSaveAttempts.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditChangeToDownloadFolder.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditZIPFiles.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pcZIPFiles, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pcZIPFiles.SuspendLayout()
        CType(Me.ceditDeleteNRTFiles.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditFileExists.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.teditFileName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'sbtnOK
        '
        Me.sbtnOK.Location = New System.Drawing.Point(578, 460)
        Me.sbtnOK.Name = "sbtnOK"
        Me.sbtnOK.Size = New System.Drawing.Size(75, 23)
        Me.sbtnOK.TabIndex = 1
        Me.sbtnOK.Text = "OK"
        '
        'sbtnCancel
        '
        Me.sbtnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.sbtnCancel.Location = New System.Drawing.Point(497, 460)
        Me.sbtnCancel.Name = "sbtnCancel"
        Me.sbtnCancel.Size = New System.Drawing.Size(75, 23)
        Me.sbtnCancel.TabIndex = 0
        Me.sbtnCancel.Text = "&Cancel"
        '
        'picJointCount
        '
        Me.picJointCount.Image = CType(resources.GetObject("picJointCount.Image"), System.Drawing.Image)
        Me.picJointCount.Location = New System.Drawing.Point(12, 12)
        Me.picJointCount.Name = "picJointCount"
        Me.picJointCount.Size = New System.Drawing.Size(128, 128)
        Me.picJointCount.TabIndex = 5
        Me.picJointCount.TabStop = False
        '
        'FolderBrowserDialog1
        '
        Me.FolderBrowserDialog1.Description = "Select new folder path"
        '
        'lcSaveFolderPath
        '
        Me.lcSaveFolderPath.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lcSaveFolderPath.AutoEllipsis = True
        Me.lcSaveFolderPath.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcSaveFolderPath.LineVisible = True
        Me.lcSaveFolderPath.Location = New System.Drawing.Point(165, 12)
        Me.lcSaveFolderPath.Name = "lcSaveFolderPath"
        Me.lcSaveFolderPath.Size = New System.Drawing.Size(446, 23)
        ToolTipTitleItem1.Text = "Save Folder Path"
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "This is the location where the NRT files will be saved."
        ToolTipTitleItem2.LeftIndent = 6
        ToolTipTitleItem2.Text = "Click on the adjacent button to change this location."
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        SuperToolTip1.Items.Add(ToolTipSeparatorItem1)
        SuperToolTip1.Items.Add(ToolTipTitleItem2)
        Me.lcSaveFolderPath.SuperTip = SuperToolTip1
        Me.lcSaveFolderPath.TabIndex = 2
        Me.lcSaveFolderPath.Text = "lcSaveFolderPath"
        '
        'sbtnChangeFolderPath
        '
        Me.sbtnChangeFolderPath.Location = New System.Drawing.Point(617, 12)
        Me.sbtnChangeFolderPath.Name = "sbtnChangeFolderPath"
        Me.sbtnChangeFolderPath.Size = New System.Drawing.Size(37, 23)
        ToolTipTitleItem3.Text = "Change save folder path..."
        SuperToolTip2.Items.Add(ToolTipTitleItem3)
        Me.sbtnChangeFolderPath.SuperTip = SuperToolTip2
        Me.sbtnChangeFolderPath.TabIndex = 3
        Me.sbtnChangeFolderPath.Text = "..."
        '
        'seditTotalSaveAttempts
        '
        Me.seditTotalSaveAttempts.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.seditTotalSaveAttempts.Location = New System.Drawing.Point(567, 72)
        Me.seditTotalSaveAttempts.Name = "seditTotalSaveAttempts"
        Me.seditTotalSaveAttempts.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.seditTotalSaveAttempts.Properties.Mask.EditMask = "0"
        Me.seditTotalSaveAttempts.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.seditTotalSaveAttempts.Properties.MaxLength = 1
        Me.seditTotalSaveAttempts.Properties.MaxValue = New Decimal(New Integer() {5, 0, 0, 0})
        Me.seditTotalSaveAttempts.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.seditTotalSaveAttempts.Size = New System.Drawing.Size(86, 20)
        Me.seditTotalSaveAttempts.TabIndex = 5
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl1.AutoEllipsis = True
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl1.LineVisible = True
        Me.LabelControl1.Location = New System.Drawing.Point(165, 72)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(397, 23)
        ToolTipTitleItem4.Text = "Maximum Save Attempts"
        ToolTipItem2.LeftIndent = 6
        ToolTipItem2.Text = "This is the maximum number of times that a single shot file will be attempted to " & _
            "be saved.  If it cannot be saved after this many attempts then it will be report" & _
            "ed as an unsuccessful save."
        SuperToolTip3.Items.Add(ToolTipTitleItem4)
        SuperToolTip3.Items.Add(ToolTipItem2)
        Me.LabelControl1.SuperTip = SuperToolTip3
        Me.LabelControl1.TabIndex = 4
        Me.LabelControl1.Text = "Maximum Save Attempts (for each shot):"
        '
        'ceditChangeToDownloadFolder
        '
        Me.ceditChangeToDownloadFolder.Location = New System.Drawing.Point(163, 372)
        Me.ceditChangeToDownloadFolder.Name = "ceditChangeToDownloadFolder"
        Me.ceditChangeToDownloadFolder.Properties.Caption = "Change folder path to the download location, after disconnecting from the device."
        Me.ceditChangeToDownloadFolder.Size = New System.Drawing.Size(490, 19)
        Me.ceditChangeToDownloadFolder.TabIndex = 8
        '
        'lcFolderWillBeRefreshed
        '
        Me.lcFolderWillBeRefreshed.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.lcFolderWillBeRefreshed.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcFolderWillBeRefreshed.Location = New System.Drawing.Point(184, 397)
        Me.lcFolderWillBeRefreshed.Name = "lcFolderWillBeRefreshed"
        Me.lcFolderWillBeRefreshed.Size = New System.Drawing.Size(469, 29)
        Me.lcFolderWillBeRefreshed.TabIndex = 9
        Me.lcFolderWillBeRefreshed.Text = "The Save Location is the same as the Current Folder Path, so the contents of the " & _
            "Current Folder Path will be refreshed."
        Me.lcFolderWillBeRefreshed.Visible = False
        '
        'ceditZIPFiles
        '
        Me.ceditZIPFiles.Location = New System.Drawing.Point(163, 132)
        Me.ceditZIPFiles.Name = "ceditZIPFiles"
        Me.ceditZIPFiles.Properties.Caption = "Place downloaded file(s) into a ZIP file"
        Me.ceditZIPFiles.Size = New System.Drawing.Size(493, 19)
        Me.ceditZIPFiles.TabIndex = 6
        '
        'pcZIPFiles
        '
        Me.pcZIPFiles.Controls.Add(Me.ceditDeleteNRTFiles)
        Me.pcZIPFiles.Controls.Add(Me.LabelControl3)
        Me.pcZIPFiles.Controls.Add(Me.LabelControl2)
        Me.pcZIPFiles.Controls.Add(Me.lcZIPFolderPath)
        Me.pcZIPFiles.Controls.Add(Me.lcInvalidFileName)
        Me.pcZIPFiles.Controls.Add(Me.sbtnChangeZIPPath)
        Me.pcZIPFiles.Controls.Add(Me.ceditFileExists)
        Me.pcZIPFiles.Controls.Add(Me.teditFileName)
        Me.pcZIPFiles.Enabled = False
        Me.pcZIPFiles.Location = New System.Drawing.Point(165, 157)
        Me.pcZIPFiles.Name = "pcZIPFiles"
        Me.pcZIPFiles.Size = New System.Drawing.Size(488, 188)
        Me.pcZIPFiles.TabIndex = 7
        '
        'ceditDeleteNRTFiles
        '
        Me.ceditDeleteNRTFiles.Location = New System.Drawing.Point(17, 150)
        Me.ceditDeleteNRTFiles.Name = "ceditDeleteNRTFiles"
        Me.ceditDeleteNRTFiles.Properties.Caption = "Delete (send to the Recycle Bin) NRT file(s) after verifying entry in ZIP file."
        Me.ceditDeleteNRTFiles.Size = New System.Drawing.Size(445, 19)
        Me.ceditDeleteNRTFiles.TabIndex = 7
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(19, 51)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(50, 13)
        Me.LabelControl3.TabIndex = 3
        Me.LabelControl3.Text = "File Name:"
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(19, 20)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(34, 13)
        Me.LabelControl2.TabIndex = 0
        Me.LabelControl2.Text = "Folder:"
        '
        'lcZIPFolderPath
        '
        Me.lcZIPFolderPath.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lcZIPFolderPath.AutoEllipsis = True
        Me.lcZIPFolderPath.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcZIPFolderPath.LineVisible = True
        Me.lcZIPFolderPath.Location = New System.Drawing.Point(87, 15)
        Me.lcZIPFolderPath.Name = "lcZIPFolderPath"
        Me.lcZIPFolderPath.Size = New System.Drawing.Size(325, 23)
        ToolTipTitleItem5.Text = "Save Folder Path"
        ToolTipItem3.LeftIndent = 6
        ToolTipItem3.Text = "This is the location where the NRT files will be saved."
        ToolTipTitleItem6.LeftIndent = 6
        ToolTipTitleItem6.Text = "Click on the adjacent button to change this location."
        SuperToolTip4.Items.Add(ToolTipTitleItem5)
        SuperToolTip4.Items.Add(ToolTipItem3)
        SuperToolTip4.Items.Add(ToolTipSeparatorItem2)
        SuperToolTip4.Items.Add(ToolTipTitleItem6)
        Me.lcZIPFolderPath.SuperTip = SuperToolTip4
        Me.lcZIPFolderPath.TabIndex = 1
        Me.lcZIPFolderPath.Text = "lcZIPFolderPath"
        '
        'lcInvalidFileName
        '
        Me.lcInvalidFileName.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lcInvalidFileName.Location = New System.Drawing.Point(87, 82)
        Me.lcInvalidFileName.Name = "lcInvalidFileName"
        Me.lcInvalidFileName.Size = New System.Drawing.Size(193, 13)
        Me.lcInvalidFileName.TabIndex = 5
        Me.lcInvalidFileName.Text = "*** Please specify a valid File Name ***"
        Me.lcInvalidFileName.Visible = False
        '
        'sbtnChangeZIPPath
        '
        Me.sbtnChangeZIPPath.Location = New System.Drawing.Point(418, 15)
        Me.sbtnChangeZIPPath.Name = "sbtnChangeZIPPath"
        Me.sbtnChangeZIPPath.Size = New System.Drawing.Size(44, 24)
        ToolTipTitleItem7.Text = "Change ZIP File Folder Path..."
        SuperToolTip5.Items.Add(ToolTipTitleItem7)
        Me.sbtnChangeZIPPath.SuperTip = SuperToolTip5
        Me.sbtnChangeZIPPath.TabIndex = 2
        Me.sbtnChangeZIPPath.Text = "..."
        '
        'ceditFileExists
        '
        Me.ceditFileExists.Location = New System.Drawing.Point(85, 113)
        Me.ceditFileExists.Name = "ceditFileExists"
        Me.ceditFileExists.Properties.Caption = "Selected File Already Exists (it will be overwritten)"
        Me.ceditFileExists.Properties.ReadOnly = True
        Me.ceditFileExists.Size = New System.Drawing.Size(264, 19)
        Me.ceditFileExists.TabIndex = 6
        Me.ceditFileExists.TabStop = False
        '
        'teditFileName
        '
        Me.teditFileName.Location = New System.Drawing.Point(87, 57)
        Me.teditFileName.Name = "teditFileName"
        Me.teditFileName.Properties.MaxLength = 100
        Me.teditFileName.Size = New System.Drawing.Size(256, 20)
        Me.teditFileName.TabIndex = 4
        '
        'dxfrmSaveOptionsNRT
        '
        Me.AcceptButton = Me.sbtnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.sbtnCancel
        Me.ClientSize = New System.Drawing.Size(668, 495)
        Me.ControlBox = False
        Me.Controls.Add(Me.pcZIPFiles)
        Me.Controls.Add(Me.ceditZIPFiles)
        Me.Controls.Add(Me.lcFolderWillBeRefreshed)
        Me.Controls.Add(Me.ceditChangeToDownloadFolder)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.seditTotalSaveAttempts)
        Me.Controls.Add(Me.sbtnChangeFolderPath)
        Me.Controls.Add(Me.lcSaveFolderPath)
        Me.Controls.Add(Me.picJointCount)
        Me.Controls.Add(Me.sbtnOK)
        Me.Controls.Add(Me.sbtnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dxfrmSaveOptionsNRT"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Save As NRT - Options"
        CType(Me.picJointCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seditTotalSaveAttempts.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditChangeToDownloadFolder.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditZIPFiles.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pcZIPFiles, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pcZIPFiles.ResumeLayout(False)
        Me.pcZIPFiles.PerformLayout()
        CType(Me.ceditDeleteNRTFiles.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditFileExists.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.teditFileName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents sbtnOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sbtnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents picJointCount As System.Windows.Forms.PictureBox
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents lcSaveFolderPath As DevExpress.XtraEditors.LabelControl
    Friend WithEvents sbtnChangeFolderPath As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents seditTotalSaveAttempts As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ceditChangeToDownloadFolder As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents lcFolderWillBeRefreshed As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ceditZIPFiles As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents pcZIPFiles As DevExpress.XtraEditors.PanelControl
    Friend WithEvents lcZIPFolderPath As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcInvalidFileName As DevExpress.XtraEditors.LabelControl
    Friend WithEvents sbtnChangeZIPPath As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ceditFileExists As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents teditFileName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ceditDeleteNRTFiles As DevExpress.XtraEditors.CheckEdit
End Class
