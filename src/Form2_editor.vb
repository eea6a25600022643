''' <summary>
''' A text editor window. load_data puts a name and text into the editor, and the save commands open
''' a save dialog preset to that name. The dialog's FileOk handler then writes the text box to the
''' chosen path, replacing any existing file. The new-file and exit commands each ask for a Yes/No
''' confirmation before acting.
''' </summary>
Public Class Form2_editor
    Public filename As String = "nuevo.txt"
    Private Sub SalirToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripMenuItem.Click
        If MsgBox("¿sales sin guardar?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Me.Close()
        End If


    End Sub
    Public Sub load_data(ByVal namea As String, ByVal dataa As String)
    filename = namea
        TextBox1.Text = dataa
        ToolStripTextBox1.Text = filename
    End Sub
    Private Sub GuardarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GuardarToolStripMenuItem.Click, ToolStripButton2.Click
    SaveFileDialog1.FileName = filename
    SaveFileDialog1.ShowDialog()
    End Sub

    Private Sub SaveFileDialog1_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles SaveFileDialog1.FileOk
        Try
            ' With append set to False, the whole file is rewritten. Any failure, such as an
            ' unwritable path, is caught and reported in a message box rather than raised.
            My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, TextBox1.Text, False)
        MsgBox("guardado con exito")
        Catch ex As Exception
            MsgBox("error al guardar")
        End Try
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click, NuevoArchivoToolStripMenuItem.Click
        If MsgBox("¿descartas los cambios?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            filename = "nuevo.txt"
            TextBox1.Text = ""
            ToolStripTextBox1.Text = filename
        End If
    End Sub
End Class
