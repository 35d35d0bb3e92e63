<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dxfrmWhichCountAndPressure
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dxfrmWhichCountAndPressure))
        Me.rgJointCountType = New DevExpress.XtraEditors.RadioGroup()
        Me.sbtnOK = New DevExpress.XtraEditors.SimpleButton()
        Me.sbtnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.rgPressureType = New DevExpress.XtraEditors.RadioGroup()
        Me.picJointCount = New System.Windows.Forms.PictureBox()
        CType(Me.rgJointCountType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgPressureType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picJointCount, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'rgJointCountType
        '
        Me.rgJointCountType.EditValue = "Fixed Calliper Count"
        Me.rgJointCountType.Location = New System.Drawing.Point(168, 12)
        Me.rgJointCountType.Name = "rgJointCountType"
        Me.rgJointCountType.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.rgJointCountType.Properties.Appearance.Options.UseBackColor = True
        Me.rgJointCountType.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("Fixed Calliper Count", "Fixed Calliper Count"), New DevExpress.XtraEditors.Controls.RadioGroupItem("Rolling Calliper Count", "Rolling Calliper Count"), New DevExpress.XtraEditors.Controls.RadioGroupItem("Acoustic Velocity Count", "Acoustic Velocity Count"), New DevExpress.XtraEditors.Controls.RadioGroupItem("Manually Entered Count", "Manually Entered Count"), New DevExpress.XtraEditors.Controls.RadioGroupItem("Peak-Based Count", "Peak-Based Count"), New DevExpress.XtraEditors.Controls.RadioGroupItem("Event-Based Count", "Event-Based Count"), New DevExpress.XtraEditors.Controls.RadioGroupItem("SMART-SHOT COUNT", "Smart-Shot Count")})
        Me.rgJointCountType.Size = New System.Drawing.Size(221, 204)
        Me.rgJointCountType.TabIndex = 1
        '
        'sbtnOK
        '
        Me.sbtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sbtnOK.Location = New System.Drawing.Point(314, 303)
        Me.sbtnOK.Name = "sbtnOK"
        Me.sbtnOK.Size = New System.Drawing.Size(75, 23)
        Me.sbtnOK.TabIndex = 0
        Me.sbtnOK.Text = "OK"
        '
        'sbtnCancel
        '
        Me.sbtnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sbtnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.sbtnCancel.Location = New System.Drawing.Point(233, 303)
        Me.sbtnCancel.Name = "sbtnCancel"
        Me.sbtnCancel.Size = New System.Drawing.Size(75, 23)
        Me.sbtnCancel.TabIndex = 3
        Me.sbtnCancel.Text = "&Cancel"
        '
        'rgPressureType
        '
        Me.rgPressureType.EditValue = "PRESSURE (kPag)"
        Me.rgPressureType.Location = New System.Drawing.Point(168, 222)
        Me.rgPressureType.Name = "rgPressureType"
        Me.rgPressureType.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.rgPressureType.Properties.Appearance.Options.UseBackColor = True
        Me.rgPressureType.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("PRESSURE (kPag)", "Pressure (kPag)"), New DevExpress.XtraEditors.Controls.RadioGroupItem("MANUALLY ENTERED PRESSURE", "Manually Entered Pressure")})
        Me.rgPressureType.Size = New System.Drawing.Size(221, 58)
        Me.rgPressureType.TabIndex = 2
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
        'dxfrmWhichCountAndPressure
        '
        Me.AcceptButton = Me.sbtnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.sbtnCancel
        Me.ClientSize = New System.Drawing.Size(401, 338)
        Me.ControlBox = False
        Me.Controls.Add(Me.rgPressureType)
        Me.Controls.Add(Me.picJointCount)
        Me.Controls.Add(Me.sbtnOK)
        Me.Controls.Add(Me.sbtnCancel)
        Me.Controls.Add(Me.rgJointCountType)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "dxfrmWhichCountAndPressure"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Which Count and Pressure?"
        CType(Me.rgJointCountType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgPressureType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picJointCount, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents rgJointCountType As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents sbtnOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sbtnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents picJointCount As System.Windows.Forms.PictureBox
    Friend WithEvents rgPressureType As DevExpress.XtraEditors.RadioGroup
End Class
