' STAND-IN for the Windows speech COM library (SpeechLib), a sound device that cannot be had here.
' SpVoice takes the rate and the text and speaks nothing.
Namespace Global.SpeechLib
    Public Class SpVoice
        Public Property Rate As Integer

        Public Function Speak(ByVal text As String) As Integer
            Debug.Print("SpVoice.Speak:" & text)
            Return 0
        End Function
    End Class
End Namespace
