<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dxfrmChangeWellNameUWI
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dxfrmChangeWellNameUWI))
        Me.sbtnOK = New DevExpress.XtraEditors.SimpleButton
        Me.sbtnCancel = New DevExpress.XtraEditors.SimpleButton
        Me.picPanel = New System.Windows.Forms.PictureBox
        Me.lcUWI = New DevExpress.XtraEditors.LabelControl
        Me.lcWellName = New DevExpress.XtraEditors.LabelControl
        Me.teditWellName = New DevExpress.XtraEditors.TextEdit
        Me.teditUWI = New DevExpress.XtraEditors.TextEdit
        Me.sbtnFlipValues = New DevExpress.XtraEditors.SimpleButton
        CType(Me.picPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.teditWellName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.teditUWI.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'sbtnOK
        '
        Me.sbtnOK.Location = New System.Drawing.Point(465, 117)
        Me.sbtnOK.Name = "sbtnOK"
        Me.sbtnOK.Size = New System.Drawing.Size(75, 23)
        Me.sbtnOK.TabIndex = 1
        Me.sbtnOK.Text = "OK"
        '
        'sbtnCancel
        '
        Me.sbtnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.sbtnCancel.Location = New System.Drawing.Point(384, 117)
        Me.sbtnCancel.Name = "sbtnCancel"
        Me.sbtnCancel.Size = New System.Drawing.Size(75, 23)
        Me.sbtnCancel.TabIndex = 0
        Me.sbtnCancel.Text = "Cancel"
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
        'lcUWI
        '
        Me.lcUWI.Location = New System.Drawing.Point(148, 12)
        Me.lcUWI.Name = "lcUWI"
        Me.lcUWI.Size = New System.Drawing.Size(25, 13)
        Me.lcUWI.TabIndex = 14
        Me.lcUWI.Text = "UWI:"
        '
        'lcWellName
        '
        Me.lcWellName.Location = New System.Drawing.Point(150, 63)
        Me.lcWellName.Name = "lcWellName"
        Me.lcWellName.Size = New System.Drawing.Size(54, 13)
        Me.lcWellName.TabIndex = 16
        Me.lcWellName.Text = "Well Name:"
        '
        'teditWellName
        '
        Me.teditWellName.Location = New System.Drawing.Point(221, 60)
        Me.teditWellName.Name = "teditWellName"
        Me.teditWellName.Properties.MaxLength = 32
        Me.teditWellName.Size = New System.Drawing.Size(319, 20)
        Me.teditWellName.TabIndex = 3
        '
        'teditUWI
        '
        Me.teditUWI.Location = New System.Drawing.Point(219, 9)
        Me.teditUWI.Name = "teditUWI"
        Me.teditUWI.Properties.MaxLength = 32
        Me.teditUWI.Size = New System.Drawing.Size(319, 20)
        Me.teditUWI.TabIndex = 2
        '
        'sbtnFlipValues
        '
        Me.sbtnFlipValues.Location = New System.Drawing.Point(148, 117)
        Me.sbtnFlipValues.Name = "sbtnFlipValues"
        Me.sbtnFlipValues.Size = New System.Drawing.Size(75, 23)
        Me.sbtnFlipValues.TabIndex = 4
        Me.sbtnFlipValues.Text = "Flip Values"
        '
        'dxfrmChangeWellNameUWI
        '
        Me.AcceptButton = Me.sbtnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.sbtnCancel
        Me.ClientSize = New System.Drawing.Size(550, 152)
        Me.ControlBox = False
        Me.Controls.Add(Me.lcUWI)
        Me.Controls.Add(Me.lcWellName)
        Me.Controls.Add(Me.teditWellName)
        Me.Controls.Add(Me.teditUWI)
        Me.Controls.Add(Me.sbtnOK)
        Me.Controls.Add(Me.sbtnFlipValues)
        Me.Controls.Add(Me.sbtnCancel)
        Me.Controls.Add(Me.picPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "dxfrmChangeWellNameUWI"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Change Well Name and U.W.I. - for all SELECT-ed Grid Rows"
        CType(Me.picPanel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.teditWellName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.teditUWI.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents picPanel As System.Windows.Forms.PictureBox
    Friend WithEvents sbtnOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sbtnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lcUWI As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcWellName As DevExpress.XtraEditors.LabelControl
    Friend WithEvents teditWellName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents teditUWI As DevExpress.XtraEditors.TextEdit
    Friend WithEvents sbtnFlipValues As DevExpress.XtraEditors.SimpleButton
End Class
