<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dxucManualAcousticShot
    Inherits DevExpress.XtraEditors.XtraUserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dxucManualAcousticShot))
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem4 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem4 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ToolTipSeparatorItem2 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipTitleItem3 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim SuperToolTip3 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem5 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem5 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip4 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ToolTipSeparatorItem1 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipTitleItem6 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Me.xscRightPanel = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.pcLeft = New DevExpress.XtraEditors.PanelControl()
        Me.picPanel = New System.Windows.Forms.PictureBox()
        Me.sbtnGo = New DevExpress.XtraEditors.SimpleButton()
        Me.lcFunction = New DevExpress.XtraEditors.LabelControl()
        Me.xtcManualAcousticShot = New DevExpress.XtraTab.XtraTabControl()
        Me.xtpShotParameters = New DevExpress.XtraTab.XtraTabPage()
        Me.pcManualShotInstrument = New DevExpress.XtraEditors.PanelControl()
        Me.sbtnAudioCueSettings = New DevExpress.XtraEditors.SimpleButton()
        Me.ceditPlayAudioCues = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.seditDelayBeforeShotSeconds = New DevExpress.XtraEditors.SpinEdit()
        Me.ceditDelayBeforeShot = New DevExpress.XtraEditors.CheckEdit()
        Me.pcDownloadShot = New DevExpress.XtraEditors.PanelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.seditTotalSaveAttempts = New DevExpress.XtraEditors.SpinEdit()
        Me.lcSaveFolderPath = New DevExpress.XtraEditors.LabelControl()
        Me.sbtnChangeFolderPath = New DevExpress.XtraEditors.SimpleButton()
        Me.ceditDownloadShotAutomatically = New DevExpress.XtraEditors.CheckEdit()
        Me.seditShotLength = New DevExpress.XtraEditors.SpinEdit()
        Me.lcShotLength = New DevExpress.XtraEditors.LabelControl()
        Me.lcNotes = New DevExpress.XtraEditors.LabelControl()
        Me.lcUWI = New DevExpress.XtraEditors.LabelControl()
        Me.lcWellName = New DevExpress.XtraEditors.LabelControl()
        Me.teditNotes = New DevExpress.XtraEditors.TextEdit()
        Me.teditWellName = New DevExpress.XtraEditors.TextEdit()
        Me.teditUWI = New DevExpress.XtraEditors.TextEdit()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.xscRightPanel.SuspendLayout()
        CType(Me.pcLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pcLeft.SuspendLayout()
        CType(Me.picPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.xtcManualAcousticShot, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.xtcManualAcousticShot.SuspendLayout()
        Me.xtpShotParameters.SuspendLayout()
        CType(Me.pcManualShotInstrument, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pcManualShotInstrument.SuspendLayout()
        CType(Me.ceditPlayAudioCues.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seditDelayBeforeShotSeconds.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditDelayBeforeShot.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pcDownloadShot, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pcDownloadShot.SuspendLayout()
        CType(Me.seditTotalSaveAttempts.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditDownloadShotAutomatically.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seditShotLength.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.teditNotes.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.teditWellName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.teditUWI.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'xscRightPanel
        '
        Me.xscRightPanel.Controls.Add(Me.pcLeft)
        Me.xscRightPanel.Controls.Add(Me.xtcManualAcousticShot)
        Me.xscRightPanel.Location = New System.Drawing.Point(0, 0)
        Me.xscRightPanel.Name = "xscRightPanel"
        Me.xscRightPanel.Size = New System.Drawing.Size(709, 478)
        Me.xscRightPanel.TabIndex = 4
        '
        'pcLeft
        '
        Me.pcLeft.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pcLeft.Appearance.Options.UseBackColor = True
        Me.pcLeft.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pcLeft.Controls.Add(Me.picPanel)
        Me.pcLeft.Controls.Add(Me.sbtnGo)
        Me.pcLeft.Controls.Add(Me.lcFunction)
        Me.pcLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.pcLeft.Location = New System.Drawing.Point(0, 0)
        Me.pcLeft.Name = "pcLeft"
        Me.pcLeft.Size = New System.Drawing.Size(153, 478)
        Me.pcLeft.TabIndex = 0
        '
        'picPanel
        '
        Me.picPanel.Location = New System.Drawing.Point(12, 12)
        Me.picPanel.Name = "picPanel"
        Me.picPanel.Size = New System.Drawing.Size(128, 128)
        Me.picPanel.TabIndex = 10
        Me.picPanel.TabStop = False
        '
        'sbtnGo
        '
        Me.sbtnGo.Location = New System.Drawing.Point(12, 321)
        Me.sbtnGo.Name = "sbtnGo"
        Me.sbtnGo.Size = New System.Drawing.Size(128, 23)
        ToolTipTitleItem2.Text = "Take a Manual Shot"
        ToolTipItem2.LeftIndent = 6
        ToolTipItem2.Text = "Attempts to activate a manual acoustic shot and, if successful, waits until all " & _
            "the data has been recorded."
        SuperToolTip1.Items.Add(ToolTipTitleItem2)
        SuperToolTip1.Items.Add(ToolTipItem2)
        Me.sbtnGo.SuperTip = SuperToolTip1
        Me.sbtnGo.TabIndex = 0
        Me.sbtnGo.Text = "Go!"
        '
        'lcFunction
        '
        Me.lcFunction.Appearance.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lcFunction.Appearance.Options.UseFont = True
        Me.lcFunction.Appearance.Options.UseTextOptions = True
        Me.lcFunction.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lcFunction.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.lcFunction.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lcFunction.Location = New System.Drawing.Point(12, 172)
        Me.lcFunction.Name = "lcFunction"
        Me.lcFunction.Size = New System.Drawing.Size(128, 117)
        Me.lcFunction.TabIndex = 1
        Me.lcFunction.Text = "Take a Manual Shot"
        '
        'xtcManualAcousticShot
        '
        Me.xtcManualAcousticShot.Location = New System.Drawing.Point(180, 12)
        Me.xtcManualAcousticShot.Name = "xtcManualAcousticShot"
        Me.xtcManualAcousticShot.SelectedTabPage = Me.xtpShotParameters
        Me.xtcManualAcousticShot.Size = New System.Drawing.Size(510, 454)
        Me.xtcManualAcousticShot.TabIndex = 1
        Me.xtcManualAcousticShot.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.xtpShotParameters})
        Me.xtcManualAcousticShot.TabStop = False
        '
        'xtpShotParameters
        '
        Me.xtpShotParameters.Controls.Add(Me.pcManualShotInstrument)
        Me.xtpShotParameters.Controls.Add(Me.pcDownloadShot)
        Me.xtpShotParameters.Controls.Add(Me.ceditDownloadShotAutomatically)
        Me.xtpShotParameters.Controls.Add(Me.seditShotLength)
        Me.xtpShotParameters.Controls.Add(Me.lcShotLength)
        Me.xtpShotParameters.Controls.Add(Me.lcNotes)
        Me.xtpShotParameters.Controls.Add(Me.lcUWI)
        Me.xtpShotParameters.Controls.Add(Me.lcWellName)
        Me.xtpShotParameters.Controls.Add(Me.teditNotes)
        Me.xtpShotParameters.Controls.Add(Me.teditWellName)
        Me.xtpShotParameters.Controls.Add(Me.teditUWI)
        Me.xtpShotParameters.Name = "xtpShotParameters"
        Me.xtpShotParameters.Size = New System.Drawing.Size(503, 425)
        Me.xtpShotParameters.Text = "Shot Parameters"
        '
        'pcManualShotInstrument
        '
        Me.pcManualShotInstrument.Controls.Add(Me.sbtnAudioCueSettings)
        Me.pcManualShotInstrument.Controls.Add(Me.ceditPlayAudioCues)
        Me.pcManualShotInstrument.Controls.Add(Me.LabelControl2)
        Me.pcManualShotInstrument.Controls.Add(Me.seditDelayBeforeShotSeconds)
        Me.pcManualShotInstrument.Controls.Add(Me.ceditDelayBeforeShot)
        Me.pcManualShotInstrument.Location = New System.Drawing.Point(251, 140)
        Me.pcManualShotInstrument.Name = "pcManualShotInstrument"
        Me.pcManualShotInstrument.Size = New System.Drawing.Size(225, 134)
        Me.pcManualShotInstrument.TabIndex = 8
        '
        'sbtnAudioCueSettings
        '
        Me.sbtnAudioCueSettings.Image = CType(resources.GetObject("sbtnAudioCueSettings.Image"), System.Drawing.Image)
        Me.sbtnAudioCueSettings.Location = New System.Drawing.Point(43, 96)
        Me.sbtnAudioCueSettings.Name = "sbtnAudioCueSettings"
        Me.sbtnAudioCueSettings.Size = New System.Drawing.Size(160, 33)
        ToolTipTitleItem4.Text = "Audio Settings..."
        ToolTipItem4.LeftIndent = 6
        ToolTipItem4.Text = "Change audio settings for S2S-M unit."
        ToolTipTitleItem3.LeftIndent = 6
        ToolTipTitleItem3.Text = "These settings will only be used ""Play audio"" cues selection is checked."
        SuperToolTip2.Items.Add(ToolTipTitleItem4)
        SuperToolTip2.Items.Add(ToolTipItem4)
        SuperToolTip2.Items.Add(ToolTipSeparatorItem2)
        SuperToolTip2.Items.Add(ToolTipTitleItem3)
        Me.sbtnAudioCueSettings.SuperTip = SuperToolTip2
        Me.sbtnAudioCueSettings.TabIndex = 4
        Me.sbtnAudioCueSettings.Text = "Audio Settings..."
        '
        'ceditPlayAudioCues
        '
        Me.ceditPlayAudioCues.Location = New System.Drawing.Point(23, 71)
        Me.ceditPlayAudioCues.Name = "ceditPlayAudioCues"
        Me.ceditPlayAudioCues.Properties.Caption = "Play audio cues"
        Me.ceditPlayAudioCues.Size = New System.Drawing.Size(181, 19)
        Me.ceditPlayAudioCues.TabIndex = 3
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(117, 46)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(39, 13)
        Me.LabelControl2.TabIndex = 2
        Me.LabelControl2.Text = "seconds"
        '
        'seditDelayBeforeShotSeconds
        '
        Me.seditDelayBeforeShotSeconds.EditValue = New Decimal(New Integer() {5, 0, 0, 0})
        Me.seditDelayBeforeShotSeconds.Enabled = False
        Me.seditDelayBeforeShotSeconds.Location = New System.Drawing.Point(43, 45)
        Me.seditDelayBeforeShotSeconds.Name = "seditDelayBeforeShotSeconds"
        Me.seditDelayBeforeShotSeconds.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditDelayBeforeShotSeconds.Properties.MaxValue = New Decimal(New Integer() {30, 0, 0, 0})
        Me.seditDelayBeforeShotSeconds.Properties.MinValue = New Decimal(New Integer() {5, 0, 0, 0})
        Me.seditDelayBeforeShotSeconds.Size = New System.Drawing.Size(62, 20)
        Me.seditDelayBeforeShotSeconds.TabIndex = 1
        '
        'ceditDelayBeforeShot
        '
        Me.ceditDelayBeforeShot.Location = New System.Drawing.Point(23, 20)
        Me.ceditDelayBeforeShot.Name = "ceditDelayBeforeShot"
        Me.ceditDelayBeforeShot.Properties.Caption = "Delay before initiating shot"
        Me.ceditDelayBeforeShot.Size = New System.Drawing.Size(181, 19)
        Me.ceditDelayBeforeShot.TabIndex = 0
        '
        'pcDownloadShot
        '
        Me.pcDownloadShot.Controls.Add(Me.LabelControl1)
        Me.pcDownloadShot.Controls.Add(Me.seditTotalSaveAttempts)
        Me.pcDownloadShot.Controls.Add(Me.lcSaveFolderPath)
        Me.pcDownloadShot.Controls.Add(Me.sbtnChangeFolderPath)
        Me.pcDownloadShot.Enabled = False
        Me.pcDownloadShot.Location = New System.Drawing.Point(32, 305)
        Me.pcDownloadShot.Name = "pcDownloadShot"
        Me.pcDownloadShot.Size = New System.Drawing.Size(444, 86)
        Me.pcDownloadShot.TabIndex = 9
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Options.UseTextOptions = True
        Me.LabelControl1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl1.AutoEllipsis = True
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl1.LineVisible = True
        Me.LabelControl1.Location = New System.Drawing.Point(19, 44)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(290, 23)
        ToolTipTitleItem1.Text = "Maximum Save Attempts"
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "This is the maximum number of times that a single shot file will be attempted to " & _
            "be saved.  If it cannot be saved after this many attempts then it will be report" & _
            "ed as an unsuccessful save."
        SuperToolTip3.Items.Add(ToolTipTitleItem1)
        SuperToolTip3.Items.Add(ToolTipItem1)
        Me.LabelControl1.SuperTip = SuperToolTip3
        Me.LabelControl1.TabIndex = 6
        Me.LabelControl1.Text = "Maximum Number of Save Attempts:"
        '
        'seditTotalSaveAttempts
        '
        Me.seditTotalSaveAttempts.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.seditTotalSaveAttempts.Location = New System.Drawing.Point(334, 47)
        Me.seditTotalSaveAttempts.Name = "seditTotalSaveAttempts"
        Me.seditTotalSaveAttempts.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditTotalSaveAttempts.Properties.Mask.EditMask = "0"
        Me.seditTotalSaveAttempts.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.seditTotalSaveAttempts.Properties.MaxLength = 1
        Me.seditTotalSaveAttempts.Properties.MaxValue = New Decimal(New Integer() {5, 0, 0, 0})
        Me.seditTotalSaveAttempts.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.seditTotalSaveAttempts.Size = New System.Drawing.Size(86, 20)
        Me.seditTotalSaveAttempts.TabIndex = 7
        '
        'lcSaveFolderPath
        '
        Me.lcSaveFolderPath.Appearance.Options.UseTextOptions = True
        Me.lcSaveFolderPath.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lcSaveFolderPath.AutoEllipsis = True
        Me.lcSaveFolderPath.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcSaveFolderPath.LineVisible = True
        Me.lcSaveFolderPath.Location = New System.Drawing.Point(19, 9)
        Me.lcSaveFolderPath.Name = "lcSaveFolderPath"
        Me.lcSaveFolderPath.Size = New System.Drawing.Size(358, 23)
        ToolTipTitleItem6.Text = "Save Folder Path"
        ToolTipItem5.LeftIndent = 6
        ToolTipItem5.Text = "This is the location where the NRT files will be saved."
        ToolTipTitleItem5.LeftIndent = 6
        ToolTipTitleItem5.Text = "Click on the adjacent button to change this location."
        SuperToolTip4.Items.Add(ToolTipTitleItem6)
        SuperToolTip4.Items.Add(ToolTipItem5)
        SuperToolTip4.Items.Add(ToolTipSeparatorItem1)
        SuperToolTip4.Items.Add(ToolTipTitleItem5)
        Me.lcSaveFolderPath.SuperTip = SuperToolTip4
        Me.lcSaveFolderPath.TabIndex = 0
        Me.lcSaveFolderPath.Text = "lcSaveFolderPath"
        '
        'sbtnChangeFolderPath
        '
        Me.sbtnChangeFolderPath.Location = New System.Drawing.Point(383, 9)
        Me.sbtnChangeFolderPath.Name = "sbtnChangeFolderPath"
        Me.sbtnChangeFolderPath.Size = New System.Drawing.Size(37, 23)
        Me.sbtnChangeFolderPath.TabIndex = 1
        Me.sbtnChangeFolderPath.Text = "..."
        Me.sbtnChangeFolderPath.ToolTip = "Change folder path..."
        '
        'ceditDownloadShotAutomatically
        '
        Me.ceditDownloadShotAutomatically.Location = New System.Drawing.Point(30, 280)
        Me.ceditDownloadShotAutomatically.Name = "ceditDownloadShotAutomatically"
        Me.ceditDownloadShotAutomatically.Properties.Caption = "Automatically download shot data and display manipulation options."
        Me.ceditDownloadShotAutomatically.Size = New System.Drawing.Size(444, 19)
        Me.ceditDownloadShotAutomatically.TabIndex = 8
        '
        'seditShotLength
        '
        Me.seditShotLength.EditValue = New Decimal(New Integer() {30, 0, 0, 0})
        Me.seditShotLength.Location = New System.Drawing.Point(157, 197)
        Me.seditShotLength.Name = "seditShotLength"
        Me.seditShotLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditShotLength.Properties.MaxValue = New Decimal(New Integer() {32, 0, 0, 0})
        Me.seditShotLength.Properties.MinValue = New Decimal(New Integer() {10, 0, 0, 0})
        Me.seditShotLength.Properties.ReadOnly = True
        Me.seditShotLength.Size = New System.Drawing.Size(62, 20)
        Me.seditShotLength.TabIndex = 7
        '
        'lcShotLength
        '
        Me.lcShotLength.Location = New System.Drawing.Point(32, 200)
        Me.lcShotLength.Name = "lcShotLength"
        Me.lcShotLength.Size = New System.Drawing.Size(112, 13)
        Me.lcShotLength.TabIndex = 6
        Me.lcShotLength.Text = "Shot Length (seconds):"
        '
        'lcNotes
        '
        Me.lcNotes.Location = New System.Drawing.Point(34, 117)
        Me.lcNotes.Name = "lcNotes"
        Me.lcNotes.Size = New System.Drawing.Size(32, 13)
        Me.lcNotes.TabIndex = 4
        Me.lcNotes.Text = "Notes:"
        '
        'lcUWI
        '
        Me.lcUWI.Location = New System.Drawing.Point(34, 25)
        Me.lcUWI.Name = "lcUWI"
        Me.lcUWI.Size = New System.Drawing.Size(25, 13)
        Me.lcUWI.TabIndex = 0
        Me.lcUWI.Text = "UWI:"
        '
        'lcWellName
        '
        Me.lcWellName.Location = New System.Drawing.Point(32, 71)
        Me.lcWellName.Name = "lcWellName"
        Me.lcWellName.Size = New System.Drawing.Size(54, 13)
        Me.lcWellName.TabIndex = 2
        Me.lcWellName.Text = "Well Name:"
        '
        'teditNotes
        '
        Me.teditNotes.Location = New System.Drawing.Point(157, 114)
        Me.teditNotes.Name = "teditNotes"
        Me.teditNotes.Properties.MaxLength = 100
        Me.teditNotes.Size = New System.Drawing.Size(319, 20)
        Me.teditNotes.TabIndex = 5
        '
        'teditWellName
        '
        Me.teditWellName.Location = New System.Drawing.Point(157, 68)
        Me.teditWellName.Name = "teditWellName"
        Me.teditWellName.Properties.MaxLength = 32
        Me.teditWellName.Size = New System.Drawing.Size(319, 20)
        Me.teditWellName.TabIndex = 3
        '
        'teditUWI
        '
        Me.teditUWI.Location = New System.Drawing.Point(157, 22)
        Me.teditUWI.Name = "teditUWI"
        Me.teditUWI.Properties.MaxLength = 32
        Me.teditUWI.Size = New System.Drawing.Size(319, 20)
        Me.teditUWI.TabIndex = 1
        '
        'FolderBrowserDialog1
        '
        Me.FolderBrowserDialog1.Description = "Select new folder path"
        '
        'dxucManualAcousticShot
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.xscRightPanel)
        Me.Name = "dxucManualAcousticShot"
        Me.Size = New System.Drawing.Size(709, 478)
        Me.xscRightPanel.ResumeLayout(False)
        CType(Me.pcLeft, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pcLeft.ResumeLayout(False)
        CType(Me.picPanel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.xtcManualAcousticShot, System.ComponentModel.ISupportInitialize).EndInit()
        Me.xtcManualAcousticShot.ResumeLayout(False)
        Me.xtpShotParameters.ResumeLayout(False)
        Me.xtpShotParameters.PerformLayout()
        CType(Me.pcManualShotInstrument, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pcManualShotInstrument.ResumeLayout(False)
        Me.pcManualShotInstrument.PerformLayout()
        CType(Me.ceditPlayAudioCues.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seditDelayBeforeShotSeconds.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditDelayBeforeShot.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pcDownloadShot, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pcDownloadShot.ResumeLayout(False)
        CType(Me.seditTotalSaveAttempts.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditDownloadShotAutomatically.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seditShotLength.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.teditNotes.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.teditWellName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.teditUWI.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents xscRightPanel As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents xtcManualAcousticShot As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents xtpShotParameters As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents pcLeft As DevExpress.XtraEditors.PanelControl
    Friend WithEvents picPanel As System.Windows.Forms.PictureBox
    Friend WithEvents sbtnGo As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lcFunction As DevExpress.XtraEditors.LabelControl
    Friend WithEvents seditShotLength As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents lcShotLength As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcNotes As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcUWI As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcWellName As DevExpress.XtraEditors.LabelControl
    Friend WithEvents teditNotes As DevExpress.XtraEditors.TextEdit
    Friend WithEvents teditWellName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents teditUWI As DevExpress.XtraEditors.TextEdit
    Friend WithEvents sbtnChangeFolderPath As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lcSaveFolderPath As DevExpress.XtraEditors.LabelControl
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents ceditDownloadShotAutomatically As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents pcDownloadShot As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents seditTotalSaveAttempts As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents pcManualShotInstrument As DevExpress.XtraEditors.PanelControl
    Friend WithEvents seditDelayBeforeShotSeconds As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents ceditDelayBeforeShot As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents sbtnAudioCueSettings As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ceditPlayAudioCues As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl

End Class
