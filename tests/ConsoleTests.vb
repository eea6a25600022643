Imports System.Net
Imports System.Net.Sockets

''' <summary>
''' Each test gets a ready main form f from Ui.Run and checks the console-side buses through f.cons,
''' the flags or the collected output text.
''' </summary>
Public Class ConsoleTests
    <Fact>
    Public Sub Bus3_prints_on_the_console_and_Limpiar_consola_clears_it()
        Ui.Run(Sub(f)
                   ' The hardstop ends the program, so "hello" is already in the console's
                   ' TextBox1 before the menu item clears it.
                   Ui.RunProgram(f, "busout 3,hello", "hardstop")
                   Assert.Contains("hello", f.cons.TextBox1.Text)
                   f.LimpiarConsolaToolStripMenuItem.PerformClick()
                   Assert.Equal("", f.cons.TextBox1.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub Typed_console_line_resumes_a_script_waiting_in_input()
        Ui.Run(Sub(f)
                   ' The program is pushed straight into memory through control_command, so
                   ' nothing is typed into the control box.
                   f.mach.control_command("push input")
                   f.mach.control_command("push debug core_reg2")
                   f.mach.control_command("push hardstop")
                   f.mach.control_command("run")
                   Assert.True(Ui.WaitFor(Function() f.TextBox_control.Text.Contains("wait for input>")))
                   ' While the script waits in input, the clock timer is off, and only a console
                   ' line can resume it.
                   Assert.False(f.Timer_main.Enabled)
                   f.cons.TextBox2.Text = "typed input line"
                   ' TextBox2_KeyDown is private, so reflection is the only way to drive the Enter
                   ' path that empties the box and raises terminal_input.
                   Dim keydown = GetType(meldarix.Form_consola).GetMethod("TextBox2_KeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                   keydown.Invoke(f.cons, {f.cons.TextBox2, New KeyEventArgs(Keys.Enter)})
                   ' The box is emptied before the event is raised, so it is already blank when
                   ' the script resumes.
                   Assert.Equal("", f.cons.TextBox2.Text)
                   ' Resuming restarts the clock, so the test waits until it is off again and the
                   ' hardstop has printed STOP CODE.
                   Assert.True(Ui.WaitFor(Function() Not f.Timer_main.Enabled AndAlso Ui.Output(f).Contains("STOP CODE")))
                   ' The typed line is expected in core_reg2, which the pushed debug line prints.
                   Assert.Contains("> typed input line", Ui.Output(f))
               End Sub)
    End Sub

    <Fact>
    Public Sub Bus5_and_bus6_round_trip_a_file_and_a_missing_file_only_logs()
        Ui.Run(Sub(f)
                   ' After the file name, bus 5 joins the remaining fields back with commas, so
                   ' "again.txt,again" is written whole, and a line with no text writes an empty
                   ' file.
                   Ui.RunProgram(f, "busout 5,again.txt,again.txt,again", "busout 5,empty.txt",
                                 "busout 5,out.txt,some text, with comma", "busout 6,out.txt", "debug f!0", "busout 6,missing.txt", "debug f!0", "hardstop")
                   Assert.Equal("some text, with comma", IO.File.ReadAllText("out.txt"))
                   Assert.Equal("again.txt,again", IO.File.ReadAllText("again.txt"))
                   Assert.Equal("", IO.File.ReadAllText("empty.txt"))
                   ' A missing file is only logged as a satellite error; f!0 keeps its earlier
                   ' text, which the second debug prints again just before STOP CODE.
                   Assert.Contains("> some text, with comma" + vbNewLine + "> ERROR in satellite", Ui.Output(f))
                   Assert.Contains("some text, with comma" + vbNewLine + "::--   STOP CODE", Ui.Output(f))
               End Sub)
    End Sub

    <Fact>
    Public Sub Bus10_runs_a_shell_command_into_f0()
        Ui.Run(Sub(f)
                   Ui.RunProgram(f, "busout 10,echo hola mundo", "hardstop")
                   ' Flag 0 is expected to hold exactly what the shell command printed, ending in
                   ' a line feed.
                   Assert.Equal("hola mundo" + vbLf, f.mach.flags(0))
               End Sub)
    End Sub

    <Fact>
    Public Sub Bus11_exchanges_with_a_tcp_server_and_reports_a_refused_connection()
        ' Port 0 lets the system pick a free port, which is then read back from LocalEndpoint.
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Dim port As Integer = CType(listener.LocalEndpoint, IPEndPoint).Port
        ' The server reads until the client shuts down its sending side, then answers with the
        ' request wrapped in pong[...], so the reply shows exactly what was sent.
        Dim server As New Threading.Thread(Sub()
                                               Using c As TcpClient = listener.AcceptTcpClient
                                                   Dim s As NetworkStream = c.GetStream
                                                   Dim got As String = New IO.StreamReader(s).ReadToEnd
                                                   Dim reply() As Byte = Text.Encoding.UTF8.GetBytes("pong[" + got + "]")
                                                   s.Write(reply, 0, reply.Length)
                                               End Using
                                           End Sub)
        server.Start()
        Ui.Run(Sub(f)
                   ' The "/n" in the sent data reaches the server as a line break, as the expected
                   ' "ping" + vbNewLine shows.
                   Ui.RunProgram(f, "busout 11,127.0.0.1:" + port.ToString + ",ping/n", "debug f!0", "hardstop")
                   Assert.Contains("> pong[ping" + vbNewLine + "]", Ui.Output(f))
                   ' With the listener stopped, the next connection is refused, and
                   ' SocketSendReceive returns its error text instead of throwing.
                   listener.Stop()
                   f.mach.control_command("clear")
                   Ui.RunProgram(f, "busout 11,127.0.0.1:" + port.ToString + ",ping", "debug f!0", "hardstop")
                   Assert.Contains("> error de conexion", Ui.Output(f))
                   f.mach.control_command("clear")
                   ' Without a port, the target is reported as a satellite 11 error, and the
                   ' script still goes on to the next line.
                   Ui.RunProgram(f, "busout 11,127.0.0.1,ping", "debug #went on", "hardstop")
                   Assert.Contains("> ERROR in satellite 11 / ", Ui.Output(f))
                   Assert.Contains("> went on", Ui.Output(f))
               End Sub)
        ' Join waits until the server thread has finished with its one client.
        server.Join()
    End Sub
End Class
