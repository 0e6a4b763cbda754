' Stand-in for SpeechLib, Windows' speech engine reached through COM, which is not to be had here.
' It says nothing aloud: it holds a short list of installed voices and writes one line on standard
' output for each thing the engine is told, so that a run shows what would be heard.
Namespace SpeechLib

    Public Enum SpeechVoiceSpeakFlags
        SVSFlagsAsync = 1
        SVSFPurgeBeforeSpeak = 2
    End Enum

    Public Interface ISpeechObjectToken
        Function GetDescription(Optional ByVal Locale As Integer = 0) As String
    End Interface

    Public Class SpObjectToken
        Implements ISpeechObjectToken

        Private ReadOnly Description As String

        Public Sub New(ByVal Description As String)
            Me.Description = Description
        End Sub

        Public Function GetDescription(Optional ByVal Locale As Integer = 0) As String Implements ISpeechObjectToken.GetDescription
            Return Description
        End Function
    End Class

    Public Class SpVoice
        Private Shared ReadOnly Installed As New List(Of ISpeechObjectToken) From {New SpObjectToken("Microsoft Sam"), New SpObjectToken("Silvia")}

        Public Property Voice As ISpeechObjectToken = Installed(0)

        Public Function GetVoices() As IList(Of ISpeechObjectToken)
            Return Installed.AsReadOnly()
        End Function

        Public Sub Speak(ByVal Text As String, ByVal Flags As SpeechVoiceSpeakFlags)
            If (Flags And SpeechVoiceSpeakFlags.SVSFPurgeBeforeSpeak) <> 0 Then Console.WriteLine("purge")
            If Text <> "" Then Console.WriteLine(Voice.GetDescription() & ": " & Text)
        End Sub

        Public Sub Pause()
            Console.WriteLine("pause")
        End Sub

        Public Sub [Resume]()
            Console.WriteLine("resume")
        End Sub
    End Class

End Namespace
