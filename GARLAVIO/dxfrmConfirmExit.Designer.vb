<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dxfrmConfirmExit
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dxfrmConfirmExit))
        Me.picExit = New System.Windows.Forms.PictureBox()
        Me.ceDontAsk = New DevExpress.XtraEditors.CheckEdit()
        Me.lcQuestion = New DevExpress.XtraEditors.LabelControl()
        Me.sbtnDontExit = New DevExpress.XtraEditors.SimpleButton()
        Me.sbtnExit = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.picExit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceDontAsk.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picExit
        '
        Me.picExit.Image = CType(resources.GetObject("picExit.Image"), System.Drawing.Image)
        Me.picExit.Location = New System.Drawing.Point(12, 12)
        Me.picExit.Name = "picExit"
        Me.picExit.Size = New System.Drawing.Size(128, 128)
        Me.picExit.TabIndex = 4
        Me.picExit.TabStop = False
        '
        'ceDontAsk
        '
        Me.ceDontAsk.Location = New System.Drawing.Point(199, 122)
        Me.ceDontAsk.Name = "ceDontAsk"
        Me.ceDontAsk.Properties.Caption = "Don't ask me this question again"
        Me.ceDontAsk.Size = New System.Drawing.Size(259, 19)
        Me.ceDontAsk.TabIndex = 1
        '
        'lcQuestion
        '
        Me.lcQuestion.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.lcQuestion.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lcQuestion.Location = New System.Drawing.Point(201, 12)
        Me.lcQuestion.Name = "lcQuestion"
        Me.lcQuestion.Size = New System.Drawing.Size(254, 50)
        Me.lcQuestion.TabIndex = 6
        Me.lcQuestion.Text = "Are you sure you wish to exit this application?"
        '
        'sbtnDontExit
        '
        Me.sbtnDontExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.sbtnDontExit.Location = New System.Drawing.Point(242, 80)
        Me.sbtnDontExit.Name = "sbtnDontExit"
        Me.sbtnDontExit.Size = New System.Drawing.Size(75, 23)
        Me.sbtnDontExit.TabIndex = 2
        Me.sbtnDontExit.Text = "No"
        '
        'sbtnExit
        '
        Me.sbtnExit.Location = New System.Drawing.Point(323, 80)
        Me.sbtnExit.Name = "sbtnExit"
        Me.sbtnExit.Size = New System.Drawing.Size(75, 23)
        Me.sbtnExit.TabIndex = 0
        Me.sbtnExit.Text = "Yes, Exit"
        '
        'dxfrmConfirmExit
        '
        Me.AcceptButton = Me.sbtnExit
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.sbtnDontExit
        Me.ClientSize = New System.Drawing.Size(467, 152)
        Me.ControlBox = False
        Me.Controls.Add(Me.sbtnExit)
        Me.Controls.Add(Me.sbtnDontExit)
        Me.Controls.Add(Me.lcQuestion)
        Me.Controls.Add(Me.ceDontAsk)
        Me.Controls.Add(Me.picExit)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dxfrmConfirmExit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Confirm Exit"
        CType(Me.picExit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceDontAsk.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents picExit As System.Windows.Forms.PictureBox
    Friend WithEvents ceDontAsk As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents lcQuestion As DevExpress.XtraEditors.LabelControl
    Friend WithEvents sbtnDontExit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sbtnExit As DevExpress.XtraEditors.SimpleButton
End Class
