Public Class soundout
    Public Sub playsnd_file(ByVal filname As String)


        ' Returns at once; a later call cuts off the current sound.
        ' A missing file throws here, at the call, and not on the player's own thread.
        IO.File.OpenRead(filname).Dispose()
        My.Computer.Audio.Play(filname, AudioPlayMode.Background)


    End Sub

End Class
