Public Class soundout
    Public Sub playsnd_file(ByVal filname As String)


        ' Returns at once; a later call cuts off the current sound.
        My.Computer.Audio.Play(filname, AudioPlayMode.Background)


    End Sub

End Class
