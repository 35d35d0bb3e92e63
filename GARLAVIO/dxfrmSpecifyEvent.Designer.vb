<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dxfrmSpecifyEvent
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dxfrmSpecifyEvent))
        Me.cboEventName = New DevExpress.XtraEditors.ComboBoxEdit
        Me.sbtnOK = New DevExpress.XtraEditors.SimpleButton
        Me.sbtnCancel = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.lcEventLocationSeconds = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.lcEventBasedJointCount = New DevExpress.XtraEditors.LabelControl
        Me.pic = New System.Windows.Forms.PictureBox
        Me.seditEventJointCount = New DevExpress.XtraEditors.SpinEdit
        Me.seditEventDepth = New DevExpress.XtraEditors.SpinEdit
        Me.seditAverageJointLength = New DevExpress.XtraEditors.SpinEdit
        CType(Me.cboEventName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seditEventJointCount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seditEventDepth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seditAverageJointLength.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cboEventName
        '
        Me.cboEventName.EditValue = ""
        Me.cboEventName.Location = New System.Drawing.Point(384, 55)
        Me.cboEventName.Name = "cboEventName"
        Me.cboEventName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboEventName.Properties.Items.AddRange(New Object() {"Anchor", "Packer", "Open-Hole", "Tubing End"})
        Me.cboEventName.Properties.MaxLength = 30
        Me.cboEventName.Properties.NullText = "(unspecified)"
        Me.cboEventName.Properties.NullValuePrompt = "<please specify an Event Name>"
        Me.cboEventName.Size = New System.Drawing.Size(243, 20)
        Me.cboEventName.TabIndex = 5
        '
        'sbtnOK
        '
        Me.sbtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sbtnOK.Enabled = False
        Me.sbtnOK.Location = New System.Drawing.Point(561, 291)
        Me.sbtnOK.Name = "sbtnOK"
        Me.sbtnOK.Size = New System.Drawing.Size(75, 23)
        Me.sbtnOK.TabIndex = 1
        Me.sbtnOK.Text = "OK"
        '
        'sbtnCancel
        '
        Me.sbtnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sbtnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.sbtnCancel.Location = New System.Drawing.Point(480, 291)
        Me.sbtnCancel.Name = "sbtnCancel"
        Me.sbtnCancel.Size = New System.Drawing.Size(75, 23)
        Me.sbtnCancel.TabIndex = 0
        Me.sbtnCancel.Text = "Cancel"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl4.Location = New System.Drawing.Point(180, 12)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(199, 13)
        Me.LabelControl4.TabIndex = 2
        Me.LabelControl4.Text = "Event Location (second(s)):"
        '
        'lcEventLocationSeconds
        '
        Me.lcEventLocationSeconds.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lcEventLocationSeconds.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lcEventLocationSeconds.AutoEllipsis = True
        Me.lcEventLocationSeconds.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lcEventLocationSeconds.LineVisible = True
        Me.lcEventLocationSeconds.Location = New System.Drawing.Point(384, 8)
        Me.lcEventLocationSeconds.Name = "lcEventLocationSeconds"
        Me.lcEventLocationSeconds.Size = New System.Drawing.Size(243, 23)
        Me.lcEventLocationSeconds.TabIndex = 3
        Me.lcEventLocationSeconds.Text = "0.00"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl1.Location = New System.Drawing.Point(180, 58)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(199, 13)
        Me.LabelControl1.TabIndex = 4
        Me.LabelControl1.Text = "Event Name:"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl2.Location = New System.Drawing.Point(180, 104)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(199, 13)
        Me.LabelControl2.TabIndex = 6
        Me.LabelControl2.Text = "Joint Count at Event - required:"
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl3.Location = New System.Drawing.Point(180, 150)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(199, 13)
        Me.LabelControl3.TabIndex = 8
        Me.LabelControl3.Text = "Depth (m CF) at Event - optional:"
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl5.Location = New System.Drawing.Point(180, 196)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(199, 13)
        Me.LabelControl5.TabIndex = 10
        Me.LabelControl5.Text = "Average Joint Length (m) - optional:"
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl6.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl6.Location = New System.Drawing.Point(180, 242)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(199, 13)
        Me.LabelControl6.TabIndex = 12
        Me.LabelControl6.Text = "Event-Based Joint Count:"
        '
        'lcEventBasedJointCount
        '
        Me.lcEventBasedJointCount.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lcEventBasedJointCount.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lcEventBasedJointCount.AutoEllipsis = True
        Me.lcEventBasedJointCount.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lcEventBasedJointCount.LineVisible = True
        Me.lcEventBasedJointCount.Location = New System.Drawing.Point(384, 238)
        Me.lcEventBasedJointCount.Name = "lcEventBasedJointCount"
        Me.lcEventBasedJointCount.Size = New System.Drawing.Size(243, 23)
        Me.lcEventBasedJointCount.TabIndex = 13
        Me.lcEventBasedJointCount.Text = "0.00"
        '
        'pic
        '
        Me.pic.Image = CType(resources.GetObject("pic.Image"), System.Drawing.Image)
        Me.pic.Location = New System.Drawing.Point(12, 12)
        Me.pic.Name = "pic"
        Me.pic.Size = New System.Drawing.Size(128, 128)
        Me.pic.TabIndex = 19
        Me.pic.TabStop = False
        '
        'seditEventJointCount
        '
        Me.seditEventJointCount.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seditEventJointCount.Location = New System.Drawing.Point(384, 101)
        Me.seditEventJointCount.Name = "seditEventJointCount"
        Me.seditEventJointCount.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditEventJointCount.Properties.DisplayFormat.FormatString = "n4"
        Me.seditEventJointCount.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditEventJointCount.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditEventJointCount.Properties.MaxValue = New Decimal(New Integer() {10000, 0, 0, 65536})
        Me.seditEventJointCount.Size = New System.Drawing.Size(83, 20)
        Me.seditEventJointCount.TabIndex = 7
        '
        'seditEventDepth
        '
        Me.seditEventDepth.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seditEventDepth.Location = New System.Drawing.Point(384, 147)
        Me.seditEventDepth.Name = "seditEventDepth"
        Me.seditEventDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditEventDepth.Properties.DisplayFormat.FormatString = "n2"
        Me.seditEventDepth.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditEventDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditEventDepth.Properties.MaxValue = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.seditEventDepth.Size = New System.Drawing.Size(83, 20)
        Me.seditEventDepth.TabIndex = 9
        '
        'seditAverageJointLength
        '
        Me.seditAverageJointLength.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seditAverageJointLength.Location = New System.Drawing.Point(384, 193)
        Me.seditAverageJointLength.Name = "seditAverageJointLength"
        Me.seditAverageJointLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditAverageJointLength.Properties.DisplayFormat.FormatString = "n4"
        Me.seditAverageJointLength.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditAverageJointLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditAverageJointLength.Properties.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.seditAverageJointLength.Size = New System.Drawing.Size(83, 20)
        Me.seditAverageJointLength.TabIndex = 11
        '
        'dxfrmSpecifyEvent
        '
        Me.AcceptButton = Me.sbtnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.sbtnCancel
        Me.ClientSize = New System.Drawing.Size(648, 326)
        Me.Controls.Add(Me.seditAverageJointLength)
        Me.Controls.Add(Me.seditEventJointCount)
        Me.Controls.Add(Me.seditEventDepth)
        Me.Controls.Add(Me.pic)
        Me.Controls.Add(Me.LabelControl6)
        Me.Controls.Add(Me.lcEventBasedJointCount)
        Me.Controls.Add(Me.LabelControl5)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.LabelControl4)
        Me.Controls.Add(Me.lcEventLocationSeconds)
        Me.Controls.Add(Me.sbtnOK)
        Me.Controls.Add(Me.sbtnCancel)
        Me.Controls.Add(Me.cboEventName)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dxfrmSpecifyEvent"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Specify Event"
        CType(Me.cboEventName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seditEventJointCount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seditEventDepth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seditAverageJointLength.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cboEventName As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents sbtnOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sbtnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcEventLocationSeconds As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcEventBasedJointCount As DevExpress.XtraEditors.LabelControl
    Friend WithEvents pic As System.Windows.Forms.PictureBox
    Friend WithEvents seditEventJointCount As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents seditEventDepth As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents seditAverageJointLength As DevExpress.XtraEditors.SpinEdit
End Class
