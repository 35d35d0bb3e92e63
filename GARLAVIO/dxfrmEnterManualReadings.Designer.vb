<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dxfrmEnterManualReadings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dxfrmEnterManualReadings))
        Me.picPanel = New System.Windows.Forms.PictureBox
        Me.sbtnOK = New DevExpress.XtraEditors.SimpleButton
        Me.sbtnCancel = New DevExpress.XtraEditors.SimpleButton
        Me.seditManuallyEnteredPressure = New DevExpress.XtraEditors.SpinEdit
        Me.seditManuallyEnteredCount = New DevExpress.XtraEditors.SpinEdit
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        CType(Me.picPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seditManuallyEnteredPressure.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seditManuallyEnteredCount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picPanel
        '
        Me.picPanel.Image = CType(resources.GetObject("picPanel.Image"), System.Drawing.Image)
        Me.picPanel.Location = New System.Drawing.Point(12, 12)
        Me.picPanel.Name = "picPanel"
        Me.picPanel.Size = New System.Drawing.Size(128, 128)
        Me.picPanel.TabIndex = 12
        Me.picPanel.TabStop = False
        '
        'sbtnOK
        '
        Me.sbtnOK.Location = New System.Drawing.Point(467, 117)
        Me.sbtnOK.Name = "sbtnOK"
        Me.sbtnOK.Size = New System.Drawing.Size(75, 23)
        Me.sbtnOK.TabIndex = 0
        Me.sbtnOK.Text = "OK"
        '
        'sbtnCancel
        '
        Me.sbtnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.sbtnCancel.Location = New System.Drawing.Point(386, 117)
        Me.sbtnCancel.Name = "sbtnCancel"
        Me.sbtnCancel.Size = New System.Drawing.Size(75, 23)
        Me.sbtnCancel.TabIndex = 3
        Me.sbtnCancel.Text = "Cancel"
        '
        'seditManuallyEnteredPressure
        '
        Me.seditManuallyEnteredPressure.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seditManuallyEnteredPressure.Location = New System.Drawing.Point(297, 64)
        Me.seditManuallyEnteredPressure.Name = "seditManuallyEnteredPressure"
        Me.seditManuallyEnteredPressure.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.seditManuallyEnteredPressure.Properties.DisplayFormat.FormatString = "0.00"
        Me.seditManuallyEnteredPressure.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditManuallyEnteredPressure.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditManuallyEnteredPressure.Properties.MaxValue = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.seditManuallyEnteredPressure.Properties.MinValue = New Decimal(New Integer() {2000, 0, 0, -2147418112})
        Me.seditManuallyEnteredPressure.Size = New System.Drawing.Size(83, 20)
        Me.seditManuallyEnteredPressure.TabIndex = 2
        '
        'seditManuallyEnteredCount
        '
        Me.seditManuallyEnteredCount.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seditManuallyEnteredCount.Location = New System.Drawing.Point(297, 14)
        Me.seditManuallyEnteredCount.Name = "seditManuallyEnteredCount"
        Me.seditManuallyEnteredCount.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.seditManuallyEnteredCount.Properties.DisplayFormat.FormatString = "0.000"
        Me.seditManuallyEnteredCount.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditManuallyEnteredCount.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seditManuallyEnteredCount.Properties.MaxValue = New Decimal(New Integer() {10000, 0, 0, 65536})
        Me.seditManuallyEnteredCount.Size = New System.Drawing.Size(83, 20)
        Me.seditManuallyEnteredCount.TabIndex = 1
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(161, 17)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(119, 13)
        Me.LabelControl1.TabIndex = 15
        Me.LabelControl1.Text = "Manually Entered Count:"
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(161, 67)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(132, 13)
        Me.LabelControl2.TabIndex = 15
        Me.LabelControl2.Text = "Manually Entered Pressure:"
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(386, 17)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(68, 13)
        Me.LabelControl3.TabIndex = 15
        Me.LabelControl3.Text = "Joints-to-Fluid"
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(386, 67)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(23, 13)
        Me.LabelControl5.TabIndex = 15
        Me.LabelControl5.Text = "kPag"
        '
        'dxfrmEnterManualReadings
        '
        Me.AcceptButton = Me.sbtnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.sbtnCancel
        Me.ClientSize = New System.Drawing.Size(549, 146)
        Me.ControlBox = False
        Me.Controls.Add(Me.LabelControl5)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.seditManuallyEnteredCount)
        Me.Controls.Add(Me.seditManuallyEnteredPressure)
        Me.Controls.Add(Me.sbtnOK)
        Me.Controls.Add(Me.sbtnCancel)
        Me.Controls.Add(Me.picPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "dxfrmEnterManualReadings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Enter Manual Readings"
        CType(Me.picPanel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seditManuallyEnteredPressure.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seditManuallyEnteredCount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents picPanel As System.Windows.Forms.PictureBox
    Friend WithEvents sbtnOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sbtnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents seditManuallyEnteredPressure As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents seditManuallyEnteredCount As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
End Class
