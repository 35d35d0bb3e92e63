''' <summary>
''' Asked before the SmartShot wizard opens: the time from which the wizard gathers shots (now, or a
''' given date and time), and whether voice recognition and audio feedback are on. The caller reads
''' the two buttons' texts, ceditUseCurrentTime and DateEditSpecificStartTime after OK.
''' </summary>
Public Class dxfrmGetWizardStartTime

    Private Const cstVoiceRecognitionEnabled As String = "Voice Recognition Enabled"
    Private Const cstVoiceRecognitionDisabled As String = "Voice Recognition Disabled"
    Private Const cstAudioFeedbackEnabled As String = "Audio Feedback Enabled"
    Private Const cstAudioFeedbackDisabled As String = "Audio Feedback Disabled"

    ' The device's port, kept for the wizard that follows; this form sends nothing on it.
    Private SerialPort1 As IO.Ports.SerialPort

    Public Sub New(ByRef thisSerialPort As IO.Ports.SerialPort)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        SerialPort1 = thisSerialPort
    End Sub

    Private Sub dxfrmGetWizardStartTime_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim _sAssemblyTitle As String
        'Set the appplications title...
        If My.Application.Info.Title <> "" Then
            _sAssemblyTitle = My.Application.Info.Title
        Else
            _sAssemblyTitle = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        Me.Text = String.Format("{0} - SmartShot Wizard Start Time", _sAssemblyTitle)

        ' The buttons start from the saved settings; the caller saves them back after OK.
        SetVoiceRecognitionText(My.Settings.SmartShot_Wiz_Voice_Recognizer_Enabled)
        SetSpeakerText(My.Settings.SmartShot_Wiz_Speaker_Enabled)

        ' A specific start time defaults to now, to the second.
        Dim dtNow As DateTime = Now
        Me.DateEditSpecificStartTime.DateTime = dtNow.AddTicks(-(dtNow.Ticks Mod TimeSpan.TicksPerSecond))
        Me.ceditUseCurrentTime.Checked = True
        Me.DateEditSpecificStartTime.Enabled = False
    End Sub

    Private Sub SetVoiceRecognitionText(ByVal boolEnabled As Boolean)
        If boolEnabled Then
            Me.sbtnVoiceRecognition.Text = cstVoiceRecognitionEnabled
        Else
            Me.sbtnVoiceRecognition.Text = cstVoiceRecognitionDisabled
        End If
    End Sub

    Private Sub SetSpeakerText(ByVal boolEnabled As Boolean)
        If boolEnabled Then
            Me.sbtnSpeaker.Text = cstAudioFeedbackEnabled
        Else
            Me.sbtnSpeaker.Text = cstAudioFeedbackDisabled
        End If
    End Sub

    Private Sub ceditUseCurrentTime_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ceditUseCurrentTime.CheckedChanged
        ' The date editor is used only when the current time is not.
        Me.DateEditSpecificStartTime.Enabled = Not Me.ceditUseCurrentTime.Checked
    End Sub

#Region "Button Related:"
    Private Sub sbtnVoiceRecognition_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnVoiceRecognition.Click
        SetVoiceRecognitionText(Me.sbtnVoiceRecognition.Text <> cstVoiceRecognitionEnabled)
    End Sub

    Private Sub sbtnSpeaker_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnSpeaker.Click
        SetSpeakerText(Me.sbtnSpeaker.Text <> cstAudioFeedbackEnabled)
    End Sub

    Private Sub sbtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Hide()
    End Sub

    Private Sub sbtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Hide()
    End Sub
#End Region

End Class
