''' <summary>
''' Checks bus 7 audio playback. One test writes a PCM WAV file, plays it through the script and
''' compares the samples in the haxbox_sound.wav output; the other shows that a missing file is only
''' reported and the script and window carry on.
''' </summary>
Public Class SoundTests
    <Fact>
    Public Sub Bus7_plays_a_wav_into_the_stand_in_device()
        ' 8000 bytes hold 4000 16-bit samples; i steps by 2, so each sine value fills one
        ' little-endian pair.
        Dim samples(7999) As Byte
        For i As Integer = 0 To samples.Length - 1 Step 2
            BitConverter.GetBytes(CShort(Math.Sin(i / 10) * 8000)).CopyTo(samples, i)
        Next
        Ui.Run(Sub(f)
                   Using w As New IO.BinaryWriter(IO.File.Create("beep.wav"))
                       ' The RIFF size is 36 + data length: a 44-byte header minus the 8 bytes of
                       ' "RIFF" and the size field.
                       w.Write(Text.Encoding.ASCII.GetBytes("RIFF")) : w.Write(36 + samples.Length)
                       w.Write(Text.Encoding.ASCII.GetBytes("WAVEfmt ")) : w.Write(16)
                       ' PCM format 1, one channel, 8000 Hz, and 16000 bytes per second, which is
                       ' 8000 × 2 bytes.
                       w.Write(CShort(1)) : w.Write(CShort(1)) : w.Write(8000) : w.Write(16000)
                       w.Write(CShort(2)) : w.Write(CShort(16))
                       w.Write(Text.Encoding.ASCII.GetBytes("data")) : w.Write(samples.Length) : w.Write(samples)
                   End Using
                   Ui.RunProgram(f, "busout 7,play,beep.wav", "hardstop")
                   ' 4000 samples at 8000 Hz last half a second, so 1.5 seconds leaves time to
                   ' finish playing.
                   Ui.WaitFor(Function() False, 1500)
                   ' Mono keeps the device open until the player is collected; closing it writes the file.
                   Dim flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
                   ' m_Player and adev are private fields, so reflection is needed to reach the
                   ' open device.
                   Dim player As Object = meldarix.My.MyProject.Computer.Audio.GetType.GetField("m_Player", flags).GetValue(meldarix.My.MyProject.Computer.Audio)
                   CType(player.GetType.GetField("adev", flags).GetValue(player), IDisposable).Dispose()
               End Sub)
        Dim played() As Byte = IO.File.ReadAllBytes("haxbox_sound.wav")
        Assert.True(played.Length >= 44 + samples.Length, "only " + played.Length.ToString + " bytes")
        ' Past the 44-byte header, the written samples must match the source byte for byte.
        Assert.Equal(samples, played.Skip(44).Take(samples.Length).ToArray)
    End Sub

    <Fact>
    Public Sub Bus7_with_a_missing_file_is_reported_and_the_script_goes_on()
        Ui.Run(Sub(f)
                   ' The "#" marks the text as literal, so after.txt gets "went on".
                   Ui.RunProgram(f, "busout 7,play,nosuch.wav", "busout 5,after.txt,#went on", "hardstop")
                   Assert.Contains("ERROR in satellite 7 / ", Ui.Output(f))
                   Assert.Contains("STOP CODE", Ui.Output(f))
                   Assert.Equal("went on", IO.File.ReadAllText("after.txt"))
                   ' After a second the main window is still shown, so the failed playback did not
                   ' take the program down.
                   Ui.WaitFor(Function() False, 1000)
                   Assert.True(f.Visible)
               End Sub)
    End Sub
End Class
