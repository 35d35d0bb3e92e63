' Stand-in for System.Speech.Recognition (not the real library): a speech recognizer is a device
' (a microphone and an engine), and none is installed here. InstalledRecognizers is empty, and
' creating an engine fails as the real one does when no recognizer is installed, so the program's
' own fallback turns voice input off. Grammars can still be built.
Imports System.Collections.Generic
Imports System.Collections.ObjectModel
Imports System.Globalization

Namespace System.Speech.Recognition

    Public Enum AudioState
        Stopped = 0
        Silence = 1
        Speech = 2
    End Enum

    Public Enum RecognizeMode
        [Single] = 0
        Multiple = 1
    End Enum

    Public Class RecognizerInfo
        Private ReadOnly mCulture As CultureInfo

        Friend Sub New(ByVal culture As CultureInfo)
            mCulture = culture
        End Sub

        Public ReadOnly Property Culture As CultureInfo
            Get
                Return mCulture
            End Get
        End Property
    End Class

    ''' <summary>A set of alternative phrases.</summary>
    Public Class Choices
        Private ReadOnly mPhrases As New List(Of String)

        Public Sub New()
        End Sub

        Public Sub Add(ByVal ParamArray phrases() As String)
            mPhrases.AddRange(phrases)
        End Sub
    End Class

    ''' <summary>A grammar built from a sequence of parts (choices, keyed sub-grammars, dictation).</summary>
    Public Class GrammarBuilder
        Private ReadOnly mParts As New List(Of Object)

        Public Sub New()
        End Sub

        Public Property Culture As CultureInfo = CultureInfo.CurrentUICulture

        Public Sub Append(ByVal alternateChoices As Choices)
            mParts.Add(alternateChoices)
        End Sub

        Public Sub Append(ByVal key As SemanticResultKey)
            mParts.Add(key)
        End Sub

        Public Sub AppendDictation(ByVal category As String)
            mParts.Add("dictation:" & category)
        End Sub
    End Class

    Public Class SemanticResultKey
        Private ReadOnly mKey As String
        Private ReadOnly mBuilder As GrammarBuilder

        Public Sub New(ByVal semanticResultKey As String, ByVal ParamArray builders() As GrammarBuilder)
            mKey = semanticResultKey
            If builders.Length > 0 Then mBuilder = builders(0)
        End Sub
    End Class

    Public Class Grammar
        Private ReadOnly mBuilder As GrammarBuilder

        Protected Sub New()
        End Sub

        Public Sub New(ByVal builder As GrammarBuilder)
            mBuilder = builder
        End Sub

        Public Property Name As String = ""
        Public Property Enabled As Boolean = True
    End Class

    Public Class DictationGrammar
        Inherits Grammar

        Private ReadOnly mTopic As String

        Public Sub New()
            mTopic = "grammar:dictation"
        End Sub

        Public Sub New(ByVal topic As String)
            mTopic = topic
        End Sub
    End Class

    Public Class RecognitionResult
        Private ReadOnly mText As String
        Private ReadOnly mGrammar As Grammar

        Friend Sub New(ByVal text As String, ByVal grammar As Grammar)
            mText = text
            mGrammar = grammar
        End Sub

        Public ReadOnly Property Text As String
            Get
                Return mText
            End Get
        End Property

        Public ReadOnly Property Grammar As Grammar
            Get
                Return mGrammar
            End Get
        End Property
    End Class

    Public Class SpeechRecognizedEventArgs
        Inherits EventArgs
        Private ReadOnly mResult As RecognitionResult

        Friend Sub New(ByVal result As RecognitionResult)
            mResult = result
        End Sub

        Public ReadOnly Property Result As RecognitionResult
            Get
                Return mResult
            End Get
        End Property
    End Class

    Public Class SpeechRecognitionRejectedEventArgs
        Inherits EventArgs
        Private ReadOnly mResult As RecognitionResult

        Friend Sub New(ByVal result As RecognitionResult)
            mResult = result
        End Sub

        Public ReadOnly Property Result As RecognitionResult
            Get
                Return mResult
            End Get
        End Property
    End Class

    Public Class AudioLevelUpdatedEventArgs
        Inherits EventArgs
        Private ReadOnly mLevel As Integer

        Friend Sub New(ByVal level As Integer)
            mLevel = level
        End Sub

        Public ReadOnly Property AudioLevel As Integer
            Get
                Return mLevel
            End Get
        End Property
    End Class

    Public Class AudioStateChangedEventArgs
        Inherits EventArgs
        Private ReadOnly mState As AudioState

        Friend Sub New(ByVal state As AudioState)
            mState = state
        End Sub

        Public ReadOnly Property AudioState As AudioState
            Get
                Return mState
            End Get
        End Property
    End Class

    ''' <summary>
    ''' The in-process recognizer. No recognizer is installed on this machine, so every constructor
    ''' throws; the members below exist for the program's code that runs once an engine exists.
    ''' </summary>
    Public Class SpeechRecognitionEngine
        Implements IDisposable

        Private ReadOnly mInfo As RecognizerInfo
        Private ReadOnly mGrammars As New List(Of Grammar)
        Private mState As AudioState = AudioState.Stopped

        Public Event SpeechRecognized As EventHandler(Of SpeechRecognizedEventArgs)
        Public Event SpeechRecognitionRejected As EventHandler(Of SpeechRecognitionRejectedEventArgs)
        Public Event AudioLevelUpdated As EventHandler(Of AudioLevelUpdatedEventArgs)
        Public Event AudioStateChanged As EventHandler(Of AudioStateChangedEventArgs)

        ''' <summary>The recognizers installed on this machine: none.</summary>
        Public Shared Function InstalledRecognizers() As ReadOnlyCollection(Of RecognizerInfo)
            ' Always returns an empty collection, unlike System.Speech, which lists every
            ' recognizer installed on the machine.
            Return New ReadOnlyCollection(Of RecognizerInfo)(New List(Of RecognizerInfo))
        End Function

        Public Sub New()
            Me.New(CultureInfo.CurrentUICulture)
        End Sub

        ''' <summary>
        ''' Throws for every culture, unlike System.Speech, which builds an engine when a recognizer
        ''' for that culture is installed. Since the parameterless constructor calls this one, no
        ''' engine of this class can be created.
        ''' </summary>
        Public Sub New(ByVal culture As CultureInfo)
            Throw New ArgumentException("No recognizer of the required ID found." & vbCrLf & "Parameter name: culture")
        End Sub

        Public Sub New(ByVal recognizerInfo As RecognizerInfo)
            If InstalledRecognizers().IndexOf(recognizerInfo) < 0 Then
                Throw New ArgumentException("No recognizer of the required ID found." & vbCrLf & "Parameter name: recognizerInfo")
            End If
            mInfo = recognizerInfo
        End Sub

        Public ReadOnly Property RecognizerInfo As RecognizerInfo
            Get
                Return mInfo
            End Get
        End Property

        Public ReadOnly Property AudioState As AudioState
            Get
                Return mState
            End Get
        End Property

        Public Property InitialSilenceTimeout As TimeSpan
        Public Property BabbleTimeout As TimeSpan
        Public Property EndSilenceTimeout As TimeSpan
        Public Property EndSilenceTimeoutAmbiguous As TimeSpan

        Public Sub LoadGrammar(ByVal grammar As Grammar)
            mGrammars.Add(grammar)
        End Sub

        Public Sub UnloadAllGrammars()
            mGrammars.Clear()
        End Sub

        ''' <summary>
        ''' Empty body: no input is configured, unlike System.Speech.
        ''' </summary>
        Public Sub SetInputToNull()
        End Sub

        ''' <summary>
        ''' Empty body: no microphone is attached, unlike System.Speech, which switches input to the
        ''' default audio device.
        ''' </summary>
        Public Sub SetInputToDefaultAudioDevice()
        End Sub

        Public Sub RequestRecognizerUpdate()
        End Sub

        ''' <summary>
        ''' Only moves the state to Silence and raises AudioStateChanged. Unlike System.Speech, no
        ''' audio is read, the mode is ignored, and SpeechRecognized and SpeechRecognitionRejected
        ''' are never raised.
        ''' </summary>
        Public Sub RecognizeAsync(ByVal mode As RecognizeMode)
            SetState(AudioState.Silence)
        End Sub

        Public Sub RecognizeAsyncCancel()
            SetState(AudioState.Stopped)
        End Sub

        Public Sub RecognizeAsyncStop()
            SetState(AudioState.Stopped)
        End Sub

        Private Sub SetState(ByVal state As AudioState)
            If state = mState Then Return
            mState = state
            RaiseEvent AudioStateChanged(Me, New AudioStateChangedEventArgs(state))
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            mGrammars.Clear()
        End Sub
    End Class

End Namespace
