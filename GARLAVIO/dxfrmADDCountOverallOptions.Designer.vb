<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dxfrmADDCountOverallOptions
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dxfrmADDCountOverallOptions))
        Me.ceditEnforceAbsoluteAcousticVelocityLimits = New DevExpress.XtraEditors.CheckEdit()
        Me.sbtnOK = New DevExpress.XtraEditors.SimpleButton()
        Me.sbtnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.pic = New System.Windows.Forms.PictureBox()
        Me.ceditEnforceAverageAcousticVelocityLimits = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.seditMinimumChartLengthSeconds = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.rgShortChartMethod = New DevExpress.XtraEditors.RadioGroup()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.rgFailedReadingMethod = New DevExpress.XtraEditors.RadioGroup()
        Me.sbtnSetDefaults = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.seditMinimumAcceptedVelocity = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl()
        Me.seditMaximumAcceptedVelocity = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl()
        Me.seditAverageVelocityTolerance = New DevExpress.XtraEditors.SpinEdit()
        Me.teditChartTooShort = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        CType(Me.ceditEnforceAbsoluteAcousticVelocityLimits.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditEnforceAverageAcousticVelocityLimits.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seditMinimumChartLengthSeconds.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgShortChartMethod.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgFailedReadingMethod.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seditMinimumAcceptedVelocity.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seditMaximumAcceptedVelocity.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seditAverageVelocityTolerance.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.teditChartTooShort.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ceditEnforceAbsoluteAcousticVelocityLimits
        '
        Me.ceditEnforceAbsoluteAcousticVelocityLimits.Location = New System.Drawing.Point(162, 165)
        Me.ceditEnforceAbsoluteAcousticVelocityLimits.Name = "ceditEnforceAbsoluteAcousticVelocityLimits"
        Me.ceditEnforceAbsoluteAcousticVelocityLimits.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ceditEnforceAbsoluteAcousticVelocityLimits.Properties.Appearance.Options.UseFont = True
        Me.ceditEnforceAbsoluteAcousticVelocityLimits.Properties.Appearance.Options.UseTextOptions = True
        Me.ceditEnforceAbsoluteAcousticVelocityLimits.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ceditEnforceAbsoluteAcousticVelocityLimits.Properties.Caption = "Once a potential SmartShot Count has been calculated, check to make sure that the " & _
            "effective Acoustic Velocity does not transgress certain absolute acoustic velocit" & _
            "y boundaries."
        Me.ceditEnforceAbsoluteAcousticVelocityLimits.Size = New System.Drawing.Size(620, 31)
        Me.ceditEnforceAbsoluteAcousticVelocityLimits.TabIndex = 9
        '
        'sbtnOK
        '
        Me.sbtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sbtnOK.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtnOK.Appearance.Options.UseFont = True
        Me.sbtnOK.Location = New System.Drawing.Point(707, 517)
        Me.sbtnOK.Name = "sbtnOK"
        Me.sbtnOK.Size = New System.Drawing.Size(75, 23)
        Me.sbtnOK.TabIndex = 1
        Me.sbtnOK.Text = "OK"
        '
        'sbtnCancel
        '
        Me.sbtnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sbtnCancel.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtnCancel.Appearance.Options.UseFont = True
        Me.sbtnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.sbtnCancel.Location = New System.Drawing.Point(626, 517)
        Me.sbtnCancel.Name = "sbtnCancel"
        Me.sbtnCancel.Size = New System.Drawing.Size(75, 23)
        Me.sbtnCancel.TabIndex = 0
        Me.sbtnCancel.Text = "Cancel"
        '
        'pic
        '
        Me.pic.Image = CType(resources.GetObject("pic.Image"), System.Drawing.Image)
        Me.pic.Location = New System.Drawing.Point(12, 12)
        Me.pic.Name = "pic"
        Me.pic.Size = New System.Drawing.Size(128, 128)
        Me.pic.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic.TabIndex = 11
        Me.pic.TabStop = False
        '
        'ceditEnforceAverageAcousticVelocityLimits
        '
        Me.ceditEnforceAverageAcousticVelocityLimits.Location = New System.Drawing.Point(162, 336)
        Me.ceditEnforceAverageAcousticVelocityLimits.Name = "ceditEnforceAverageAcousticVelocityLimits"
        Me.ceditEnforceAverageAcousticVelocityLimits.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ceditEnforceAverageAcousticVelocityLimits.Properties.Appearance.Options.UseFont = True
        Me.ceditEnforceAverageAcousticVelocityLimits.Properties.Appearance.Options.UseTextOptions = True
        Me.ceditEnforceAverageAcousticVelocityLimits.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ceditEnforceAverageAcousticVelocityLimits.Properties.Caption = resources.GetString("ceditEnforceAverageAcousticVelocityLimits.Properties.Caption")
        Me.ceditEnforceAverageAcousticVelocityLimits.Size = New System.Drawing.Size(605, 31)
        Me.ceditEnforceAverageAcousticVelocityLimits.TabIndex = 16
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl4.Location = New System.Drawing.Point(485, 12)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(84, 13)
        Me.LabelControl4.TabIndex = 4
        Me.LabelControl4.Text = "second(s)"
        '
        'seditMinimumChartLengthSeconds
        '
        Me.seditMinimumChartLengthSeconds.EditValue = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.seditMinimumChartLengthSeconds.Location = New System.Drawing.Point(409, 9)
        Me.seditMinimumChartLengthSeconds.Name = "seditMinimumChartLengthSeconds"
        Me.seditMinimumChartLengthSeconds.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditMinimumChartLengthSeconds.Properties.DisplayFormat.FormatString = "n3"
        Me.seditMinimumChartLengthSeconds.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditMinimumChartLengthSeconds.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditMinimumChartLengthSeconds.Properties.Increment = New Decimal(New Integer() {25, 0, 0, 131072})
        Me.seditMinimumChartLengthSeconds.Properties.MaxValue = New Decimal(New Integer() {290, 0, 0, 65536})
        Me.seditMinimumChartLengthSeconds.Size = New System.Drawing.Size(70, 20)
        Me.seditMinimumChartLengthSeconds.TabIndex = 3
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl5.Location = New System.Drawing.Point(164, 12)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(163, 13)
        Me.LabelControl5.TabIndex = 2
        Me.LabelControl5.Text = "Minimum Chart Length:"
        '
        'rgShortChartMethod
        '
        Me.rgShortChartMethod.EditValue = "Peak-Based Count"
        Me.rgShortChartMethod.Location = New System.Drawing.Point(409, 114)
        Me.rgShortChartMethod.Name = "rgShortChartMethod"
        Me.rgShortChartMethod.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("Peak-Based Count", "Peak-Based Count"), New DevExpress.XtraEditors.Controls.RadioGroupItem("Zero", "Zero")})
        Me.rgShortChartMethod.Size = New System.Drawing.Size(373, 30)
        Me.rgShortChartMethod.TabIndex = 8
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl6.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl6.Location = New System.Drawing.Point(164, 114)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(239, 13)
        Me.LabelControl6.TabIndex = 7
        Me.LabelControl6.Text = "For Shorter Charts (Set SmartShot Count = ):"
        '
        'LabelControl10
        '
        Me.LabelControl10.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl10.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl10.Location = New System.Drawing.Point(164, 456)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(239, 26)
        Me.LabelControl10.TabIndex = 20
        Me.LabelControl10.Text = "In Case the Count Fails (Set SmartShot Count = ):"
        '
        'rgFailedReadingMethod
        '
        Me.rgFailedReadingMethod.EditValue = "Zero"
        Me.rgFailedReadingMethod.Location = New System.Drawing.Point(409, 454)
        Me.rgFailedReadingMethod.Name = "rgFailedReadingMethod"
        Me.rgFailedReadingMethod.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("Peak-Based Count", "Peak-Based Count"), New DevExpress.XtraEditors.Controls.RadioGroupItem("Zero", "Zero")})
        Me.rgFailedReadingMethod.Size = New System.Drawing.Size(373, 30)
        Me.rgFailedReadingMethod.TabIndex = 21
        '
        'sbtnSetDefaults
        '
        Me.sbtnSetDefaults.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sbtnSetDefaults.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtnSetDefaults.Appearance.Options.UseFont = True
        Me.sbtnSetDefaults.Location = New System.Drawing.Point(164, 517)
        Me.sbtnSetDefaults.Name = "sbtnSetDefaults"
        Me.sbtnSetDefaults.Size = New System.Drawing.Size(108, 23)
        Me.sbtnSetDefaults.TabIndex = 22
        Me.sbtnSetDefaults.Text = "Set Defaults"
        '
        'LabelControl11
        '
        Me.LabelControl11.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl11.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl11.Location = New System.Drawing.Point(219, 234)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(184, 13)
        Me.LabelControl11.TabIndex = 10
        Me.LabelControl11.Text = "Minimum Accepted Acoustic Velocity:"
        '
        'LabelControl12
        '
        Me.LabelControl12.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl12.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl12.Location = New System.Drawing.Point(485, 234)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(84, 13)
        Me.LabelControl12.TabIndex = 12
        Me.LabelControl12.Text = "collars/second"
        '
        'seditMinimumAcceptedVelocity
        '
        Me.seditMinimumAcceptedVelocity.EditValue = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.seditMinimumAcceptedVelocity.Enabled = False
        Me.seditMinimumAcceptedVelocity.Location = New System.Drawing.Point(409, 231)
        Me.seditMinimumAcceptedVelocity.Name = "seditMinimumAcceptedVelocity"
        Me.seditMinimumAcceptedVelocity.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditMinimumAcceptedVelocity.Properties.DisplayFormat.FormatString = "n3"
        Me.seditMinimumAcceptedVelocity.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditMinimumAcceptedVelocity.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditMinimumAcceptedVelocity.Properties.MaxValue = New Decimal(New Integer() {1000, 0, 0, 65536})
        Me.seditMinimumAcceptedVelocity.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.seditMinimumAcceptedVelocity.Size = New System.Drawing.Size(70, 20)
        Me.seditMinimumAcceptedVelocity.TabIndex = 11
        '
        'LabelControl13
        '
        Me.LabelControl13.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl13.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl13.Location = New System.Drawing.Point(219, 285)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(184, 13)
        Me.LabelControl13.TabIndex = 13
        Me.LabelControl13.Text = "Maximum Accepted Acoustic Velocity:"
        '
        'LabelControl14
        '
        Me.LabelControl14.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl14.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl14.Location = New System.Drawing.Point(485, 285)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(84, 13)
        Me.LabelControl14.TabIndex = 15
        Me.LabelControl14.Text = "collars/second"
        '
        'seditMaximumAcceptedVelocity
        '
        Me.seditMaximumAcceptedVelocity.EditValue = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.seditMaximumAcceptedVelocity.Enabled = False
        Me.seditMaximumAcceptedVelocity.Location = New System.Drawing.Point(409, 282)
        Me.seditMaximumAcceptedVelocity.Name = "seditMaximumAcceptedVelocity"
        Me.seditMaximumAcceptedVelocity.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditMaximumAcceptedVelocity.Properties.DisplayFormat.FormatString = "n3"
        Me.seditMaximumAcceptedVelocity.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditMaximumAcceptedVelocity.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditMaximumAcceptedVelocity.Properties.MaxValue = New Decimal(New Integer() {1000, 0, 0, 65536})
        Me.seditMaximumAcceptedVelocity.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.seditMaximumAcceptedVelocity.Size = New System.Drawing.Size(70, 20)
        Me.seditMaximumAcceptedVelocity.TabIndex = 14
        '
        'LabelControl15
        '
        Me.LabelControl15.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl15.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl15.Location = New System.Drawing.Point(219, 405)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(306, 13)
        Me.LabelControl15.TabIndex = 17
        Me.LabelControl15.Text = "Maximum Allowed Variance from Average Acoustic Velocity:"
        '
        'LabelControl16
        '
        Me.LabelControl16.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl16.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl16.Location = New System.Drawing.Point(607, 405)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(84, 13)
        Me.LabelControl16.TabIndex = 19
        Me.LabelControl16.Text = "%"
        '
        'seditAverageVelocityTolerance
        '
        Me.seditAverageVelocityTolerance.EditValue = New Decimal(New Integer() {2, 0, 0, 0})
        Me.seditAverageVelocityTolerance.Enabled = False
        Me.seditAverageVelocityTolerance.Location = New System.Drawing.Point(531, 402)
        Me.seditAverageVelocityTolerance.Name = "seditAverageVelocityTolerance"
        Me.seditAverageVelocityTolerance.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditAverageVelocityTolerance.Properties.DisplayFormat.FormatString = "n2"
        Me.seditAverageVelocityTolerance.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditAverageVelocityTolerance.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditAverageVelocityTolerance.Properties.MaxValue = New Decimal(New Integer() {1000, 0, 0, 65536})
        Me.seditAverageVelocityTolerance.Size = New System.Drawing.Size(70, 20)
        Me.seditAverageVelocityTolerance.TabIndex = 18
        '
        'teditChartTooShort
        '
        Me.teditChartTooShort.EditValue = "Unhandled Text"
        Me.teditChartTooShort.Location = New System.Drawing.Point(409, 60)
        Me.teditChartTooShort.Name = "teditChartTooShort"
        Me.teditChartTooShort.Properties.MaxLength = 64
        Me.teditChartTooShort.Size = New System.Drawing.Size(192, 20)
        Me.teditChartTooShort.TabIndex = 6
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl1.Location = New System.Drawing.Point(164, 63)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(239, 13)
        Me.LabelControl1.TabIndex = 5
        Me.LabelControl1.Text = "Confidence Level Text (when chart is too short):"
        '
        'dxfrmADDCountOverallOptions
        '
        Me.AcceptButton = Me.sbtnOK
        Me.Appearance.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.sbtnCancel
        Me.ClientSize = New System.Drawing.Size(794, 552)
        Me.ControlBox = False
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.teditChartTooShort)
        Me.Controls.Add(Me.LabelControl15)
        Me.Controls.Add(Me.LabelControl16)
        Me.Controls.Add(Me.seditAverageVelocityTolerance)
        Me.Controls.Add(Me.LabelControl13)
        Me.Controls.Add(Me.LabelControl14)
        Me.Controls.Add(Me.seditMaximumAcceptedVelocity)
        Me.Controls.Add(Me.LabelControl11)
        Me.Controls.Add(Me.LabelControl12)
        Me.Controls.Add(Me.seditMinimumAcceptedVelocity)
        Me.Controls.Add(Me.sbtnSetDefaults)
        Me.Controls.Add(Me.rgFailedReadingMethod)
        Me.Controls.Add(Me.LabelControl10)
        Me.Controls.Add(Me.LabelControl6)
        Me.Controls.Add(Me.rgShortChartMethod)
        Me.Controls.Add(Me.LabelControl5)
        Me.Controls.Add(Me.LabelControl4)
        Me.Controls.Add(Me.seditMinimumChartLengthSeconds)
        Me.Controls.Add(Me.ceditEnforceAverageAcousticVelocityLimits)
        Me.Controls.Add(Me.ceditEnforceAbsoluteAcousticVelocityLimits)
        Me.Controls.Add(Me.sbtnOK)
        Me.Controls.Add(Me.sbtnCancel)
        Me.Controls.Add(Me.pic)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "dxfrmADDCountOverallOptions"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Smart-Shot Count - Overall Options"
        CType(Me.ceditEnforceAbsoluteAcousticVelocityLimits.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditEnforceAverageAcousticVelocityLimits.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seditMinimumChartLengthSeconds.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgShortChartMethod.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgFailedReadingMethod.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seditMinimumAcceptedVelocity.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seditMaximumAcceptedVelocity.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seditAverageVelocityTolerance.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.teditChartTooShort.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ceditEnforceAbsoluteAcousticVelocityLimits As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents sbtnOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sbtnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents pic As System.Windows.Forms.PictureBox
    Friend WithEvents ceditEnforceAverageAcousticVelocityLimits As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents seditMinimumChartLengthSeconds As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents rgShortChartMethod As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents rgFailedReadingMethod As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents sbtnSetDefaults As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents seditMinimumAcceptedVelocity As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents seditMaximumAcceptedVelocity As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents seditAverageVelocityTolerance As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents teditChartTooShort As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
End Class
