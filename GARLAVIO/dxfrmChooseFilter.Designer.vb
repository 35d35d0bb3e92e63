<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dxfrmChooseFilter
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dxfrmChooseFilter))
        Me.sbtnOK = New DevExpress.XtraEditors.SimpleButton
        Me.sbtnCancel = New DevExpress.XtraEditors.SimpleButton
        Me.rgFilterChoice = New DevExpress.XtraEditors.RadioGroup
        Me.pic = New System.Windows.Forms.PictureBox
        CType(Me.rgFilterChoice.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'sbtnOK
        '
        Me.sbtnOK.Location = New System.Drawing.Point(478, 412)
        Me.sbtnOK.Name = "sbtnOK"
        Me.sbtnOK.Size = New System.Drawing.Size(75, 23)
        Me.sbtnOK.TabIndex = 0
        Me.sbtnOK.Text = "OK"
        '
        'sbtnCancel
        '
        Me.sbtnCancel.Location = New System.Drawing.Point(397, 412)
        Me.sbtnCancel.Name = "sbtnCancel"
        Me.sbtnCancel.Size = New System.Drawing.Size(75, 23)
        Me.sbtnCancel.TabIndex = 2
        Me.sbtnCancel.Text = "&Cancel"
        '
        'rgFilterChoice
        '
        Me.rgFilterChoice.EditValue = "BP201PTS 13-21"
        Me.rgFilterChoice.Location = New System.Drawing.Point(165, 12)
        Me.rgFilterChoice.Name = "rgFilterChoice"
        Me.rgFilterChoice.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.rgFilterChoice.Properties.Appearance.Options.UseBackColor = True
        Me.rgFilterChoice.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("BP201PTS 13-21", "13 - 21 Hz (201 points) - Default"), New DevExpress.XtraEditors.Controls.RadioGroupItem("BP201PTS 15-19", "15 - 19 Hz (201 points) - tighter band"), New DevExpress.XtraEditors.Controls.RadioGroupItem("BP501PTS 13-21", "13 - 21 Hz (501 points) - larger filter vector"), New DevExpress.XtraEditors.Controls.RadioGroupItem("BP501PTS 04-12", "4 - 12 Hz (501 points) - CO" & Global.Microsoft.VisualBasic.ChrW(8322) & ", H" & Global.Microsoft.VisualBasic.ChrW(8322) & "S, etc. - Preferred"), New DevExpress.XtraEditors.Controls.RadioGroupItem("BP201PTS 04-12", "4 - 12 Hz (201 points) - CO" & Global.Microsoft.VisualBasic.ChrW(8322) & ", H" & Global.Microsoft.VisualBasic.ChrW(8322) & "S, etc. - smaller vector"), New DevExpress.XtraEditors.Controls.RadioGroupItem("BP201PTS 05-11", "5 - 11 Hz (201 points) - CO" & Global.Microsoft.VisualBasic.ChrW(8322) & ", H" & Global.Microsoft.VisualBasic.ChrW(8322) & "S, etc. - tighter band"), New DevExpress.XtraEditors.Controls.RadioGroupItem("BP201PTS 06-10", "6 - 10 Hz (201 points) - CO" & Global.Microsoft.VisualBasic.ChrW(8322) & ", H" & Global.Microsoft.VisualBasic.ChrW(8322) & "S, etc. - even tighter band"), New DevExpress.XtraEditors.Controls.RadioGroupItem("BP201PTS 03-13", "3 - 13 Hz (201 points) - CO" & Global.Microsoft.VisualBasic.ChrW(8322) & ", H" & Global.Microsoft.VisualBasic.ChrW(8322) & "S, etc. - wider band"), New DevExpress.XtraEditors.Controls.RadioGroupItem("BP201PTS 02-14", "2 - 14 Hz (201 points) - CO" & Global.Microsoft.VisualBasic.ChrW(8322) & ", H" & Global.Microsoft.VisualBasic.ChrW(8322) & "S, etc. - even wider band"), New DevExpress.XtraEditors.Controls.RadioGroupItem("BP201PTS 03-11", "3 - 11 Hz (201 points) - Other - centred around 7 Hz"), New DevExpress.XtraEditors.Controls.RadioGroupItem("BP201PTS 05-12", "5 - 12 Hz (201 points) - Other - centred around 8.5 Hz"), New DevExpress.XtraEditors.Controls.RadioGroupItem("BP201PTS 05-13", "5 - 13 Hz (201 points) - Other - centred around 9 Hz"), New DevExpress.XtraEditors.Controls.RadioGroupItem("BP201PTS 10-18", "10 - 18 Hz (201 points) - Other - centred around 14 Hz")})
        Me.rgFilterChoice.Size = New System.Drawing.Size(388, 376)
        Me.rgFilterChoice.TabIndex = 1
        '
        'pic
        '
        Me.pic.Image = CType(resources.GetObject("pic.Image"), System.Drawing.Image)
        Me.pic.Location = New System.Drawing.Point(12, 12)
        Me.pic.Name = "pic"
        Me.pic.Size = New System.Drawing.Size(128, 128)
        Me.pic.TabIndex = 9
        Me.pic.TabStop = False
        '
        'dxfrmChooseFilter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(565, 447)
        Me.ControlBox = False
        Me.Controls.Add(Me.pic)
        Me.Controls.Add(Me.sbtnOK)
        Me.Controls.Add(Me.sbtnCancel)
        Me.Controls.Add(Me.rgFilterChoice)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "dxfrmChooseFilter"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Choose FIR Filter for Collar Display"
        CType(Me.rgFilterChoice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pic As System.Windows.Forms.PictureBox
    Friend WithEvents sbtnOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sbtnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents rgFilterChoice As DevExpress.XtraEditors.RadioGroup
End Class
