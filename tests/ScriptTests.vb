''' <summary>
''' Runs small scripts and compares the debug lines they print, or the values getval gives
''' afterwards. Debug collects only the "&gt; " lines, so each expected array is the script's own
''' output in order. The cases cover arithmetic, procs, labels, conditional jumps, the counter,
''' pairs, register text commands, sleep and the register cache.
''' </summary>
Public Class ScriptTests
    ''' <summary>Runs the program and returns the debug lines it wrote.</summary>
    Private Shared Function Debug(ByVal f As meldarix.Form1, ByVal ParamArray lines() As String) As String()
        Ui.RunProgram(f, lines)
        ' Keeps only output lines that start with "> " and strips that prefix.
        Return Ui.Output(f).Split({vbNewLine}, StringSplitOptions.None).Where(Function(l) l.StartsWith("> ")).Select(Function(l) l.Substring(2)).ToArray
    End Function

    <Fact>
    Public Sub Program_with_registers_pairs_jumps_procs_foreach_and_counter()
        Ui.Run(Sub(f)
                   ' Worked trace: x=5 goes to reg0, reg1 is 3 in int mode, and suma gives 8. The
                   ' call passes 21 in f!1, so suma gives 42, and "return to 8" names the line
                   ' after the call.
                   Dim out() As String = Debug(f,
                       "set x,#5", "set0 x", "mode0 int", "set1 #3", "mode1 int", "suma", "debug core_reg2",
                       "call twice,#21", "debug core_reg2",
                       "set0 #a-b-c", "parse0 -", "foreach", "debug core_reg0", "loop",
                       "setc 0", "mode0 int", "set1 #3", "@again", "csum 1", "debug core_c", "set0 core_c", "jif_less @again",
                       "jif x,@end", "debug #skipped", "@end", "hardstop",
                       "proc twice", "set0 f!1", "set1 f!1", "suma", "return core_reg2")
                   ' jif_less jumps while the counter, copied into reg0, is below 3, so it prints
                   ' 1 and 2 with a jump and 3 without one. jif x jumps to @end, printed as its
                   ' line index 24.
                   Assert.Equal({"8", "begin proc twice", "return to 8", "42", "parsing reg0 -", "a", "b", "c",
                                 "1", "jump if true: @again", "2", "jump if true: @again", "3", "jump if false: ",
                                 "jump if true: 24"}, out)
               End Sub)
    End Sub

    <Fact>
    Public Sub Getval_literals_labels_flags_pairs_and_counter()
        Ui.Run(Sub(f)
                   Ui.RunProgram(f, "debug #x", "@here", "setc 5", "hardstop")
                   Assert.Equal("core_reg0", f.mach.getval("#core_reg0"))
                   Assert.Equal("1", f.mach.getval("@here"))
                   Assert.Equal("-1", f.mach.getval("@nowhere"))
                   ' A flag never set, or a non-numeric flag index, reads as "".
                   Assert.Equal("", f.mach.getval("f!3"))
                   Assert.Equal("", f.mach.getval("f!x"))
                   ' core_c+ returns the counter and then raises it, so 5 is read first and 6
                   ' after.
                   Assert.Equal("5", f.mach.getval("core_c+"))
                   Assert.Equal("6", f.mach.getval("core_c"))
                   ' A pair named like a label takes precedence over it, and a pair can also be
                   ' set on a flag name.
                   f.mach.control_command("set @here,pair")
                   f.mach.control_command("set f!0,flagpair")
                   Assert.Equal("pair", f.mach.getval("@here"))
                   Assert.Equal("flagpair", f.mach.getval("f!0"))
               End Sub)
    End Sub

    <Fact>
    Public Sub Jif_false_values_and_numeric_compares_refuse_text_registers()
        Ui.Run(Sub(f)
                   ' An empty value, "false" and "0" all count as false, so none of the three jifs
                   ' jump.
                   Dim out() As String = Debug(f,
                       "set empty,#", "jif empty,@bad", "jif #false,@bad", "jif #0,@bad", "debug #fell through",
                       "set0 #5", "set1 #3", "mode1 int", "jif_max @bad", "jif_less @bad", "mode0 flo", "jif_max @good",
                       "@bad", "debug #bad", "hardstop", "@good", "debug #good", "hardstop")
                   ' reg0 was set without a mode, so the numeric compares refuse it with this
                   ' message; after mode0 flo, 5 > 3 and jif_max jumps to @good.
                   Dim refused As String = "error, no se puede comparar numéricamente un registro no numérico."
                   Assert.Equal({"jump if false: ", "jump if false: ", "jump if false: ", "fell through",
                                 refused, refused, "jump if true: @good", "good"}, out)
               End Sub)
    End Sub

    <Fact>
    Public Sub Counter_wraps_up_and_down_in_loop_mode()
        Ui.Run(Sub(f)
                   ' The wrap uses max − min: with max 10, 8+5=13 wraps to 3, and 2−25=−23 wraps
                   ' to 7. With min 5 the width is 5, so 8+5=13 wraps to 8 and 6−3=3 wraps to 8.
                   Assert.Equal({"3", "7", "7", "8", "8"}, Debug(f, "maxc 10", "loopc 1", "setc 8", "csum 5", "debug core_c",
                                                  "setc 2", "csub 5", "debug core_c", "setc 2", "csub 25", "debug core_c",
                                                  "minc 5", "setc 8", "csum 5", "debug core_c", "setc 6", "csub 3", "debug core_c", "hardstop"))
               End Sub)
    End Sub

    <Fact>
    Public Sub Arguments_and_call_names_are_resolved_once()
        Ui.Run(Sub(f)
                   Dim out() As String = Debug(f,
                       "setc 5", "jif core_c+,@a", "@a", "debug core_c", "set0 #x6y", "parse0 core_c+", "debug core_c",
                       "set twice,#x", "call #twice,#call me", "hardstop", "proc twice", "debug f!1", "return")
                   Assert.Equal({"jump if true: 2", "6", "parsing reg0 6", "7", "begin proc twice", "call me"}, out)
               End Sub)
    End Sub

    <Fact>
    Public Sub Indented_lines_stray_returns_and_jumps_past_memory_keep_the_program_up()
        Ui.Run(Sub(f)
                   ' The indented line prints nothing, and a return with no call pending is passed
                   ' over.
                   Assert.Equal({"one", "begin proc p", "back"},
                                Debug(f, " debug #indented", "return", "debug #one", "call p", "debug #back", "hardstop", "proc p", "return"))
                   f.mach.control_command("clear")
                   ' A jump far past memory leaves the clock running instead of stopping the
                   ' program, so the test stops it itself.
                   f.mach.control_command("push jump #70000")
                   f.mach.control_command("run")
                   Ui.WaitFor(Function() False, 500)
                   Assert.True(f.Timer_main.Enabled)
                   f.mach.control_command("stop")
               End Sub)
    End Sub

    <Fact>
    Public Sub Register_parse_join_explode_tobyte_todata_and_text_suma()
        Ui.Run(Sub(f)
                   Dim out() As String = Debug(f,
                       "set1 #a,b,c", "parse1 ,", "join1 -", "flash1", "set1 #ab", "explode1", "p1 1", "debug core_reg1",
                       "tobyte1", "todata1", "set0 #x", "suma", "debug core_reg2", "hardstop")
                   ' The join adds "-" after every part, giving "a-b-c-". p1 1 picks "b" from the
                   ' exploded "ab", tobyte shows its code and todata turns it back. suma on text
                   ' joins "x" and "b".
                   Assert.Equal({"parsing reg1 ,", "joined reg1 a-b-c-", "b", "reg1 tobyte [98]", "reg1 tostring [b]", "xb"}, out)
               End Sub)
    End Sub

    <Fact>
    Public Sub Sleep_holds_the_next_line_for_n_frames_of_steps()
        Ui.Run(Sub(f)
                   f.mach.control_command("push sleep 2")
                   f.mach.control_command("push debug #woke")
                   ' over is set to 1 before every frame. After 1 + 2 × over_max frames the sleep
                   ' still holds the next line, and one more frame runs it.
                   For i As Integer = 1 To 1 + 2 * f.mach.over_max
                       f.mach.over = 1
                       f.mach.machine_frame()
                   Next
                   Assert.DoesNotContain("> woke", f.TextBox_control.Text)
                   f.mach.over = 1
                   f.mach.machine_frame()
                   Assert.Contains("> woke", f.TextBox_control.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub Pairs_unset_and_control_set_against_script_set()
        Ui.Run(Sub(f)
                   ' A pair set from the control box keeps "core_c" as raw text, while the
                   ' script's set resolves it to the counter's 0.
                   f.mach.control_command("set raw,core_c")
                   Dim out() As String = Debug(f, "set res,core_c", "set a,#1", "unset #a", "debug a", "unset nosuch", "hardstop")
                   ' Once pair a is removed, debug a prints the name itself, and removing a pair
                   ' that does not exist is logged.
                   Assert.Equal({"a", "ERROR unset nosuch"}, out)
                   Assert.Equal("[PAIR] [raw=core_c] [res=0]", f.mach.mempar.get_all_string)
               End Sub)
    End Sub

    <Fact>
    Public Sub Cacheload_restores_the_saved_register_each_time()
        Ui.Run(Sub(f)
                   Dim out() As String = Debug(f, "set0 #saved", "cachesave0 1", "cacheload0 1", "set0 #x", "cacheload0 1",
                                               "debug core_reg0", "cacheload0 99", "hardstop")
                   ' Each cacheload prints "leyendo cache", and the second one brings back "saved"
                   ' over "x"; an unknown slot gives the failure message.
                   Assert.Equal({"leyendo cache", "leyendo cache", "saved", "fallo al leer la caché de registros"}, out)
               End Sub)
    End Sub
End Class
