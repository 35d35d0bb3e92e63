' Runs a voice-driven wizard page where the operator speaks field values for tubing pressure,
' stroke length, pumping speed, pump speed and free-text shot notes. A speech recognition engine
' passed in by the caller gets one command grammar, one keyword grammar per field, and two
' dictation grammars; reco_SpeechRecognized routes each result by grammar name. A small state
' machine in CurrentAudioInputState, driven by SetAudioState and the recognizer's audio-state
' events, decides when a value is complete. TimerSilence then fires UpdateValue, which writes the
' value into its edit control and speaks a confirmation. Recognition is paused around every spoken
' confirmation and resumed afterwards.
Imports System.IO.Ports
Imports System.Speech
Imports System.Speech.Recognition
Public Class dxucWiz_GetAudioFieldNotes
    ''' <summary>
    ''' States of the value-capture cycle: waiting for a keyword, waiting for the value, and a
    ''' silence countdown (EndValueSilenceStarted) that commits the value when TimerSilence ticks.
    ''' </summary>
    Private Enum AudioInputState As Integer
        WaitingForAnyInput = 0
        WaitingForYesNo = 1
        WaitingForValue = 2
        EndValueSilenceStarted = 3
        AudioInputStopped = 4
    End Enum
    ''' <summary>
    ''' Read by the audio-state and recognition handlers to decide whether silence or dictation
    ''' belongs to a value. SetAudioState and GetAudioFieldNotes_StopListening are the only places
    ''' that change it.
    ''' </summary>
    Private CurrentAudioInputState As AudioInputState
    Private ConnectedSerialPort As System.IO.Ports.SerialPort
    ''' <summary>
    ''' The engine is passed in, not created here, so the UnloadAllGrammars call in
    ''' GetAudioFieldNotes_StartListening clears any grammars the engine already held.
    ''' </summary>
    Private reco As SpeechRecognitionEngine
    Private fMainForm As Form
    Private fWiz As dxfrmS2SWiz
    ''' <summary>
    ''' Holds the last recognized text, so RepeatVerbalCommand can speak it back and the status
    ''' label can show it. reco_SpeechRecognized empties it when it returns.
    ''' </summary>
    Private RecognizedWord As String = ""
    ''' <summary>
    ''' The on-screen keyboard process whose id is reported by the launcher in ShowKeyboard; Nothing
    ''' when no keyboard is being tracked.
    ''' </summary>
    Private oskProcess As System.Diagnostics.Process
    ''' <summary>
    ''' Only stores the serial port, main form, recognizer and wizard form. Listening starts in the
    ''' Load handler, not here.
    ''' </summary>
    Public Sub New(ByRef thisSerialPort As System.IO.Ports.SerialPort, ByRef MainForm As Form, ByRef SpeechReco As SpeechRecognitionEngine, ByRef fWizardForm As dxfrmS2SWiz)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        Me.ConnectedSerialPort = thisSerialPort
        Me.fMainForm = MainForm
        Me.reco = SpeechReco
        Me.fWiz = fWizardForm
    End Sub
#Region "Audio Input"
    ''' <summary>
    ''' Cancels any recognition in progress, then pumps the message loop until the engine reports
    ''' Stopped before detaching the input. Changing the input while the engine is still running
    ''' could throw. Any exception is swallowed, and the label still reads "NOT Listening...".
    ''' </summary>
    Private Sub GetAudioFieldNotes_PauseListening()
        Try
            Me.reco.RecognizeAsyncCancel()

            Application.DoEvents()
            Me.reco.RequestRecognizerUpdate()
            Application.DoEvents()
            ' Busy-waits on AudioState. DoEvents keeps pending recognizer events and UI updates
            ' flowing while it waits.
            While True
                If (Me.reco.AudioState = System.Speech.Recognition.AudioState.Stopped) Then
                    Me.reco.SetInputToNull()
                    Application.DoEvents()
                    Me.reco.RequestRecognizerUpdate()
                    Application.DoEvents()
                    Exit While
                Else 'need to still process/lose waiting requests
                    Application.DoEvents()
                End If
            End While
        Catch ex As Exception

        End Try
        ' Runs even after an exception inside the Try, so the label can disagree with the engine's
        ' real state.
        Me.lsliListeningStatus.Text = "NOT Listening..."
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Mirror of the pause routine. It waits for Stopped, reattaches the default microphone, and
    ''' restarts continuous recognition.
    ''' </summary>
    Private Sub GetAudioFieldNotes_ResumeListening()
        Try
            Me.reco.RecognizeAsyncCancel()

            Application.DoEvents()
            Me.reco.RequestRecognizerUpdate()
            Application.DoEvents()
            While True
                If (Me.reco.AudioState = System.Speech.Recognition.AudioState.Stopped) Then
                    Try
                        ' With no usable audio device, input falls back to null. RecognizeAsync
                        ' then still starts, but hears nothing.
                        Me.reco.SetInputToDefaultAudioDevice()
                    Catch ex As Exception
                        Me.reco.SetInputToNull()
                    End Try

                    Application.DoEvents()
                    ' Multiple mode keeps recognizing after each phrase instead of stopping after
                    ' the first result.
                    Me.reco.RecognizeAsync(RecognizeMode.Multiple)
                    Application.DoEvents()
                    Me.reco.RequestRecognizerUpdate()
                    Application.DoEvents()
                    Exit While
                Else 'need to still process/lose waiting requests
                    Application.DoEvents()
                End If
            End While
        Catch ex As Exception
        End Try
        Me.lsliListeningStatus.Text = "Listening..."
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Detaches the event handlers first, so no late recognition or audio event reaches this
    ''' control while shutting down. It then stops the engine and marks the state machine as
    ''' stopped. Does nothing when the voice recognizer setting is off.
    ''' </summary>
    Friend Sub GetAudioFieldNotes_StopListening()
        If My.Settings.SmartShot_Wiz_Voice_Recognizer_Enabled = False Then
            Exit Sub
        End If
        Try
            ' These four handlers are added in GetAudioFieldNotes_StartListening. Removing a
            ' handler that is not attached does nothing.
            RemoveHandler Me.reco.SpeechRecognized, AddressOf reco_SpeechRecognized
            RemoveHandler Me.reco.SpeechRecognitionRejected, AddressOf reco_SpeechRecognitionRejected
            RemoveHandler Me.reco.AudioLevelUpdated, AddressOf reco_AudioLevelUpdated
            RemoveHandler Me.reco.AudioStateChanged, AddressOf reco_AudioStateChanged
        Catch ex As Exception
        End Try
        Try
            Me.reco.RequestRecognizerUpdate()
            ' An already stopped engine is cancelled. Otherwise RecognizeAsyncStop lets the
            ' current phrase finish before stopping, while RecognizeAsyncCancel would drop it.
            If (Me.reco.AudioState = AudioState.Stopped) Then
                Me.reco.RecognizeAsyncCancel()
                Application.DoEvents()
            Else
                Me.reco.RecognizeAsyncStop()
                Application.DoEvents()
            End If
            Me.reco.RequestRecognizerUpdate()
            Application.DoEvents()
            ' Blocks, while pumping messages, until the engine reports Stopped.
            While True
                If (Me.reco.AudioState = System.Speech.Recognition.AudioState.Stopped) Then
                    Exit While
                Else 'need to still process/lose waiting requests
                    Application.DoEvents()
                End If
            End While
        Catch ex As Exception
        End Try

        ' Stopping the silence timer here keeps a pending countdown from calling UpdateValue after
        ' listening has ended.
        Me.CurrentAudioInputState = AudioInputState.AudioInputStopped
        Me.TimerSilence.Enabled = False
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Pauses recognition before the control speaks. Skipped when the voice recognizer setting is
    ''' off, and SetToAvailable follows the same rule.
    ''' </summary>
    Private Sub SetToBusy()
        If My.Settings.SmartShot_Wiz_Voice_Recognizer_Enabled = False Then
            Exit Sub
        End If
        GetAudioFieldNotes_PauseListening()
        Application.DoEvents()
    End Sub
    Private Sub SetToAvailable()
        If My.Settings.SmartShot_Wiz_Voice_Recognizer_Enabled = False Then
            Exit Sub
        End If
        GetAudioFieldNotes_ResumeListening()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Speaks the last recognized word back with recognition paused around the speech, then clears
    ''' it. An empty or blank word does nothing.
    ''' </summary>
    Private Sub RepeatVerbalCommand()
        If Me.RecognizedWord.Trim.Length > 0 Then
            SetToBusy()
            Wiz_Vocalize(Me.RecognizedWord)
            Me.RecognizedWord = ""
            SetToAvailable()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the recognizer from scratch: microphone input, the grammars whose names
    ''' reco_SpeechRecognized matches as literal strings, event handlers and timeouts. It then
    ''' starts continuous recognition in the WaitingForAnyInput state. With the setting off, it only
    ''' hides the status items.
    ''' </summary>
    Friend Sub GetAudioFieldNotes_StartListening()
        If My.Settings.SmartShot_Wiz_Voice_Recognizer_Enabled Then
            Try
                Me.reco.SetInputToDefaultAudioDevice()
            Catch ex As Exception
                Me.reco.SetInputToNull()
            End Try
            ' Clears earlier grammars so that repeated calls do not stack duplicate grammars with
            ' the same names.
            Me.reco.UnloadAllGrammars()

            'Create a grammar builder to define a list of verbal actions
            Dim verbalCommands As New System.Speech.Recognition.Choices
            ' The words listed here must match the Case lists in reco_SpeechRecognized exactly. A
            ' word added here but not there is recognized and then ignored, unless the current
            ' variable is Shot Notes, which appends any command word to the notes.
            verbalCommands.Add(New String() {"ok", "okay", "done", "finish", "finished", "re-do", "re-do input", "correct", "correction"})
            Dim verbalCommandsGrammarBuilder As New System.Speech.Recognition.GrammarBuilder
            verbalCommandsGrammarBuilder.Culture = Me.reco.RecognizerInfo.Culture
            verbalCommandsGrammarBuilder.Append(verbalCommands)

            'Instantiate the grammar object based on the grammar builder.
            Dim VerbalCommandGrammar As Grammar = New Grammar(verbalCommandsGrammarBuilder)
            VerbalCommandGrammar.Name = "Verbal Commands"
            VerbalCommandGrammar.Enabled = True
            Me.reco.LoadGrammar(VerbalCommandGrammar)

            'The normal dictation cannot define numbers correctly
            'Define additional numeric grammars with semantic key tags and add the grammar object to the recognizer using the LoadGrammar method.
            'This will enable the semantic key tags with numeric values to be detected properly
            Dim numericValuesAnswer As New System.Speech.Recognition.GrammarBuilder
            numericValuesAnswer.Culture = Me.reco.RecognizerInfo.Culture
            ' A spelling-dictation tail shared by the four numeric keyword grammars, so a phrase
            ' such as "tubing pressure is 350" can match as one result whose text contains the
            ' number.
            numericValuesAnswer.AppendDictation("spelling")

            Dim ShotNotesChoices As New System.Speech.Recognition.Choices
            ' Unlike the numeric grammars, no dictation is appended, so this grammar matches only
            ' the keyword itself. The notes text arrives later through the dictation grammars.
            ShotNotesChoices.Add(New String() {"shot notes", "the shot notes", "shot notes is", "shot notes is equal to", "the shot notes is equal to", _
                                                "notes", "the notes", "notes is", "notes is equal to", "the notes is equal to"})
            Dim ShotNotesGrammarBuilder As New System.Speech.Recognition.GrammarBuilder
            ShotNotesGrammarBuilder.Culture = Me.reco.RecognizerInfo.Culture
            ShotNotesGrammarBuilder.Append(ShotNotesChoices)

            Dim ShotNotesGrammar As Grammar = New Grammar(ShotNotesGrammarBuilder)
            ShotNotesGrammar.Name = "Shot Notes Grammar"
            ShotNotesGrammar.Enabled = True
            Me.reco.LoadGrammar(ShotNotesGrammar)

            Dim TubingPressureChoices As New System.Speech.Recognition.Choices
            TubingPressureChoices.Add(New String() {"tubing pressure", "the tubing pressure", "tubing pressure is", "tubing pressure is equal to", "the tubing pressure is equal to"})
            Dim TubingPressureGrammarBuilder As New System.Speech.Recognition.GrammarBuilder
            TubingPressureGrammarBuilder.Culture = Me.reco.RecognizerInfo.Culture
            TubingPressureGrammarBuilder.Append(TubingPressureChoices)
            ' The key name is not read back anywhere in the handler; the number is taken by
            ' scanning the result text word by word.
            TubingPressureGrammarBuilder.Append(New SemanticResultKey("DictationInput", numericValuesAnswer))
            Dim TubingPressureGrammar As Grammar = New Grammar(TubingPressureGrammarBuilder)
            TubingPressureGrammar.Name = "Tubing Pressure Grammar"
            TubingPressureGrammar.Enabled = True
            Me.reco.LoadGrammar(TubingPressureGrammar)

            Dim StrokeLengthChoices As New System.Speech.Recognition.Choices
            StrokeLengthChoices.Add(New String() {"stroke length", "the stroke length", "stroke length is", "stroke length is equal to", "the stroke length is equal to", _
                                                    "length", "the length", "length is", "length is equal to", "the length is equal to", _
                                                    "stroke", "the stroke", "stroke is", "stroke is equal to", "the stroke is equal to", _
                                                    "inch", "the inch", "inch is", "inch is equal to", "the inch is equal to"})
            Dim StrokeLengthGrammarBuilder As New System.Speech.Recognition.GrammarBuilder
            StrokeLengthGrammarBuilder.Culture = Me.reco.RecognizerInfo.Culture
            StrokeLengthGrammarBuilder.Append(StrokeLengthChoices)
            StrokeLengthGrammarBuilder.Append(New SemanticResultKey("DictationInput", numericValuesAnswer))
            Dim StrokeLengthGrammar As Grammar = New Grammar(StrokeLengthGrammarBuilder)
            StrokeLengthGrammar.Name = "Stroke Length Grammar"
            StrokeLengthGrammar.Enabled = True
            Me.reco.LoadGrammar(StrokeLengthGrammar)

            Dim PumpingSpeedChoices As New System.Speech.Recognition.Choices
            PumpingSpeedChoices.Add(New String() {"pumping speed", "the pumping speed", "pumping speed is", "pumping speed is equal to", "the pumping speed is equal to", _
                                                    "SPM", "the SPM", "SPM is", "SPM is equal to", "the SPM is equal to"})
            Dim PumpingSpeedGrammarBuilder As New System.Speech.Recognition.GrammarBuilder
            PumpingSpeedGrammarBuilder.Culture = Me.reco.RecognizerInfo.Culture
            PumpingSpeedGrammarBuilder.Append(PumpingSpeedChoices)
            PumpingSpeedGrammarBuilder.Append(New SemanticResultKey("DictationInput", numericValuesAnswer))
            Dim PumpingSpeedGrammar As Grammar = New Grammar(PumpingSpeedGrammarBuilder)
            PumpingSpeedGrammar.Name = "Pumping Speed Grammar"
            PumpingSpeedGrammar.Enabled = True
            Me.reco.LoadGrammar(PumpingSpeedGrammar)

            Dim PumpSpeedChoices As New System.Speech.Recognition.Choices
            PumpSpeedChoices.Add(New String() {"pump speed", "the pump speed", "pump speed is", "pump speed is equal to", "the pump speed is equal to", _
                                                    "RPM", "the RPM", "RPM is", "RPM is equal to", "the RPM is equal to"})

            'Build the Pump Speed grammar
            Dim PumpSpeedGrammarBuilder As New System.Speech.Recognition.GrammarBuilder
            PumpSpeedGrammarBuilder.Culture = Me.reco.RecognizerInfo.Culture
            PumpSpeedGrammarBuilder.Append(PumpSpeedChoices)
            PumpSpeedGrammarBuilder.Append(New SemanticResultKey("DictationInput", numericValuesAnswer))
            Dim PumpSpeedGrammar As Grammar = New Grammar(PumpSpeedGrammarBuilder)
            PumpSpeedGrammar.Name = "Pump Speed Grammar"
            PumpSpeedGrammar.Enabled = True
            Me.reco.LoadGrammar(PumpSpeedGrammar)

            'Standard dictation grammar
            Dim dictationGrammar As New DictationGrammar
            dictationGrammar.Name = "default dictation"
            dictationGrammar.Enabled = True
            ' Together with the default dictation grammar, this catches free speech that no
            ' keyword grammar matches, such as a bare value or shot-notes text.
            Dim spellingDictationGrammar As New DictationGrammar("grammar:dictation#spelling")
            spellingDictationGrammar.Name = "spelling dictation"
            spellingDictationGrammar.Enabled = True

            Me.reco.LoadGrammar(dictationGrammar)
            Me.reco.LoadGrammar(spellingDictationGrammar)

            ' Each call adds the four handlers, and GetAudioFieldNotes_StopListening removes them.
            ' Calling start twice without a stop in between would attach every handler twice.
            AddHandler Me.reco.SpeechRecognized, AddressOf reco_SpeechRecognized
            AddHandler Me.reco.SpeechRecognitionRejected, AddressOf reco_SpeechRecognitionRejected
            AddHandler Me.reco.AudioLevelUpdated, AddressOf reco_AudioLevelUpdated
            AddHandler Me.reco.AudioStateChanged, AddressOf Me.reco_AudioStateChanged

            ' Short timeouts make the engine end a phrase after 1.5 seconds of trailing silence,
            ' and give up on 2 seconds of babble, rather than holding the microphone open.
            Me.reco.InitialSilenceTimeout = TimeSpan.FromSeconds(1)  'do not wait before complaining
            Me.reco.BabbleTimeout = TimeSpan.FromSeconds(2)
            Me.reco.EndSilenceTimeout = TimeSpan.FromSeconds(1.5)
            Me.reco.EndSilenceTimeoutAmbiguous = TimeSpan.FromSeconds(1.5)
            Me.reco.RequestRecognizerUpdate()

            Me.reco.RecognizeAsync(RecognizeMode.Multiple)
            Me.lsliListeningStatus.Text = "Listening..."
            Me.lsliListeningStatus.ContentVisible = True
            Me.lsliWordRecognition.Text = ""
            Me.lsliWordRecognition.ContentVisible = True
            ' The silence timer is disabled after entering WaitingForAnyInput, so no countdown
            ' left from an earlier session can fire.
            Me.CurrentAudioInputState = AudioInputState.WaitingForAnyInput
            Me.TimerSilence.Enabled = False
        Else
            Me.lsliListeningStatus.ContentVisible = False
            Me.lsliWordRecognition.ContentVisible = False
        End If
        Application.DoEvents()
    End Sub


    ''' <summary>
    ''' Maps the engine's level to the volume bar. Anything outside 0..100 shows as 0, which keeps
    ''' an out-of-range Position from being set.
    ''' </summary>
    Private Sub reco_AudioLevelUpdated(ByVal sender As Object, ByVal e As System.Speech.Recognition.AudioLevelUpdatedEventArgs)
        Dim iTemp As Integer = e.AudioLevel
        If iTemp >= 0 And iTemp <= 100 Then
            Me.pbcSpeechVolume.Position = e.AudioLevel
        Else
            Me.pbcSpeechVolume.Position = 0
        End If
    End Sub
    ''' <summary>
    ''' Drives the silence countdown. Silence while a value is pending starts the timer, and fresh
    ''' speech cancels it and returns to WaitingForValue.
    ''' </summary>
    Private Sub reco_AudioStateChanged(ByVal sender As Object, ByVal e As System.Speech.Recognition.AudioStateChangedEventArgs)
        'reset silence time out if not silent now
        If e.AudioState <> System.Speech.Recognition.AudioState.Silence Then
            If Me.TimerSilence.Enabled Then
                Me.TimerSilence.Enabled = False
            End If
        End If

        'handle new audio state
        Select Case e.AudioState
            Case System.Speech.Recognition.AudioState.Silence
                Me.lsliListeningStatus.Text = "Silence"
                If Me.CurrentAudioInputState = AudioInputState.WaitingForValue Then
                    ' Shot Notes starts the countdown even with nothing heard yet. In that case
                    ' UpdateValue clears the notes field when the timer ticks.
                    If Me.teditValueHeard.Text.Trim.Length > 0 Or Me.teditCurrentVariable.Text = "Shot Notes" Then
                        'start end silence timer for cue that value is now complete
                        SetAudioState(AudioInputState.EndValueSilenceStarted)
                    End If
                End If
            Case System.Speech.Recognition.AudioState.Speech
                'Sound is being detected as speech
                Me.lsliListeningStatus.Text = "Listening"
                ' Speech during the countdown restarts value capture. The timer was already
                ' stopped by the check above, so the value is not committed mid-sentence.
                If Me.CurrentAudioInputState = AudioInputState.EndValueSilenceStarted Then
                    'set state back to listening for a value
                    SetAudioState(AudioInputState.WaitingForValue)
                End If
            Case System.Speech.Recognition.AudioState.Stopped
                'rec has been stopped
                Me.lsliListeningStatus.Text = "Not Listening"
            Case Else
        End Select
    End Sub
    ''' <summary>
    ''' Routes a result by the name of the grammar that matched it. Command words finish or redo
    ''' input, field keywords select the variable and may carry the value, and dictation supplies
    ''' the value. While Shot Notes is the current variable, recognized text of every kind is
    ''' appended to the notes instead.
    ''' </summary>
    Private Sub reco_SpeechRecognized(ByVal sender As Object, ByVal e As System.Speech.Recognition.SpeechRecognizedEventArgs)
        Dim sWord As String
        Dim sWords() As String
        Dim sWordToUse As String
        Dim i As Short
        Select Case e.Result.Grammar.Name
            Case "Verbal Commands"
                ' Here the command word itself becomes note text. For example, "done" turns the
                ' notes into " done", and that text is committed at once.
                If Me.teditCurrentVariable.Text = "Shot Notes" Then 'field notes are completed with a value gathered from audio input
                    If Me.teditValueHeard.Text.Length < Me.teditShotNotes.Properties.MaxLength Then
                        Try
                            sWord = e.Result.Text
                            ' The leading space separates phrases. Starting from empty, the text
                            ' becomes " pump ok", which is why later checks trim it.
                            Me.teditValueHeard.Text &= " " & sWord
                            SetAudioState(AudioInputState.WaitingForValue)
                        Catch ex As Exception
                        End Try
                        ' Commits right away. UpdateValue then clears the current variable, so
                        ' each phrase is saved on its own and the next phrase needs "shot notes"
                        ' again.
                        If Me.teditValueHeard.Text.Trim.Length > 0 Then
                            UpdateValue()
                        End If
                    Else
                        UpdateValue()
                    End If
                Else
                    'fetch the results object from the event arguments
                    Me.RecognizedWord = e.Result.Text
                    Select Case e.Result.Text
                        Case "ok", "okay", "done", "finish", "finished"
                            'we are done, go to the next message.
                            Me.RepeatVerbalCommand()
                            ' Echoes the word, then leaves the page through the cancel button's
                            ' click logic, which speaks a message and activates the gather-shots
                            ' page.
                            Me.sbtnCancel.PerformClick()
                        ' Redo only acts when a variable is selected. It discards the heard value
                        ' and waits for a new one for the same variable.
                        Case "re-do", "re-do input", "correct", "correction"
                            If Me.teditCurrentVariable.Text.Trim.Length > 0 Then
                                Me.RepeatVerbalCommand()
                                Me.teditValueHeard.Text = ""
                                SetAudioState(AudioInputState.WaitingForValue)
                            End If
                    End Select
                End If
                ' Overwrites the value RepeatVerbalCommand cleared, so the label shows the command
                ' even after it was echoed.
                Me.RecognizedWord = e.Result.Text
                Me.lsliWordRecognition.Text = Me.RecognizedWord & " [Recognized]"
                Me.lsliWordRecognition.AppearanceItemCaption.BackColor = System.Drawing.Color.GreenYellow
            ' Keyword grammars. When Shot Notes is current, even a phrase like "tubing pressure is
            ' 5" is appended to the notes instead of switching fields.
            Case "Tubing Pressure Grammar", "Stroke Length Grammar", "Pumping Speed Grammar", "Pump Speed Grammar", "Shot Notes Grammar"
                If Me.teditCurrentVariable.Text = "Shot Notes" Then
                    If Me.teditValueHeard.Text.Length < Me.teditShotNotes.Properties.MaxLength Then
                        Try
                            sWord = e.Result.Text
                            Me.teditValueHeard.Text &= " " & sWord
                            SetAudioState(AudioInputState.WaitingForValue)
                        Catch ex As Exception
                        End Try
                        If Me.teditValueHeard.Text.Trim.Length > 0 Then
                            UpdateValue()
                        End If
                    Else
                        UpdateValue()
                    End If
                Else
                    ' Each Case text must equal a Case label in UpdateValue. Any other text makes
                    ' UpdateValue reset the page without saving.
                    Select Case e.Result.Grammar.Name
                        Case "Tubing Pressure Grammar"
                            Me.teditCurrentVariable.Text = "Tubing Pressure (kPag)"
                            Me.teditValueHeard.Text = ""
                        Case "Stroke Length Grammar"
                            Me.teditCurrentVariable.Text = "Stroke Length (Inch(es))"
                            Me.teditValueHeard.Text = ""
                        Case "Pumping Speed Grammar"
                            Me.teditCurrentVariable.Text = "Pumping Speed (SPM)"
                            Me.teditValueHeard.Text = ""
                        Case "Pump Speed Grammar"
                            Me.teditCurrentVariable.Text = "Pump Speed (RPM)"
                            Me.teditValueHeard.Text = ""
                        Case "Shot Notes Grammar"
                            Me.teditCurrentVariable.Text = "Shot Notes"
                            Me.teditValueHeard.Text = ""
                    End Select
                    SetAudioState(AudioInputState.WaitingForValue)
                    ' For a numeric field, the first word that survives CleanString and parses is
                    ' taken as the value and committed at once. For "stroke length is 64", the
                    ' words "stroke", "length" and "is" clean to empty, and "64" becomes 64. With
                    ' no number in the phrase, the page stays in WaitingForValue for later
                    ' dictation.
                    If e.Result.Grammar.Name <> "Shot Notes Grammar" Then
                        sWords = e.Result.Text.Split()
                        If sWords IsNot Nothing Then
                            If sWords.Length > 0 Then
                                For i = 0 To sWords.Length - 1
                                    'some light cleanup
                                    sWordToUse = CleanString(sWords(i))
                                    If IsNumeric(sWordToUse) Then
                                        Dim dTemp As Double
                                        ' Parsing with the invariant culture means only a period
                                        ' counts as the decimal separator, matching the characters
                                        ' CleanString keeps.
                                        If Double.TryParse(sWordToUse, System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.InvariantCulture, dTemp) Then
                                            Me.teditValueHeard.Text = dTemp.ToString(System.Globalization.CultureInfo.InvariantCulture)
                                            UpdateValue()
                                            Exit For
                                        End If
                                    End If
                                Next
                            End If
                        End If
                    End If
                End If
                Me.RecognizedWord = e.Result.Text
                Me.lsliWordRecognition.Text = Me.RecognizedWord & " [Recognized]"
                Me.lsliWordRecognition.AppearanceItemCaption.BackColor = System.Drawing.Color.GreenYellow
            ' Dictation counts only while a value is pending for a selected variable. Free speech
            ' in WaitingForAnyInput is shown nowhere and dropped.
            Case "default dictation", "spelling dictation"
                If (Me.CurrentAudioInputState = AudioInputState.WaitingForValue Or Me.CurrentAudioInputState = AudioInputState.EndValueSilenceStarted) And _
                    Me.teditCurrentVariable.Text.Trim.Length > 0 Then
                    ' Same first-number rule as the keyword branch. For example, "set 350 kPa"
                    ' yields 350, while a result with no digits changes nothing and keeps the
                    ' silence countdown logic in charge.
                    If Me.teditCurrentVariable.Text <> "Shot Notes" Then
                        sWords = e.Result.Text.Split()
                        If sWords IsNot Nothing Then
                            If sWords.Length > 0 Then
                                For i = 0 To sWords.Length - 1
                                    'some light cleanup
                                    sWordToUse = CleanString(sWords(i))
                                    If IsNumeric(sWordToUse) Then
                                        Dim dTemp As Double
                                        If Double.TryParse(sWordToUse, System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.InvariantCulture, dTemp) Then
                                            Me.teditValueHeard.Text = dTemp.ToString(System.Globalization.CultureInfo.InvariantCulture)
                                            Me.RecognizedWord = e.Result.Text
                                            Me.lsliWordRecognition.Text = Me.RecognizedWord & " [Recognized]"
                                            Me.lsliWordRecognition.AppearanceItemCaption.BackColor = System.Drawing.Color.GreenYellow
                                            UpdateValue()
                                            Exit For
                                        End If
                                    End If
                                Next
                            End If
                        End If
                    Else 'field notes are completed with a value gathered from audio input
                        ' Notes keep growing only while the heard text is shorter than the notes
                        ' field's MaxLength. After that, each result just re-commits the existing
                        ' text.
                        If Me.teditValueHeard.Text.Length < Me.teditShotNotes.Properties.MaxLength Then
                            Try
                                sWord = e.Result.Text
                                Me.teditValueHeard.Text &= " " & sWord
                                SetAudioState(AudioInputState.WaitingForValue)
                            Catch ex As Exception
                            End Try
                            If Me.teditValueHeard.Text.Trim.Length > 0 Then
                                UpdateValue()
                            End If
                        Else
                            UpdateValue()
                        End If
                        Me.RecognizedWord = e.Result.Text
                        Me.lsliWordRecognition.Text = Me.RecognizedWord & " [Recognized]"
                        Me.lsliWordRecognition.AppearanceItemCaption.BackColor = System.Drawing.Color.GreenYellow
                    End If
                End If
        End Select
        ' Always cleared on exit, so RepeatVerbalCommand can only echo a word during the handling
        ' of that same result.
        Me.RecognizedWord = ""
    End Sub
    ''' <summary>
    ''' Keeps only digits, minus signs and periods, dropping every other character. For example,
    ''' "1,200" becomes "1200", "-3kPa" becomes "-3", and "psi" becomes an empty string, which
    ''' IsNumeric rejects.
    ''' </summary>
    Private Function CleanString(ByVal inString As String) As String
        Dim sTemp As String = ""
        If inString.Length > 0 Then
            For i As Short = 0 To inString.Length - 1
                Select Case inString.Substring(i, 1)
                    Case "-", ".", "0", "1", "2", "3", "4", "5", "6", "7", "8", "9"
                        'do nothing
                    Case Else
                        Continue For
                End Select
                sTemp &= inString.Substring(i, 1)
            Next
        End If
        Return sTemp
    End Function
    ''' <summary>
    ''' Shows the rejected text with a pink caption, the counterpart of the green-yellow used for
    ''' recognized results. It does not change the state machine.
    ''' </summary>
    Private Sub reco_SpeechRecognitionRejected(ByVal sender As Object, ByVal e As System.Speech.Recognition.SpeechRecognitionRejectedEventArgs)
        Me.lsliWordRecognition.Text = e.Result.Text & " [Rejected]"
        Me.lsliWordRecognition.AppearanceItemCaption.BackColor = System.Drawing.Color.LightPink
    End Sub

    ''' <summary>
    ''' Starts the keyboard through a hidden launcher and waits for it to exit. The launcher's exit
    ''' code is then treated as the process id of the on-screen keyboard, which is kept in
    ''' oskProcess. A keyboard that is still running is left alone, and all errors are swallowed.
    ''' </summary>
    Private Sub ShowKeyboard()
        Try
            If Me.oskProcess Is Nothing OrElse Me.oskProcess.HasExited = True Then
                ' Releases the handle of a keyboard that has already exited before a new one is
                ' started.
                If Me.oskProcess IsNot Nothing AndAlso Me.oskProcess.HasExited = True Then
                    Me.oskProcess.Close()
                    Me.oskProcess = Nothing
                End If

                Dim tmpProcess As New Process()
                tmpProcess.StartInfo = New ProcessStartInfo("StartWinOSK.exe")
                tmpProcess.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
                tmpProcess.Start()
                tmpProcess.WaitForExit()
                ' If no process has that id, GetProcessById throws, and the Catch leaves
                ' oskProcess as it was.
                oskProcess = Process.GetProcessById(tmpProcess.ExitCode)
                tmpProcess.Close()
                tmpProcess.Dispose()
                GC.Collect()
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Kills the tracked keyboard if it is still running, then releases and forgets its handle, so
    ''' the next ShowKeyboard starts a fresh one.
    ''' </summary>
    Private Sub HideKeyboard()
        Try
            If oskProcess IsNot Nothing Then
                If oskProcess.HasExited = False Then
                    oskProcess.Kill()
                End If
                oskProcess.Close()
                oskProcess = Nothing
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Toggles the keyboard. It hides the keyboard when the tracked process is alive, and shows one
    ''' otherwise, including after the user closed it by hand.
    ''' </summary>
    Private Sub sbtnShowOnscreenKeyboard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnShowOnscreenKeyboard.Click
        Dim bOSK_Showing As Boolean = False
        If Me.oskProcess IsNot Nothing Then
            If Me.oskProcess.HasExited = False Then
                Try
                    bOSK_Showing = True
                Catch ex As Exception
                End Try
            End If
        End If
        If bOSK_Showing Then
            Me.HideKeyboard()
        Else
            Me.ShowKeyboard()
        End If

    End Sub
#End Region
#Region "Value Routines"
    ''' <summary>
    ''' Pauses recognition before speaking and switches the wizard to the gather-shots page.
    ''' Listening is not resumed here.
    ''' </summary>
    Private Sub sbtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnCancel.Click
        Me.SetToBusy()
        Dim sSayThis = String.Format("Returning to Gathering Acoustic Shots screen.")
        Wiz_Vocalize(sSayThis)
        Me.fWiz.WindowsUIView1.Controller.Activate(Me.fWiz.pageGatherShots)
    End Sub
    ''' <summary>
    ''' Clears the current variable and heard value and returns to WaitingForAnyInput, which also
    ''' stops the silence timer.
    ''' </summary>
    Friend Sub InitPage()
        Me.teditCurrentVariable.Text = ""
        Me.teditValueHeard.Text = ""
        SetAudioState(AudioInputState.WaitingForAnyInput)
    End Sub
    ''' <summary>
    ''' The polling interval setting is in seconds; for example, 5 gives 5000 ms. The page is reset
    ''' before listening starts, so the first result finds an empty state.
    ''' </summary>
    Private Sub dxucWiz_GetAudioFieldNotes_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.Timer1.Interval = My.Settings.SmartShot_Wiz_Slow_PollingIntervalSeconds * 1000
        Me.Timer1.Enabled = True
        InitPage()
        GetAudioFieldNotes_StartListening()
    End Sub
    ''' <summary>
    ''' The only routine that both changes CurrentAudioInputState and controls TimerSilence to match
    ''' it. The optional name parameter is not read.
    ''' </summary>
    Private Sub SetAudioState(ByVal CurrentState As AudioInputState, Optional ByVal strVariableName As String = "")
        Me.CurrentAudioInputState = CurrentState
        Select Case Me.CurrentAudioInputState
            Case AudioInputState.EndValueSilenceStarted
                ' Setting is in seconds; for example, 2 gives a 2000 ms countdown. Re-entering
                ' this state restarts the timer, so the value is committed that long after the
                ' last silence began.
                Me.TimerSilence.Interval = My.Settings.SmartShot_Wiz_Value_End_Audio_Silence_Seconds * 1000
                Me.TimerSilence.Enabled = True
                Me.lsliListeningStatus.Text = "Counting..."
            Case Else
                ' Every state other than the countdown stops the timer. WaitingForAnyInput also
                ' empties both text fields.
                Me.TimerSilence.Enabled = False
                Select Case Me.CurrentAudioInputState
                    Case AudioInputState.WaitingForAnyInput
                        Me.teditCurrentVariable.Text = ""
                        Me.teditValueHeard.Text = ""
                End Select
        End Select

    End Sub

    ''' <summary>
    ''' Commits the heard value to the control for the current variable, speaks a confirmation with
    ''' recognition paused, and resets to WaitingForAnyInput. It is called both directly by the
    ''' recognition handler and by the silence timer.
    ''' </summary>
    Private Sub UpdateValue()
        ' Disabling the timer first keeps the tick from calling this routine again while the
        ' confirmation is spoken.
        Me.TimerSilence.Enabled = False
        Application.DoEvents()

        Dim sSayThis As String
        Dim dValueHeard As Double = 0.0
        Dim sUnits = ""
        Dim sVarName As String = ""
        ' Matches the exact captions set in reco_SpeechRecognized. Any other caption, including an
        ' empty one, resets the page silently.
        Select Case Me.teditCurrentVariable.Text
            Case "Tubing Pressure (kPag)"
                sVarName = "Tubing Pressure"
                sUnits = "kilopascals"
            Case "Stroke Length (Inch(es))"
                sVarName = "Stroke Length"
                sUnits = "inches"
            Case "Pumping Speed (SPM)"
                sVarName = "Pumping Speed"
                sUnits = "strokes per minute"
            Case "Pump Speed (RPM)"
                sVarName = "Pump Speed"
                sUnits = "RPM's"
            Case "Shot Notes"
                sVarName = "Shot Notes"
                sUnits = ""
            Case Else
                Me.teditCurrentVariable.Text = ""
                Me.teditValueHeard.Text = ""
                SetAudioState(AudioInputState.WaitingForAnyInput)
                Exit Sub
        End Select

        Try
            ' Val reads only the leading number. For example, "12.5" gives 12.5, and empty text
            ' gives 0, so a numeric field with no heard value is set to 0.
            dValueHeard = Val(Me.teditValueHeard.Text.Trim)
        Catch ex As Exception

        End Try

        Select Case sVarName
            Case "Tubing Pressure"
                Me.CalcEditTubingPressure.EditValue = dValueHeard
            Case "Stroke Length"
                Me.CalcEditStrokeLength.EditValue = dValueHeard
            Case "Pumping Speed"
                Me.CalcEditPumpingSpeed.EditValue = dValueHeard
            Case "Pump Speed"
                Me.CalcEditPumpSpeed.EditValue = dValueHeard
            Case "Shot Notes"
                If Me.teditValueHeard.Text.Trim.Length > 0 Then
                    ' Truncates to the field's MaxLength. For example, with a limit of 100, a
                    ' 120-character text keeps its first 100 characters.
                    Me.teditShotNotes.Text = Me.teditValueHeard.Text.Substring(0, Math.Min(Me.teditShotNotes.Properties.MaxLength, Me.teditValueHeard.Text.Length))
                Else
                    Me.teditShotNotes.Text = ""
                End If
        End Select

        ' Recognition is paused before speaking and resumed by SetToAvailable below.
        Me.SetToBusy()

        If sVarName = "Shot Notes" Then
            sSayThis = String.Format("The {0} field has been set to the following text: {1}.", sVarName, Me.teditShotNotes.Text)
        Else
            ' The format adds group separators and one to four decimals in the current culture.
            ' For example, 1234.5 is spoken as "1,234.5", 12 as "12.0", and 0.12345 as "0.1235".
            sSayThis = String.Format("The {0} value has been set to {1:###,###,##0.0###} {2}", sVarName, dValueHeard, sUnits)
        End If
        Wiz_Vocalize(sSayThis)
        Me.RecognizedWord = ""
        Me.SetToAvailable()
        Me.teditCurrentVariable.Text = ""
        Me.teditValueHeard.Text = ""
        Me.lsliListeningStatus.Text = "Listening..."
        ' Also stops the silence timer and clears the fields again, leaving the page ready for the
        ' next keyword.
        SetAudioState(AudioInputState.WaitingForAnyInput)
    End Sub
    ''' <summary>
    ''' Fires only after the countdown started by SetAudioState runs out without new speech.
    ''' </summary>
    Private Sub TimerSilence_Tick(sender As System.Object, e As System.EventArgs) Handles TimerSilence.Tick
        UpdateValue()
    End Sub
    ''' <summary>
    ''' Polls the wizard's busy check on the connected serial port at the interval set in the Load
    ''' handler.
    ''' </summary>
    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        Dim iReturn = Wiz_IsBusyS2S(Me.ConnectedSerialPort)
    End Sub
#End Region
    ''' <summary>
    ''' Empties the heard value whenever this edit value changes.
    ''' </summary>
    Private Sub rgNumberInterpretation_EditValueChanged(sender As System.Object, e As System.EventArgs)
        Me.teditValueHeard.Text = ""
    End Sub

End Class
