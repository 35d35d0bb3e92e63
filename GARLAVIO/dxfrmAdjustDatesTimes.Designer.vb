<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dxfrmAdjustDatesTimes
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dxfrmAdjustDatesTimes))
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.picPanel = New System.Windows.Forms.PictureBox()
        Me.lcTotalShots = New DevExpress.XtraEditors.LabelControl()
        Me.lcWarning = New DevExpress.XtraEditors.LabelControl()
        Me.sbtnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.gcCustomDateTimeAdjustment = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.seditDays = New DevExpress.XtraEditors.SpinEdit()
        Me.seditHours = New DevExpress.XtraEditors.SpinEdit()
        Me.seditMinutes = New DevExpress.XtraEditors.SpinEdit()
        Me.seditSeconds = New DevExpress.XtraEditors.SpinEdit()
        Me.seditMonths = New DevExpress.XtraEditors.SpinEdit()
        Me.rgAdjustmentDirection = New DevExpress.XtraEditors.RadioGroup()
        Me.seditYears = New DevExpress.XtraEditors.SpinEdit()
        Me.ceditChangeFileNames = New DevExpress.XtraEditors.CheckEdit()
        Me.gcPreviewDateTime = New DevExpress.XtraEditors.GroupControl()
        Me.lcShotDateTimeAfter = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.lcShotDateTimeBefore = New DevExpress.XtraEditors.LabelControl()
        Me.rgAdjustmentType = New DevExpress.XtraEditors.RadioGroup()
        Me.gcPreviewFileName = New DevExpress.XtraEditors.GroupControl()
        Me.lcShotFileNameAfter = New DevExpress.XtraEditors.LabelControl()
        Me.lcFileNameWillBecome = New DevExpress.XtraEditors.LabelControl()
        Me.lcShotFileNameBefore = New DevExpress.XtraEditors.LabelControl()
        Me.sbtnOK = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.picPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcCustomDateTimeAdjustment, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gcCustomDateTimeAdjustment.SuspendLayout()
        CType(Me.seditDays.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seditHours.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seditMinutes.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seditSeconds.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seditMonths.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgAdjustmentDirection.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seditYears.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceditChangeFileNames.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcPreviewDateTime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gcPreviewDateTime.SuspendLayout()
        CType(Me.rgAdjustmentType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcPreviewFileName, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gcPreviewFileName.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.picPanel)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.lcTotalShots)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.lcWarning)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.sbtnCancel)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.gcCustomDateTimeAdjustment)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.ceditChangeFileNames)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.gcPreviewDateTime)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.rgAdjustmentType)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.gcPreviewFileName)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.sbtnOK)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(691, 538)
        Me.SplitContainerControl1.SplitterPosition = 160
        Me.SplitContainerControl1.TabIndex = 0
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'picPanel
        '
        Me.picPanel.Image = CType(resources.GetObject("picPanel.Image"), System.Drawing.Image)
        Me.picPanel.Location = New System.Drawing.Point(12, 12)
        Me.picPanel.Name = "picPanel"
        Me.picPanel.Size = New System.Drawing.Size(128, 128)
        Me.picPanel.TabIndex = 15
        Me.picPanel.TabStop = False
        '
        'lcTotalShots
        '
        Me.lcTotalShots.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lcTotalShots.Appearance.ForeColor = System.Drawing.Color.Black
        Me.lcTotalShots.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lcTotalShots.AutoEllipsis = True
        Me.lcTotalShots.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcTotalShots.Location = New System.Drawing.Point(110, 507)
        Me.lcTotalShots.Name = "lcTotalShots"
        Me.lcTotalShots.Size = New System.Drawing.Size(326, 24)
        Me.lcTotalShots.TabIndex = 8
        Me.lcTotalShots.Text = "Total Shots"
        '
        'lcWarning
        '
        Me.lcWarning.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lcWarning.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lcWarning.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lcWarning.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.lcWarning.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.lcWarning.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcWarning.Location = New System.Drawing.Point(28, 278)
        Me.lcWarning.Name = "lcWarning"
        Me.lcWarning.Size = New System.Drawing.Size(489, 81)
        Me.lcWarning.TabIndex = 4
        Me.lcWarning.Text = "lcWarning"
        '
        'sbtnCancel
        '
        Me.sbtnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.sbtnCancel.Location = New System.Drawing.Point(28, 507)
        Me.sbtnCancel.Name = "sbtnCancel"
        Me.sbtnCancel.Size = New System.Drawing.Size(63, 23)
        Me.sbtnCancel.TabIndex = 7
        Me.sbtnCancel.Text = "Cancel"
        '
        'gcCustomDateTimeAdjustment
        '
        Me.gcCustomDateTimeAdjustment.Controls.Add(Me.LabelControl6)
        Me.gcCustomDateTimeAdjustment.Controls.Add(Me.LabelControl5)
        Me.gcCustomDateTimeAdjustment.Controls.Add(Me.LabelControl4)
        Me.gcCustomDateTimeAdjustment.Controls.Add(Me.LabelControl3)
        Me.gcCustomDateTimeAdjustment.Controls.Add(Me.LabelControl2)
        Me.gcCustomDateTimeAdjustment.Controls.Add(Me.LabelControl1)
        Me.gcCustomDateTimeAdjustment.Controls.Add(Me.seditDays)
        Me.gcCustomDateTimeAdjustment.Controls.Add(Me.seditHours)
        Me.gcCustomDateTimeAdjustment.Controls.Add(Me.seditMinutes)
        Me.gcCustomDateTimeAdjustment.Controls.Add(Me.seditSeconds)
        Me.gcCustomDateTimeAdjustment.Controls.Add(Me.seditMonths)
        Me.gcCustomDateTimeAdjustment.Controls.Add(Me.rgAdjustmentDirection)
        Me.gcCustomDateTimeAdjustment.Controls.Add(Me.seditYears)
        Me.gcCustomDateTimeAdjustment.Location = New System.Drawing.Point(28, 137)
        Me.gcCustomDateTimeAdjustment.Name = "gcCustomDateTimeAdjustment"
        Me.gcCustomDateTimeAdjustment.Size = New System.Drawing.Size(489, 135)
        Me.gcCustomDateTimeAdjustment.TabIndex = 3
        Me.gcCustomDateTimeAdjustment.Text = "Custom Date-Time Adjustment"
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(320, 112)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(52, 13)
        Me.LabelControl6.TabIndex = 11
        Me.LabelControl6.Text = "Second(s):"
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(173, 112)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(49, 13)
        Me.LabelControl5.TabIndex = 9
        Me.LabelControl5.Text = "Minute(s):"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.ForeColor = System.Drawing.Color.Black
        Me.LabelControl4.Location = New System.Drawing.Point(34, 112)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(40, 13)
        Me.LabelControl4.TabIndex = 7
        Me.LabelControl4.Text = "Hour(s):"
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(320, 77)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(36, 13)
        Me.LabelControl3.TabIndex = 5
        Me.LabelControl3.Text = "Day(s):"
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(173, 78)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(47, 13)
        Me.LabelControl2.TabIndex = 3
        Me.LabelControl2.Text = "Month(s):"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.ForeColor = System.Drawing.Color.Black
        Me.LabelControl1.Location = New System.Drawing.Point(34, 78)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(39, 13)
        Me.LabelControl1.TabIndex = 1
        Me.LabelControl1.Text = "Year(s):"
        '
        'seditDays
        '
        Me.seditDays.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seditDays.Location = New System.Drawing.Point(378, 74)
        Me.seditDays.Name = "seditDays"
        Me.seditDays.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditDays.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditDays.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditDays.Properties.Mask.EditMask = "00"
        Me.seditDays.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.seditDays.Properties.MaxLength = 2
        Me.seditDays.Properties.MaxValue = New Decimal(New Integer() {30, 0, 0, 0})
        Me.seditDays.Size = New System.Drawing.Size(78, 20)
        Me.seditDays.TabIndex = 6
        Me.seditDays.ToolTip = "Percentage of all data points considered when smoothing any single point"
        '
        'seditHours
        '
        Me.seditHours.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seditHours.Location = New System.Drawing.Point(82, 110)
        Me.seditHours.Name = "seditHours"
        Me.seditHours.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditHours.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditHours.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditHours.Properties.Mask.EditMask = "00"
        Me.seditHours.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.seditHours.Properties.MaxLength = 2
        Me.seditHours.Properties.MaxValue = New Decimal(New Integer() {23, 0, 0, 0})
        Me.seditHours.Size = New System.Drawing.Size(78, 20)
        Me.seditHours.TabIndex = 8
        Me.seditHours.ToolTip = "Percentage of all data points considered when smoothing any single point"
        '
        'seditMinutes
        '
        Me.seditMinutes.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seditMinutes.Location = New System.Drawing.Point(230, 110)
        Me.seditMinutes.Name = "seditMinutes"
        Me.seditMinutes.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditMinutes.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditMinutes.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditMinutes.Properties.Mask.EditMask = "00"
        Me.seditMinutes.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.seditMinutes.Properties.MaxLength = 2
        Me.seditMinutes.Properties.MaxValue = New Decimal(New Integer() {59, 0, 0, 0})
        Me.seditMinutes.Size = New System.Drawing.Size(78, 20)
        Me.seditMinutes.TabIndex = 10
        Me.seditMinutes.ToolTip = "Percentage of all data points considered when smoothing any single point"
        '
        'seditSeconds
        '
        Me.seditSeconds.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seditSeconds.Location = New System.Drawing.Point(378, 109)
        Me.seditSeconds.Name = "seditSeconds"
        Me.seditSeconds.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditSeconds.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditSeconds.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditSeconds.Properties.Mask.EditMask = "00"
        Me.seditSeconds.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.seditSeconds.Properties.MaxLength = 2
        Me.seditSeconds.Properties.MaxValue = New Decimal(New Integer() {59, 0, 0, 0})
        Me.seditSeconds.Size = New System.Drawing.Size(78, 20)
        Me.seditSeconds.TabIndex = 12
        Me.seditSeconds.ToolTip = "Percentage of all data points considered when smoothing any single point"
        '
        'seditMonths
        '
        Me.seditMonths.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seditMonths.Location = New System.Drawing.Point(230, 74)
        Me.seditMonths.Name = "seditMonths"
        Me.seditMonths.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditMonths.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditMonths.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditMonths.Properties.Mask.EditMask = "00"
        Me.seditMonths.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.seditMonths.Properties.MaxLength = 2
        Me.seditMonths.Properties.MaxValue = New Decimal(New Integer() {11, 0, 0, 0})
        Me.seditMonths.Size = New System.Drawing.Size(78, 20)
        Me.seditMonths.TabIndex = 4
        Me.seditMonths.ToolTip = "Percentage of all data points considered when smoothing any single point"
        '
        'rgAdjustmentDirection
        '
        Me.rgAdjustmentDirection.EditValue = "Forward"
        Me.rgAdjustmentDirection.Location = New System.Drawing.Point(24, 33)
        Me.rgAdjustmentDirection.Name = "rgAdjustmentDirection"
        Me.rgAdjustmentDirection.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("Forward", "Forward (+)"), New DevExpress.XtraEditors.Controls.RadioGroupItem("Backward", "Backward (-)")})
        Me.rgAdjustmentDirection.Size = New System.Drawing.Size(434, 30)
        Me.rgAdjustmentDirection.TabIndex = 0
        '
        'seditYears
        '
        Me.seditYears.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seditYears.Location = New System.Drawing.Point(82, 75)
        Me.seditYears.Name = "seditYears"
        Me.seditYears.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditYears.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditYears.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditYears.Properties.Mask.EditMask = "00"
        Me.seditYears.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.seditYears.Properties.MaxLength = 2
        Me.seditYears.Properties.MaxValue = New Decimal(New Integer() {35, 0, 0, 0})
        Me.seditYears.Size = New System.Drawing.Size(78, 20)
        Me.seditYears.TabIndex = 2
        Me.seditYears.ToolTip = "Percentage of all data points considered when smoothing any single point"
        '
        'ceditChangeFileNames
        '
        Me.ceditChangeFileNames.EditValue = True
        Me.ceditChangeFileNames.Location = New System.Drawing.Point(26, 365)
        Me.ceditChangeFileNames.Name = "ceditChangeFileNames"
        Me.ceditChangeFileNames.Properties.Caption = "Rename NRT file(s) based on new shot date-time."
        Me.ceditChangeFileNames.Size = New System.Drawing.Size(299, 19)
        Me.ceditChangeFileNames.TabIndex = 5
        '
        'gcPreviewDateTime
        '
        Me.gcPreviewDateTime.Controls.Add(Me.lcShotDateTimeAfter)
        Me.gcPreviewDateTime.Controls.Add(Me.LabelControl8)
        Me.gcPreviewDateTime.Controls.Add(Me.lcShotDateTimeBefore)
        Me.gcPreviewDateTime.Location = New System.Drawing.Point(340, 12)
        Me.gcPreviewDateTime.Name = "gcPreviewDateTime"
        Me.gcPreviewDateTime.Size = New System.Drawing.Size(177, 119)
        Me.gcPreviewDateTime.TabIndex = 2
        Me.gcPreviewDateTime.Text = "Preview"
        '
        'lcShotDateTimeAfter
        '
        Me.lcShotDateTimeAfter.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lcShotDateTimeAfter.Appearance.ForeColor = System.Drawing.Color.Black
        Me.lcShotDateTimeAfter.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lcShotDateTimeAfter.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcShotDateTimeAfter.Location = New System.Drawing.Point(5, 90)
        Me.lcShotDateTimeAfter.Name = "lcShotDateTimeAfter"
        Me.lcShotDateTimeAfter.Size = New System.Drawing.Size(164, 24)
        Me.lcShotDateTimeAfter.TabIndex = 2
        Me.lcShotDateTimeAfter.Text = "yyyy-mmm-dd  HH:mm:ss"
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl8.Appearance.ForeColor = System.Drawing.Color.Black
        Me.LabelControl8.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl8.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl8.Location = New System.Drawing.Point(6, 60)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(164, 24)
        Me.LabelControl8.TabIndex = 1
        Me.LabelControl8.Text = "will become"
        '
        'lcShotDateTimeBefore
        '
        Me.lcShotDateTimeBefore.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lcShotDateTimeBefore.Appearance.ForeColor = System.Drawing.Color.Black
        Me.lcShotDateTimeBefore.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lcShotDateTimeBefore.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcShotDateTimeBefore.Location = New System.Drawing.Point(6, 30)
        Me.lcShotDateTimeBefore.Name = "lcShotDateTimeBefore"
        Me.lcShotDateTimeBefore.Size = New System.Drawing.Size(164, 24)
        Me.lcShotDateTimeBefore.TabIndex = 0
        Me.lcShotDateTimeBefore.Text = "yyyy-mmm-dd  HH:mm:ss"
        '
        'rgAdjustmentType
        '
        Me.rgAdjustmentType.EditValue = "Custom"
        Me.rgAdjustmentType.Location = New System.Drawing.Point(28, 12)
        Me.rgAdjustmentType.Name = "rgAdjustmentType"
        Me.rgAdjustmentType.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("STtoDST", "Standard Time -> Daylight Savings Time (+1 Hour)"), New DevExpress.XtraEditors.Controls.RadioGroupItem("DSTtoST", "Daylight Savings Time -> Standard Time (-1 Hour)"), New DevExpress.XtraEditors.Controls.RadioGroupItem("Custom", "Custom")})
        Me.rgAdjustmentType.Size = New System.Drawing.Size(297, 119)
        Me.rgAdjustmentType.TabIndex = 1
        '
        'gcPreviewFileName
        '
        Me.gcPreviewFileName.Controls.Add(Me.lcShotFileNameAfter)
        Me.gcPreviewFileName.Controls.Add(Me.lcFileNameWillBecome)
        Me.gcPreviewFileName.Controls.Add(Me.lcShotFileNameBefore)
        Me.gcPreviewFileName.Location = New System.Drawing.Point(28, 390)
        Me.gcPreviewFileName.Name = "gcPreviewFileName"
        Me.gcPreviewFileName.Size = New System.Drawing.Size(489, 111)
        Me.gcPreviewFileName.TabIndex = 6
        Me.gcPreviewFileName.Text = "Preview"
        '
        'lcShotFileNameAfter
        '
        Me.lcShotFileNameAfter.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lcShotFileNameAfter.Appearance.ForeColor = System.Drawing.Color.Black
        Me.lcShotFileNameAfter.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lcShotFileNameAfter.AutoEllipsis = True
        Me.lcShotFileNameAfter.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcShotFileNameAfter.Location = New System.Drawing.Point(23, 81)
        Me.lcShotFileNameAfter.Name = "lcShotFileNameAfter"
        Me.lcShotFileNameAfter.Size = New System.Drawing.Size(434, 24)
        Me.lcShotFileNameAfter.TabIndex = 2
        Me.lcShotFileNameAfter.Text = "yyyy-mmm-dd  [HH_mm_ss].NRT"
        '
        'lcFileNameWillBecome
        '
        Me.lcFileNameWillBecome.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lcFileNameWillBecome.Appearance.ForeColor = System.Drawing.Color.Black
        Me.lcFileNameWillBecome.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lcFileNameWillBecome.AutoEllipsis = True
        Me.lcFileNameWillBecome.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcFileNameWillBecome.Location = New System.Drawing.Point(24, 51)
        Me.lcFileNameWillBecome.Name = "lcFileNameWillBecome"
        Me.lcFileNameWillBecome.Size = New System.Drawing.Size(434, 24)
        Me.lcFileNameWillBecome.TabIndex = 1
        Me.lcFileNameWillBecome.Text = "will become"
        '
        'lcShotFileNameBefore
        '
        Me.lcShotFileNameBefore.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lcShotFileNameBefore.Appearance.ForeColor = System.Drawing.Color.Black
        Me.lcShotFileNameBefore.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lcShotFileNameBefore.AutoEllipsis = True
        Me.lcShotFileNameBefore.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcShotFileNameBefore.Location = New System.Drawing.Point(24, 23)
        Me.lcShotFileNameBefore.Name = "lcShotFileNameBefore"
        Me.lcShotFileNameBefore.Size = New System.Drawing.Size(434, 24)
        Me.lcShotFileNameBefore.TabIndex = 0
        Me.lcShotFileNameBefore.Text = "yyyy-mmm-dd  [HH_mm_ss].NRT"
        '
        'sbtnOK
        '
        Me.sbtnOK.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.sbtnOK.Location = New System.Drawing.Point(454, 507)
        Me.sbtnOK.Name = "sbtnOK"
        Me.sbtnOK.Size = New System.Drawing.Size(63, 23)
        Me.sbtnOK.TabIndex = 0
        Me.sbtnOK.Text = "Go!"
        '
        'dxfrmAdjustDatesTimes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.sbtnCancel
        Me.ClientSize = New System.Drawing.Size(691, 538)
        Me.ControlBox = False
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dxfrmAdjustDatesTimes"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Adjust Shot Dates-Times"
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.picPanel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcCustomDateTimeAdjustment, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gcCustomDateTimeAdjustment.ResumeLayout(False)
        Me.gcCustomDateTimeAdjustment.PerformLayout()
        CType(Me.seditDays.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seditHours.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seditMinutes.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seditSeconds.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seditMonths.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgAdjustmentDirection.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seditYears.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceditChangeFileNames.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcPreviewDateTime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gcPreviewDateTime.ResumeLayout(False)
        CType(Me.rgAdjustmentType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcPreviewFileName, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gcPreviewFileName.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents picPanel As System.Windows.Forms.PictureBox
    Friend WithEvents lcWarning As DevExpress.XtraEditors.LabelControl
    Friend WithEvents sbtnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents gcCustomDateTimeAdjustment As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents seditDays As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents seditHours As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents seditMinutes As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents seditSeconds As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents seditMonths As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents rgAdjustmentDirection As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents seditYears As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents ceditChangeFileNames As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents gcPreviewDateTime As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lcShotDateTimeAfter As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcShotDateTimeBefore As DevExpress.XtraEditors.LabelControl
    Friend WithEvents rgAdjustmentType As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents gcPreviewFileName As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lcShotFileNameAfter As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcFileNameWillBecome As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcShotFileNameBefore As DevExpress.XtraEditors.LabelControl
    Friend WithEvents sbtnOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lcTotalShots As DevExpress.XtraEditors.LabelControl
End Class
