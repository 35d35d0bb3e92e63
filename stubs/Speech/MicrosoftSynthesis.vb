' Stand-in for Microsoft.Speech.Synthesis (the Microsoft Speech Platform, not the real library): the
' platform's runtime and its "Microsoft Server Speech" voices are not installed here, so this engine
' lists no voices. Otherwise it behaves as the System.Speech stand-in (console output).
Imports System.Collections.Generic
Imports System.Collections.ObjectModel

Namespace Microsoft.Speech.Synthesis

    Public Class InstalledVoice
        Private ReadOnly mInfo As Global.System.Speech.Synthesis.VoiceInfo

        Friend Sub New(ByVal info As Global.System.Speech.Synthesis.VoiceInfo)
            mInfo = info
        End Sub

        Public ReadOnly Property VoiceInfo As Global.System.Speech.Synthesis.VoiceInfo
            Get
                Return mInfo
            End Get
        End Property
    End Class

    Public Class SpeechSynthesizer
        Inherits Global.System.Speech.Synthesis.SpeechSynthesizer

        ''' <summary>No Speech Platform voice is installed.</summary>
        Friend Overrides Function VoiceInfos() As List(Of Global.System.Speech.Synthesis.VoiceInfo)
            Return New List(Of Global.System.Speech.Synthesis.VoiceInfo)
        End Function

        Public Shadows Function GetInstalledVoices() As ReadOnlyCollection(Of InstalledVoice)
            Return New ReadOnlyCollection(Of InstalledVoice)(New List(Of InstalledVoice))
        End Function
    End Class

End Namespace
