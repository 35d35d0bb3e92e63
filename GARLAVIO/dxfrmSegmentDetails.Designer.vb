<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dxfrmSegmentDetails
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dxfrmSegmentDetails))
        Me.pic = New System.Windows.Forms.PictureBox()
        Me.sbtnOK = New DevExpress.XtraEditors.SimpleButton()
        Me.sbtnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.imagesFunction = New DevExpress.Utils.ImageCollection(Me.components)
        Me.gcInterval = New DevExpress.XtraEditors.GroupControl()
        Me.lcLinearScheduleReminder = New DevExpress.XtraEditors.LabelControl()
        Me.lcMaxMinutes = New DevExpress.XtraEditors.LabelControl()
        Me.seditShotSpacingMinutes = New DevExpress.XtraEditors.SpinEdit()
        Me.lcShotSpacingMinutes = New DevExpress.XtraEditors.LabelControl()
        Me.gcDuration = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.seditDurationMinutes = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.seditDurationHours = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.seditDurationDays = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.seditDurationMonths = New DevExpress.XtraEditors.SpinEdit()
        Me.lcSegmentEndTime = New DevExpress.XtraEditors.LabelControl()
        Me.DateEditSegmentEndTime = New DevExpress.XtraEditors.DateEdit()
        Me.lcSegmentStartTime = New DevExpress.XtraEditors.LabelControl()
        Me.DateEditSegmentStartTime = New DevExpress.XtraEditors.DateEdit()
        Me.seditShotLength = New DevExpress.XtraEditors.SpinEdit()
        Me.lcShotLength = New DevExpress.XtraEditors.LabelControl()
        CType(Me.pic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imagesFunction, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcInterval, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gcInterval.SuspendLayout()
        CType(Me.seditShotSpacingMinutes.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcDuration, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gcDuration.SuspendLayout()
        CType(Me.seditDurationMinutes.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seditDurationHours.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seditDurationDays.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seditDurationMonths.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateEditSegmentEndTime.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateEditSegmentEndTime.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateEditSegmentStartTime.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateEditSegmentStartTime.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seditShotLength.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pic
        '
        Me.pic.Location = New System.Drawing.Point(12, 12)
        Me.pic.Name = "pic"
        Me.pic.Size = New System.Drawing.Size(128, 128)
        Me.pic.TabIndex = 7
        Me.pic.TabStop = False
        '
        'sbtnOK
        '
        Me.sbtnOK.Location = New System.Drawing.Point(411, 506)
        Me.sbtnOK.Name = "sbtnOK"
        Me.sbtnOK.Size = New System.Drawing.Size(75, 23)
        Me.sbtnOK.TabIndex = 0
        Me.sbtnOK.Text = "OK"
        '
        'sbtnCancel
        '
        Me.sbtnCancel.Location = New System.Drawing.Point(330, 506)
        Me.sbtnCancel.Name = "sbtnCancel"
        Me.sbtnCancel.Size = New System.Drawing.Size(75, 23)
        Me.sbtnCancel.TabIndex = 9
        Me.sbtnCancel.Text = "&Cancel"
        '
        'imagesFunction
        '
        Me.imagesFunction.ImageSize = New System.Drawing.Size(128, 128)
        Me.imagesFunction.ImageStream = CType(resources.GetObject("imagesFunction.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.imagesFunction.Images.SetKeyName(0, "Add Segment...")
        Me.imagesFunction.Images.SetKeyName(1, "Insert Before...")
        Me.imagesFunction.Images.SetKeyName(2, "Remove Segment")
        Me.imagesFunction.Images.SetKeyName(3, "Save Template...")
        Me.imagesFunction.Images.SetKeyName(4, "Load Template...")
        Me.imagesFunction.Images.SetKeyName(5, "Edit Segment...")
        '
        'gcInterval
        '
        Me.gcInterval.Controls.Add(Me.lcLinearScheduleReminder)
        Me.gcInterval.Controls.Add(Me.lcMaxMinutes)
        Me.gcInterval.Controls.Add(Me.seditShotSpacingMinutes)
        Me.gcInterval.Controls.Add(Me.lcShotSpacingMinutes)
        Me.gcInterval.Location = New System.Drawing.Point(159, 107)
        Me.gcInterval.Name = "gcInterval"
        Me.gcInterval.Size = New System.Drawing.Size(327, 226)
        Me.gcInterval.TabIndex = 7
        Me.gcInterval.Text = "Interval"
        '
        'lcLinearScheduleReminder
        '
        Me.lcLinearScheduleReminder.Location = New System.Drawing.Point(64, 67)
        Me.lcLinearScheduleReminder.Name = "lcLinearScheduleReminder"
        Me.lcLinearScheduleReminder.Size = New System.Drawing.Size(127, 143)
        Me.lcLinearScheduleReminder.TabIndex = 3
        Me.lcLinearScheduleReminder.Text = "Remember:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(9) & "60 Minutes = 1 Hour" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(9) & "240 Minutes = 4 Hours" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(9) & "360 Minutes = 6 Hours" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(9) & "720 Minutes = 1" &
    "2 Hours" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(9) & "1440 Minutes = 1 Day"
        '
        'lcMaxMinutes
        '
        Me.lcMaxMinutes.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.lcMaxMinutes.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.lcMaxMinutes.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcMaxMinutes.Location = New System.Drawing.Point(218, 33)
        Me.lcMaxMinutes.Name = "lcMaxMinutes"
        Me.lcMaxMinutes.Size = New System.Drawing.Size(90, 41)
        Me.lcMaxMinutes.TabIndex = 2
        Me.lcMaxMinutes.Text = "(maximum value = 1,440 minutes)"
        '
        'seditShotSpacingMinutes
        '
        Me.seditShotSpacingMinutes.EditValue = New Decimal(New Integer() {5, 0, 0, 0})
        Me.seditShotSpacingMinutes.Location = New System.Drawing.Point(150, 30)
        Me.seditShotSpacingMinutes.Name = "seditShotSpacingMinutes"
        Me.seditShotSpacingMinutes.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditShotSpacingMinutes.Properties.MaxValue = New Decimal(New Integer() {1440, 0, 0, 0})
        Me.seditShotSpacingMinutes.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.seditShotSpacingMinutes.Size = New System.Drawing.Size(62, 20)
        Me.seditShotSpacingMinutes.TabIndex = 1
        '
        'lcShotSpacingMinutes
        '
        Me.lcShotSpacingMinutes.Location = New System.Drawing.Point(25, 33)
        Me.lcShotSpacingMinutes.Name = "lcShotSpacingMinutes"
        Me.lcShotSpacingMinutes.Size = New System.Drawing.Size(114, 13)
        Me.lcShotSpacingMinutes.TabIndex = 0
        Me.lcShotSpacingMinutes.Text = "Shot Spacing (minutes):"
        '
        'gcDuration
        '
        Me.gcDuration.Controls.Add(Me.LabelControl4)
        Me.gcDuration.Controls.Add(Me.seditDurationMinutes)
        Me.gcDuration.Controls.Add(Me.LabelControl3)
        Me.gcDuration.Controls.Add(Me.seditDurationHours)
        Me.gcDuration.Controls.Add(Me.LabelControl2)
        Me.gcDuration.Controls.Add(Me.seditDurationDays)
        Me.gcDuration.Controls.Add(Me.LabelControl1)
        Me.gcDuration.Controls.Add(Me.seditDurationMonths)
        Me.gcDuration.Location = New System.Drawing.Point(159, 339)
        Me.gcDuration.Name = "gcDuration"
        Me.gcDuration.Size = New System.Drawing.Size(327, 152)
        Me.gcDuration.TabIndex = 8
        Me.gcDuration.Text = "Duration"
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(114, 119)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(45, 13)
        Me.LabelControl4.TabIndex = 7
        Me.LabelControl4.Text = "minute(s)"
        '
        'seditDurationMinutes
        '
        Me.seditDurationMinutes.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seditDurationMinutes.Location = New System.Drawing.Point(25, 116)
        Me.seditDurationMinutes.Name = "seditDurationMinutes"
        Me.seditDurationMinutes.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditDurationMinutes.Properties.MaxValue = New Decimal(New Integer() {59, 0, 0, 0})
        Me.seditDurationMinutes.Size = New System.Drawing.Size(81, 20)
        Me.seditDurationMinutes.TabIndex = 6
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(114, 93)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(35, 13)
        Me.LabelControl3.TabIndex = 5
        Me.LabelControl3.Text = "hour(s)"
        '
        'seditDurationHours
        '
        Me.seditDurationHours.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.seditDurationHours.Location = New System.Drawing.Point(25, 90)
        Me.seditDurationHours.Name = "seditDurationHours"
        Me.seditDurationHours.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditDurationHours.Properties.MaxValue = New Decimal(New Integer() {23, 0, 0, 0})
        Me.seditDurationHours.Size = New System.Drawing.Size(81, 20)
        Me.seditDurationHours.TabIndex = 4
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(114, 67)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(31, 13)
        Me.LabelControl2.TabIndex = 3
        Me.LabelControl2.Text = "day(s)"
        '
        'seditDurationDays
        '
        Me.seditDurationDays.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seditDurationDays.Location = New System.Drawing.Point(25, 64)
        Me.seditDurationDays.Name = "seditDurationDays"
        Me.seditDurationDays.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditDurationDays.Properties.MaxValue = New Decimal(New Integer() {31, 0, 0, 0})
        Me.seditDurationDays.Size = New System.Drawing.Size(81, 20)
        Me.seditDurationDays.TabIndex = 2
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(114, 41)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(43, 13)
        Me.LabelControl1.TabIndex = 1
        Me.LabelControl1.Text = "month(s)"
        '
        'seditDurationMonths
        '
        Me.seditDurationMonths.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seditDurationMonths.Location = New System.Drawing.Point(25, 38)
        Me.seditDurationMonths.Name = "seditDurationMonths"
        Me.seditDurationMonths.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditDurationMonths.Properties.MaxValue = New Decimal(New Integer() {24, 0, 0, 0})
        Me.seditDurationMonths.Size = New System.Drawing.Size(81, 20)
        Me.seditDurationMonths.TabIndex = 0
        '
        'lcSegmentEndTime
        '
        Me.lcSegmentEndTime.Location = New System.Drawing.Point(159, 38)
        Me.lcSegmentEndTime.Name = "lcSegmentEndTime"
        Me.lcSegmentEndTime.Size = New System.Drawing.Size(92, 13)
        Me.lcSegmentEndTime.TabIndex = 3
        Me.lcSegmentEndTime.Text = "Segment End Time:"
        '
        'DateEditSegmentEndTime
        '
        Me.DateEditSegmentEndTime.EditValue = New Date(2006, 1, 1, 0, 0, 0, 0)
        Me.DateEditSegmentEndTime.Enabled = False
        Me.DateEditSegmentEndTime.Location = New System.Drawing.Point(284, 34)
        Me.DateEditSegmentEndTime.Name = "DateEditSegmentEndTime"
        Me.DateEditSegmentEndTime.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.DateEditSegmentEndTime.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateEditSegmentEndTime.Properties.Appearance.Options.UseFont = True
        Me.DateEditSegmentEndTime.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DateEditSegmentEndTime.Properties.DisplayFormat.FormatString = "yyyy-MMM-dd    [HH:mm:ss]"
        Me.DateEditSegmentEndTime.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.DateEditSegmentEndTime.Properties.EditFormat.FormatString = "yyyy-MMM-dd    [HH:mm:ss]"
        Me.DateEditSegmentEndTime.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.DateEditSegmentEndTime.Properties.HideSelection = False
        Me.DateEditSegmentEndTime.Properties.Mask.EditMask = "yyyy-MMM-dd    [HH:mm:ss]"
        Me.DateEditSegmentEndTime.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.DateEditSegmentEndTime.Properties.MaxValue = New Date(2099, 12, 31, 23, 59, 59, 0)
        Me.DateEditSegmentEndTime.Properties.MinValue = New Date(2006, 1, 1, 0, 0, 0, 0)
        Me.DateEditSegmentEndTime.Properties.NullDate = New Date(2006, 1, 1, 0, 0, 0, 0)
        Me.DateEditSegmentEndTime.Properties.VistaDisplayMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.DateEditSegmentEndTime.Properties.VistaEditTime = DevExpress.Utils.DefaultBoolean.[True]
        Me.DateEditSegmentEndTime.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.DateEditSegmentEndTime.Properties.VistaTimeProperties.DisplayFormat.FormatString = "HH:mm:ss"
        Me.DateEditSegmentEndTime.Properties.VistaTimeProperties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.DateEditSegmentEndTime.Properties.VistaTimeProperties.EditFormat.FormatString = "HH:mm:ss"
        Me.DateEditSegmentEndTime.Properties.VistaTimeProperties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.DateEditSegmentEndTime.Size = New System.Drawing.Size(202, 20)
        Me.DateEditSegmentEndTime.TabIndex = 4
        '
        'lcSegmentStartTime
        '
        Me.lcSegmentStartTime.Location = New System.Drawing.Point(159, 13)
        Me.lcSegmentStartTime.Name = "lcSegmentStartTime"
        Me.lcSegmentStartTime.Size = New System.Drawing.Size(98, 13)
        Me.lcSegmentStartTime.TabIndex = 1
        Me.lcSegmentStartTime.Text = "Segment Start Time:"
        '
        'DateEditSegmentStartTime
        '
        Me.DateEditSegmentStartTime.EditValue = New Date(2006, 1, 1, 0, 0, 0, 0)
        Me.DateEditSegmentStartTime.Enabled = False
        Me.DateEditSegmentStartTime.Location = New System.Drawing.Point(284, 9)
        Me.DateEditSegmentStartTime.Name = "DateEditSegmentStartTime"
        Me.DateEditSegmentStartTime.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.DateEditSegmentStartTime.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateEditSegmentStartTime.Properties.Appearance.Options.UseFont = True
        Me.DateEditSegmentStartTime.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DateEditSegmentStartTime.Properties.DisplayFormat.FormatString = "yyyy-MMM-dd    [HH:mm:ss]"
        Me.DateEditSegmentStartTime.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.DateEditSegmentStartTime.Properties.EditFormat.FormatString = "yyyy-MMM-dd    [HH:mm:ss]"
        Me.DateEditSegmentStartTime.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.DateEditSegmentStartTime.Properties.HideSelection = False
        Me.DateEditSegmentStartTime.Properties.Mask.EditMask = "yyyy-MMM-dd    [HH:mm:ss]"
        Me.DateEditSegmentStartTime.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.DateEditSegmentStartTime.Properties.MaxValue = New Date(2099, 12, 31, 23, 59, 59, 0)
        Me.DateEditSegmentStartTime.Properties.MinValue = New Date(2006, 1, 1, 0, 0, 0, 0)
        Me.DateEditSegmentStartTime.Properties.NullDate = New Date(2006, 1, 1, 0, 0, 0, 0)
        Me.DateEditSegmentStartTime.Properties.VistaDisplayMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.DateEditSegmentStartTime.Properties.VistaEditTime = DevExpress.Utils.DefaultBoolean.[True]
        Me.DateEditSegmentStartTime.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.DateEditSegmentStartTime.Properties.VistaTimeProperties.DisplayFormat.FormatString = "HH:mm:ss"
        Me.DateEditSegmentStartTime.Properties.VistaTimeProperties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.DateEditSegmentStartTime.Properties.VistaTimeProperties.EditFormat.FormatString = "HH:mm:ss"
        Me.DateEditSegmentStartTime.Properties.VistaTimeProperties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.DateEditSegmentStartTime.Size = New System.Drawing.Size(202, 20)
        Me.DateEditSegmentStartTime.TabIndex = 2
        '
        'seditShotLength
        '
        Me.seditShotLength.EditValue = New Decimal(New Integer() {30, 0, 0, 0})
        Me.seditShotLength.Location = New System.Drawing.Point(284, 59)
        Me.seditShotLength.Name = "seditShotLength"
        Me.seditShotLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditShotLength.Properties.MaxValue = New Decimal(New Integer() {32, 0, 0, 0})
        Me.seditShotLength.Properties.MinValue = New Decimal(New Integer() {10, 0, 0, 0})
        Me.seditShotLength.Properties.ReadOnly = True
        Me.seditShotLength.Size = New System.Drawing.Size(62, 20)
        Me.seditShotLength.TabIndex = 6
        '
        'lcShotLength
        '
        Me.lcShotLength.Location = New System.Drawing.Point(159, 63)
        Me.lcShotLength.Name = "lcShotLength"
        Me.lcShotLength.Size = New System.Drawing.Size(112, 13)
        Me.lcShotLength.TabIndex = 5
        Me.lcShotLength.Text = "Shot Length (seconds):"
        '
        'dxfrmSegmentDetails
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(496, 541)
        Me.ControlBox = False
        Me.Controls.Add(Me.seditShotLength)
        Me.Controls.Add(Me.lcShotLength)
        Me.Controls.Add(Me.lcSegmentEndTime)
        Me.Controls.Add(Me.DateEditSegmentEndTime)
        Me.Controls.Add(Me.lcSegmentStartTime)
        Me.Controls.Add(Me.DateEditSegmentStartTime)
        Me.Controls.Add(Me.gcDuration)
        Me.Controls.Add(Me.gcInterval)
        Me.Controls.Add(Me.sbtnOK)
        Me.Controls.Add(Me.sbtnCancel)
        Me.Controls.Add(Me.pic)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "dxfrmSegmentDetails"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Segment Details"
        CType(Me.pic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imagesFunction, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcInterval, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gcInterval.ResumeLayout(False)
        Me.gcInterval.PerformLayout()
        CType(Me.seditShotSpacingMinutes.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcDuration, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gcDuration.ResumeLayout(False)
        Me.gcDuration.PerformLayout()
        CType(Me.seditDurationMinutes.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seditDurationHours.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seditDurationDays.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seditDurationMonths.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateEditSegmentEndTime.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateEditSegmentEndTime.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateEditSegmentStartTime.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateEditSegmentStartTime.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seditShotLength.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pic As System.Windows.Forms.PictureBox
    Friend WithEvents sbtnOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sbtnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents imagesFunction As DevExpress.Utils.ImageCollection
    Friend WithEvents gcInterval As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lcLinearScheduleReminder As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcMaxMinutes As DevExpress.XtraEditors.LabelControl
    Friend WithEvents seditShotSpacingMinutes As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents lcShotSpacingMinutes As DevExpress.XtraEditors.LabelControl
    Friend WithEvents gcDuration As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents seditDurationMinutes As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents seditDurationHours As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents seditDurationDays As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents seditDurationMonths As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents lcSegmentEndTime As DevExpress.XtraEditors.LabelControl
    Friend WithEvents DateEditSegmentEndTime As DevExpress.XtraEditors.DateEdit
    Friend WithEvents lcSegmentStartTime As DevExpress.XtraEditors.LabelControl
    Friend WithEvents DateEditSegmentStartTime As DevExpress.XtraEditors.DateEdit
    Friend WithEvents seditShotLength As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents lcShotLength As DevExpress.XtraEditors.LabelControl
End Class
