<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dxfrmAVelCalc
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
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dxfrmAVelCalc))
        Me.gcAtmosphericPressure = New DevExpress.XtraEditors.GroupControl
        Me.gcSpecifyAtmosphericPressure = New DevExpress.XtraEditors.GroupControl
        Me.seditSpecifiedAtmosphericPressure = New DevExpress.XtraEditors.SpinEdit
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.rgAtmosphericPressure = New DevExpress.XtraEditors.RadioGroup
        Me.gcWellhead = New DevExpress.XtraEditors.GroupControl
        Me.sbtnS2SGP = New DevExpress.XtraEditors.SimpleButton
        Me.sbtnMEP = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.seditWellheadPressure = New DevExpress.XtraEditors.SpinEdit
        Me.seditWellheadTemperature = New DevExpress.XtraEditors.SpinEdit
        Me.gcTemperatureGradient = New DevExpress.XtraEditors.GroupControl
        Me.gcCalculateTemperatureGradient = New DevExpress.XtraEditors.GroupControl
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl
        Me.seditMPP = New DevExpress.XtraEditors.SpinEdit
        Me.seditBottomTemperature = New DevExpress.XtraEditors.SpinEdit
        Me.gcSpecifyTemperatureGradient = New DevExpress.XtraEditors.GroupControl
        Me.seditSpecifiedTemperatureGradient = New DevExpress.XtraEditors.SpinEdit
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl
        Me.rgTemperatureGradientType = New DevExpress.XtraEditors.RadioGroup
        Me.seditTempGradientImperial = New DevExpress.XtraEditors.SpinEdit
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.seditGasSpecificGravity = New DevExpress.XtraEditors.SpinEdit
        Me.gcCriticalProperties = New DevExpress.XtraEditors.GroupControl
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl22 = New DevExpress.XtraEditors.LabelControl
        Me.seditCriticalPressure = New DevExpress.XtraEditors.SpinEdit
        Me.seditCriticalTemperature = New DevExpress.XtraEditors.SpinEdit
        Me.rgCriticalProperties = New DevExpress.XtraEditors.RadioGroup
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.sbtnCancel = New DevExpress.XtraEditors.SimpleButton
        Me.sbtnCalculate = New DevExpress.XtraEditors.SimpleButton
        Me.seditReturnTime = New DevExpress.XtraEditors.SpinEdit
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl
        Me.seditAverageJointLength = New DevExpress.XtraEditors.SpinEdit
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl
        Me.picPanel = New System.Windows.Forms.PictureBox
        Me.LabelControl23 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl24 = New DevExpress.XtraEditors.LabelControl
        Me.sbtnSetDefaults = New DevExpress.XtraEditors.SimpleButton
        CType(Me.gcAtmosphericPressure, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gcAtmosphericPressure.SuspendLayout()
        CType(Me.gcSpecifyAtmosphericPressure, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gcSpecifyAtmosphericPressure.SuspendLayout()
        CType(Me.seditSpecifiedAtmosphericPressure.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgAtmosphericPressure.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcWellhead, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gcWellhead.SuspendLayout()
        CType(Me.seditWellheadPressure.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seditWellheadTemperature.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcTemperatureGradient, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gcTemperatureGradient.SuspendLayout()
        CType(Me.gcCalculateTemperatureGradient, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gcCalculateTemperatureGradient.SuspendLayout()
        CType(Me.seditMPP.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seditBottomTemperature.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcSpecifyTemperatureGradient, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gcSpecifyTemperatureGradient.SuspendLayout()
        CType(Me.seditSpecifiedTemperatureGradient.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgTemperatureGradientType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seditTempGradientImperial.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seditGasSpecificGravity.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcCriticalProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gcCriticalProperties.SuspendLayout()
        CType(Me.seditCriticalPressure.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seditCriticalTemperature.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgCriticalProperties.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seditReturnTime.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seditAverageJointLength.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gcAtmosphericPressure
        '
        Me.gcAtmosphericPressure.Controls.Add(Me.gcSpecifyAtmosphericPressure)
        Me.gcAtmosphericPressure.Controls.Add(Me.rgAtmosphericPressure)
        Me.gcAtmosphericPressure.Location = New System.Drawing.Point(163, 12)
        Me.gcAtmosphericPressure.Name = "gcAtmosphericPressure"
        Me.gcAtmosphericPressure.Size = New System.Drawing.Size(170, 173)
        Me.gcAtmosphericPressure.TabIndex = 0
        Me.gcAtmosphericPressure.Text = "Atmospheric Pressure"
        '
        'gcSpecifyAtmosphericPressure
        '
        Me.gcSpecifyAtmosphericPressure.Controls.Add(Me.seditSpecifiedAtmosphericPressure)
        Me.gcSpecifyAtmosphericPressure.Controls.Add(Me.LabelControl1)
        Me.gcSpecifyAtmosphericPressure.Enabled = False
        Me.gcSpecifyAtmosphericPressure.Location = New System.Drawing.Point(16, 121)
        Me.gcSpecifyAtmosphericPressure.Name = "gcSpecifyAtmosphericPressure"
        Me.gcSpecifyAtmosphericPressure.ShowCaption = False
        Me.gcSpecifyAtmosphericPressure.Size = New System.Drawing.Size(138, 40)
        Me.gcSpecifyAtmosphericPressure.TabIndex = 1
        '
        'seditSpecifiedAtmosphericPressure
        '
        Me.seditSpecifiedAtmosphericPressure.EditValue = New Decimal(New Integer() {101325, 0, 0, 196608})
        Me.seditSpecifiedAtmosphericPressure.Location = New System.Drawing.Point(14, 11)
        Me.seditSpecifiedAtmosphericPressure.Name = "seditSpecifiedAtmosphericPressure"
        Me.seditSpecifiedAtmosphericPressure.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditSpecifiedAtmosphericPressure.Properties.DisplayFormat.FormatString = "0.000"
        Me.seditSpecifiedAtmosphericPressure.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditSpecifiedAtmosphericPressure.Properties.MaxValue = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.seditSpecifiedAtmosphericPressure.Size = New System.Drawing.Size(83, 20)
        Me.seditSpecifiedAtmosphericPressure.TabIndex = 0
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(103, 14)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(17, 13)
        Me.LabelControl1.TabIndex = 3
        Me.LabelControl1.Text = "kPa"
        '
        'rgAtmosphericPressure
        '
        Me.rgAtmosphericPressure.EditValue = "93.0"
        Me.rgAtmosphericPressure.Location = New System.Drawing.Point(16, 32)
        Me.rgAtmosphericPressure.Name = "rgAtmosphericPressure"
        Me.rgAtmosphericPressure.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("93.0", "93.0 kPa"), New DevExpress.XtraEditors.Controls.RadioGroupItem("101.325", "101.325 kPa"), New DevExpress.XtraEditors.Controls.RadioGroupItem("Specify", "Specify")})
        Me.rgAtmosphericPressure.Size = New System.Drawing.Size(138, 83)
        Me.rgAtmosphericPressure.TabIndex = 0
        '
        'gcWellhead
        '
        Me.gcWellhead.Controls.Add(Me.sbtnS2SGP)
        Me.gcWellhead.Controls.Add(Me.sbtnMEP)
        Me.gcWellhead.Controls.Add(Me.LabelControl9)
        Me.gcWellhead.Controls.Add(Me.LabelControl8)
        Me.gcWellhead.Controls.Add(Me.LabelControl5)
        Me.gcWellhead.Controls.Add(Me.LabelControl7)
        Me.gcWellhead.Controls.Add(Me.seditWellheadPressure)
        Me.gcWellhead.Controls.Add(Me.seditWellheadTemperature)
        Me.gcWellhead.Location = New System.Drawing.Point(163, 337)
        Me.gcWellhead.Name = "gcWellhead"
        Me.gcWellhead.Size = New System.Drawing.Size(170, 141)
        Me.gcWellhead.TabIndex = 4
        Me.gcWellhead.Text = "Wellhead"
        '
        'sbtnS2SGP
        '
        Me.sbtnS2SGP.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.sbtnS2SGP.Appearance.Options.UseFont = True
        Me.sbtnS2SGP.Location = New System.Drawing.Point(100, 77)
        Me.sbtnS2SGP.Name = "sbtnS2SGP"
        Me.sbtnS2SGP.Size = New System.Drawing.Size(31, 23)
        ToolTipTitleItem1.Text = "S - S2S Gauge Pressure"
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "Click on this button to fill in the Wellhead Pressure field with the S2S gauge Pr" & _
            "essure (kPag) value, for this shot."
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.sbtnS2SGP.SuperTip = SuperToolTip1
        Me.sbtnS2SGP.TabIndex = 5
        Me.sbtnS2SGP.TabStop = False
        Me.sbtnS2SGP.Text = "S"
        '
        'sbtnMEP
        '
        Me.sbtnMEP.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.sbtnMEP.Appearance.Options.UseFont = True
        Me.sbtnMEP.Location = New System.Drawing.Point(68, 77)
        Me.sbtnMEP.Name = "sbtnMEP"
        Me.sbtnMEP.Size = New System.Drawing.Size(31, 23)
        ToolTipTitleItem2.Text = "M - Manually Entered Pressure"
        ToolTipItem2.LeftIndent = 6
        ToolTipItem2.Text = "Click on this button to fill in the Wellhead Pressure field with the value for th" & _
            "e Manually Entered Pressure, for this shot."
        SuperToolTip2.Items.Add(ToolTipTitleItem2)
        SuperToolTip2.Items.Add(ToolTipItem2)
        Me.sbtnMEP.SuperTip = SuperToolTip2
        Me.sbtnMEP.TabIndex = 4
        Me.sbtnMEP.TabStop = False
        Me.sbtnMEP.Text = "M"
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(16, 85)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(46, 13)
        Me.LabelControl9.TabIndex = 3
        Me.LabelControl9.Text = "Pressure:"
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(119, 107)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(23, 13)
        Me.LabelControl8.TabIndex = 7
        Me.LabelControl8.Text = "kPag"
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(119, 56)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(12, 13)
        Me.LabelControl5.TabIndex = 2
        Me.LabelControl5.Text = "°C"
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(16, 34)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(131, 13)
        Me.LabelControl7.TabIndex = 0
        Me.LabelControl7.Text = "Mean Annual Temperature:"
        '
        'seditWellheadPressure
        '
        Me.seditWellheadPressure.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seditWellheadPressure.Location = New System.Drawing.Point(30, 104)
        Me.seditWellheadPressure.Name = "seditWellheadPressure"
        Me.seditWellheadPressure.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditWellheadPressure.Properties.DisplayFormat.FormatString = "0.00"
        Me.seditWellheadPressure.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditWellheadPressure.Properties.MaxValue = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.seditWellheadPressure.Size = New System.Drawing.Size(83, 20)
        Me.seditWellheadPressure.TabIndex = 6
        '
        'seditWellheadTemperature
        '
        Me.seditWellheadTemperature.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seditWellheadTemperature.Location = New System.Drawing.Point(30, 53)
        Me.seditWellheadTemperature.Name = "seditWellheadTemperature"
        Me.seditWellheadTemperature.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditWellheadTemperature.Properties.DisplayFormat.FormatString = "0.0"
        Me.seditWellheadTemperature.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditWellheadTemperature.Properties.MaxValue = New Decimal(New Integer() {273, 0, 0, 0})
        Me.seditWellheadTemperature.Properties.MinValue = New Decimal(New Integer() {273, 0, 0, -2147483648})
        Me.seditWellheadTemperature.Size = New System.Drawing.Size(83, 20)
        Me.seditWellheadTemperature.TabIndex = 1
        '
        'gcTemperatureGradient
        '
        Me.gcTemperatureGradient.Controls.Add(Me.gcCalculateTemperatureGradient)
        Me.gcTemperatureGradient.Controls.Add(Me.gcSpecifyTemperatureGradient)
        Me.gcTemperatureGradient.Controls.Add(Me.LabelControl16)
        Me.gcTemperatureGradient.Controls.Add(Me.rgTemperatureGradientType)
        Me.gcTemperatureGradient.Controls.Add(Me.seditTempGradientImperial)
        Me.gcTemperatureGradient.Controls.Add(Me.LabelControl11)
        Me.gcTemperatureGradient.Location = New System.Drawing.Point(352, 12)
        Me.gcTemperatureGradient.Name = "gcTemperatureGradient"
        Me.gcTemperatureGradient.Size = New System.Drawing.Size(343, 214)
        Me.gcTemperatureGradient.TabIndex = 5
        Me.gcTemperatureGradient.Text = "Temperature Gradient"
        '
        'gcCalculateTemperatureGradient
        '
        Me.gcCalculateTemperatureGradient.Controls.Add(Me.LabelControl12)
        Me.gcCalculateTemperatureGradient.Controls.Add(Me.LabelControl13)
        Me.gcCalculateTemperatureGradient.Controls.Add(Me.LabelControl14)
        Me.gcCalculateTemperatureGradient.Controls.Add(Me.LabelControl15)
        Me.gcCalculateTemperatureGradient.Controls.Add(Me.seditMPP)
        Me.gcCalculateTemperatureGradient.Controls.Add(Me.seditBottomTemperature)
        Me.gcCalculateTemperatureGradient.Location = New System.Drawing.Point(154, 166)
        Me.gcCalculateTemperatureGradient.Name = "gcCalculateTemperatureGradient"
        Me.gcCalculateTemperatureGradient.ShowCaption = False
        Me.gcCalculateTemperatureGradient.Size = New System.Drawing.Size(311, 78)
        Me.gcCalculateTemperatureGradient.TabIndex = 1
        Me.gcCalculateTemperatureGradient.Visible = False
        '
        'LabelControl12
        '
        Me.LabelControl12.Location = New System.Drawing.Point(12, 45)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(24, 13)
        Me.LabelControl12.TabIndex = 12
        Me.LabelControl12.Text = "MPP:"
        '
        'LabelControl13
        '
        Me.LabelControl13.Location = New System.Drawing.Point(242, 45)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(24, 13)
        Me.LabelControl13.TabIndex = 10
        Me.LabelControl13.Text = "m CF"
        '
        'LabelControl14
        '
        Me.LabelControl14.Location = New System.Drawing.Point(242, 13)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(12, 13)
        Me.LabelControl14.TabIndex = 9
        Me.LabelControl14.Text = "°C"
        '
        'LabelControl15
        '
        Me.LabelControl15.Location = New System.Drawing.Point(12, 13)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(123, 13)
        Me.LabelControl15.TabIndex = 11
        Me.LabelControl15.Text = "Bottomhole Temperature:"
        '
        'seditMPP
        '
        Me.seditMPP.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seditMPP.Location = New System.Drawing.Point(153, 41)
        Me.seditMPP.Name = "seditMPP"
        Me.seditMPP.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditMPP.Properties.DisplayFormat.FormatString = "0.0"
        Me.seditMPP.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditMPP.Properties.MaxValue = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.seditMPP.Size = New System.Drawing.Size(83, 20)
        Me.seditMPP.TabIndex = 1
        '
        'seditBottomTemperature
        '
        Me.seditBottomTemperature.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seditBottomTemperature.Location = New System.Drawing.Point(153, 8)
        Me.seditBottomTemperature.Name = "seditBottomTemperature"
        Me.seditBottomTemperature.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditBottomTemperature.Properties.DisplayFormat.FormatString = "0.0"
        Me.seditBottomTemperature.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditBottomTemperature.Properties.MaxValue = New Decimal(New Integer() {273, 0, 0, 0})
        Me.seditBottomTemperature.Properties.MinValue = New Decimal(New Integer() {273, 0, 0, -2147483648})
        Me.seditBottomTemperature.Size = New System.Drawing.Size(83, 20)
        Me.seditBottomTemperature.TabIndex = 0
        '
        'gcSpecifyTemperatureGradient
        '
        Me.gcSpecifyTemperatureGradient.Controls.Add(Me.seditSpecifiedTemperatureGradient)
        Me.gcSpecifyTemperatureGradient.Controls.Add(Me.LabelControl10)
        Me.gcSpecifyTemperatureGradient.Controls.Add(Me.LabelControl6)
        Me.gcSpecifyTemperatureGradient.Location = New System.Drawing.Point(16, 95)
        Me.gcSpecifyTemperatureGradient.Name = "gcSpecifyTemperatureGradient"
        Me.gcSpecifyTemperatureGradient.ShowCaption = False
        Me.gcSpecifyTemperatureGradient.Size = New System.Drawing.Size(312, 40)
        Me.gcSpecifyTemperatureGradient.TabIndex = 1
        '
        'seditSpecifiedTemperatureGradient
        '
        Me.seditSpecifiedTemperatureGradient.EditValue = New Decimal(New Integer() {35, 0, 0, 196608})
        Me.seditSpecifiedTemperatureGradient.Location = New System.Drawing.Point(153, 9)
        Me.seditSpecifiedTemperatureGradient.Name = "seditSpecifiedTemperatureGradient"
        Me.seditSpecifiedTemperatureGradient.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditSpecifiedTemperatureGradient.Properties.DisplayFormat.FormatString = "0.0000"
        Me.seditSpecifiedTemperatureGradient.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditSpecifiedTemperatureGradient.Size = New System.Drawing.Size(83, 20)
        Me.seditSpecifiedTemperatureGradient.TabIndex = 0
        '
        'LabelControl10
        '
        Me.LabelControl10.Location = New System.Drawing.Point(242, 12)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(58, 13)
        Me.LabelControl10.TabIndex = 3
        Me.LabelControl10.Text = "°C/m or K/m"
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(8, 12)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(110, 13)
        Me.LabelControl6.TabIndex = 4
        Me.LabelControl6.Text = "Temperature Gradient:"
        '
        'LabelControl16
        '
        Me.LabelControl16.Location = New System.Drawing.Point(28, 182)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(98, 13)
        Me.LabelControl16.TabIndex = 3
        Me.LabelControl16.Text = "Calculated Gradient:"
        '
        'rgTemperatureGradientType
        '
        Me.rgTemperatureGradientType.EditValue = "Specify"
        Me.rgTemperatureGradientType.Location = New System.Drawing.Point(16, 32)
        Me.rgTemperatureGradientType.Name = "rgTemperatureGradientType"
        Me.rgTemperatureGradientType.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("Specify", "Specify"), New DevExpress.XtraEditors.Controls.RadioGroupItem("Calculate", "Calculate")})
        Me.rgTemperatureGradientType.Size = New System.Drawing.Size(312, 56)
        Me.rgTemperatureGradientType.TabIndex = 0
        '
        'seditTempGradientImperial
        '
        Me.seditTempGradientImperial.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seditTempGradientImperial.Location = New System.Drawing.Point(169, 179)
        Me.seditTempGradientImperial.Name = "seditTempGradientImperial"
        Me.seditTempGradientImperial.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditTempGradientImperial.Properties.DisplayFormat.FormatString = "0.0000"
        Me.seditTempGradientImperial.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditTempGradientImperial.Properties.ReadOnly = True
        Me.seditTempGradientImperial.Size = New System.Drawing.Size(83, 20)
        Me.seditTempGradientImperial.TabIndex = 2
        '
        'LabelControl11
        '
        Me.LabelControl11.Location = New System.Drawing.Point(258, 182)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(63, 13)
        Me.LabelControl11.TabIndex = 3
        Me.LabelControl11.Text = "°R/m or °F/m"
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(163, 198)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(99, 13)
        Me.LabelControl2.TabIndex = 1
        Me.LabelControl2.Text = "Gas Specific Gravity:"
        '
        'seditGasSpecificGravity
        '
        Me.seditGasSpecificGravity.EditValue = New Decimal(New Integer() {7, 0, 0, 65536})
        Me.seditGasSpecificGravity.Location = New System.Drawing.Point(193, 217)
        Me.seditGasSpecificGravity.Name = "seditGasSpecificGravity"
        Me.seditGasSpecificGravity.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditGasSpecificGravity.Properties.DisplayFormat.FormatString = "0.00"
        Me.seditGasSpecificGravity.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditGasSpecificGravity.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.seditGasSpecificGravity.Properties.MaxValue = New Decimal(New Integer() {2, 0, 0, 0})
        Me.seditGasSpecificGravity.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.seditGasSpecificGravity.Size = New System.Drawing.Size(83, 20)
        Me.seditGasSpecificGravity.TabIndex = 1
        '
        'gcCriticalProperties
        '
        Me.gcCriticalProperties.Controls.Add(Me.LabelControl3)
        Me.gcCriticalProperties.Controls.Add(Me.LabelControl20)
        Me.gcCriticalProperties.Controls.Add(Me.LabelControl21)
        Me.gcCriticalProperties.Controls.Add(Me.LabelControl22)
        Me.gcCriticalProperties.Controls.Add(Me.seditCriticalPressure)
        Me.gcCriticalProperties.Controls.Add(Me.seditCriticalTemperature)
        Me.gcCriticalProperties.Controls.Add(Me.rgCriticalProperties)
        Me.gcCriticalProperties.Location = New System.Drawing.Point(352, 260)
        Me.gcCriticalProperties.Name = "gcCriticalProperties"
        Me.gcCriticalProperties.Size = New System.Drawing.Size(343, 162)
        Me.gcCriticalProperties.TabIndex = 6
        Me.gcCriticalProperties.Text = "Pseudo-Critical Properties"
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(28, 125)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(81, 13)
        Me.LabelControl3.TabIndex = 12
        Me.LabelControl3.Text = "Critical Pressure:"
        '
        'LabelControl20
        '
        Me.LabelControl20.Location = New System.Drawing.Point(258, 125)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Size = New System.Drawing.Size(23, 13)
        Me.LabelControl20.TabIndex = 10
        Me.LabelControl20.Text = "kPaa"
        '
        'LabelControl21
        '
        Me.LabelControl21.Location = New System.Drawing.Point(258, 99)
        Me.LabelControl21.Name = "LabelControl21"
        Me.LabelControl21.Size = New System.Drawing.Size(6, 13)
        Me.LabelControl21.TabIndex = 9
        Me.LabelControl21.Text = "K"
        '
        'LabelControl22
        '
        Me.LabelControl22.Location = New System.Drawing.Point(28, 99)
        Me.LabelControl22.Name = "LabelControl22"
        Me.LabelControl22.Size = New System.Drawing.Size(101, 13)
        Me.LabelControl22.TabIndex = 11
        Me.LabelControl22.Text = "Critical Temperature:"
        '
        'seditCriticalPressure
        '
        Me.seditCriticalPressure.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seditCriticalPressure.Location = New System.Drawing.Point(169, 122)
        Me.seditCriticalPressure.Name = "seditCriticalPressure"
        Me.seditCriticalPressure.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditCriticalPressure.Properties.DisplayFormat.FormatString = "0.00"
        Me.seditCriticalPressure.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditCriticalPressure.Properties.ReadOnly = True
        Me.seditCriticalPressure.Size = New System.Drawing.Size(83, 20)
        Me.seditCriticalPressure.TabIndex = 2
        '
        'seditCriticalTemperature
        '
        Me.seditCriticalTemperature.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seditCriticalTemperature.Location = New System.Drawing.Point(169, 96)
        Me.seditCriticalTemperature.Name = "seditCriticalTemperature"
        Me.seditCriticalTemperature.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditCriticalTemperature.Properties.DisplayFormat.FormatString = "0.0"
        Me.seditCriticalTemperature.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditCriticalTemperature.Properties.ReadOnly = True
        Me.seditCriticalTemperature.Size = New System.Drawing.Size(83, 20)
        Me.seditCriticalTemperature.TabIndex = 1
        '
        'rgCriticalProperties
        '
        Me.rgCriticalProperties.EditValue = "Calculate"
        Me.rgCriticalProperties.Location = New System.Drawing.Point(16, 32)
        Me.rgCriticalProperties.Name = "rgCriticalProperties"
        Me.rgCriticalProperties.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("Specify", "Specify"), New DevExpress.XtraEditors.Controls.RadioGroupItem("Calculate", "Calculate (using Gas Specific Gravity)")})
        Me.rgCriticalProperties.Size = New System.Drawing.Size(222, 56)
        Me.rgCriticalProperties.TabIndex = 0
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(163, 243)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(62, 13)
        Me.LabelControl4.TabIndex = 3
        Me.LabelControl4.Text = "Return Time:"
        '
        'sbtnCancel
        '
        Me.sbtnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.sbtnCancel.Location = New System.Drawing.Point(539, 455)
        Me.sbtnCancel.Name = "sbtnCancel"
        Me.sbtnCancel.Size = New System.Drawing.Size(75, 23)
        Me.sbtnCancel.TabIndex = 8
        Me.sbtnCancel.Text = "Cancel"
        '
        'sbtnCalculate
        '
        Me.sbtnCalculate.Location = New System.Drawing.Point(620, 455)
        Me.sbtnCalculate.Name = "sbtnCalculate"
        Me.sbtnCalculate.Size = New System.Drawing.Size(75, 23)
        Me.sbtnCalculate.TabIndex = 9
        Me.sbtnCalculate.TabStop = False
        Me.sbtnCalculate.Text = "Calculate"
        '
        'seditReturnTime
        '
        Me.seditReturnTime.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seditReturnTime.Location = New System.Drawing.Point(193, 262)
        Me.seditReturnTime.Name = "seditReturnTime"
        Me.seditReturnTime.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditReturnTime.Properties.DisplayFormat.FormatString = "0.0000"
        Me.seditReturnTime.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditReturnTime.Properties.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.seditReturnTime.Properties.ReadOnly = True
        Me.seditReturnTime.Size = New System.Drawing.Size(83, 20)
        Me.seditReturnTime.TabIndex = 2
        '
        'LabelControl17
        '
        Me.LabelControl17.Location = New System.Drawing.Point(163, 292)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(107, 13)
        Me.LabelControl17.TabIndex = 3
        Me.LabelControl17.Text = "Average Joint Length:"
        '
        'seditAverageJointLength
        '
        Me.seditAverageJointLength.EditValue = New Decimal(New Integer() {95, 0, 0, 65536})
        Me.seditAverageJointLength.Location = New System.Drawing.Point(193, 311)
        Me.seditAverageJointLength.Name = "seditAverageJointLength"
        Me.seditAverageJointLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditAverageJointLength.Properties.DisplayFormat.FormatString = "0.000"
        Me.seditAverageJointLength.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditAverageJointLength.Properties.MaxValue = New Decimal(New Integer() {25, 0, 0, 0})
        Me.seditAverageJointLength.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.seditAverageJointLength.Size = New System.Drawing.Size(83, 20)
        Me.seditAverageJointLength.TabIndex = 3
        '
        'LabelControl18
        '
        Me.LabelControl18.Location = New System.Drawing.Point(282, 314)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(8, 13)
        Me.LabelControl18.TabIndex = 10
        Me.LabelControl18.Text = "m"
        '
        'LabelControl19
        '
        Me.LabelControl19.Location = New System.Drawing.Point(282, 265)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(39, 13)
        Me.LabelControl19.TabIndex = 10
        Me.LabelControl19.Text = "seconds"
        '
        'picPanel
        '
        Me.picPanel.Image = CType(resources.GetObject("picPanel.Image"), System.Drawing.Image)
        Me.picPanel.Location = New System.Drawing.Point(12, 12)
        Me.picPanel.Name = "picPanel"
        Me.picPanel.Size = New System.Drawing.Size(128, 128)
        Me.picPanel.TabIndex = 14
        Me.picPanel.TabStop = False
        '
        'LabelControl23
        '
        Me.LabelControl23.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl23.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl23.Location = New System.Drawing.Point(12, 160)
        Me.LabelControl23.Name = "LabelControl23"
        Me.LabelControl23.Size = New System.Drawing.Size(128, 96)
        Me.LabelControl23.TabIndex = 15
        Me.LabelControl23.Text = "This calculation employs the " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Cullender " & _
            "and Smith" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Equation of" & _
            " State."
        '
        'LabelControl24
        '
        Me.LabelControl24.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl24.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl24.Location = New System.Drawing.Point(12, 290)
        Me.LabelControl24.Name = "LabelControl24"
        Me.LabelControl24.Size = New System.Drawing.Size(128, 80)
        Me.LabelControl24.TabIndex = 15
        Me.LabelControl24.Text = "This calculation is best applied to low-pressure gas wells that are not too deep." & _
            ""
        '
        'sbtnSetDefaults
        '
        Me.sbtnSetDefaults.Location = New System.Drawing.Point(352, 455)
        Me.sbtnSetDefaults.Name = "sbtnSetDefaults"
        Me.sbtnSetDefaults.Size = New System.Drawing.Size(75, 23)
        Me.sbtnSetDefaults.TabIndex = 7
        Me.sbtnSetDefaults.Text = "Default"
        Me.sbtnSetDefaults.ToolTip = "Set all parameters to default values"
        '
        'dxfrmAVelCalc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.sbtnCancel
        Me.ClientSize = New System.Drawing.Size(711, 491)
        Me.ControlBox = False
        Me.Controls.Add(Me.sbtnSetDefaults)
        Me.Controls.Add(Me.LabelControl24)
        Me.Controls.Add(Me.LabelControl23)
        Me.Controls.Add(Me.picPanel)
        Me.Controls.Add(Me.gcTemperatureGradient)
        Me.Controls.Add(Me.sbtnCancel)
        Me.Controls.Add(Me.LabelControl19)
        Me.Controls.Add(Me.LabelControl18)
        Me.Controls.Add(Me.sbtnCalculate)
        Me.Controls.Add(Me.gcCriticalProperties)
        Me.Controls.Add(Me.seditAverageJointLength)
        Me.Controls.Add(Me.seditReturnTime)
        Me.Controls.Add(Me.LabelControl17)
        Me.Controls.Add(Me.LabelControl4)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.seditGasSpecificGravity)
        Me.Controls.Add(Me.gcWellhead)
        Me.Controls.Add(Me.gcAtmosphericPressure)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "dxfrmAVelCalc"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Acoustic Velocity Count Calculation"
        CType(Me.gcAtmosphericPressure, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gcAtmosphericPressure.ResumeLayout(False)
        CType(Me.gcSpecifyAtmosphericPressure, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gcSpecifyAtmosphericPressure.ResumeLayout(False)
        Me.gcSpecifyAtmosphericPressure.PerformLayout()
        CType(Me.seditSpecifiedAtmosphericPressure.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgAtmosphericPressure.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcWellhead, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gcWellhead.ResumeLayout(False)
        Me.gcWellhead.PerformLayout()
        CType(Me.seditWellheadPressure.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seditWellheadTemperature.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcTemperatureGradient, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gcTemperatureGradient.ResumeLayout(False)
        Me.gcTemperatureGradient.PerformLayout()
        CType(Me.gcCalculateTemperatureGradient, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gcCalculateTemperatureGradient.ResumeLayout(False)
        Me.gcCalculateTemperatureGradient.PerformLayout()
        CType(Me.seditMPP.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seditBottomTemperature.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcSpecifyTemperatureGradient, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gcSpecifyTemperatureGradient.ResumeLayout(False)
        Me.gcSpecifyTemperatureGradient.PerformLayout()
        CType(Me.seditSpecifiedTemperatureGradient.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgTemperatureGradientType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seditTempGradientImperial.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seditGasSpecificGravity.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcCriticalProperties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gcCriticalProperties.ResumeLayout(False)
        Me.gcCriticalProperties.PerformLayout()
        CType(Me.seditCriticalPressure.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seditCriticalTemperature.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgCriticalProperties.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seditReturnTime.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seditAverageJointLength.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gcAtmosphericPressure As DevExpress.XtraEditors.GroupControl
    Friend WithEvents rgAtmosphericPressure As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents seditSpecifiedAtmosphericPressure As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents gcWellhead As DevExpress.XtraEditors.GroupControl
    Friend WithEvents gcTemperatureGradient As DevExpress.XtraEditors.GroupControl
    Friend WithEvents rgTemperatureGradientType As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents seditGasSpecificGravity As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents gcCriticalProperties As DevExpress.XtraEditors.GroupControl
    Friend WithEvents rgCriticalProperties As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents sbtnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sbtnCalculate As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents gcSpecifyAtmosphericPressure As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents gcCalculateTemperatureGradient As DevExpress.XtraEditors.GroupControl
    Friend WithEvents seditTempGradientImperial As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents gcSpecifyTemperatureGradient As DevExpress.XtraEditors.GroupControl
    Friend WithEvents seditSpecifiedTemperatureGradient As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents seditWellheadPressure As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents seditWellheadTemperature As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents seditReturnTime As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents seditMPP As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents seditBottomTemperature As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl17 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents seditAverageJointLength As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl18 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl19 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl20 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl21 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl22 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents seditCriticalPressure As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents seditCriticalTemperature As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents picPanel As System.Windows.Forms.PictureBox
    Friend WithEvents LabelControl23 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl24 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents sbtnMEP As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sbtnS2SGP As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sbtnSetDefaults As DevExpress.XtraEditors.SimpleButton
End Class
