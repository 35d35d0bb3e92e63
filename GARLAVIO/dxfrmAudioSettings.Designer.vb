<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dxfrmAudioSettings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dxfrmAudioSettings))
        Me.sbtnOK = New DevExpress.XtraEditors.SimpleButton
        Me.sbtnCancel = New DevExpress.XtraEditors.SimpleButton
        Me.rgVoiceName = New DevExpress.XtraEditors.RadioGroup
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.rgSFXName = New DevExpress.XtraEditors.RadioGroup
        Me.ceditCountdownSFX = New DevExpress.XtraEditors.CheckEdit
        Me.pcSFXName = New DevExpress.XtraEditors.PanelControl
        Me.sbtnPlaySFXSample = New DevExpress.XtraEditors.SimpleButton
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
        Me.sbtnStopVoiceSample = New DevExpress.XtraEditors.SimpleButton
        Me.sbtnPlayVoiceSample = New DevExpress.XtraEditors.SimpleButton
        Me.pic = New System.Windows.Forms.PictureBox
        CType(Me.rgVoiceName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgSFXName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditCountdownSFX.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pcSFXName, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pcSFXName.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.pic, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'sbtnOK
        '
        Me.sbtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sbtnOK.Location = New System.Drawing.Point(560, 452)
        Me.sbtnOK.Name = "sbtnOK"
        Me.sbtnOK.Size = New System.Drawing.Size(75, 23)
        Me.sbtnOK.TabIndex = 1
        Me.sbtnOK.Text = "OK"
        '
        'sbtnCancel
        '
        Me.sbtnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sbtnCancel.Location = New System.Drawing.Point(479, 452)
        Me.sbtnCancel.Name = "sbtnCancel"
        Me.sbtnCancel.Size = New System.Drawing.Size(75, 23)
        Me.sbtnCancel.TabIndex = 0
        Me.sbtnCancel.Text = "&Cancel"
        '
        'rgVoiceName
        '
        Me.rgVoiceName.EditValue = "Rachel"
        Me.rgVoiceName.Location = New System.Drawing.Point(161, 39)
        Me.rgVoiceName.Name = "rgVoiceName"
        Me.rgVoiceName.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("Kate", "Kate (North American - Female)"), New DevExpress.XtraEditors.Controls.RadioGroupItem("Paul", "Paul (North American - Male)"), New DevExpress.XtraEditors.Controls.RadioGroupItem("Rachel", "Penny (UK - Female)"), New DevExpress.XtraEditors.Controls.RadioGroupItem("Peter", "James (UK - Male)")})
        Me.rgVoiceName.Size = New System.Drawing.Size(474, 62)
        Me.rgVoiceName.TabIndex = 3
        '
        'LabelControl1
        '
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl1.Location = New System.Drawing.Point(161, 12)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(393, 21)
        Me.LabelControl1.TabIndex = 2
        Me.LabelControl1.Text = "Choose a Voice:"
        '
        'rgSFXName
        '
        Me.rgSFXName.EditValue = "Beep"
        Me.rgSFXName.Enabled = False
        Me.rgSFXName.Location = New System.Drawing.Point(161, 203)
        Me.rgSFXName.Name = "rgSFXName"
        Me.rgSFXName.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("AirHorn", "Air Horn"), New DevExpress.XtraEditors.Controls.RadioGroupItem("Alarm", "Alarm"), New DevExpress.XtraEditors.Controls.RadioGroupItem("Beep", "Beep"), New DevExpress.XtraEditors.Controls.RadioGroupItem("BellBeep", "Bell Beep"), New DevExpress.XtraEditors.Controls.RadioGroupItem("BellGong", "Bell Gong"), New DevExpress.XtraEditors.Controls.RadioGroupItem("BellNote1", "Bell Note 1"), New DevExpress.XtraEditors.Controls.RadioGroupItem("BellNote2", "Bell Note 2"), New DevExpress.XtraEditors.Controls.RadioGroupItem("CarHorn", "Car Horn"), New DevExpress.XtraEditors.Controls.RadioGroupItem("Guitar", "Guitar"), New DevExpress.XtraEditors.Controls.RadioGroupItem("Klaxon", "Klaxon"), New DevExpress.XtraEditors.Controls.RadioGroupItem("ShipHorn", "Ship Horn"), New DevExpress.XtraEditors.Controls.RadioGroupItem("TruckHorn", "Truck Horn"), New DevExpress.XtraEditors.Controls.RadioGroupItem("Violin", "Violin")})
        Me.rgSFXName.Size = New System.Drawing.Size(474, 167)
        Me.rgSFXName.TabIndex = 6
        '
        'ceditCountdownSFX
        '
        Me.ceditCountdownSFX.Location = New System.Drawing.Point(159, 178)
        Me.ceditCountdownSFX.Name = "ceditCountdownSFX"
        Me.ceditCountdownSFX.Properties.Caption = "Use sound FX during countdown (instead of voice) - voice will still be used for pr" & _
            "ompts"
        Me.ceditCountdownSFX.Size = New System.Drawing.Size(476, 19)
        Me.ceditCountdownSFX.TabIndex = 5
        '
        'pcSFXName
        '
        Me.pcSFXName.Controls.Add(Me.sbtnPlaySFXSample)
        Me.pcSFXName.Enabled = False
        Me.pcSFXName.Location = New System.Drawing.Point(161, 376)
        Me.pcSFXName.Name = "pcSFXName"
        Me.pcSFXName.Size = New System.Drawing.Size(474, 41)
        Me.pcSFXName.TabIndex = 7
        '
        'sbtnPlaySFXSample
        '
        Me.sbtnPlaySFXSample.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sbtnPlaySFXSample.Image = CType(resources.GetObject("sbtnPlaySFXSample.Image"), System.Drawing.Image)
        Me.sbtnPlaySFXSample.Location = New System.Drawing.Point(40, 9)
        Me.sbtnPlaySFXSample.Name = "sbtnPlaySFXSample"
        Me.sbtnPlaySFXSample.Size = New System.Drawing.Size(118, 23)
        Me.sbtnPlaySFXSample.TabIndex = 0
        Me.sbtnPlaySFXSample.Text = "Play Sample"
        '
        'PanelControl2
        '
        Me.PanelControl2.Controls.Add(Me.sbtnStopVoiceSample)
        Me.PanelControl2.Controls.Add(Me.sbtnPlayVoiceSample)
        Me.PanelControl2.Location = New System.Drawing.Point(161, 107)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(474, 41)
        Me.PanelControl2.TabIndex = 4
        '
        'sbtnStopVoiceSample
        '
        Me.sbtnStopVoiceSample.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sbtnStopVoiceSample.Image = CType(resources.GetObject("sbtnStopVoiceSample.Image"), System.Drawing.Image)
        Me.sbtnStopVoiceSample.Location = New System.Drawing.Point(318, 10)
        Me.sbtnStopVoiceSample.Name = "sbtnStopVoiceSample"
        Me.sbtnStopVoiceSample.Size = New System.Drawing.Size(118, 23)
        Me.sbtnStopVoiceSample.TabIndex = 1
        Me.sbtnStopVoiceSample.Text = "Stop"
        '
        'sbtnPlayVoiceSample
        '
        Me.sbtnPlayVoiceSample.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sbtnPlayVoiceSample.Image = CType(resources.GetObject("sbtnPlayVoiceSample.Image"), System.Drawing.Image)
        Me.sbtnPlayVoiceSample.Location = New System.Drawing.Point(40, 10)
        Me.sbtnPlayVoiceSample.Name = "sbtnPlayVoiceSample"
        Me.sbtnPlayVoiceSample.Size = New System.Drawing.Size(118, 23)
        Me.sbtnPlayVoiceSample.TabIndex = 0
        Me.sbtnPlayVoiceSample.Text = "Play Sample"
        '
        'pic
        '
        Me.pic.Image = CType(resources.GetObject("pic.Image"), System.Drawing.Image)
        Me.pic.Location = New System.Drawing.Point(12, 12)
        Me.pic.Name = "pic"
        Me.pic.Size = New System.Drawing.Size(128, 128)
        Me.pic.TabIndex = 6
        Me.pic.TabStop = False
        '
        'dxfrmAudioSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(641, 489)
        Me.ControlBox = False
        Me.Controls.Add(Me.PanelControl2)
        Me.Controls.Add(Me.pcSFXName)
        Me.Controls.Add(Me.ceditCountdownSFX)
        Me.Controls.Add(Me.rgSFXName)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.rgVoiceName)
        Me.Controls.Add(Me.sbtnOK)
        Me.Controls.Add(Me.sbtnCancel)
        Me.Controls.Add(Me.pic)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "dxfrmAudioSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Audio Settings (S2S-M only)"
        CType(Me.rgVoiceName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgSFXName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditCountdownSFX.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pcSFXName, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pcSFXName.ResumeLayout(False)
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        CType(Me.pic, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pic As System.Windows.Forms.PictureBox
    Friend WithEvents sbtnOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sbtnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents rgVoiceName As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents rgSFXName As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents ceditCountdownSFX As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents pcSFXName As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents sbtnPlayVoiceSample As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sbtnPlaySFXSample As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sbtnStopVoiceSample As DevExpress.XtraEditors.SimpleButton
End Class
