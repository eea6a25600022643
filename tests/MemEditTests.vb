''' <summary>
''' Checks the memedit window end to end: a timer waits for the modal Form4 to appear, reads the
''' text it shows, edits one line and accepts. The test then dumps memory and runs the program to
''' see that the change reached the machine.
''' </summary>
Public Class MemEditTests
    <Fact>
    Public Sub Memedit_changes_a_line_that_then_runs()
        Ui.Run(Sub(f)
                   f.mach.control_command("push debug #one")
                   f.mach.control_command("push debug #two")
                   f.mach.control_command("push hardstop")
                   ' Filled in by the timer handler, because Ui.Type does not return until the
                   ' modal editor has closed.
                   Dim shown As String = Nothing
                   Dim t As New Timer With {.Interval = 50}
                   AddHandler t.Tick, Sub()
                                          Dim ed As meldarix.Form4 = Application.OpenForms.OfType(Of meldarix.Form4).FirstOrDefault
                                          ' The timer keeps ticking until the editor is open and
                                          ' visible.
                                          If ed Is Nothing OrElse Not ed.Visible Then Return
                                          ' Stopping the timer first keeps the handler from
                                          ' running again while the dialog closes.
                                          t.Stop()
                                          shown = ed.TextBox1.Text
                                          ed.TextBox1.Text = shown.Replace("#two", "#changed")
                                          ' Button1 writes each line back into the memory slots
                                          ' and closes the dialog with OK.
                                          ed.Button1.PerformClick()
                                      End Sub
                   t.Start()
                   Ui.Type(f, "memedit")
                   ' refreshdata shows slots 0 to the last used one, joined with CrLf, so all
                   ' three pushed lines appear.
                   Assert.Equal("debug #one" + vbCrLf + "debug #two" + vbCrLf + "hardstop", shown)
                   Ui.Type(f, "mem")
                   Assert.Contains("> [MEM] [debug #one] [debug #changed] [hardstop]", f.TextBox_control.Text)
                   Ui.Type(f, "run")
                   Assert.True(Ui.WaitFor(Function() Not f.Timer_main.Enabled))
                   ' The edited line runs in place of the old one.
                   Assert.Contains("> one" + vbNewLine + "> changed", Ui.Output(f))
               End Sub)
    End Sub
End Class
