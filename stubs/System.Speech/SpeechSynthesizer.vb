' Stand-in for System.Speech.Synthesis (System.Speech has no Mono assembly): the SpeechSynthesizer
' members the suite calls, speaking through Debian's espeak-ng.
Namespace System.Speech.Synthesis

    Public Enum VoiceGender
        NotSet
        Male
        Female
        Neutral
    End Enum

    Public Enum VoiceAge
        NotSet = 0
        Child = 10
        Teen = 15
        Adult = 30
        Senior = 65
    End Enum

    Public Class SpeechSynthesizer
        Implements IDisposable

        Private mRate As Integer
        Private mVolume As Integer = 100
        Private mVoice As String = "en"
        Private mSpeaking As Process

        ''' <summary>The speaking rate, from -10 to 10.</summary>
        Public Property Rate As Integer
            Get
                Return mRate
            End Get
            Set(ByVal value As Integer)
                If value < -10 OrElse value > 10 Then Throw New ArgumentOutOfRangeException("Rate")
                mRate = value
            End Set
        End Property

        ''' <summary>The volume, from 0 to 100.</summary>
        Public Property Volume As Integer
            Get
                Return mVolume
            End Get
            Set(ByVal value As Integer)
                If value < 0 OrElse value > 100 Then Throw New ArgumentOutOfRangeException("Volume")
                mVolume = value
            End Set
        End Property

        Public Sub SelectVoiceByHints(ByVal gender As VoiceGender, ByVal age As VoiceAge)
            mVoice = If(gender = VoiceGender.Female, "en+f3", "en")
        End Sub

        ''' <summary>Starts reading the text aloud and returns at once.</summary>
        Public Sub SpeakAsync(ByVal textToSpeak As String)
            Dim info As New ProcessStartInfo("espeak-ng", String.Format("-v {0} -s {1} -a {2} --stdin", mVoice, 175 + mRate * 15, mVolume * 2))
            info.UseShellExecute = False
            info.RedirectStandardInput = True
            info.RedirectStandardError = True
            mSpeaking = Process.Start(info)
            mSpeaking.StandardInput.Write(textToSpeak)
            mSpeaking.StandardInput.Close()
        End Sub

        ''' <summary>Reads the text aloud and returns when it is read.</summary>
        Public Sub Speak(ByVal textToSpeak As String)
            SpeakAsync(textToSpeak)
            mSpeaking.WaitForExit()
        End Sub

        Public Sub Pause()
            Signal("STOP")
        End Sub

        Public Sub [Resume]()
            Signal("CONT")
        End Sub

        Private Sub Signal(ByVal Name As String)
            If mSpeaking Is Nothing OrElse mSpeaking.HasExited Then Exit Sub
            Process.Start("kill", "-" & Name & " " & mSpeaking.Id).WaitForExit()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            If mSpeaking IsNot Nothing AndAlso Not mSpeaking.HasExited Then mSpeaking.Kill()
        End Sub
    End Class
End Namespace
