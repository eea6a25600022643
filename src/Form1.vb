''' <summary>
''' Runs a script-driven state machine (mach) from a control window. At load it reads haxboot.cfg,
''' splits it on "$" and passes each piece to mach.control_command, logging each step to
''' session_log.txt. Each tick of Timer_main refills mach.over, refreshes the usage bars and runs
''' one machine_frame. The machine raises events back to this form: the clock events start and stop
''' the timer, and data_bus sends work to the console, files, sound, drawing surface, shell, TCP and
''' web form. Blocking jobs hold the machine with stop_for_input, store their result as a
''' one-element mach.flags and resume it with continuar.
''' </summary>
Public Class Form1
    Public WithEvents mach As New machina '----------maquina de estados principal -------
    Public WithEvents cons As New Form_consola '------- consola de texto --
    ''' <summary>
    ''' Set when the first config field is "1"; Form1_Shown then hides the window once, and
    ''' mach_stopclock closes the form when it stops while hidden.
    ''' </summary>
    Public direct As Boolean = False
    Public WithEvents webf As New Form_web
    Public surface As New Form5                     '-------- superficie de dibujo --------
    Public snd As New soundout                      '------ subsistema de audio
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        load_cfg()
    End Sub

    ''' <summary>
    ''' Also called from mach_clearmachine, so clearing the machine runs the boot script again and
    ''' appends a new session header to the log.
    ''' </summary>
    Public Sub load_cfg()
        control_out("leyendo haxboot.cfg")
        savesession("// ******************************************* //" + vbNewLine +
                    "// iniciando sesion - starting session ******* //" + vbNewLine +
                    "//")
        ' A missing config is created as flag "0" followed by a single comment line, so the first
        ' run boots with nothing to execute.
        If My.Computer.FileSystem.FileExists("haxboot.cfg") = False Then My.Computer.FileSystem.WriteAllText("haxboot.cfg", "0$// load frame.hax", False)
        Dim data As String = My.Computer.FileSystem.ReadAllText("haxboot.cfg")
        Dim fileC() As String = data.Split("$")
        ' The first field is a boot flag, not a command. It is overwritten with a comment marker
        ' so the loop below passes it on harmlessly. For example, "1$load a.hax$run" sets direct
        ' and sends "//-haxboot-", "load a.hax" and "run".
        If fileC(0) = "1" Then direct = True
        fileC(0) = "//-haxboot-"
        For Each c As String In fileC
            mach.control_command(c)
            savesession("// haxboot.cfg > [" + c + "]")
        Next
        control_out("control haxbox iniciado")
        savesession("//" + vbNewLine +
                    "// sesion iniciada - session started -[" + My.Computer.Clock.LocalTime.ToString + "]-" + vbNewLine +
                    "//")
        ' Refreshes the bars after the boot commands, which may have filled memory.
        update_state()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        update_state()
        ' The file name is the input with every "edit " removed. If reading fails, the editor
        ' still opens under that name with empty content. The text then also goes to the machine
        ' below.
        If TextBox2.Text.StartsWith("edit ") Then
            control_out("editar archivo " + TextBox2.Text.Replace("edit ", ""))
            Dim editorx As New Form2_editor
            Try
                editorx.load_data(TextBox2.Text.Replace("edit ", ""), My.Computer.FileSystem.ReadAllText(TextBox2.Text.Replace("edit ", "")))
            Catch ex As Exception
                editorx.load_data(TextBox2.Text.Replace("edit ", ""), "")
            End Try
            editorx.Show()
        End If
        If TextBox2.Text = "console" Then ''------ pide consola para programa --
        End If
        ' Every typed line, including edit lines, reaches the machine as a command, and the box is
        ' cleared afterwards.
        mach.control_command(TextBox2.Text)
        TextBox2.Text = ""
    End Sub

    Public Sub savesession(ByVal data As String)
        ' Appends to the log and creates the file when it is absent.
        My.Computer.FileSystem.WriteAllText("session_log.txt", data + vbNewLine, True)
    End Sub

    Public Sub control_out(ByVal datae As String)
        TextBox_control.AppendText(vbNewLine + datae)
    End Sub

    Private Sub mach_clearmachine() Handles mach.clearmachine
        load_cfg()
    End Sub

    ''' <summary>
    ''' Dispatches the machine's bus requests by number, with data1 and data2 as the arguments.
    ''' Cases 10 to 12 hand a result back through mach.flags. Case 1 sends data1 back into
    ''' control_command as a fresh command.
    ''' </summary>
    Private Sub mach_data_bus(ByVal busnum As Integer, ByVal data1 As String, ByVal data2 As String) Handles mach.data_bus
        Select Case busnum
            Case 1
                mach.control_command(data1)
            Case 2
            Case 3
                cons.terminal_print(data1)
            Case 4
                control_out("-{DBG}- " + data1)
            Case 5
                cons.fil.writefile_text(data1, data2)
                control_out("-{file-write}- " + data1)
            Case 6
                ' The file contents become the single flag value the program reads next.
                mach.flags = {cons.fil.readfile_text(data1)}
                control_out("-{file-read}- " + data1)
            Case 7
                Select Case data1
                    Case "play"
                        snd.playsnd_file(data2)
                End Select
            Case 8
                ' The drawing surface is shown on first use. A failed Show is reported, but
                ' interpret is still called.
                If surface.Visible = True Then

                Else
                    Try
                        surface.Show()
                    Catch ex As Exception
                        control_out("error creando superficie")
                    End Try
                End If
                surface.gcontrol.interpret(data1, data2)
            Case 9
            Case 10
                ' winshell returns before the hold, so the hold and resume only bracket the write
                ' to flags.
                Dim out As String = cons.winshell(data1)
                mach.stop_for_input()
                control_out("-{CMD}- " + out)
                mach.flags = {out}
                mach.continuar()
            Case 11
                control_out("-{tcp out: " + data1.Split(":")(0) + "}- data[" + data2 + "]")
                ' data1 must be "host:port". The port part goes through CInt. Every "/n" in data2
                ' is turned into a real line break before sending. A bad address throws before the
                ' machine is held, so busout reports it and the program goes on.
                Dim outtcp As String = cons.sock.SocketSendReceive(data1.Split(":")(0), CInt(data1.Split(":")(1)), data2.Replace("/n", vbNewLine))
                mach.stop_for_input()
                control_out("-{tcp out done}- [" + outtcp + "]")
                mach.flags = {outtcp}
                mach.continuar()
            Case 12
                ' The machine is held before loading starts. On success the result arrives later
                ' through webf_webloaded. On failure an empty flag is set and the machine resumes
                ' at once, so it does not wait forever.
                mach.stop_for_input()
                Try
                    control_out("-{WEB}- " + data1)
                    webf.loadweb(data1)
                Catch ex As Exception
                    mach.flags = {""}
                    mach.continuar()
                End Try
        End Select
    End Sub

    Private Sub mach_debugdata(ByVal datadbg As String) Handles mach.debugdata
        control_out("> " + datadbg)

    End Sub

    Private Sub Timer_main_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer_main.Tick
        ' Restores mach.over to over_max before every frame. The pause, stop and wait handlers set
        ' it to 0.
        mach.over = mach.over_max
        update_state()
        mach.machine_frame()
    End Sub


    ''' <summary>
    ''' Skipped while the window is hidden. Each percentage is rounded by CInt for its bar (42.6
    ''' gives 43) and shown unrounded in its label. Each value must stay inside the bar's range, or
    ''' setting Value throws.
    ''' </summary>
    Public Sub update_state()
        If Me.Visible = True Then
            Dim load As Double = mach.memram.use_percent
            ProgressBar_memprog.Value = CInt(load)
            Label_mempercent.Text = load.ToString + " %"
            load = mach.mempar.use_percent
            ProgressBar_par.Value = CInt(load)
            Label_parpercent.Text = load.ToString + " %"
            load = mach.reg0.use_percent
            ProgressBar_reg0.Value = CInt(load)
            Label_reg0percent.Text = load.ToString + " %"
            load = mach.reg1.use_percent
            ProgressBar_reg1.Value = CInt(load)
            Label_reg1percent.Text = load.ToString + " %"
            load = mach.reg2.use_percent
            ProgressBar_reg2.Value = CInt(load)
            Label_reg2percent.Text = load.ToString + " %"
            load = mach.pilret.use_percent
            ProgressBar_pila.Value = CInt(load)
            Label_pilapercent.Text = load.ToString + " %"
            load = mach.cach.use_percent
            ProgressBar_cache.Value = CInt(load)
            Label_cachepercent.Text = load.ToString + " %"
        End If
    End Sub

    ''' <summary>
    ''' Pause, stop and wait all zero mach.over and stop the timer, so no further machine_frame runs
    ''' until a run command restarts the clock.
    ''' </summary>
    Private Sub mach_pauseclock() Handles mach.pauseclock
        mach.over = 0
        Timer_main.Stop()
        Me.Focus()
        control_out("::--  PAUSE - type run to continue  --::")
    End Sub

    Private Sub mach_sessiondata(ByVal datadbg As String) Handles mach.sessiondata
        ' Session lines are written only while the window is visible, so nothing is logged in
        ' direct boot mode.
        If Me.Visible = True Then
            savesession(datadbg)
        End If
    End Sub

    Private Sub mach_startclock() Handles mach.startclock
        Timer_main.Start()
        control_out("::--   RUN CODE   --::")
        Try
            ' Any error showing the console is ignored so the run still starts.
            cons.Show()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mach_stopclock() Handles mach.stopclock
        mach.over = 0
        Timer_main.Stop()
        control_out("::--   STOP CODE   --::")
        ' When hidden, which is direct boot mode, stopping the program also closes this form.
        If Me.Visible = True Then
            cons.Hide()
        Else
            cons.Hide()
            Me.Close()
        End If

    End Sub

    Private Sub PararToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PararToolStripMenuItem.Click, Button4.Click, Button9.Click
        mach.control_command("stop")
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click, Button7.Click, IniciarToolStripMenuItem.Click
        mach.control_command("run")
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click, Button8.Click
        mach.control_command("pause")
    End Sub

    Private Sub SalirToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click, SalirToolStripMenuItem.Click
        Me.Close()

    End Sub


    Private Sub mach_waitforinput() Handles mach.waitforinput
        mach.over = 0
        Timer_main.Stop()
        control_out("wait for input> ")

    End Sub

    Private Sub cons_terminal_input(ByVal datae As String) Handles cons.terminal_input
        ' Console text returns to the machine as an "input" command, which feeds programs waiting
        ' after mach_waitforinput.
        mach.control_command("input " + datae)
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click, TerminalToolStripMenuItem.Click
        If cons.Visible = True Then
            cons.Hide()
        Else
            cons.Show()
        End If
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        ' Besides toggling the panel, this requests the core, mem and par views each time.
        If Panel6.Visible = True Then Panel6.Visible = False Else Panel6.Visible = True
        mach.control_command("core")
        mach.control_command("mem")
        mach.control_command("par")
    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditorDeArchivosToolStripMenuItem.Click, Button12.Click
        Dim editornew As New Form2_editor
        editornew.load_data("nuevo.txt", "")
        editornew.Show()
    End Sub

    Private Sub LimpiarConsolaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LimpiarConsolaToolStripMenuItem.Click
        cons.TextBox1.Text = ""
    End Sub

    Private Sub webf_webloaded(ByVal doc As String) Handles webf.webloaded
        ' Completes bus case 12: the loaded document becomes the single flag and the held machine
        ' resumes.
        control_out("-{WEB-OK}- ")
        mach.flags = {doc}
        mach.continuar()
    End Sub

    Private Sub MemoriaRamToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MemoriaRamToolStripMenuItem.Click
        mach.control_command("mem")
    End Sub

    Private Sub MemoriaDeParesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MemoriaDeParesToolStripMenuItem.Click
        mach.control_command("par")
    End Sub

    Private Sub RegistrosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RegistrosToolStripMenuItem.Click
        mach.control_command("core")
    End Sub

    Private Sub Form1_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' direct is cleared after the first hide, so later Show calls keep the window visible.
        If direct = True Then
            Me.Hide()
            Me.Visible = False
            direct = False
        End If
    End Sub

    Private Sub Form1_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
    End Sub

    Private Sub EditorDeMemoriaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditorDeMemoriaToolStripMenuItem.Click
        mach.control_command("memedit")
    End Sub
End Class
