' Stand-in for the Windows speech engine's SpeechLib (SAPI) interop, which this machine cannot
' have: it holds only what the program calls. Each Speak writes its phrase to standard output as
' one line, synchronously, in place of the voice.

Public Enum SpeechVoiceSpeakFlags
    SVSFDefault = 0
End Enum

Public Class SpVoice

    Public Sub Speak(ByVal Text As String, ByVal Flags As SpeechVoiceSpeakFlags)
        Console.WriteLine(Text)
    End Sub

End Class
