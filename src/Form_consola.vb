''' <summary>
''' Text console for the running program: bus 3 prints on it, and a line typed into it goes back to
''' Form1 as terminal_input. It also holds the file, shell and socket helpers of the buses.
''' </summary>
Public Class Form_consola
    Public fil As New file_controller
    Public sock As New socket_controller

    Public Event terminal_input(ByVal datae As String)

    Public Sub terminal_print(ByVal text As String)
        TextBox1.AppendText(text + vbNewLine)
    End Sub

    ''' <summary>
    ''' Runs the command through the command interpreter and returns what it printed.
    ''' </summary>
    Public Function winshell(ByVal command As String) As String
        Dim p As New Process
        p.StartInfo.FileName = "cmd"
        p.StartInfo.Arguments = "/c " + command
        p.StartInfo.UseShellExecute = False
        p.StartInfo.RedirectStandardOutput = True
        p.StartInfo.CreateNoWindow = True
        p.Start()
        Dim out As String = p.StandardOutput.ReadToEnd
        p.WaitForExit()
        Return out
    End Function

    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Dim line As String = TextBox2.Text
            TextBox2.Text = ""
            RaiseEvent terminal_input(line)
        End If
    End Sub

    ' Closing the window only hides it, so Form1 can show it again.
    Private Sub Form_consola_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Me.Hide()
        End If
    End Sub
End Class
