''' <summary>
''' Checks recording and playback by naming a generated WAV file in VMAIL_MIC as the microphone and
''' comparing sample bytes after a 44-byte header. Microphone builds 12 seconds of seeded noise.
''' Record presses Rec and pumps messages for 10 seconds. The tests expect about 9 seconds to be
''' kept, and expect playback to count down and then restore the buttons.
''' </summary>
Public Class SoundTests

    ''' <summary>Writes mic.wav (12 s of 8 kHz 16-bit mono noise), names it as the microphone and returns its samples.</summary>
    Shared Function Microphone() As Byte()
        ' 8000 samples per second at 2 bytes each is 16000 bytes per second, so 12 s is 192000
        ' bytes.
        Dim data(12 * 16000 - 1) As Byte
        ' Seed 7 makes the noise identical on every run.
        Call New Random(7).NextBytes(data)
        Using stream As New MemoryStream, w As New BinaryWriter(stream)
            ' The RIFF size 36 + data length is the 44-byte header minus the 8 bytes of id and
            ' size.
            w.Write("RIFF".ToCharArray()) : w.Write(36 + data.Length) : w.Write("WAVEfmt ".ToCharArray()) : w.Write(16)
            ' PCM format 1, one channel, 8000 Hz, byte rate 16000, block align 2, 16 bits per
            ' sample.
            w.Write(CShort(1)) : w.Write(CShort(1)) : w.Write(8000) : w.Write(16000) : w.Write(CShort(2)) : w.Write(CShort(16))
            w.Write("data".ToCharArray()) : w.Write(data.Length) : w.Write(data)
            File.WriteAllBytes("mic.wav", stream.ToArray())
        End Using
        Environment.SetEnvironmentVariable("VMAIL_MIC", Path.GetFullPath("mic.wav"))
        Return data
    End Function

    ''' <summary>Records through the form and returns the samples of VMessage.wav.</summary>
    Shared Function Record(form As VMail.VMail) As Byte()
        form.RecBtn.PerformClick()
        Pump(10)
        Return File.ReadAllBytes("VMessage.wav").Skip(44).ToArray()
    End Function

    <Fact>
    Sub RecordSavesNineSecondsOfTheMicrophone()
        Dim heard = Microphone()
        Using form = Shown()
            Dim recorded = Record(form)
            ' 8.9 to 9.5 seconds at 16000 bytes per second is 142400 to 152000 bytes.
            Assert.InRange(recorded.Length, 8.9 * 16000, 9.5 * 16000)
            Assert.Equal(heard.Take(recorded.Length), recorded)
            Assert.Equal("9", form.TimerLbl.Text)
            Assert.True(form.PlayBtn.Enabled And form.SendBtn.Enabled And form.SettingsBtn.Enabled And form.ClearBtn.Enabled)
        End Using
    End Sub

    <Fact>
    Sub PlayNeedsARecordingThenPlaysItWithTheCountdown()
        File.Delete("played.wav")
        Microphone()
        Using form = Shown()
            Assert.Equal("Record VMail message.", Click(form.PlayBtn))
            Assert.False(File.Exists("played.wav"))
            Dim recorded = Record(form)
            form.PlayBtn.PerformClick()
            Pump(2.5)
            ' After 2.5 s of a 9-second countdown the label should read about 6 or 7, and the
            ' range allows for timing.
            Assert.InRange(CInt(form.TimerLbl.Text), 6, 8)
            Assert.False(form.RecBtn.Enabled)
            Pump(8)
            Assert.Equal("9", form.TimerLbl.Text)
            Assert.True(form.RecBtn.Enabled)
            Dim played = File.ReadAllBytes("played.wav").Skip(44).ToArray()
            ' Playback may stop early, so it must be at least 8 seconds (128000 bytes) and a
            ' prefix of the recording.
            Assert.InRange(played.Length, 8 * 16000, recorded.Length)
            Assert.Equal(recorded.Take(played.Length), played)
        End Using
    End Sub

End Class
