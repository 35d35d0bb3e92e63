<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dxfrmSpecifyPassword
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dxfrmSpecifyPassword))
        Me.sbtnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.sbtnOK = New DevExpress.XtraEditors.SimpleButton()
        Me.teditPassword = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.lcFunctionName = New DevExpress.XtraEditors.LabelControl()
        CType(Me.teditPassword.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'sbtnCancel
        '
        Me.sbtnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.sbtnCancel.Location = New System.Drawing.Point(131, 130)
        Me.sbtnCancel.Name = "sbtnCancel"
        Me.sbtnCancel.Size = New System.Drawing.Size(75, 23)
        Me.sbtnCancel.TabIndex = 1
        Me.sbtnCancel.Text = "Cancel"
        '
        'sbtnOK
        '
        Me.sbtnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.sbtnOK.Enabled = False
        Me.sbtnOK.Location = New System.Drawing.Point(212, 130)
        Me.sbtnOK.Name = "sbtnOK"
        Me.sbtnOK.Size = New System.Drawing.Size(75, 23)
        Me.sbtnOK.TabIndex = 2
        Me.sbtnOK.Text = "OK"
        '
        'teditPassword
        '
        Me.teditPassword.EditValue = ""
        Me.teditPassword.Location = New System.Drawing.Point(98, 81)
        Me.teditPassword.Name = "teditPassword"
        Me.teditPassword.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.teditPassword.Size = New System.Drawing.Size(189, 20)
        Me.teditPassword.TabIndex = 0
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(27, 84)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(50, 13)
        Me.LabelControl1.TabIndex = 4
        Me.LabelControl1.Text = "Password:"
        '
        'lcFunctionName
        '
        Me.lcFunctionName.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lcFunctionName.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.lcFunctionName.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.lcFunctionName.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lcFunctionName.Location = New System.Drawing.Point(22, 23)
        Me.lcFunctionName.Name = "lcFunctionName"
        Me.lcFunctionName.Size = New System.Drawing.Size(265, 43)
        Me.lcFunctionName.TabIndex = 3
        Me.lcFunctionName.Text = "Function Name"
        '
        'dxfrmSpecifyPassword
        '
        Me.AcceptButton = Me.sbtnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.sbtnCancel
        Me.ClientSize = New System.Drawing.Size(300, 165)
        Me.ControlBox = False
        Me.Controls.Add(Me.lcFunctionName)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.teditPassword)
        Me.Controls.Add(Me.sbtnCancel)
        Me.Controls.Add(Me.sbtnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "dxfrmSpecifyPassword"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Specify Password"
        CType(Me.teditPassword.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents sbtnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sbtnOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents teditPassword As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcFunctionName As DevExpress.XtraEditors.LabelControl
End Class
