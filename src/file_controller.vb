''' <summary>
''' Whole-file text access for buses 5 and 6.
''' </summary>
Public Class file_controller
    Public Sub writefile_text(ByVal name As String, ByVal text As String)
        My.Computer.FileSystem.WriteAllText(name, text, False)
    End Sub
    Public Function readfile_text(ByVal name As String) As String
        Return My.Computer.FileSystem.ReadAllText(name)
    End Function
End Class
