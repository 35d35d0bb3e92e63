<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dxfrmGetWizardStartTime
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
        Me.lcQuestion = New DevExpress.XtraEditors.LabelControl
        Me.ceditUseCurrentTime = New DevExpress.XtraEditors.CheckEdit
        Me.lcSpecificStartTime = New DevExpress.XtraEditors.LabelControl
        Me.DateEditSpecificStartTime = New DevExpress.XtraEditors.DateEdit
        Me.sbtnVoiceRecognition = New DevExpress.XtraEditors.SimpleButton
        Me.sbtnSpeaker = New DevExpress.XtraEditors.SimpleButton
        Me.sbtnCancel = New DevExpress.XtraEditors.SimpleButton
        Me.sbtnOK = New DevExpress.XtraEditors.SimpleButton
        CType(Me.ceditUseCurrentTime.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateEditSpecificStartTime.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateEditSpecificStartTime.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lcQuestion
        '
        Me.lcQuestion.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lcQuestion.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lcQuestion.Location = New System.Drawing.Point(12, 12)
        Me.lcQuestion.Name = "lcQuestion"
        Me.lcQuestion.Size = New System.Drawing.Size(396, 32)
        Me.lcQuestion.TabIndex = 0
        Me.lcQuestion.Text = "From what time on should the SmartShot Wizard gather the shots of the device?"
        '
        'ceditUseCurrentTime
        '
        Me.ceditUseCurrentTime.EditValue = True
        Me.ceditUseCurrentTime.Location = New System.Drawing.Point(12, 56)
        Me.ceditUseCurrentTime.Name = "ceditUseCurrentTime"
        Me.ceditUseCurrentTime.Properties.Caption = "Use the current time"
        Me.ceditUseCurrentTime.Size = New System.Drawing.Size(396, 19)
        Me.ceditUseCurrentTime.TabIndex = 1
        '
        'lcSpecificStartTime
        '
        Me.lcSpecificStartTime.Location = New System.Drawing.Point(32, 88)
        Me.lcSpecificStartTime.Name = "lcSpecificStartTime"
        Me.lcSpecificStartTime.Size = New System.Drawing.Size(100, 13)
        Me.lcSpecificStartTime.TabIndex = 2
        Me.lcSpecificStartTime.Text = "Specific start time:"
        '
        'DateEditSpecificStartTime
        '
        Me.DateEditSpecificStartTime.EditValue = New Date(2006, 1, 1, 0, 0, 0, 0)
        Me.DateEditSpecificStartTime.Enabled = False
        Me.DateEditSpecificStartTime.Location = New System.Drawing.Point(140, 85)
        Me.DateEditSpecificStartTime.Name = "DateEditSpecificStartTime"
        Me.DateEditSpecificStartTime.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.DateEditSpecificStartTime.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DateEditSpecificStartTime.Properties.DisplayFormat.FormatString = "yyyy-MMM-dd    [HH:mm:ss]"
        Me.DateEditSpecificStartTime.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.DateEditSpecificStartTime.Properties.EditFormat.FormatString = "yyyy-MMM-dd    [HH:mm:ss]"
        Me.DateEditSpecificStartTime.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.DateEditSpecificStartTime.Properties.Mask.EditMask = "yyyy-MMM-dd    [HH:mm:ss]"
        Me.DateEditSpecificStartTime.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.DateEditSpecificStartTime.Properties.MaxValue = New Date(2099, 12, 31, 23, 59, 59, 0)
        Me.DateEditSpecificStartTime.Properties.MinValue = New Date(2006, 1, 1, 0, 0, 0, 0)
        Me.DateEditSpecificStartTime.Properties.NullDate = New Date(2006, 1, 1, 0, 0, 0, 0)
        Me.DateEditSpecificStartTime.Properties.VistaDisplayMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.DateEditSpecificStartTime.Properties.VistaEditTime = DevExpress.Utils.DefaultBoolean.[True]
        Me.DateEditSpecificStartTime.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.DateEditSpecificStartTime.Properties.VistaTimeProperties.DisplayFormat.FormatString = "HH:mm:ss"
        Me.DateEditSpecificStartTime.Properties.VistaTimeProperties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.DateEditSpecificStartTime.Properties.VistaTimeProperties.EditFormat.FormatString = "HH:mm:ss"
        Me.DateEditSpecificStartTime.Properties.VistaTimeProperties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.DateEditSpecificStartTime.Size = New System.Drawing.Size(202, 20)
        Me.DateEditSpecificStartTime.TabIndex = 3
        '
        'sbtnVoiceRecognition
        '
        Me.sbtnVoiceRecognition.Location = New System.Drawing.Point(12, 124)
        Me.sbtnVoiceRecognition.Name = "sbtnVoiceRecognition"
        Me.sbtnVoiceRecognition.Size = New System.Drawing.Size(195, 23)
        Me.sbtnVoiceRecognition.TabIndex = 4
        Me.sbtnVoiceRecognition.Text = "Voice Recognition Disabled"
        '
        'sbtnSpeaker
        '
        Me.sbtnSpeaker.Location = New System.Drawing.Point(213, 124)
        Me.sbtnSpeaker.Name = "sbtnSpeaker"
        Me.sbtnSpeaker.Size = New System.Drawing.Size(195, 23)
        Me.sbtnSpeaker.TabIndex = 5
        Me.sbtnSpeaker.Text = "Audio Feedback Disabled"
        '
        'sbtnCancel
        '
        Me.sbtnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.sbtnCancel.Location = New System.Drawing.Point(252, 168)
        Me.sbtnCancel.Name = "sbtnCancel"
        Me.sbtnCancel.Size = New System.Drawing.Size(75, 23)
        Me.sbtnCancel.TabIndex = 7
        Me.sbtnCancel.Text = "Cancel"
        '
        'sbtnOK
        '
        Me.sbtnOK.Location = New System.Drawing.Point(333, 168)
        Me.sbtnOK.Name = "sbtnOK"
        Me.sbtnOK.Size = New System.Drawing.Size(75, 23)
        Me.sbtnOK.TabIndex = 6
        Me.sbtnOK.Text = "OK"
        '
        'dxfrmGetWizardStartTime
        '
        Me.AcceptButton = Me.sbtnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.sbtnCancel
        Me.ClientSize = New System.Drawing.Size(420, 203)
        Me.Controls.Add(Me.sbtnOK)
        Me.Controls.Add(Me.sbtnCancel)
        Me.Controls.Add(Me.sbtnSpeaker)
        Me.Controls.Add(Me.sbtnVoiceRecognition)
        Me.Controls.Add(Me.DateEditSpecificStartTime)
        Me.Controls.Add(Me.lcSpecificStartTime)
        Me.Controls.Add(Me.ceditUseCurrentTime)
        Me.Controls.Add(Me.lcQuestion)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dxfrmGetWizardStartTime"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "SmartShot Wizard Start Time"
        CType(Me.ceditUseCurrentTime.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateEditSpecificStartTime.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateEditSpecificStartTime.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lcQuestion As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ceditUseCurrentTime As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents lcSpecificStartTime As DevExpress.XtraEditors.LabelControl
    Friend WithEvents DateEditSpecificStartTime As DevExpress.XtraEditors.DateEdit
    Friend WithEvents sbtnVoiceRecognition As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sbtnSpeaker As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sbtnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sbtnOK As DevExpress.XtraEditors.SimpleButton
End Class
