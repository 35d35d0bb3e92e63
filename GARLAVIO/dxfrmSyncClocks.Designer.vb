<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dxfrmSyncClocks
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dxfrmSyncClocks))
        Me.picSyncClocks = New System.Windows.Forms.PictureBox
        Me.lcQuestion = New DevExpress.XtraEditors.LabelControl
        Me.sbtnNo = New DevExpress.XtraEditors.SimpleButton
        Me.sbtnYes = New DevExpress.XtraEditors.SimpleButton
        Me.lcMinutesDifference = New DevExpress.XtraEditors.LabelControl
        Me.lcPCDateTime = New DevExpress.XtraEditors.LabelControl
        Me.lcDeviceDateTime = New DevExpress.XtraEditors.LabelControl
        Me.lcWarning = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl
        Me.seditSyncMinutes = New DevExpress.XtraEditors.SpinEdit
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        CType(Me.picSyncClocks, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seditSyncMinutes.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picSyncClocks
        '
        Me.picSyncClocks.Image = CType(resources.GetObject("picSyncClocks.Image"), System.Drawing.Image)
        Me.picSyncClocks.Location = New System.Drawing.Point(12, 12)
        Me.picSyncClocks.Name = "picSyncClocks"
        Me.picSyncClocks.Size = New System.Drawing.Size(128, 128)
        Me.picSyncClocks.TabIndex = 4
        Me.picSyncClocks.TabStop = False
        '
        'lcQuestion
        '
        Me.lcQuestion.Appearance.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lcQuestion.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lcQuestion.Location = New System.Drawing.Point(201, 84)
        Me.lcQuestion.Name = "lcQuestion"
        Me.lcQuestion.Size = New System.Drawing.Size(254, 75)
        Me.lcQuestion.TabIndex = 6
        Me.lcQuestion.Text = "Would you like to synchronize the S2S clock with your PC Clock?"
        '
        'sbtnNo
        '
        Me.sbtnNo.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.sbtnNo.Location = New System.Drawing.Point(246, 192)
        Me.sbtnNo.Name = "sbtnNo"
        Me.sbtnNo.Size = New System.Drawing.Size(75, 23)
        Me.sbtnNo.TabIndex = 2
        Me.sbtnNo.Text = "No"
        '
        'sbtnYes
        '
        Me.sbtnYes.Location = New System.Drawing.Point(327, 192)
        Me.sbtnYes.Name = "sbtnYes"
        Me.sbtnYes.Size = New System.Drawing.Size(75, 23)
        Me.sbtnYes.TabIndex = 0
        Me.sbtnYes.Text = "Yes"
        '
        'lcMinutesDifference
        '
        Me.lcMinutesDifference.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lcMinutesDifference.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lcMinutesDifference.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcMinutesDifference.Location = New System.Drawing.Point(201, 54)
        Me.lcMinutesDifference.Name = "lcMinutesDifference"
        Me.lcMinutesDifference.Size = New System.Drawing.Size(254, 15)
        Me.lcMinutesDifference.TabIndex = 9
        Me.lcMinutesDifference.Text = "lcMinutesDifference"
        '
        'lcPCDateTime
        '
        Me.lcPCDateTime.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lcPCDateTime.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lcPCDateTime.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcPCDateTime.Location = New System.Drawing.Point(201, 33)
        Me.lcPCDateTime.Name = "lcPCDateTime"
        Me.lcPCDateTime.Size = New System.Drawing.Size(254, 15)
        Me.lcPCDateTime.TabIndex = 8
        Me.lcPCDateTime.Text = "lcPCDateTime"
        '
        'lcDeviceDateTime
        '
        Me.lcDeviceDateTime.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lcDeviceDateTime.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lcDeviceDateTime.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcDeviceDateTime.Location = New System.Drawing.Point(201, 12)
        Me.lcDeviceDateTime.Name = "lcDeviceDateTime"
        Me.lcDeviceDateTime.Size = New System.Drawing.Size(254, 15)
        Me.lcDeviceDateTime.TabIndex = 7
        Me.lcDeviceDateTime.Text = "lcDeviceDateTime"
        '
        'lcWarning
        '
        Me.lcWarning.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lcWarning.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lcWarning.Location = New System.Drawing.Point(12, 159)
        Me.lcWarning.Name = "lcWarning"
        Me.lcWarning.Size = New System.Drawing.Size(128, 143)
        Me.lcWarning.TabIndex = 10
        Me.lcWarning.Text = resources.GetString("lcWarning.Text")
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(201, 272)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(173, 13)
        Me.LabelControl9.TabIndex = 18
        Me.LabelControl9.Text = "clocks are out-of-sync by more than"
        '
        'LabelControl10
        '
        Me.LabelControl10.Location = New System.Drawing.Point(201, 246)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(234, 13)
        Me.LabelControl10.TabIndex = 17
        Me.LabelControl10.Text = "Next time, only show this dialogue box if the two"
        '
        'seditSyncMinutes
        '
        Me.seditSyncMinutes.EditValue = New Decimal(New Integer() {5, 0, 0, 0})
        Me.seditSyncMinutes.Location = New System.Drawing.Point(380, 269)
        Me.seditSyncMinutes.Name = "seditSyncMinutes"
        Me.seditSyncMinutes.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditSyncMinutes.Properties.DisplayFormat.FormatString = "0"
        Me.seditSyncMinutes.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditSyncMinutes.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditSyncMinutes.Properties.MaxValue = New Decimal(New Integer() {120, 0, 0, 0})
        Me.seditSyncMinutes.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.seditSyncMinutes.Size = New System.Drawing.Size(49, 20)
        Me.seditSyncMinutes.TabIndex = 1
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(201, 298)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(49, 13)
        Me.LabelControl1.TabIndex = 19
        Me.LabelControl1.Text = "minute(s)."
        '
        'dxfrmSyncClocks
        '
        Me.AcceptButton = Me.sbtnYes
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.sbtnNo
        Me.ClientSize = New System.Drawing.Size(465, 325)
        Me.ControlBox = False
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.LabelControl9)
        Me.Controls.Add(Me.LabelControl10)
        Me.Controls.Add(Me.seditSyncMinutes)
        Me.Controls.Add(Me.lcWarning)
        Me.Controls.Add(Me.lcMinutesDifference)
        Me.Controls.Add(Me.lcPCDateTime)
        Me.Controls.Add(Me.lcDeviceDateTime)
        Me.Controls.Add(Me.sbtnYes)
        Me.Controls.Add(Me.sbtnNo)
        Me.Controls.Add(Me.lcQuestion)
        Me.Controls.Add(Me.picSyncClocks)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dxfrmSyncClocks"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Synchronize Clocks"
        CType(Me.picSyncClocks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seditSyncMinutes.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents picSyncClocks As System.Windows.Forms.PictureBox
    Friend WithEvents lcQuestion As DevExpress.XtraEditors.LabelControl
    Friend WithEvents sbtnNo As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sbtnYes As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lcMinutesDifference As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcPCDateTime As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcDeviceDateTime As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcWarning As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents seditSyncMinutes As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
End Class
