''' <summary>
''' Drives the control window's controls directly: the file editor's save handler, the run, pause,
''' stop and usage buttons, and the program-memory usage readout. The save test calls a private
''' handler through reflection and closes the modal message box with a timer, because that box would
''' otherwise block the call.
''' </summary>
Public Class ControlWindowTests
    <Fact>
    Public Sub Editor_save_writes_the_edited_text()
        Ui.Run(Sub(f)
                   IO.File.WriteAllText("notes.txt", "old text that is longer")
                   Ui.Type(f, "edit notes.txt")
                   ' Single also checks that exactly one editor is open.
                   Dim ed As meldarix.Form2_editor = Application.OpenForms.OfType(Of meldarix.Form2_editor).Single
                   Assert.Equal("old text that is longer", ed.TextBox1.Text)
                   ed.TextBox1.Text = "new text"
                   ' Setting FileName lets the FileOk handler write to this path without any
                   ' dialog being shown.
                   ed.SaveFileDialog1.FileName = IO.Path.GetFullPath("notes.txt")
                   ' The "guardado con exito" box is closed as soon as it shows.
                   Dim t As New Timer With {.Interval = 50}
                   ' The timer ticks while the modal box runs its own message loop, so it can
                   ' close the box and let the handler return.
                   AddHandler t.Tick, Sub()
                                          For Each box As Form In Application.OpenForms.Cast(Of Form).Where(Function(w) w.Modal).ToArray
                                              box.Close()
                                          Next
                                      End Sub
                   t.Start()
                   GetType(meldarix.Form2_editor).GetMethod("SaveFileDialog1_FileOk", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(ed, {ed.SaveFileDialog1, New ComponentModel.CancelEventArgs})
                   t.Stop()
                   ' The new text is shorter than the old, so this shows the file is overwritten,
                   ' not partly rewritten.
                   Assert.Equal("new text", IO.File.ReadAllText("notes.txt"))
               End Sub)
    End Sub

    <Fact>
    Public Sub Buttons_run_pause_stop_and_show_the_usage_panel()
        Ui.Run(Sub(f)
                   Ui.Type(f, "push csum 1")
                   ' The two lines loop forever, raising the counter each pass, so the clock keeps
                   ' running until a button stops it.
                   Ui.Type(f, "push jump #0")
                   f.Button7.PerformClick()
                   Assert.True(f.Timer_main.Enabled)
                   f.Button8.PerformClick()
                   Assert.False(f.Timer_main.Enabled)
                   f.Button7.PerformClick()
                   ' A counter above 0 shows the program stepped again after the second run.
                   Assert.True(Ui.WaitFor(Function() f.mach.getval("core_c") > 0))
                   f.Button9.PerformClick()
                   Assert.False(f.Timer_main.Enabled)
                   ' Stop rewinds the read pointer to 0, and both the pause and stop banners are
                   ' printed.
                   Assert.Equal(0, f.mach.memram.readpointer)
                   Assert.Contains("::--  PAUSE - type run to continue  --::", f.TextBox_control.Text)
                   Assert.Contains("::--   STOP CODE   --::", f.TextBox_control.Text)
                   ' Button11 toggles Panel6, and showing the panel also prints the memory dump.
                   f.Button11.PerformClick()
                   Assert.True(f.Panel6.Visible)
                   Assert.Contains("> [MEM] [csum 1] [jump #0]", f.TextBox_control.Text)
                   f.Button11.PerformClick()
                   Assert.False(f.Panel6.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub Usage_label_shows_program_memory_use()
        Ui.Run(Sub(f)
                   IO.File.WriteAllText("big.hax", String.Join(vbCrLf, Enumerable.Range(1, 200).Select(Function(i) "debug #" + i.ToString)))
                   Ui.Type(f, "load big.hax")
                   Ui.Type(f, "core")
                   ' Two hundred lines show as 0.3 % on the label, while the progress bar rounds
                   ' down to 0.
                   Assert.Equal("0.3 %", f.Label_mempercent.Text)
                   Assert.Equal(0, f.ProgressBar_memprog.Value)
               End Sub)
    End Sub
End Class
