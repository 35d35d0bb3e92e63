Public Class dxfrmAudioSettings

    ''' <summary>
    ''' Negative codes share one integer range with the -99 and 0 values; cstSampleRecording is the
    ''' one handed to PlayVoice for previews.
    ''' </summary>
    Private Const cstSampleRecording As Integer = -4
    Private Const cstShotAbortedByUser As Integer = -3
    Private Const cstWarningErrorOccurredShotAborted As Integer = -2
    Private Const cstRecordingComplete As Integer = -1
    Private Const cstRecordingHasStarted As Integer = -99
    Private Const cstSendingShotCommand As Integer = 0
    ''' <summary>
    ''' Passed unchanged as the first argument of both the sound-effect and voice preview calls.
    ''' </summary>
    Private Const cstSecretNumber As Integer = 21

    ''' <summary>
    ''' Sound-effect choices can only be edited while this box is ticked; unticking greys them out
    ''' but keeps their value, which OK still saves.
    ''' </summary>
    Private Sub ceditCountdownSFX_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ceditCountdownSFX.CheckedChanged
        rgSFXName.Enabled = ceditCountdownSFX.Checked
        pcSFXName.Enabled = ceditCountdownSFX.Checked
    End Sub

    Private Sub sbtnStopVoiceSample_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnStopVoiceSample.Click
        My.Computer.Audio.Stop()
    End Sub

    Private Sub sbtnPlaySFXSample_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnPlaySFXSample.Click
        Dim editValue As Object = rgSFXName.EditValue

        ' The selected value is compared late-bound against the known effect names, and any other
        ' selection plays nothing.
        If editValue = "AirHorn" OrElse editValue = "Alarm" OrElse editValue = "Beep" OrElse editValue = "BellBeep" OrElse editValue = "BellGong" OrElse editValue = "BellNote1" OrElse editValue = "BellNote2" OrElse editValue = "CarHorn" OrElse editValue = "Guitar" OrElse editValue = "Klaxon" OrElse editValue = "ShipHorn" OrElse editValue = "TruckHorn" OrElse editValue = "Violin" Then
            S2SAudio.AudioS2S.PlaySoundFX(cstSecretNumber, rgSFXName.EditValue)
        End If
    End Sub

    Private Sub sbtnPlayVoiceSample_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnPlayVoiceSample.Click
        Dim editValue As Object = rgVoiceName.EditValue

        ' Only the four listed voices are previewed, with cstSampleRecording passed as the status
        ' code.
        If editValue = "Kate" OrElse editValue = "Paul" OrElse editValue = "Rachel" OrElse editValue = "Peter" Then
            S2SAudio.AudioS2S.PlayVoice(cstSecretNumber, cstSampleRecording, rgVoiceName.EditValue)
        End If
    End Sub

    Private Sub sbtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnOK.Click
        My.Settings.S2SM_VoiceName = rgVoiceName.EditValue
        ' The setting stores the opposite of the checkbox, so ticked countdown effects save
        ' UseVoiceCues as False, and Load inverts it back.
        My.Settings.S2SM_UseVoiceCues = Not (ceditCountdownSFX.Checked)
        My.Settings.S2SM_SFXName = rgSFXName.EditValue
        ' Saving persists the choices, so the next Load reads them back.
        My.Settings.Save()

        Me.DialogResult = Windows.Forms.DialogResult.OK
        ' Hiding instead of closing keeps the instance and its DialogResult available to the
        ' caller.
        Me.Hide()
    End Sub

    Private Sub dxfrmAudioSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        rgVoiceName.EditValue = My.Settings.S2SM_VoiceName
        ceditCountdownSFX.Checked = Not (My.Settings.S2SM_UseVoiceCues)
        rgSFXName.EditValue = My.Settings.S2SM_SFXName

    End Sub

    Private Sub sbtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnCancel.Click
        ' Cancel leaves My.Settings untouched, so the previously saved choices stay in force.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Hide()
    End Sub


End Class
