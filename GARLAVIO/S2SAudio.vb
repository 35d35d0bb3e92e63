Option Explicit On

Imports System.Speech.Synthesis

Namespace Global.S2SAudio

    ''' <summary>
    ''' The audio cues of the S2S-M manual-shot instrument: spoken phrases and countdown numbers,
    ''' and sound effects. Callers pass the program's secret number (21) first; any other number
    ''' plays nothing.
    ''' </summary>
    Public Class AudioS2S

        Private Const cstSecretNumber As Integer = 21

        ' Phrase codes, as the callers define them. A positive number is a countdown number.
        Private Const cstSampleRecording As Integer = -4
        Private Const cstShotAbortedByUser As Integer = -3
        Private Const cstWarningErrorOccurredShotAborted As Integer = -2
        Private Const cstRecordingComplete As Integer = -1
        Private Const cstRecordingHasStarted As Integer = -99
        Private Const cstSendingShotCommand As Integer = 0

        ''' <summary>
        ''' Speaks a phrase (or a countdown number) with the voice asked for. When that voice isn't
        ''' installed, the synthesizer's default voice speaks.
        ''' </summary>
        Public Shared Sub PlayVoice(ByVal Secret As Integer, ByVal Phrase As Integer, ByVal VoiceName As String)
            If Secret <> cstSecretNumber Then Exit Sub

            Dim strText As String = PhraseText(Phrase)
            If strText.Length = 0 Then Exit Sub

            Using synth As New SpeechSynthesizer
                For Each iv As InstalledVoice In synth.GetInstalledVoices
                    If iv.VoiceInfo.Name = VoiceName Then
                        synth.SelectVoice(VoiceName)
                        Exit For
                    End If
                Next
                synth.SetOutputToDefaultAudioDevice()
                synth.Speak(strText)
            End Using
        End Sub

        ''' <summary>
        ''' Plays a sound effect (AirHorn, Alarm, Beep, BellBeep, ...). There is no wave of each
        ''' effect here, so every effect sounds the console bell; the effect's name is written to
        ''' the console with it.
        ''' </summary>
        Public Shared Sub PlaySoundFX(ByVal Secret As Integer, ByVal SFXName As String)
            If Secret <> cstSecretNumber Then Exit Sub
            If SFXName Is Nothing OrElse SFXName.Trim.Length = 0 Then Exit Sub

            Console.WriteLine("[sound] " & SFXName.Trim)
            Console.Beep()
        End Sub

        ''' <summary>The words of a phrase code; "" for an unknown code.</summary>
        Private Shared Function PhraseText(ByVal Phrase As Integer) As String
            Select Case Phrase
                Case cstSendingShotCommand
                    Return "Sending shot command."
                Case cstRecordingComplete
                    Return "Recording complete."
                Case cstWarningErrorOccurredShotAborted
                    Return "Warning! An error occurred. Shot aborted."
                Case cstShotAbortedByUser
                    Return "Shot aborted by user."
                Case cstSampleRecording
                    Return "This is a sample recording."
                Case cstRecordingHasStarted
                    Return "Recording has started."
                Case Is > 0
                    Return Phrase.ToString
                Case Else
                    Return ""
            End Select
        End Function

    End Class

End Namespace
