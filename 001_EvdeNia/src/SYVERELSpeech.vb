Public Class SYVERELSpeech

    ''' <summary>
    ''' One synthesizer is shared by every caller, so rate, volume, voice and pause state are
    ''' process-wide.
    ''' </summary>
    Private Shared TheSpeaker As New System.Speech.Synthesis.SpeechSynthesizer
    ''' <summary>
    ''' This flag is changed only by the methods below. The synthesizer's own state is never
    ''' read, so it can disagree once speech ends by itself.
    ''' </summary>
    Private Shared IsReading As Boolean

    ''' <summary>
    ''' Read the text aloud.
    ''' </summary>
    ''' <param name="Text">The text to read.</param>
    ''' <param name="Speed">The speed to read at.</param>
    ''' <param name="Volume">The volume to read at.</param>
    Public Shared Sub ReadString(ByRef Text As String, Optional ByVal Speed As Integer = 1, Optional ByVal Volume As Integer = 100)
        ' Any exception is swallowed. A Rate outside -10 to 10 or a Volume outside 0 to 100
        ' therefore fails silently and leaves IsReading unchanged.
        Try
            TheSpeaker.SelectVoiceByHints(System.Speech.Synthesis.VoiceGender.Female, System.Speech.Synthesis.VoiceAge.Adult)
            TheSpeaker.Rate = CInt(Val(Speed))
            TheSpeaker.Volume = Volume
            TheSpeaker.Resume()
            TheSpeaker.SpeakAsync(Text)
            IsReading = True
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Shortcut method for determing the state of the speech and pausing/resuming accordingly.
    ''' </summary>
    Public Shared Sub PauseOrResumeSpeech()
        If IsReading Then
            PauseSpeech()
        Else
            ResumeSpeech()
        End If
    End Sub

    ''' <summary>
    ''' Resume the speech.
    ''' </summary>
    Public Shared Sub ResumeSpeech()
        TheSpeaker.Resume()
        IsReading = True
    End Sub

    ''' <summary>
    ''' Pause the speech.
    ''' </summary>
    Public Shared Sub PauseSpeech()
        TheSpeaker.Pause()
        IsReading = False
    End Sub
End Class
