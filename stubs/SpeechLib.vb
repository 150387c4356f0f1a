' Stand-in for the SAPI COM voice (SpeechLib.SpVoice) that PCVoice calls: it hands the text on to
' Debian's espeak-ng, with SAPI's Rate (-10..10) and Volume (0..100) turned into espeak-ng's options.
Namespace SpeechLib
    Public Class SpVoice
        Public Rate As Integer
        Public Volume As Integer = 100

        Public Sub Speak(ByVal Text As String)
            Dim Info As New ProcessStartInfo("espeak-ng", "-s " & (175 + Rate * 15) & " -a " & (Volume * 2)) With {.UseShellExecute = False, .RedirectStandardInput = True}
            Using Voice As Process = Process.Start(Info)
                Voice.StandardInput.Write(Text)
                Voice.StandardInput.Close()
                Voice.WaitForExit()
            End Using
        End Sub
    End Class
End Namespace
