''' <summary>
''' Exercises startup and the typed control commands. Ui.Run can pass a boot config whose first "$"
''' field picks normal or hidden start and whose other fields are commands. Other tests type
''' commands through Ui.Type and read the results in the control text box, the session log or the
''' files on disk.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub Start_writes_default_config_and_log()
        Ui.Run(Sub(f)
                   ' With no config given, a default is written: "0" for a visible start, then one
                   ' commented-out load line.
                   Assert.Equal("0$// load frame.hax", IO.File.ReadAllText("haxboot.cfg"))
                   Assert.Contains("haxboot.cfg > [//-haxboot-]", IO.File.ReadAllText("session_log.txt"))
                   Assert.Contains("haxboot.cfg > [// load frame.hax]", IO.File.ReadAllText("session_log.txt"))
                   Assert.Contains("control haxbox iniciado", f.TextBox_control.Text)
                   Assert.True(f.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub Start_hidden_runs_boot_commands()
        Ui.Run(Sub(f)
                   Assert.True(Ui.WaitFor(Function() f.TextBox_control.Text.Contains("> boot")))
                   Assert.True(Ui.WaitFor(Function() f.IsDisposed), "a stop in hidden mode closes the window")
               End Sub, "1$set greeting,boot$push debug greeting$push hardstop$run")
    End Sub

    <Fact>
    Public Sub Typed_push_load_set_and_dumps()
        Ui.Run(Sub(f)
                   ' The "//" line is skipped on load, so memory holds the pushed line, then debug
                   ' #two and hardstop.
                   IO.File.WriteAllText("prog.hax", "debug #two" + vbCrLf + "//" + vbCrLf + "hardstop")
                   Ui.Type(f, "push debug #push one")
                   Ui.Type(f, "load prog.hax")
                   ' Everything after the first comma becomes the pair's value, commas included.
                   Ui.Type(f, "set name,a,name,b")
                   Ui.Type(f, "mem")
                   Ui.Type(f, "par")
                   Ui.Type(f, "core")
                   Ui.Type(f, "count")
                   Ui.Type(f, "help")
                   Ui.Type(f, "load missing.hax")
                   Dim t As String = f.TextBox_control.Text
                   Assert.Contains("> [MEM] [debug #push one] [debug #two] [hardstop]", t)
                   Assert.Contains("> [PAIR] [name=a,name,b]", t)
                   Assert.Contains("> debug info - reg0:: ", t)
                   ' Default counter: 0, with a range of 0 to 32000 and loop mode off.
                   Assert.Contains("> debug info - c:: count: 0 min[0] max[32000] loopmode[False]", t)
                   Assert.Contains("> :ayuda:", t)
                   Assert.Contains("> ERROR loading file:: ", t)
                   ' The input box is emptied after each typed command.
                   Assert.Equal("", f.TextBox2.Text)
                   Assert.Contains("// load prog.hax", IO.File.ReadAllText("session_log.txt"))
                   Ui.Type(f, "run")
                   Assert.True(Ui.WaitFor(Function() Not f.Timer_main.Enabled))
                   Assert.Contains("> push one" + vbNewLine + "> two" + vbNewLine + "::--   STOP CODE   --::", Ui.Output(f))
               End Sub)
    End Sub

    <Fact>
    Public Sub Typed_clear_empties_memory_and_reruns_boot_config()
        Ui.Run(Sub(f)
                   Ui.Type(f, "push debug #x")
                   Ui.Type(f, "clear")
                   Assert.Equal(0, f.mach.memram.writepointer)
                   Assert.Equal("[MEM]", f.mach.memram.get_all_string)
                   Dim t As String = f.TextBox_control.Text
                   ' clear runs the boot config again, so its read message appears twice.
                   Assert.NotEqual(t.IndexOf("leyendo haxboot.cfg"), t.LastIndexOf("leyendo haxboot.cfg"))
               End Sub)
    End Sub

    <Fact>
    Public Sub Typed_run_pause_stop_and_backrun_drive_the_clock()
        Ui.Run(Sub(f)
                   Ui.Type(f, "push jump #0")
                   Ui.Type(f, "run")
                   Assert.True(f.Timer_main.Enabled)
                   Ui.Type(f, "pause")
                   Assert.False(f.Timer_main.Enabled)
                   Ui.Type(f, "backrun")
                   ' backrun runs the program with the window hidden.
                   Assert.False(f.Visible)
                   Assert.True(f.Timer_main.Enabled)
                   f.mach.control_command("stop")
                   Assert.False(f.Timer_main.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub Typed_edit_opens_the_editor_on_the_file()
        Ui.Run(Sub(f)
                   IO.File.WriteAllText("notes.txt", "some notes")
                   Ui.Type(f, "edit notes.txt")
                   Ui.Type(f, "edit nothing.txt")
                   ' A missing file still opens an editor, just empty, so two editors are open.
                   Dim eds = Application.OpenForms.OfType(Of meldarix.Form2_editor).ToList
                   Assert.Equal(2, eds.Count)
                   Assert.Equal("notes.txt", eds(0).filename)
                   Assert.Equal("some notes", eds(0).TextBox1.Text)
                   Assert.Equal("", eds(1).TextBox1.Text)
               End Sub)
    End Sub
End Class
