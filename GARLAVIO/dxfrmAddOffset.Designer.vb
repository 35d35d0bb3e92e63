<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dxfrmAddOffset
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dxfrmAddOffset))
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.sbtnOK = New DevExpress.XtraEditors.SimpleButton
        Me.sbtnCancel = New DevExpress.XtraEditors.SimpleButton
        Me.picPanel = New System.Windows.Forms.PictureBox
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.seditOffsetValue = New DevExpress.XtraEditors.SpinEdit
        CType(Me.picPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seditOffsetValue.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(320, 17)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(17, 13)
        Me.LabelControl3.TabIndex = 3
        Me.LabelControl3.Text = "kPa"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(161, 17)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(35, 13)
        Me.LabelControl1.TabIndex = 1
        Me.LabelControl1.Text = "Offset:"
        '
        'sbtnOK
        '
        Me.sbtnOK.Location = New System.Drawing.Point(326, 139)
        Me.sbtnOK.Name = "sbtnOK"
        Me.sbtnOK.Size = New System.Drawing.Size(75, 23)
        Me.sbtnOK.TabIndex = 0
        Me.sbtnOK.Text = "Continue"
        '
        'sbtnCancel
        '
        Me.sbtnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.sbtnCancel.Location = New System.Drawing.Point(245, 139)
        Me.sbtnCancel.Name = "sbtnCancel"
        Me.sbtnCancel.Size = New System.Drawing.Size(75, 23)
        Me.sbtnCancel.TabIndex = 5
        Me.sbtnCancel.Text = "Cancel"
        '
        'picPanel
        '
        Me.picPanel.Image = CType(resources.GetObject("picPanel.Image"), System.Drawing.Image)
        Me.picPanel.Location = New System.Drawing.Point(12, 12)
        Me.picPanel.Name = "picPanel"
        Me.picPanel.Size = New System.Drawing.Size(128, 128)
        Me.picPanel.TabIndex = 19
        Me.picPanel.TabStop = False
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.LabelControl2.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl2.Location = New System.Drawing.Point(161, 40)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(240, 73)
        Me.LabelControl2.TabIndex = 4
        Me.LabelControl2.Text = "Note:  If you wish to subtract a value then please specify a negative (-) number." & _
            "  If you do not wish to add/subtract an offset then leave the offset value as zero" & _
            "."
        '
        'seditOffsetValue
        '
        Me.seditOffsetValue.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seditOffsetValue.Location = New System.Drawing.Point(231, 14)
        Me.seditOffsetValue.Name = "seditOffsetValue"
        Me.seditOffsetValue.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seditOffsetValue.Properties.DisplayFormat.FormatString = "0.00"
        Me.seditOffsetValue.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditOffsetValue.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditOffsetValue.Properties.MaxValue = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.seditOffsetValue.Properties.MinValue = New Decimal(New Integer() {100000, 0, 0, -2147483648})
        Me.seditOffsetValue.Size = New System.Drawing.Size(83, 20)
        Me.seditOffsetValue.TabIndex = 2
        '
        'dxfrmAddOffset
        '
        Me.AcceptButton = Me.sbtnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.sbtnCancel
        Me.ClientSize = New System.Drawing.Size(409, 170)
        Me.ControlBox = False
        Me.Controls.Add(Me.seditOffsetValue)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.sbtnOK)
        Me.Controls.Add(Me.sbtnCancel)
        Me.Controls.Add(Me.picPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "dxfrmAddOffset"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Add Offset?"
        CType(Me.picPanel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seditOffsetValue.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents sbtnOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sbtnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents picPanel As System.Windows.Forms.PictureBox
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents seditOffsetValue As DevExpress.XtraEditors.SpinEdit
End Class
