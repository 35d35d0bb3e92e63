<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dxfrmDetectStartOptions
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dxfrmDetectStartOptions))
        Me.sbtnGo = New DevExpress.XtraEditors.SimpleButton()
        Me.sbtnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.picFunction = New System.Windows.Forms.PictureBox()
        Me.rgDetectionMethod = New DevExpress.XtraEditors.RadioGroup()
        Me.gcLoudestNoise = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.seditIgnoreAfterBeginning = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.seditStartWindow = New DevExpress.XtraEditors.SpinEdit()
        Me.gcFixedLocation = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.seditFixedLocation = New DevExpress.XtraEditors.SpinEdit()
        Me.sbtnSetDefaults = New DevExpress.XtraEditors.SimpleButton()
        Me.ceditWorkBackwards = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.pcWorkBackwards = New DevExpress.XtraEditors.PanelControl()
        Me.pcSlopeMethod = New DevExpress.XtraEditors.PanelControl()
        Me.LabelControl27 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl31 = New DevExpress.XtraEditors.LabelControl()
        Me.seditBackwardSlopeStartPercentage = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl30 = New DevExpress.XtraEditors.LabelControl()
        Me.seditBackwardSlopeStopPercentage = New DevExpress.XtraEditors.SpinEdit()
        Me.rgBackwardSlopeType = New DevExpress.XtraEditors.RadioGroup()
        Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl22 = New DevExpress.XtraEditors.LabelControl()
        Me.seditMaxSignalTolerance = New DevExpress.XtraEditors.SpinEdit()
        Me.seditZeroLineElevationPercentage = New DevExpress.XtraEditors.SpinEdit()
        Me.ceditConfirmStartTrace = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.pcConfirmStartKickTrace = New DevExpress.XtraEditors.PanelControl()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.seditMinSignalAmplitudePercentage = New DevExpress.XtraEditors.SpinEdit()
        Me.seditStartKickTraceWindowSeconds = New DevExpress.XtraEditors.SpinEdit()
        Me.gcSmartDetectMethod = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.seditMinimumSignalPercentage = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        CType(Me.picFunction, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgDetectionMethod.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcLoudestNoise, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gcLoudestNoise.SuspendLayout()
        CType(Me.seditIgnoreAfterBeginning.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seditStartWindow.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcFixedLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gcFixedLocation.SuspendLayout()
        CType(Me.seditFixedLocation.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditWorkBackwards.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pcWorkBackwards, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pcWorkBackwards.SuspendLayout()
        CType(Me.pcSlopeMethod, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pcSlopeMethod.SuspendLayout()
        CType(Me.seditBackwardSlopeStartPercentage.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seditBackwardSlopeStopPercentage.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgBackwardSlopeType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seditMaxSignalTolerance.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seditZeroLineElevationPercentage.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditConfirmStartTrace.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pcConfirmStartKickTrace, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pcConfirmStartKickTrace.SuspendLayout()
        CType(Me.seditMinSignalAmplitudePercentage.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seditStartKickTraceWindowSeconds.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcSmartDetectMethod, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gcSmartDetectMethod.SuspendLayout()
        CType(Me.seditMinimumSignalPercentage.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'sbtnGo
        '
        Me.sbtnGo.Location = New System.Drawing.Point(700, 564)
        Me.sbtnGo.Name = "sbtnGo"
        Me.sbtnGo.Size = New System.Drawing.Size(75, 23)
        Me.sbtnGo.TabIndex = 0
        Me.sbtnGo.Text = "Go!"
        '
        'sbtnCancel
        '
        Me.sbtnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.sbtnCancel.Location = New System.Drawing.Point(619, 564)
        Me.sbtnCancel.Name = "sbtnCancel"
        Me.sbtnCancel.Size = New System.Drawing.Size(75, 23)
        Me.sbtnCancel.TabIndex = 6
        Me.sbtnCancel.Text = "Cancel"
        '
        'picFunction
        '
        Me.picFunction.Image = CType(resources.GetObject("picFunction.Image"), System.Drawing.Image)
        Me.picFunction.Location = New System.Drawing.Point(12, 12)
        Me.picFunction.Name = "picFunction"
        Me.picFunction.Size = New System.Drawing.Size(128, 128)
        Me.picFunction.TabIndex = 5
        Me.picFunction.TabStop = False
        '
        'rgDetectionMethod
        '
        Me.rgDetectionMethod.EditValue = "FIRSTPOINT"
        Me.rgDetectionMethod.Location = New System.Drawing.Point(158, 12)
        Me.rgDetectionMethod.Name = "rgDetectionMethod"
        Me.rgDetectionMethod.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.rgDetectionMethod.Properties.Appearance.Options.UseBackColor = True
        Me.rgDetectionMethod.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("LOUDESTNOISE", "Detect loudest noise near the beginning"), New DevExpress.XtraEditors.Controls.RadioGroupItem("FIXEDLOCATION", "Specify fixed location"), New DevExpress.XtraEditors.Controls.RadioGroupItem("FIRSTPOINT", "Use first point in data set (at 0.0 seconds) as the Start of Data"), New DevExpress.XtraEditors.Controls.RadioGroupItem("SMART-DETECT", "Use Smart-Detect Method")})
        Me.rgDetectionMethod.Size = New System.Drawing.Size(617, 100)
        Me.rgDetectionMethod.TabIndex = 1
        '
        'gcLoudestNoise
        '
        Me.gcLoudestNoise.Controls.Add(Me.LabelControl3)
        Me.gcLoudestNoise.Controls.Add(Me.LabelControl4)
        Me.gcLoudestNoise.Controls.Add(Me.seditIgnoreAfterBeginning)
        Me.gcLoudestNoise.Controls.Add(Me.LabelControl2)
        Me.gcLoudestNoise.Controls.Add(Me.LabelControl1)
        Me.gcLoudestNoise.Controls.Add(Me.seditStartWindow)
        Me.gcLoudestNoise.Location = New System.Drawing.Point(159, 118)
        Me.gcLoudestNoise.Name = "gcLoudestNoise"
        Me.gcLoudestNoise.Size = New System.Drawing.Size(616, 92)
        Me.gcLoudestNoise.TabIndex = 2
        Me.gcLoudestNoise.Text = "Detect Loudest Noise"
        Me.gcLoudestNoise.Visible = False
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(138, 36)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(267, 13)
        Me.LabelControl3.TabIndex = 2
        Me.LabelControl3.Text = "second(s) worth of data, at the beginning of the signal."
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(21, 36)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(32, 13)
        Me.LabelControl4.TabIndex = 0
        Me.LabelControl4.Text = "Ignore"
        '
        'seditIgnoreAfterBeginning
        '
        Me.seditIgnoreAfterBeginning.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seditIgnoreAfterBeginning.Location = New System.Drawing.Point(70, 33)
        Me.seditIgnoreAfterBeginning.Name = "seditIgnoreAfterBeginning"
        Me.seditIgnoreAfterBeginning.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditIgnoreAfterBeginning.Properties.DisplayFormat.FormatString = "0.00"
        Me.seditIgnoreAfterBeginning.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditIgnoreAfterBeginning.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditIgnoreAfterBeginning.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.seditIgnoreAfterBeginning.Properties.MaxValue = New Decimal(New Integer() {150, 0, 0, 65536})
        Me.seditIgnoreAfterBeginning.Size = New System.Drawing.Size(62, 20)
        Me.seditIgnoreAfterBeginning.TabIndex = 1
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(311, 58)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(177, 13)
        Me.LabelControl2.TabIndex = 5
        Me.LabelControl2.Text = "second(s) of the raw acoustic dignal."
        '
        'LabelControl1
        '
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl1.Location = New System.Drawing.Point(21, 58)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(203, 26)
        Me.LabelControl1.TabIndex = 3
        Me.LabelControl1.Text = "Mark the Start-of-Data at the largest signal level in the next"
        '
        'seditStartWindow
        '
        Me.seditStartWindow.EditValue = New Decimal(New Integer() {25, 0, 0, 131072})
        Me.seditStartWindow.Location = New System.Drawing.Point(230, 55)
        Me.seditStartWindow.Name = "seditStartWindow"
        Me.seditStartWindow.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditStartWindow.Properties.DisplayFormat.FormatString = "0.0000"
        Me.seditStartWindow.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditStartWindow.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditStartWindow.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.seditStartWindow.Properties.MaxValue = New Decimal(New Integer() {50, 0, 0, 65536})
        Me.seditStartWindow.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.seditStartWindow.Size = New System.Drawing.Size(62, 20)
        Me.seditStartWindow.TabIndex = 4
        '
        'gcFixedLocation
        '
        Me.gcFixedLocation.Controls.Add(Me.LabelControl9)
        Me.gcFixedLocation.Controls.Add(Me.LabelControl10)
        Me.gcFixedLocation.Controls.Add(Me.seditFixedLocation)
        Me.gcFixedLocation.Location = New System.Drawing.Point(159, 216)
        Me.gcFixedLocation.Name = "gcFixedLocation"
        Me.gcFixedLocation.Size = New System.Drawing.Size(616, 92)
        Me.gcFixedLocation.TabIndex = 3
        Me.gcFixedLocation.Text = "Specify Fixed Location"
        Me.gcFixedLocation.Visible = False
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(310, 43)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(47, 13)
        Me.LabelControl9.TabIndex = 15
        Me.LabelControl9.Text = "second(s)"
        '
        'LabelControl10
        '
        Me.LabelControl10.Location = New System.Drawing.Point(24, 43)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(126, 13)
        Me.LabelControl10.TabIndex = 14
        Me.LabelControl10.Text = "Fixed Data Start Location:"
        '
        'seditFixedLocation
        '
        Me.seditFixedLocation.EditValue = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.seditFixedLocation.Location = New System.Drawing.Point(230, 40)
        Me.seditFixedLocation.Name = "seditFixedLocation"
        Me.seditFixedLocation.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditFixedLocation.Properties.DisplayFormat.FormatString = "0.0000"
        Me.seditFixedLocation.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditFixedLocation.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditFixedLocation.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.seditFixedLocation.Properties.MaxValue = New Decimal(New Integer() {290, 0, 0, 65536})
        Me.seditFixedLocation.Size = New System.Drawing.Size(62, 20)
        Me.seditFixedLocation.TabIndex = 0
        '
        'sbtnSetDefaults
        '
        Me.sbtnSetDefaults.Location = New System.Drawing.Point(158, 564)
        Me.sbtnSetDefaults.Name = "sbtnSetDefaults"
        Me.sbtnSetDefaults.Size = New System.Drawing.Size(75, 23)
        Me.sbtnSetDefaults.TabIndex = 5
        Me.sbtnSetDefaults.Text = "Default"
        Me.sbtnSetDefaults.ToolTip = "Set all parameters to default values"
        '
        'ceditWorkBackwards
        '
        Me.ceditWorkBackwards.Location = New System.Drawing.Point(16, 210)
        Me.ceditWorkBackwards.Name = "ceditWorkBackwards"
        Me.ceditWorkBackwards.Properties.Caption = My.Resources.Resources.CollarFilterMethod_Original_Method
        Me.ceditWorkBackwards.Size = New System.Drawing.Size(26, 19)
        Me.ceditWorkBackwards.TabIndex = 6
        '
        'LabelControl5
        '
        Me.LabelControl5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl5.Location = New System.Drawing.Point(48, 212)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(548, 26)
        Me.LabelControl5.TabIndex = 7
        Me.LabelControl5.Text = "Once a suitable Start-of-Data is found, work back to the first zero-crossing and " & _
            "mark that location as the Start-of-Data."
        '
        'pcWorkBackwards
        '
        Me.pcWorkBackwards.Controls.Add(Me.pcSlopeMethod)
        Me.pcWorkBackwards.Controls.Add(Me.LabelControl21)
        Me.pcWorkBackwards.Controls.Add(Me.LabelControl22)
        Me.pcWorkBackwards.Controls.Add(Me.seditMaxSignalTolerance)
        Me.pcWorkBackwards.Controls.Add(Me.seditZeroLineElevationPercentage)
        Me.pcWorkBackwards.Enabled = False
        Me.pcWorkBackwards.Location = New System.Drawing.Point(48, 244)
        Me.pcWorkBackwards.Name = "pcWorkBackwards"
        Me.pcWorkBackwards.Size = New System.Drawing.Size(548, 177)
        Me.pcWorkBackwards.TabIndex = 8
        '
        'pcSlopeMethod
        '
        Me.pcSlopeMethod.Controls.Add(Me.LabelControl27)
        Me.pcSlopeMethod.Controls.Add(Me.LabelControl31)
        Me.pcSlopeMethod.Controls.Add(Me.seditBackwardSlopeStartPercentage)
        Me.pcSlopeMethod.Controls.Add(Me.LabelControl30)
        Me.pcSlopeMethod.Controls.Add(Me.seditBackwardSlopeStopPercentage)
        Me.pcSlopeMethod.Controls.Add(Me.rgBackwardSlopeType)
        Me.pcSlopeMethod.Location = New System.Drawing.Point(14, 46)
        Me.pcSlopeMethod.Name = "pcSlopeMethod"
        Me.pcSlopeMethod.Size = New System.Drawing.Size(519, 63)
        Me.pcSlopeMethod.TabIndex = 2
        '
        'LabelControl27
        '
        Me.LabelControl27.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl27.Location = New System.Drawing.Point(21, 5)
        Me.LabelControl27.Name = "LabelControl27"
        Me.LabelControl27.Size = New System.Drawing.Size(205, 26)
        Me.LabelControl27.TabIndex = 0
        Me.LabelControl27.Text = "Method to use for determining Slople-of-Line (for x-intercept calculation):"
        '
        'LabelControl31
        '
        Me.LabelControl31.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl31.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl31.Location = New System.Drawing.Point(379, 37)
        Me.LabelControl31.Name = "LabelControl31"
        Me.LabelControl31.Size = New System.Drawing.Size(53, 13)
        Me.LabelControl31.TabIndex = 4
        Me.LabelControl31.Text = "to"
        '
        'seditBackwardSlopeStartPercentage
        '
        Me.seditBackwardSlopeStartPercentage.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seditBackwardSlopeStartPercentage.Location = New System.Drawing.Point(311, 34)
        Me.seditBackwardSlopeStartPercentage.Name = "seditBackwardSlopeStartPercentage"
        Me.seditBackwardSlopeStartPercentage.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditBackwardSlopeStartPercentage.Properties.DisplayFormat.FormatString = "n1"
        Me.seditBackwardSlopeStartPercentage.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditBackwardSlopeStartPercentage.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditBackwardSlopeStartPercentage.Properties.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.seditBackwardSlopeStartPercentage.Size = New System.Drawing.Size(62, 20)
        Me.seditBackwardSlopeStartPercentage.TabIndex = 3
        '
        'LabelControl30
        '
        Me.LabelControl30.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl30.Location = New System.Drawing.Point(21, 37)
        Me.LabelControl30.Name = "LabelControl30"
        Me.LabelControl30.Size = New System.Drawing.Size(286, 13)
        Me.LabelControl30.TabIndex = 2
        Me.LabelControl30.Text = "Slope-Line (%'s of Max Signal above Elevated  Zero-Line):"
        '
        'seditBackwardSlopeStopPercentage
        '
        Me.seditBackwardSlopeStopPercentage.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seditBackwardSlopeStopPercentage.Location = New System.Drawing.Point(438, 34)
        Me.seditBackwardSlopeStopPercentage.Name = "seditBackwardSlopeStopPercentage"
        Me.seditBackwardSlopeStopPercentage.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditBackwardSlopeStopPercentage.Properties.DisplayFormat.FormatString = "n1"
        Me.seditBackwardSlopeStopPercentage.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditBackwardSlopeStopPercentage.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditBackwardSlopeStopPercentage.Properties.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.seditBackwardSlopeStopPercentage.Size = New System.Drawing.Size(62, 20)
        Me.seditBackwardSlopeStopPercentage.TabIndex = 5
        '
        'rgBackwardSlopeType
        '
        Me.rgBackwardSlopeType.EditValue = "BESTFIT"
        Me.rgBackwardSlopeType.Location = New System.Drawing.Point(232, 5)
        Me.rgBackwardSlopeType.Name = "rgBackwardSlopeType"
        Me.rgBackwardSlopeType.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.rgBackwardSlopeType.Properties.Appearance.Options.UseBackColor = True
        Me.rgBackwardSlopeType.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("BESTFIT", "Best-Fit"), New DevExpress.XtraEditors.Controls.RadioGroupItem("SIMPLE", "Simple (2-Points)")})
        Me.rgBackwardSlopeType.Size = New System.Drawing.Size(228, 26)
        Me.rgBackwardSlopeType.TabIndex = 1
        '
        'LabelControl21
        '
        Me.LabelControl21.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl21.Location = New System.Drawing.Point(14, 14)
        Me.LabelControl21.Name = "LabelControl21"
        Me.LabelControl21.Size = New System.Drawing.Size(451, 26)
        Me.LabelControl21.TabIndex = 0
        Me.LabelControl21.Text = "Elevate the Zero-Line to the Specified % of the maximum amplitude, in the area-of" & _
            "-interest, for the data set type that we are interested in:"
        '
        'LabelControl22
        '
        Me.LabelControl22.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl22.Location = New System.Drawing.Point(15, 115)
        Me.LabelControl22.Name = "LabelControl22"
        Me.LabelControl22.Size = New System.Drawing.Size(448, 39)
        Me.LabelControl22.TabIndex = 3
        Me.LabelControl22.Text = resources.GetString("LabelControl22.Text")
        '
        'seditMaxSignalTolerance
        '
        Me.seditMaxSignalTolerance.EditValue = New Decimal(New Integer() {20, 0, 0, 0})
        Me.seditMaxSignalTolerance.Location = New System.Drawing.Point(471, 134)
        Me.seditMaxSignalTolerance.Name = "seditMaxSignalTolerance"
        Me.seditMaxSignalTolerance.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditMaxSignalTolerance.Properties.DisplayFormat.FormatString = "n1"
        Me.seditMaxSignalTolerance.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditMaxSignalTolerance.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditMaxSignalTolerance.Properties.MaxValue = New Decimal(New Integer() {50, 0, 0, 0})
        Me.seditMaxSignalTolerance.Size = New System.Drawing.Size(62, 20)
        Me.seditMaxSignalTolerance.TabIndex = 4
        '
        'seditZeroLineElevationPercentage
        '
        Me.seditZeroLineElevationPercentage.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seditZeroLineElevationPercentage.Location = New System.Drawing.Point(471, 11)
        Me.seditZeroLineElevationPercentage.Name = "seditZeroLineElevationPercentage"
        Me.seditZeroLineElevationPercentage.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditZeroLineElevationPercentage.Properties.DisplayFormat.FormatString = "n1"
        Me.seditZeroLineElevationPercentage.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditZeroLineElevationPercentage.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditZeroLineElevationPercentage.Properties.MaxValue = New Decimal(New Integer() {25, 0, 0, 0})
        Me.seditZeroLineElevationPercentage.Size = New System.Drawing.Size(62, 20)
        Me.seditZeroLineElevationPercentage.TabIndex = 1
        '
        'ceditConfirmStartTrace
        '
        Me.ceditConfirmStartTrace.Location = New System.Drawing.Point(16, 59)
        Me.ceditConfirmStartTrace.Name = "ceditConfirmStartTrace"
        Me.ceditConfirmStartTrace.Properties.Caption = My.Resources.Resources.CollarFilterMethod_Original_Method
        Me.ceditConfirmStartTrace.Size = New System.Drawing.Size(26, 19)
        Me.ceditConfirmStartTrace.TabIndex = 3
        '
        'LabelControl6
        '
        Me.LabelControl6.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl6.Location = New System.Drawing.Point(48, 61)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(548, 26)
        Me.LabelControl6.TabIndex = 4
        Me.LabelControl6.Text = "Once a potential Start-of-Data is located, confirm the location only if it can be" & _
            " confirmed with Data in the Start-of-Data trace data."
        '
        'pcConfirmStartKickTrace
        '
        Me.pcConfirmStartKickTrace.Controls.Add(Me.LabelControl12)
        Me.pcConfirmStartKickTrace.Controls.Add(Me.LabelControl13)
        Me.pcConfirmStartKickTrace.Controls.Add(Me.seditMinSignalAmplitudePercentage)
        Me.pcConfirmStartKickTrace.Controls.Add(Me.seditStartKickTraceWindowSeconds)
        Me.pcConfirmStartKickTrace.Enabled = False
        Me.pcConfirmStartKickTrace.Location = New System.Drawing.Point(48, 92)
        Me.pcConfirmStartKickTrace.Name = "pcConfirmStartKickTrace"
        Me.pcConfirmStartKickTrace.Size = New System.Drawing.Size(548, 101)
        Me.pcConfirmStartKickTrace.TabIndex = 5
        '
        'LabelControl12
        '
        Me.LabelControl12.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl12.Location = New System.Drawing.Point(14, 14)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(451, 26)
        Me.LabelControl12.TabIndex = 0
        Me.LabelControl12.Text = "Ensure that a suitable inflection (Up/Down) is found inside the Specified number " & _
            "of seconds, around the potential Start-of-Data location:"
        '
        'LabelControl13
        '
        Me.LabelControl13.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl13.Location = New System.Drawing.Point(14, 61)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(448, 26)
        Me.LabelControl13.TabIndex = 2
        Me.LabelControl13.Text = "Within the window of interest, ensure that there's at least a single value in the" & _
            " Start-Kick Filter trace data that reaches the Specified % of the maximum value:"
        '
        'seditMinSignalAmplitudePercentage
        '
        Me.seditMinSignalAmplitudePercentage.EditValue = New Decimal(New Integer() {50, 0, 0, 0})
        Me.seditMinSignalAmplitudePercentage.Location = New System.Drawing.Point(471, 67)
        Me.seditMinSignalAmplitudePercentage.Name = "seditMinSignalAmplitudePercentage"
        Me.seditMinSignalAmplitudePercentage.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditMinSignalAmplitudePercentage.Properties.DisplayFormat.FormatString = "n1"
        Me.seditMinSignalAmplitudePercentage.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditMinSignalAmplitudePercentage.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditMinSignalAmplitudePercentage.Properties.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.seditMinSignalAmplitudePercentage.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.seditMinSignalAmplitudePercentage.Size = New System.Drawing.Size(62, 20)
        Me.seditMinSignalAmplitudePercentage.TabIndex = 3
        '
        'seditStartKickTraceWindowSeconds
        '
        Me.seditStartKickTraceWindowSeconds.EditValue = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.seditStartKickTraceWindowSeconds.Location = New System.Drawing.Point(471, 11)
        Me.seditStartKickTraceWindowSeconds.Name = "seditStartKickTraceWindowSeconds"
        Me.seditStartKickTraceWindowSeconds.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditStartKickTraceWindowSeconds.Properties.DisplayFormat.FormatString = "n2"
        Me.seditStartKickTraceWindowSeconds.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditStartKickTraceWindowSeconds.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditStartKickTraceWindowSeconds.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.seditStartKickTraceWindowSeconds.Properties.MaxValue = New Decimal(New Integer() {25, 0, 0, 0})
        Me.seditStartKickTraceWindowSeconds.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.seditStartKickTraceWindowSeconds.Size = New System.Drawing.Size(62, 20)
        Me.seditStartKickTraceWindowSeconds.TabIndex = 1
        '
        'gcSmartDetectMethod
        '
        Me.gcSmartDetectMethod.Controls.Add(Me.LabelControl7)
        Me.gcSmartDetectMethod.Controls.Add(Me.seditMinimumSignalPercentage)
        Me.gcSmartDetectMethod.Controls.Add(Me.LabelControl8)
        Me.gcSmartDetectMethod.Controls.Add(Me.LabelControl6)
        Me.gcSmartDetectMethod.Controls.Add(Me.pcConfirmStartKickTrace)
        Me.gcSmartDetectMethod.Controls.Add(Me.LabelControl5)
        Me.gcSmartDetectMethod.Controls.Add(Me.ceditConfirmStartTrace)
        Me.gcSmartDetectMethod.Controls.Add(Me.ceditWorkBackwards)
        Me.gcSmartDetectMethod.Controls.Add(Me.pcWorkBackwards)
        Me.gcSmartDetectMethod.Location = New System.Drawing.Point(248, 314)
        Me.gcSmartDetectMethod.Name = "gcSmartDetectMethod"
        Me.gcSmartDetectMethod.Size = New System.Drawing.Size(616, 440)
        Me.gcSmartDetectMethod.TabIndex = 4
        Me.gcSmartDetectMethod.Text = "Smart-Detect Method (Raw Signal)"
        Me.gcSmartDetectMethod.Visible = False
        '
        'LabelControl7
        '
        Me.LabelControl7.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl7.Location = New System.Drawing.Point(362, 27)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(234, 13)
        Me.LabelControl7.TabIndex = 2
        Me.LabelControl7.Text = "times the maximum value in the interval."
        '
        'seditMinimumSignalPercentage
        '
        Me.seditMinimumSignalPercentage.EditValue = New Decimal(New Integer() {33, 0, 0, 131072})
        Me.seditMinimumSignalPercentage.Location = New System.Drawing.Point(249, 24)
        Me.seditMinimumSignalPercentage.Name = "seditMinimumSignalPercentage"
        Me.seditMinimumSignalPercentage.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditMinimumSignalPercentage.Properties.DisplayFormat.FormatString = "0.00"
        Me.seditMinimumSignalPercentage.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditMinimumSignalPercentage.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditMinimumSignalPercentage.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.seditMinimumSignalPercentage.Properties.MaxValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.seditMinimumSignalPercentage.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.seditMinimumSignalPercentage.Size = New System.Drawing.Size(62, 20)
        Me.seditMinimumSignalPercentage.TabIndex = 1
        '
        'LabelControl8
        '
        Me.LabelControl8.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl8.Location = New System.Drawing.Point(15, 27)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(215, 13)
        Me.LabelControl8.TabIndex = 0
        Me.LabelControl8.Text = "Select the first signal Peak that reaches"
        '
        'dxfrmDetectStartOptions
        '
        Me.AcceptButton = Me.sbtnGo
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.sbtnCancel
        Me.ClientSize = New System.Drawing.Size(794, 594)
        Me.ControlBox = False
        Me.Controls.Add(Me.gcSmartDetectMethod)
        Me.Controls.Add(Me.sbtnSetDefaults)
        Me.Controls.Add(Me.gcLoudestNoise)
        Me.Controls.Add(Me.gcFixedLocation)
        Me.Controls.Add(Me.rgDetectionMethod)
        Me.Controls.Add(Me.picFunction)
        Me.Controls.Add(Me.sbtnGo)
        Me.Controls.Add(Me.sbtnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "dxfrmDetectStartOptions"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Start Detection Options"
        CType(Me.picFunction, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgDetectionMethod.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcLoudestNoise, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gcLoudestNoise.ResumeLayout(False)
        Me.gcLoudestNoise.PerformLayout()
        CType(Me.seditIgnoreAfterBeginning.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seditStartWindow.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcFixedLocation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gcFixedLocation.ResumeLayout(False)
        Me.gcFixedLocation.PerformLayout()
        CType(Me.seditFixedLocation.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditWorkBackwards.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pcWorkBackwards, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pcWorkBackwards.ResumeLayout(False)
        CType(Me.pcSlopeMethod, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pcSlopeMethod.ResumeLayout(False)
        CType(Me.seditBackwardSlopeStartPercentage.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seditBackwardSlopeStopPercentage.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgBackwardSlopeType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seditMaxSignalTolerance.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seditZeroLineElevationPercentage.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditConfirmStartTrace.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pcConfirmStartKickTrace, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pcConfirmStartKickTrace.ResumeLayout(False)
        CType(Me.seditMinSignalAmplitudePercentage.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seditStartKickTraceWindowSeconds.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcSmartDetectMethod, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gcSmartDetectMethod.ResumeLayout(False)
        CType(Me.seditMinimumSignalPercentage.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents sbtnGo As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sbtnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents picFunction As System.Windows.Forms.PictureBox
    Friend WithEvents rgDetectionMethod As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents gcLoudestNoise As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents seditStartWindow As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents gcFixedLocation As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents seditFixedLocation As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents sbtnSetDefaults As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents seditIgnoreAfterBeginning As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents ceditWorkBackwards As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents pcWorkBackwards As DevExpress.XtraEditors.PanelControl
    Friend WithEvents pcSlopeMethod As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl27 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl31 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents seditBackwardSlopeStartPercentage As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl30 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents seditBackwardSlopeStopPercentage As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents rgBackwardSlopeType As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents LabelControl21 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl22 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents seditMaxSignalTolerance As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents seditZeroLineElevationPercentage As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents ceditConfirmStartTrace As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents pcConfirmStartKickTrace As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents seditMinSignalAmplitudePercentage As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents seditStartKickTraceWindowSeconds As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents gcSmartDetectMethod As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents seditMinimumSignalPercentage As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
End Class
