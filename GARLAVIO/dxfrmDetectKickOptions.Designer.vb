<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dxfrmDetectKickOptions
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dxfrmDetectKickOptions))
        Me.sbtnGo = New DevExpress.XtraEditors.SimpleButton()
        Me.sbtnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.picFunction = New System.Windows.Forms.PictureBox()
        Me.rgDetectionMethod = New DevExpress.XtraEditors.RadioGroup()
        Me.gcViaSKFilter = New DevExpress.XtraEditors.GroupControl()
        Me.pcZeroBackSK = New DevExpress.XtraEditors.PanelControl()
        Me.pcSlopeMethodSK = New DevExpress.XtraEditors.PanelControl()
        Me.LabelControl27 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl31 = New DevExpress.XtraEditors.LabelControl()
        Me.seditBackwardSlopeStartPercentageSK = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl30 = New DevExpress.XtraEditors.LabelControl()
        Me.seditBackwardSlopeStopPercentageSK = New DevExpress.XtraEditors.SpinEdit()
        Me.rgBackwardSlopeTypeSK = New DevExpress.XtraEditors.RadioGroup()
        Me.rgZeroCrossingTypeSK = New DevExpress.XtraEditors.RadioGroup()
        Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl22 = New DevExpress.XtraEditors.LabelControl()
        Me.seditMaxSignalToleranceSK = New DevExpress.XtraEditors.SpinEdit()
        Me.seditZeroLineElevationPercentage = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl28 = New DevExpress.XtraEditors.LabelControl()
        Me.seditLookAheadSK = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl29 = New DevExpress.XtraEditors.LabelControl()
        Me.pcCheckForRepeats = New DevExpress.XtraEditors.PanelControl()
        Me.LabelControl25 = New DevExpress.XtraEditors.LabelControl()
        Me.seditRepeatSensitivitySK = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl26 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl23 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl24 = New DevExpress.XtraEditors.LabelControl()
        Me.seditRepeatSearchRadiusSecondsSK = New DevExpress.XtraEditors.SpinEdit()
        Me.ceditCheckForRepeats = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl()
        Me.seditBoundaryAfterStartSK = New DevExpress.XtraEditors.SpinEdit()
        Me.chkeditWorkBackwardsSK = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.seditPercentOfMaxSK = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.seditIgnoreAfterStartSK = New DevExpress.XtraEditors.SpinEdit()
        Me.gcViaAutogained = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl()
        Me.seditBoundaryAfterStartAG = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl()
        Me.seditSignificantPeakPercentAG = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
        Me.chkditWorkBackwardsAG = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.seditLookAheadAG = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.seditMultipleAG = New DevExpress.XtraEditors.SpinEdit()
        Me.rgZeroCrossingTypeAG = New DevExpress.XtraEditors.RadioGroup()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.seditPercentofMaxAG = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.seditIgnoreAfterStartAG = New DevExpress.XtraEditors.SpinEdit()
        Me.sbtnSetDefaults = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.picFunction, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgDetectionMethod.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcViaSKFilter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gcViaSKFilter.SuspendLayout()
        CType(Me.pcZeroBackSK, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pcZeroBackSK.SuspendLayout()
        CType(Me.pcSlopeMethodSK, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pcSlopeMethodSK.SuspendLayout()
        CType(Me.seditBackwardSlopeStartPercentageSK.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seditBackwardSlopeStopPercentageSK.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgBackwardSlopeTypeSK.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgZeroCrossingTypeSK.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seditMaxSignalToleranceSK.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seditZeroLineElevationPercentage.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seditLookAheadSK.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pcCheckForRepeats, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pcCheckForRepeats.SuspendLayout()
        CType(Me.seditRepeatSensitivitySK.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seditRepeatSearchRadiusSecondsSK.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditCheckForRepeats.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seditBoundaryAfterStartSK.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkeditWorkBackwardsSK.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seditPercentOfMaxSK.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seditIgnoreAfterStartSK.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcViaAutogained, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gcViaAutogained.SuspendLayout()
        CType(Me.seditBoundaryAfterStartAG.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seditSignificantPeakPercentAG.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkditWorkBackwardsAG.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seditLookAheadAG.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seditMultipleAG.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgZeroCrossingTypeAG.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seditPercentofMaxAG.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seditIgnoreAfterStartAG.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'sbtnGo
        '
        Me.sbtnGo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sbtnGo.Location = New System.Drawing.Point(704, 522)
        Me.sbtnGo.Name = "sbtnGo"
        Me.sbtnGo.Size = New System.Drawing.Size(75, 23)
        Me.sbtnGo.TabIndex = 0
        Me.sbtnGo.Text = "Go!"
        '
        'sbtnCancel
        '
        Me.sbtnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sbtnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.sbtnCancel.Location = New System.Drawing.Point(623, 522)
        Me.sbtnCancel.Name = "sbtnCancel"
        Me.sbtnCancel.Size = New System.Drawing.Size(75, 23)
        Me.sbtnCancel.TabIndex = 5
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
        Me.rgDetectionMethod.EditValue = "SKFILTER"
        Me.rgDetectionMethod.Location = New System.Drawing.Point(159, 12)
        Me.rgDetectionMethod.Name = "rgDetectionMethod"
        Me.rgDetectionMethod.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.rgDetectionMethod.Properties.Appearance.Options.UseBackColor = True
        Me.rgDetectionMethod.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("AUTOGAINED", "Determine Fluid Kick using the Auto-Gained data."), New DevExpress.XtraEditors.Controls.RadioGroupItem("SKFILTER", "Use Start-Kick Trace data for Fluid Kick determination.")})
        Me.rgDetectionMethod.Size = New System.Drawing.Size(620, 26)
        Me.rgDetectionMethod.TabIndex = 1
        '
        'gcViaSKFilter
        '
        Me.gcViaSKFilter.Controls.Add(Me.pcZeroBackSK)
        Me.gcViaSKFilter.Controls.Add(Me.LabelControl28)
        Me.gcViaSKFilter.Controls.Add(Me.seditLookAheadSK)
        Me.gcViaSKFilter.Controls.Add(Me.LabelControl29)
        Me.gcViaSKFilter.Controls.Add(Me.pcCheckForRepeats)
        Me.gcViaSKFilter.Controls.Add(Me.ceditCheckForRepeats)
        Me.gcViaSKFilter.Controls.Add(Me.LabelControl17)
        Me.gcViaSKFilter.Controls.Add(Me.LabelControl18)
        Me.gcViaSKFilter.Controls.Add(Me.seditBoundaryAfterStartSK)
        Me.gcViaSKFilter.Controls.Add(Me.chkeditWorkBackwardsSK)
        Me.gcViaSKFilter.Controls.Add(Me.LabelControl5)
        Me.gcViaSKFilter.Controls.Add(Me.LabelControl4)
        Me.gcViaSKFilter.Controls.Add(Me.seditPercentOfMaxSK)
        Me.gcViaSKFilter.Controls.Add(Me.LabelControl3)
        Me.gcViaSKFilter.Controls.Add(Me.LabelControl2)
        Me.gcViaSKFilter.Controls.Add(Me.LabelControl1)
        Me.gcViaSKFilter.Controls.Add(Me.seditIgnoreAfterStartSK)
        Me.gcViaSKFilter.Location = New System.Drawing.Point(159, 44)
        Me.gcViaSKFilter.Name = "gcViaSKFilter"
        Me.gcViaSKFilter.Size = New System.Drawing.Size(620, 472)
        Me.gcViaSKFilter.TabIndex = 0
        Me.gcViaSKFilter.Text = "Use Start-Kick Trace Data"
        '
        'pcZeroBackSK
        '
        Me.pcZeroBackSK.Controls.Add(Me.pcSlopeMethodSK)
        Me.pcZeroBackSK.Controls.Add(Me.rgZeroCrossingTypeSK)
        Me.pcZeroBackSK.Controls.Add(Me.LabelControl21)
        Me.pcZeroBackSK.Controls.Add(Me.LabelControl22)
        Me.pcZeroBackSK.Controls.Add(Me.seditMaxSignalToleranceSK)
        Me.pcZeroBackSK.Controls.Add(Me.seditZeroLineElevationPercentage)
        Me.pcZeroBackSK.Location = New System.Drawing.Point(51, 277)
        Me.pcZeroBackSK.Name = "pcZeroBackSK"
        Me.pcZeroBackSK.Size = New System.Drawing.Size(548, 186)
        Me.pcZeroBackSK.TabIndex = 16
        '
        'pcSlopeMethodSK
        '
        Me.pcSlopeMethodSK.Controls.Add(Me.LabelControl27)
        Me.pcSlopeMethodSK.Controls.Add(Me.LabelControl31)
        Me.pcSlopeMethodSK.Controls.Add(Me.seditBackwardSlopeStartPercentageSK)
        Me.pcSlopeMethodSK.Controls.Add(Me.LabelControl30)
        Me.pcSlopeMethodSK.Controls.Add(Me.seditBackwardSlopeStopPercentageSK)
        Me.pcSlopeMethodSK.Controls.Add(Me.rgBackwardSlopeTypeSK)
        Me.pcSlopeMethodSK.Location = New System.Drawing.Point(14, 73)
        Me.pcSlopeMethodSK.Name = "pcSlopeMethodSK"
        Me.pcSlopeMethodSK.Size = New System.Drawing.Size(519, 63)
        Me.pcSlopeMethodSK.TabIndex = 3
        '
        'LabelControl27
        '
        Me.LabelControl27.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl27.Location = New System.Drawing.Point(21, 5)
        Me.LabelControl27.Name = "LabelControl27"
        Me.LabelControl27.Size = New System.Drawing.Size(245, 26)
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
        'seditBackwardSlopeStartPercentageSK
        '
        Me.seditBackwardSlopeStartPercentageSK.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seditBackwardSlopeStartPercentageSK.Location = New System.Drawing.Point(311, 34)
        Me.seditBackwardSlopeStartPercentageSK.Name = "seditBackwardSlopeStartPercentageSK"
        Me.seditBackwardSlopeStartPercentageSK.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditBackwardSlopeStartPercentageSK.Properties.DisplayFormat.FormatString = "n1"
        Me.seditBackwardSlopeStartPercentageSK.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditBackwardSlopeStartPercentageSK.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditBackwardSlopeStartPercentageSK.Properties.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.seditBackwardSlopeStartPercentageSK.Size = New System.Drawing.Size(62, 20)
        Me.seditBackwardSlopeStartPercentageSK.TabIndex = 3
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
        'seditBackwardSlopeStopPercentageSK
        '
        Me.seditBackwardSlopeStopPercentageSK.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seditBackwardSlopeStopPercentageSK.Location = New System.Drawing.Point(438, 34)
        Me.seditBackwardSlopeStopPercentageSK.Name = "seditBackwardSlopeStopPercentageSK"
        Me.seditBackwardSlopeStopPercentageSK.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditBackwardSlopeStopPercentageSK.Properties.DisplayFormat.FormatString = "n1"
        Me.seditBackwardSlopeStopPercentageSK.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditBackwardSlopeStopPercentageSK.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditBackwardSlopeStopPercentageSK.Properties.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.seditBackwardSlopeStopPercentageSK.Size = New System.Drawing.Size(62, 20)
        Me.seditBackwardSlopeStopPercentageSK.TabIndex = 5
        '
        'rgBackwardSlopeTypeSK
        '
        Me.rgBackwardSlopeTypeSK.EditValue = "BESTFIT"
        Me.rgBackwardSlopeTypeSK.Location = New System.Drawing.Point(272, 5)
        Me.rgBackwardSlopeTypeSK.Name = "rgBackwardSlopeTypeSK"
        Me.rgBackwardSlopeTypeSK.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.rgBackwardSlopeTypeSK.Properties.Appearance.Options.UseBackColor = True
        Me.rgBackwardSlopeTypeSK.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("BESTFIT", "Best-Fit"), New DevExpress.XtraEditors.Controls.RadioGroupItem("SIMPLE", "Simple (2-Points)")})
        Me.rgBackwardSlopeTypeSK.Size = New System.Drawing.Size(228, 26)
        Me.rgBackwardSlopeTypeSK.TabIndex = 1
        '
        'rgZeroCrossingTypeSK
        '
        Me.rgZeroCrossingTypeSK.EditValue = "SKFILTER"
        Me.rgZeroCrossingTypeSK.Location = New System.Drawing.Point(14, 9)
        Me.rgZeroCrossingTypeSK.Name = "rgZeroCrossingTypeSK"
        Me.rgZeroCrossingTypeSK.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.rgZeroCrossingTypeSK.Properties.Appearance.Options.UseBackColor = True
        Me.rgZeroCrossingTypeSK.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("RAWSIGNAL", "Raw Acoustic Data Signal"), New DevExpress.XtraEditors.Controls.RadioGroupItem("SKFILTER", "Start-Kick Trace Data"), New DevExpress.XtraEditors.Controls.RadioGroupItem("AUTOGAINED", "Auto-Gained Data")})
        Me.rgZeroCrossingTypeSK.Size = New System.Drawing.Size(519, 26)
        Me.rgZeroCrossingTypeSK.TabIndex = 0
        '
        'LabelControl21
        '
        Me.LabelControl21.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl21.Location = New System.Drawing.Point(14, 41)
        Me.LabelControl21.Name = "LabelControl21"
        Me.LabelControl21.Size = New System.Drawing.Size(448, 26)
        Me.LabelControl21.TabIndex = 1
        Me.LabelControl21.Text = "Elevate the Zero-Line to the Specified % of the maximum amplitude, in the area-of" & _
            "-interest, for the data set type that we are interested in:"
        '
        'LabelControl22
        '
        Me.LabelControl22.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl22.Location = New System.Drawing.Point(14, 142)
        Me.LabelControl22.Name = "LabelControl22"
        Me.LabelControl22.Size = New System.Drawing.Size(448, 39)
        Me.LabelControl22.TabIndex = 4
        Me.LabelControl22.Text = "Within the area-of-interest, where the Kick appears to occur, select the left-mos" & _
            "t point that occurs within the Specified % of the maximum amplitude in the area," & _
            " and zero-back from that point:"
        '
        'seditMaxSignalToleranceSK
        '
        Me.seditMaxSignalToleranceSK.EditValue = New Decimal(New Integer() {20, 0, 0, 0})
        Me.seditMaxSignalToleranceSK.Location = New System.Drawing.Point(471, 158)
        Me.seditMaxSignalToleranceSK.Name = "seditMaxSignalToleranceSK"
        Me.seditMaxSignalToleranceSK.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditMaxSignalToleranceSK.Properties.DisplayFormat.FormatString = "n1"
        Me.seditMaxSignalToleranceSK.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditMaxSignalToleranceSK.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditMaxSignalToleranceSK.Properties.MaxValue = New Decimal(New Integer() {50, 0, 0, 0})
        Me.seditMaxSignalToleranceSK.Size = New System.Drawing.Size(62, 20)
        Me.seditMaxSignalToleranceSK.TabIndex = 5
        '
        'seditZeroLineElevationPercentage
        '
        Me.seditZeroLineElevationPercentage.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seditZeroLineElevationPercentage.Location = New System.Drawing.Point(471, 41)
        Me.seditZeroLineElevationPercentage.Name = "seditZeroLineElevationPercentage"
        Me.seditZeroLineElevationPercentage.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditZeroLineElevationPercentage.Properties.DisplayFormat.FormatString = "n1"
        Me.seditZeroLineElevationPercentage.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditZeroLineElevationPercentage.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditZeroLineElevationPercentage.Properties.MaxValue = New Decimal(New Integer() {25, 0, 0, 0})
        Me.seditZeroLineElevationPercentage.Size = New System.Drawing.Size(62, 20)
        Me.seditZeroLineElevationPercentage.TabIndex = 2
        '
        'LabelControl28
        '
        Me.LabelControl28.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl28.Location = New System.Drawing.Point(365, 114)
        Me.LabelControl28.Name = "LabelControl28"
        Me.LabelControl28.Size = New System.Drawing.Size(234, 26)
        Me.LabelControl28.TabIndex = 11
        Me.LabelControl28.Text = "second(s) and choose the first Peak, that is greater in value than the current Pe" & _
            "ak."
        '
        'seditLookAheadSK
        '
        Me.seditLookAheadSK.EditValue = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.seditLookAheadSK.Location = New System.Drawing.Point(306, 111)
        Me.seditLookAheadSK.Name = "seditLookAheadSK"
        Me.seditLookAheadSK.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditLookAheadSK.Properties.DisplayFormat.FormatString = "0.00"
        Me.seditLookAheadSK.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditLookAheadSK.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditLookAheadSK.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.seditLookAheadSK.Properties.MaxValue = New Decimal(New Integer() {2, 0, 0, 0})
        Me.seditLookAheadSK.Size = New System.Drawing.Size(53, 20)
        Me.seditLookAheadSK.TabIndex = 10
        '
        'LabelControl29
        '
        Me.LabelControl29.Location = New System.Drawing.Point(21, 114)
        Me.LabelControl29.Name = "LabelControl29"
        Me.LabelControl29.Size = New System.Drawing.Size(283, 13)
        Me.LabelControl29.TabIndex = 9
        Me.LabelControl29.Text = "Once a potential Fluid Kick is found, look ahead for another"
        '
        'pcCheckForRepeats
        '
        Me.pcCheckForRepeats.Controls.Add(Me.LabelControl25)
        Me.pcCheckForRepeats.Controls.Add(Me.seditRepeatSensitivitySK)
        Me.pcCheckForRepeats.Controls.Add(Me.LabelControl26)
        Me.pcCheckForRepeats.Controls.Add(Me.LabelControl23)
        Me.pcCheckForRepeats.Controls.Add(Me.LabelControl24)
        Me.pcCheckForRepeats.Controls.Add(Me.seditRepeatSearchRadiusSecondsSK)
        Me.pcCheckForRepeats.Location = New System.Drawing.Point(51, 171)
        Me.pcCheckForRepeats.Name = "pcCheckForRepeats"
        Me.pcCheckForRepeats.Size = New System.Drawing.Size(548, 68)
        Me.pcCheckForRepeats.TabIndex = 13
        '
        'LabelControl25
        '
        Me.LabelControl25.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl25.Location = New System.Drawing.Point(259, 34)
        Me.LabelControl25.Name = "LabelControl25"
        Me.LabelControl25.Size = New System.Drawing.Size(284, 26)
        Me.LabelControl25.TabIndex = 5
        Me.LabelControl25.Text = "times the maximum value in the interval.  This should be a reduced sensitivity."
        '
        'seditRepeatSensitivitySK
        '
        Me.seditRepeatSensitivitySK.EditValue = New Decimal(New Integer() {2, 0, 0, 65536})
        Me.seditRepeatSensitivitySK.Location = New System.Drawing.Point(183, 32)
        Me.seditRepeatSensitivitySK.Name = "seditRepeatSensitivitySK"
        Me.seditRepeatSensitivitySK.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditRepeatSensitivitySK.Properties.DisplayFormat.FormatString = "0.00"
        Me.seditRepeatSensitivitySK.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditRepeatSensitivitySK.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditRepeatSensitivitySK.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.seditRepeatSensitivitySK.Properties.MaxValue = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.seditRepeatSensitivitySK.Properties.MinValue = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.seditRepeatSensitivitySK.Size = New System.Drawing.Size(62, 20)
        Me.seditRepeatSensitivitySK.TabIndex = 4
        '
        'LabelControl26
        '
        Me.LabelControl26.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl26.Location = New System.Drawing.Point(10, 34)
        Me.LabelControl26.Name = "LabelControl26"
        Me.LabelControl26.Size = New System.Drawing.Size(165, 26)
        Me.LabelControl26.TabIndex = 3
        Me.LabelControl26.Text = "Select the first signal Peak that reaches"
        '
        'LabelControl23
        '
        Me.LabelControl23.Location = New System.Drawing.Point(183, 11)
        Me.LabelControl23.Name = "LabelControl23"
        Me.LabelControl23.Size = New System.Drawing.Size(279, 13)
        Me.LabelControl23.TabIndex = 2
        Me.LabelControl23.Text = "second(s) worth of data, around the folded-back location."
        '
        'LabelControl24
        '
        Me.LabelControl24.Location = New System.Drawing.Point(35, 11)
        Me.LabelControl24.Name = "LabelControl24"
        Me.LabelControl24.Size = New System.Drawing.Size(50, 13)
        Me.LabelControl24.TabIndex = 0
        Me.LabelControl24.Text = "Search for"
        '
        'seditRepeatSearchRadiusSecondsSK
        '
        Me.seditRepeatSearchRadiusSecondsSK.EditValue = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.seditRepeatSearchRadiusSecondsSK.Location = New System.Drawing.Point(113, 8)
        Me.seditRepeatSearchRadiusSecondsSK.Name = "seditRepeatSearchRadiusSecondsSK"
        Me.seditRepeatSearchRadiusSecondsSK.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditRepeatSearchRadiusSecondsSK.Properties.DisplayFormat.FormatString = "0.00"
        Me.seditRepeatSearchRadiusSecondsSK.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditRepeatSearchRadiusSecondsSK.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditRepeatSearchRadiusSecondsSK.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.seditRepeatSearchRadiusSecondsSK.Properties.MaxValue = New Decimal(New Integer() {2, 0, 0, 65536})
        Me.seditRepeatSearchRadiusSecondsSK.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.seditRepeatSearchRadiusSecondsSK.Size = New System.Drawing.Size(62, 20)
        Me.seditRepeatSearchRadiusSecondsSK.TabIndex = 1
        '
        'ceditCheckForRepeats
        '
        Me.ceditCheckForRepeats.EditValue = True
        Me.ceditCheckForRepeats.Location = New System.Drawing.Point(19, 146)
        Me.ceditCheckForRepeats.Name = "ceditCheckForRepeats"
        Me.ceditCheckForRepeats.Properties.Caption = "If a suitable Fluid Kick is located then check to make sure that it is not a REPEA" & _
            "T."
        Me.ceditCheckForRepeats.Size = New System.Drawing.Size(504, 19)
        Me.ceditCheckForRepeats.TabIndex = 12
        '
        'LabelControl17
        '
        Me.LabelControl17.Location = New System.Drawing.Point(207, 55)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(165, 13)
        Me.LabelControl17.TabIndex = 5
        Me.LabelControl17.Text = "second(s) after the Start-of-Data."
        '
        'LabelControl18
        '
        Me.LabelControl18.Location = New System.Drawing.Point(21, 55)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(86, 13)
        Me.LabelControl18.TabIndex = 3
        Me.LabelControl18.Text = "Don't look beyond"
        '
        'seditBoundaryAfterStartSK
        '
        Me.seditBoundaryAfterStartSK.EditValue = New Decimal(New Integer() {30, 0, 0, 0})
        Me.seditBoundaryAfterStartSK.Location = New System.Drawing.Point(126, 52)
        Me.seditBoundaryAfterStartSK.Name = "seditBoundaryAfterStartSK"
        Me.seditBoundaryAfterStartSK.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditBoundaryAfterStartSK.Properties.DisplayFormat.FormatString = "0.00"
        Me.seditBoundaryAfterStartSK.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditBoundaryAfterStartSK.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditBoundaryAfterStartSK.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.seditBoundaryAfterStartSK.Properties.MaxValue = New Decimal(New Integer() {320, 0, 0, 65536})
        Me.seditBoundaryAfterStartSK.Size = New System.Drawing.Size(62, 20)
        Me.seditBoundaryAfterStartSK.TabIndex = 4
        '
        'chkeditWorkBackwardsSK
        '
        Me.chkeditWorkBackwardsSK.EditValue = True
        Me.chkeditWorkBackwardsSK.Location = New System.Drawing.Point(19, 247)
        Me.chkeditWorkBackwardsSK.Name = "chkeditWorkBackwardsSK"
        Me.chkeditWorkBackwardsSK.Properties.Caption = ""
        Me.chkeditWorkBackwardsSK.Size = New System.Drawing.Size(26, 19)
        Me.chkeditWorkBackwardsSK.TabIndex = 14
        '
        'LabelControl5
        '
        Me.LabelControl5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl5.Location = New System.Drawing.Point(51, 245)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(548, 26)
        Me.LabelControl5.TabIndex = 15
        Me.LabelControl5.Text = "Once a suitable Peak is found, work back to the first zero-crossing and mark that" & _
            " location as the Fluid Kick.  For the determination of the zero-crossing, use th" & _
            "e following type of data:"
        '
        'LabelControl4
        '
        Me.LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl4.Location = New System.Drawing.Point(365, 87)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(234, 13)
        Me.LabelControl4.TabIndex = 8
        Me.LabelControl4.Text = "times the maximum value in the interval."
        '
        'seditPercentOfMaxSK
        '
        Me.seditPercentOfMaxSK.EditValue = New Decimal(New Integer() {6, 0, 0, 65536})
        Me.seditPercentOfMaxSK.Location = New System.Drawing.Point(242, 84)
        Me.seditPercentOfMaxSK.Name = "seditPercentOfMaxSK"
        Me.seditPercentOfMaxSK.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditPercentOfMaxSK.Properties.DisplayFormat.FormatString = "0.00"
        Me.seditPercentOfMaxSK.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditPercentOfMaxSK.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditPercentOfMaxSK.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.seditPercentOfMaxSK.Properties.MaxValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.seditPercentOfMaxSK.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.seditPercentOfMaxSK.Size = New System.Drawing.Size(62, 20)
        Me.seditPercentOfMaxSK.TabIndex = 7
        '
        'LabelControl3
        '
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl3.Location = New System.Drawing.Point(21, 87)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(215, 13)
        Me.LabelControl3.TabIndex = 6
        Me.LabelControl3.Text = "Select the first signal Peak that reaches"
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(133, 29)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(238, 13)
        Me.LabelControl2.TabIndex = 2
        Me.LabelControl2.Text = "second(s) worth of data, after the Start-of-Data."
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(21, 29)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(32, 13)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "Ignore"
        '
        'seditIgnoreAfterStartSK
        '
        Me.seditIgnoreAfterStartSK.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.seditIgnoreAfterStartSK.Location = New System.Drawing.Point(62, 26)
        Me.seditIgnoreAfterStartSK.Name = "seditIgnoreAfterStartSK"
        Me.seditIgnoreAfterStartSK.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditIgnoreAfterStartSK.Properties.DisplayFormat.FormatString = "0.00"
        Me.seditIgnoreAfterStartSK.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditIgnoreAfterStartSK.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditIgnoreAfterStartSK.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.seditIgnoreAfterStartSK.Properties.MaxValue = New Decimal(New Integer() {150, 0, 0, 65536})
        Me.seditIgnoreAfterStartSK.Size = New System.Drawing.Size(62, 20)
        Me.seditIgnoreAfterStartSK.TabIndex = 1
        '
        'gcViaAutogained
        '
        Me.gcViaAutogained.Controls.Add(Me.LabelControl19)
        Me.gcViaAutogained.Controls.Add(Me.LabelControl20)
        Me.gcViaAutogained.Controls.Add(Me.seditBoundaryAfterStartAG)
        Me.gcViaAutogained.Controls.Add(Me.LabelControl16)
        Me.gcViaAutogained.Controls.Add(Me.seditSignificantPeakPercentAG)
        Me.gcViaAutogained.Controls.Add(Me.LabelControl15)
        Me.gcViaAutogained.Controls.Add(Me.chkditWorkBackwardsAG)
        Me.gcViaAutogained.Controls.Add(Me.LabelControl14)
        Me.gcViaAutogained.Controls.Add(Me.LabelControl13)
        Me.gcViaAutogained.Controls.Add(Me.seditLookAheadAG)
        Me.gcViaAutogained.Controls.Add(Me.LabelControl12)
        Me.gcViaAutogained.Controls.Add(Me.LabelControl11)
        Me.gcViaAutogained.Controls.Add(Me.seditMultipleAG)
        Me.gcViaAutogained.Controls.Add(Me.rgZeroCrossingTypeAG)
        Me.gcViaAutogained.Controls.Add(Me.LabelControl6)
        Me.gcViaAutogained.Controls.Add(Me.LabelControl7)
        Me.gcViaAutogained.Controls.Add(Me.seditPercentofMaxAG)
        Me.gcViaAutogained.Controls.Add(Me.LabelControl8)
        Me.gcViaAutogained.Controls.Add(Me.LabelControl9)
        Me.gcViaAutogained.Controls.Add(Me.LabelControl10)
        Me.gcViaAutogained.Controls.Add(Me.seditIgnoreAfterStartAG)
        Me.gcViaAutogained.Location = New System.Drawing.Point(12, 44)
        Me.gcViaAutogained.Name = "gcViaAutogained"
        Me.gcViaAutogained.Size = New System.Drawing.Size(620, 472)
        Me.gcViaAutogained.TabIndex = 3
        Me.gcViaAutogained.Text = "Use Auto-Gained Data"
        Me.gcViaAutogained.Visible = False
        '
        'LabelControl19
        '
        Me.LabelControl19.Location = New System.Drawing.Point(208, 59)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(165, 13)
        Me.LabelControl19.TabIndex = 5
        Me.LabelControl19.Text = "second(s) after the Start-of-Data."
        '
        'LabelControl20
        '
        Me.LabelControl20.Location = New System.Drawing.Point(22, 59)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Size = New System.Drawing.Size(86, 13)
        Me.LabelControl20.TabIndex = 3
        Me.LabelControl20.Text = "Don't look beyond"
        '
        'seditBoundaryAfterStartAG
        '
        Me.seditBoundaryAfterStartAG.EditValue = New Decimal(New Integer() {30, 0, 0, 0})
        Me.seditBoundaryAfterStartAG.Location = New System.Drawing.Point(127, 56)
        Me.seditBoundaryAfterStartAG.Name = "seditBoundaryAfterStartAG"
        Me.seditBoundaryAfterStartAG.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditBoundaryAfterStartAG.Properties.DisplayFormat.FormatString = "0.00"
        Me.seditBoundaryAfterStartAG.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditBoundaryAfterStartAG.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditBoundaryAfterStartAG.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.seditBoundaryAfterStartAG.Properties.MaxValue = New Decimal(New Integer() {320, 0, 0, 65536})
        Me.seditBoundaryAfterStartAG.Size = New System.Drawing.Size(62, 20)
        Me.seditBoundaryAfterStartAG.TabIndex = 4
        '
        'LabelControl16
        '
        Me.LabelControl16.Location = New System.Drawing.Point(90, 167)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(193, 13)
        Me.LabelControl16.TabIndex = 0
        Me.LabelControl16.Text = "times the maximum (auto-gained) value."
        '
        'seditSignificantPeakPercentAG
        '
        Me.seditSignificantPeakPercentAG.EditValue = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.seditSignificantPeakPercentAG.Location = New System.Drawing.Point(22, 164)
        Me.seditSignificantPeakPercentAG.Name = "seditSignificantPeakPercentAG"
        Me.seditSignificantPeakPercentAG.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditSignificantPeakPercentAG.Properties.DisplayFormat.FormatString = "0.00"
        Me.seditSignificantPeakPercentAG.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditSignificantPeakPercentAG.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditSignificantPeakPercentAG.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.seditSignificantPeakPercentAG.Properties.MaxValue = New Decimal(New Integer() {25, 0, 0, 131072})
        Me.seditSignificantPeakPercentAG.Properties.MinValue = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.seditSignificantPeakPercentAG.Size = New System.Drawing.Size(62, 20)
        Me.seditSignificantPeakPercentAG.TabIndex = 12
        '
        'LabelControl15
        '
        Me.LabelControl15.Location = New System.Drawing.Point(22, 145)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(327, 13)
        Me.LabelControl15.TabIndex = 11
        Me.LabelControl15.Text = "A Peak is considered to be Significant only when it reaches, at least,"
        '
        'chkditWorkBackwardsAG
        '
        Me.chkditWorkBackwardsAG.EditValue = True
        Me.chkditWorkBackwardsAG.Location = New System.Drawing.Point(20, 301)
        Me.chkditWorkBackwardsAG.Name = "chkditWorkBackwardsAG"
        Me.chkditWorkBackwardsAG.Properties.Caption = ""
        Me.chkditWorkBackwardsAG.Size = New System.Drawing.Size(26, 19)
        Me.chkditWorkBackwardsAG.TabIndex = 18
        '
        'LabelControl14
        '
        Me.LabelControl14.Location = New System.Drawing.Point(22, 262)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(138, 13)
        Me.LabelControl14.TabIndex = 17
        Me.LabelControl14.Text = "value than the current Peak."
        '
        'LabelControl13
        '
        Me.LabelControl13.Location = New System.Drawing.Point(81, 239)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(259, 13)
        Me.LabelControl13.TabIndex = 16
        Me.LabelControl13.Text = "second(s) and choose the first Peak, that is greater in"
        '
        'seditLookAheadAG
        '
        Me.seditLookAheadAG.EditValue = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.seditLookAheadAG.Location = New System.Drawing.Point(22, 236)
        Me.seditLookAheadAG.Name = "seditLookAheadAG"
        Me.seditLookAheadAG.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditLookAheadAG.Properties.DisplayFormat.FormatString = "0.00"
        Me.seditLookAheadAG.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditLookAheadAG.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditLookAheadAG.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.seditLookAheadAG.Properties.MaxValue = New Decimal(New Integer() {2, 0, 0, 0})
        Me.seditLookAheadAG.Size = New System.Drawing.Size(53, 20)
        Me.seditLookAheadAG.TabIndex = 15
        '
        'LabelControl12
        '
        Me.LabelControl12.Location = New System.Drawing.Point(22, 220)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(283, 13)
        Me.LabelControl12.TabIndex = 14
        Me.LabelControl12.Text = "Once a potential Fluid Kick is found, look ahead for another"
        '
        'LabelControl11
        '
        Me.LabelControl11.Location = New System.Drawing.Point(68, 122)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(277, 13)
        Me.LabelControl11.TabIndex = 10
        Me.LabelControl11.Text = "times multiple of the last Significant Peak before it (a Peak"
        '
        'seditMultipleAG
        '
        Me.seditMultipleAG.EditValue = New Decimal(New Integer() {5, 0, 0, 0})
        Me.seditMultipleAG.Location = New System.Drawing.Point(22, 119)
        Me.seditMultipleAG.Name = "seditMultipleAG"
        Me.seditMultipleAG.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditMultipleAG.Properties.DisplayFormat.FormatString = "0"
        Me.seditMultipleAG.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditMultipleAG.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditMultipleAG.Properties.MaxValue = New Decimal(New Integer() {20, 0, 0, 0})
        Me.seditMultipleAG.Properties.MinValue = New Decimal(New Integer() {2, 0, 0, 0})
        Me.seditMultipleAG.Size = New System.Drawing.Size(40, 20)
        Me.seditMultipleAG.TabIndex = 9
        '
        'rgZeroCrossingTypeAG
        '
        Me.rgZeroCrossingTypeAG.EditValue = "AUTOGAINED"
        Me.rgZeroCrossingTypeAG.Location = New System.Drawing.Point(52, 335)
        Me.rgZeroCrossingTypeAG.Name = "rgZeroCrossingTypeAG"
        Me.rgZeroCrossingTypeAG.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.rgZeroCrossingTypeAG.Properties.Appearance.Options.UseBackColor = True
        Me.rgZeroCrossingTypeAG.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("RAWSIGNAL", "Raw Acoustic Data Signal"), New DevExpress.XtraEditors.Controls.RadioGroupItem("AUTOGAINED", "Auto-Gained Data")})
        Me.rgZeroCrossingTypeAG.Size = New System.Drawing.Size(545, 106)
        Me.rgZeroCrossingTypeAG.TabIndex = 20
        '
        'LabelControl6
        '
        Me.LabelControl6.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl6.Location = New System.Drawing.Point(52, 303)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(545, 26)
        Me.LabelControl6.TabIndex = 19
        Me.LabelControl6.Text = "Once a suitable Peak is found, work back to the first zero-crossing and mark that" & _
            " location as the Fluid Kick.  For the determination of the zero-crossing, use th" & _
            "e following type of data:"
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(22, 100)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(279, 13)
        Me.LabelControl7.TabIndex = 8
        Me.LabelControl7.Text = "times the maximum value in the interval AND is, at least, a"
        '
        'seditPercentofMaxAG
        '
        Me.seditPercentofMaxAG.EditValue = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.seditPercentofMaxAG.Location = New System.Drawing.Point(218, 78)
        Me.seditPercentofMaxAG.Name = "seditPercentofMaxAG"
        Me.seditPercentofMaxAG.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditPercentofMaxAG.Properties.DisplayFormat.FormatString = "0.00"
        Me.seditPercentofMaxAG.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditPercentofMaxAG.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditPercentofMaxAG.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.seditPercentofMaxAG.Properties.MaxValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.seditPercentofMaxAG.Properties.MinValue = New Decimal(New Integer() {3, 0, 0, 65536})
        Me.seditPercentofMaxAG.Size = New System.Drawing.Size(62, 20)
        Me.seditPercentofMaxAG.TabIndex = 7
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(22, 80)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(190, 13)
        Me.LabelControl8.TabIndex = 6
        Me.LabelControl8.Text = "Select the first signal Peak that reaches"
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(135, 38)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(238, 13)
        Me.LabelControl9.TabIndex = 2
        Me.LabelControl9.Text = "second(s) worth of data, after the Start-of-Data."
        '
        'LabelControl10
        '
        Me.LabelControl10.Location = New System.Drawing.Point(22, 38)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(32, 13)
        Me.LabelControl10.TabIndex = 0
        Me.LabelControl10.Text = "Ignore"
        '
        'seditIgnoreAfterStartAG
        '
        Me.seditIgnoreAfterStartAG.EditValue = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.seditIgnoreAfterStartAG.Location = New System.Drawing.Point(62, 35)
        Me.seditIgnoreAfterStartAG.Name = "seditIgnoreAfterStartAG"
        Me.seditIgnoreAfterStartAG.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditIgnoreAfterStartAG.Properties.DisplayFormat.FormatString = "0.00"
        Me.seditIgnoreAfterStartAG.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditIgnoreAfterStartAG.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditIgnoreAfterStartAG.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.seditIgnoreAfterStartAG.Properties.MaxValue = New Decimal(New Integer() {150, 0, 0, 65536})
        Me.seditIgnoreAfterStartAG.Size = New System.Drawing.Size(62, 20)
        Me.seditIgnoreAfterStartAG.TabIndex = 1
        '
        'sbtnSetDefaults
        '
        Me.sbtnSetDefaults.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sbtnSetDefaults.Location = New System.Drawing.Point(159, 522)
        Me.sbtnSetDefaults.Name = "sbtnSetDefaults"
        Me.sbtnSetDefaults.Size = New System.Drawing.Size(75, 23)
        Me.sbtnSetDefaults.TabIndex = 4
        Me.sbtnSetDefaults.Text = "Default"
        Me.sbtnSetDefaults.ToolTip = "Set all parameters to default values"
        '
        'dxfrmDetectKickOptions
        '
        Me.AcceptButton = Me.sbtnGo
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.sbtnCancel
        Me.ClientSize = New System.Drawing.Size(794, 552)
        Me.ControlBox = False
        Me.Controls.Add(Me.gcViaSKFilter)
        Me.Controls.Add(Me.sbtnSetDefaults)
        Me.Controls.Add(Me.rgDetectionMethod)
        Me.Controls.Add(Me.picFunction)
        Me.Controls.Add(Me.sbtnGo)
        Me.Controls.Add(Me.sbtnCancel)
        Me.Controls.Add(Me.gcViaAutogained)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "dxfrmDetectKickOptions"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Kick Detection Options"
        CType(Me.picFunction, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgDetectionMethod.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcViaSKFilter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gcViaSKFilter.ResumeLayout(False)
        Me.gcViaSKFilter.PerformLayout()
        CType(Me.pcZeroBackSK, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pcZeroBackSK.ResumeLayout(False)
        CType(Me.pcSlopeMethodSK, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pcSlopeMethodSK.ResumeLayout(False)
        CType(Me.seditBackwardSlopeStartPercentageSK.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seditBackwardSlopeStopPercentageSK.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgBackwardSlopeTypeSK.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgZeroCrossingTypeSK.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seditMaxSignalToleranceSK.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seditZeroLineElevationPercentage.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seditLookAheadSK.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pcCheckForRepeats, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pcCheckForRepeats.ResumeLayout(False)
        Me.pcCheckForRepeats.PerformLayout()
        CType(Me.seditRepeatSensitivitySK.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seditRepeatSearchRadiusSecondsSK.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditCheckForRepeats.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seditBoundaryAfterStartSK.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkeditWorkBackwardsSK.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seditPercentOfMaxSK.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seditIgnoreAfterStartSK.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcViaAutogained, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gcViaAutogained.ResumeLayout(False)
        Me.gcViaAutogained.PerformLayout()
        CType(Me.seditBoundaryAfterStartAG.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seditSignificantPeakPercentAG.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkditWorkBackwardsAG.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seditLookAheadAG.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seditMultipleAG.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgZeroCrossingTypeAG.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seditPercentofMaxAG.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seditIgnoreAfterStartAG.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents sbtnGo As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sbtnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents picFunction As System.Windows.Forms.PictureBox
    Friend WithEvents rgDetectionMethod As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents gcViaSKFilter As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents seditIgnoreAfterStartSK As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents seditPercentOfMaxSK As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents rgZeroCrossingTypeSK As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents gcViaAutogained As DevExpress.XtraEditors.GroupControl
    Friend WithEvents rgZeroCrossingTypeAG As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents seditPercentofMaxAG As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents seditIgnoreAfterStartAG As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents seditMultipleAG As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents seditLookAheadAG As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents chkeditWorkBackwardsSK As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents chkditWorkBackwardsAG As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents seditSignificantPeakPercentAG As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl17 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl18 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents seditBoundaryAfterStartSK As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl19 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl20 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents seditBoundaryAfterStartAG As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents sbtnSetDefaults As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents seditZeroLineElevationPercentage As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl21 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents seditMaxSignalToleranceSK As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl22 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ceditCheckForRepeats As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents pcCheckForRepeats As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl25 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents seditRepeatSensitivitySK As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl26 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl23 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl24 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents seditRepeatSearchRadiusSecondsSK As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl28 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents seditLookAheadSK As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl29 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents rgBackwardSlopeTypeSK As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents seditBackwardSlopeStopPercentageSK As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents seditBackwardSlopeStartPercentageSK As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl31 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl30 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl27 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents pcZeroBackSK As DevExpress.XtraEditors.PanelControl
    Friend WithEvents pcSlopeMethodSK As DevExpress.XtraEditors.PanelControl
End Class
