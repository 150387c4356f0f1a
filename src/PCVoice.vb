' Wraps a SAPI SpVoice so text can be spoken; the constructor records whether the COM voice could
' be created, and Speak does nothing when it could not.
Option Strict On
Public Class PCVoice

    Private _Object As SpeechLib.SpVoice
    Private _Success As Boolean = False
    Public ReadOnly Property Sucess() As Boolean
        Get
            Return _Success
        End Get
    End Property

    Public Sub New()

        Try
            _Object = New SpeechLib.SpVoice
            _Success = True
        Catch ex As Exception
            _Success = False
        End Try

    End Sub

    ''' <summary>
    ''' Rate and volume are set again on every call.
    ''' </summary>
    Public Sub Speak(ByVal Text2Speak As String, Optional ByVal Volume As Integer = 100, Optional ByVal SpeedRate As Integer = 3)
        If _Success = True Then
            _Object.Rate = SpeedRate
            _Object.Volume = Volume

            _Object.Speak(Text2Speak)
        End If
    End Sub

End Class
