''' <summary>
''' Program memory editor: one line per slot, from slot 0 to the last used slot. arra is the
''' machine's own memory array, so accepting writes straight into it.
''' </summary>
Public Class Form4
    Public arra() As String
    Dim used As Integer = 0

    Public Sub refreshdata()
        used = 0
        For i As Integer = 0 To arra.Length - 1
            If arra(i) <> "" Then used = i + 1
        Next
        Dim lines(used - 1) As String
        Array.Copy(arra, lines, used)
        TextBox1.Text = String.Join(vbCrLf, lines)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim lines() As String = TextBox1.Text.Replace(vbCr, "").Split(vbLf)
        ' Slots that were used and whose line was removed are emptied.
        For i As Integer = 0 To Math.Max(used, lines.Length) - 1
            If i < lines.Length Then arra(i) = lines(i) Else arra(i) = Nothing
        Next
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub
End Class
