' Stand-in for Windows' SAPI voice (SpeechLib.SpVoice), which is COM and not on this machine.
' It hands the text to espeak-ng, which writes the speech to the WAV file SpVoice.WaveFile
' (these machines have no sound device).
Imports System.Diagnostics

Namespace Global.SpeechLib
    Public Class SpVoice
        Implements ISpeechVoice

        Public Shared WaveFile As String = IO.Path.Combine(IO.Path.GetTempPath(), "prjBrilanor-speech.wav")

        Private voiceRate As Integer = 0
        Private voiceVolume As Integer = 100
        Private speaking As Process

        Public Property Rate() As Integer Implements ISpeechVoice.Rate
            Get
                Return voiceRate
            End Get
            Set(ByVal value As Integer)
                voiceRate = Math.Max(-10, Math.Min(10, value))
            End Set
        End Property

        Public Property Volume() As Integer Implements ISpeechVoice.Volume
            Get
                Return voiceVolume
            End Get
            Set(ByVal value As Integer)
                voiceVolume = Math.Max(0, Math.Min(100, value))
            End Set
        End Property

        Public Function Speak(ByVal Text As String, Optional ByVal Flags As SpeechVoiceSpeakFlags = SpeechVoiceSpeakFlags.SVSFDefault) As Integer Implements ISpeechVoice.Speak
            If (Flags And SpeechVoiceSpeakFlags.SVSFPurgeBeforeSpeak) <> 0 AndAlso speaking IsNot Nothing AndAlso Not speaking.HasExited Then
                speaking.Kill()
                speaking.WaitForExit()
            End If
            If String.IsNullOrEmpty(Text) Then Return 0

            ' SAPI's rate 10 speaks three times as fast as 0 and -10 a third as fast; espeak-ng
            ' speaks 175 words a minute by default, from 80 to 450. Its amplitude 100 is normal.
            Dim speed As Integer = Math.Max(80, Math.Min(450, CInt(175 * Math.Pow(3, voiceRate / 10))))
            Dim start As New ProcessStartInfo("espeak-ng", "--stdin -s " & speed & " -a " & voiceVolume & " -w """ & WaveFile & """")
            start.UseShellExecute = False
            start.RedirectStandardInput = True
            speaking = Process.Start(start)
            speaking.StandardInput.Write(Text)
            speaking.StandardInput.Close()
            If (Flags And SpeechVoiceSpeakFlags.SVSFlagsAsync) = 0 Then speaking.WaitForExit()
            Return 0
        End Function
    End Class
End Namespace
