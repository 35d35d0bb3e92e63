' Stand-in for System.Speech.Synthesis (not the real library): Mono has no speech engine, and a sound
' card is a device here, so this synthesizer writes each phrase, with the voice that speaks it, to
' the console. It has one installed voice, "Console". Output to a wave stream stays empty.
Imports System.Collections.Generic
Imports System.Collections.ObjectModel
Imports System.Globalization
Imports System.IO

Namespace System.Speech.Synthesis

    Public Enum VoiceGender
        NotSet = 0
        Male = 1
        Female = 2
        Neutral = 3
    End Enum

    Public Class VoiceInfo
        Private ReadOnly mName As String
        Private ReadOnly mCulture As CultureInfo

        Friend Sub New(ByVal name As String, ByVal culture As CultureInfo)
            mName = name
            mCulture = culture
        End Sub

        Public ReadOnly Property Name As String
            Get
                Return mName
            End Get
        End Property

        Public ReadOnly Property Culture As CultureInfo
            Get
                Return mCulture
            End Get
        End Property

        Public ReadOnly Property Gender As VoiceGender
            Get
                Return VoiceGender.NotSet
            End Get
        End Property
    End Class

    Public Class InstalledVoice
        Private ReadOnly mInfo As VoiceInfo

        Friend Sub New(ByVal info As VoiceInfo)
            mInfo = info
        End Sub

        Public ReadOnly Property VoiceInfo As VoiceInfo
            Get
                Return mInfo
            End Get
        End Property

        Public Property Enabled As Boolean = True
    End Class

    Public Class SpeechSynthesizer
        Implements IDisposable

        Friend Shared ReadOnly ConsoleVoice As New VoiceInfo("Console", CultureInfo.GetCultureInfo("en-US"))

        Private mVoice As VoiceInfo = ConsoleVoice
        Private mWave As Stream
        Private mToNull As Boolean

        ''' <summary>Speaking rate, -10 .. 10.</summary>
        Public Property Rate As Integer
        ''' <summary>Volume, 0 .. 100.</summary>
        Public Property Volume As Integer = 100

        Public ReadOnly Property Voice As VoiceInfo
            Get
                Return mVoice
            End Get
        End Property

        ''' <summary>The voices this engine has: the console.</summary>
        Friend Overridable Function VoiceInfos() As List(Of VoiceInfo)
            Return New List(Of VoiceInfo) From {ConsoleVoice}
        End Function

        Public Function GetInstalledVoices() As ReadOnlyCollection(Of InstalledVoice)
            Dim list As New List(Of InstalledVoice)
            For Each vi As VoiceInfo In VoiceInfos()
                list.Add(New InstalledVoice(vi))
            Next
            Return New ReadOnlyCollection(Of InstalledVoice)(list)
        End Function

        ''' <summary>Selects an installed voice by name; a name that isn't installed throws, as the real engine does.</summary>
        Public Sub SelectVoice(ByVal name As String)
            For Each vi As VoiceInfo In VoiceInfos()
                If vi.Name = name Then
                    mVoice = vi
                    Return
                End If
            Next
            Throw New ArgumentException("Cannot set voice. No matching voice is installed or the voice was disabled.", "name")
        End Sub

        Public Sub SetOutputToWaveStream(ByVal audioDestination As Stream)
            mWave = audioDestination
            mToNull = False
        End Sub

        Public Sub SetOutputToNull()
            mWave = Nothing
            mToNull = True
        End Sub

        Public Sub SetOutputToDefaultAudioDevice()
            mWave = Nothing
            mToNull = False
        End Sub

        ''' <summary>
        ''' Speaks the text to the console, unless output is set to null. A wave stream gets no
        ''' samples: Mono's SoundPlayer waits forever for a sound card that isn't there when it
        ''' is handed a wave, and returns at once on an empty stream.
        ''' </summary>
        Public Sub Speak(ByVal textToSpeak As String)
            If mToNull Then Return
            Console.WriteLine("[speech, voice " & mVoice.Name & "] " & textToSpeak)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            mWave = Nothing
        End Sub
    End Class

End Namespace
