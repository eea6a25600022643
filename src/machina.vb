' Runs a small line-based script language. Program text is split into lines and stored in memram,
' and each call to machine_frame runs instructions one at a time until the budget in over is used
' up. interpret dispatches on the first word of a line and resolves every operand through getval,
' which maps literals, register and counter names, surface input, system values, pair-memory
' names, labels and call arguments to strings. nextpos is the program counter shared by all of
' these, and control_command handles console commands that load code and start or stop the host
' clock through events.
Imports System.IO

Public Class machina

    'registros'
    Public reg0 As New reg '#p
    Public reg1 As New reg '#p
    Public reg2 As New reg '#p

    'caché de registros''
    Public cach As New regcache

    'contadores'
    Dim c0 As New corecounter
    ''' <summary>
    ''' Program counter. interpret adds one before running a line, jumps and calls overwrite it, and
    ''' machine_frame copies it into memram.readpointer, so a jump target is the next line read.
    ''' stop and hardstop reset it to 0 together with readpointer, so the two stay equal between
    ''' instructions.
    ''' </summary>
    Dim nextpos As Integer = 0

    'bandera'
    Public flags() As String = {""}
    ''' <summary>
    ''' Line index recorded by foreach, where loop jumps back to.
    ''' </summary>
    Public forreturn As Integer = 0

    'memorias''
    Public memram As New memoria
    Public mempar As New parmem
    Public pilret As New pila
    Dim d As New dado

    'esclavo''
    Dim slp As Integer = 0

    'overcore''
    Public over As Integer = 0
    ''' <summary>
    ''' Also scales sleep. "sleep 2" skips 2 * 200 = 400 slots, which is two full batches when over
    ''' starts each batch at over_max.
    ''' </summary>
    Public over_max As Integer = 200 ''configurable como parámetro

    '*****************'
    '**  EVENTOS    **'
    '*****************'

    ''envía los datos para el debug'
    Public Event debugdata(ByVal datadbg As String)

    ''envía el registro de la sesión '
    Public Event sessiondata(ByVal datadbg As String)

    ''envía los datos por el bus'
    Public Event data_bus(ByVal busnum As Integer, ByVal data1 As String, ByVal data2 As String)

    ''empieza el tiempo de reloj''
    Public Event startclock()

    ''para el tiempo de reloj''
    Public Event stopclock()

    ''pausa el tiempo de reloj'
    Public Event pauseclock()

    ''provoca que el programa se detenga para recibir input del surface'
    Public Event waitforinput()

    ''provoca que se limpie la pantalla'
    Public Event clearmachine()

    '*********************
    '** ACTIVIDAD CORE  **
    '*********************

    ''envia el mensaje de debug'
    Public Sub dbg(ByVal datadbg As String)
        RaiseEvent debugdata(datadbg)

    End Sub

    ''carga un programa en memoria'
    Public Sub control_loadprog(ByVal prog As String)
        ' Splitting on both CR and LF turns each CRLF into an empty entry between the two lines,
        ' and the filter below drops that entry.
        Dim array_prog() As String = prog.Split(vbCrLf.ToCharArray)
        Dim line As String
        For Each line In array_prog
            ' Only lines that are neither empty nor a bare "//" are stored, so writepointer counts
            ' stored lines. The debug echo shows the pointer after its increment.
            If line <> "" And line <> "//" Then
                memram.add_mem_p(line)
                memram.writepointer += 1
                dbg("-                   >load>[" + memram.writepointer.ToString + "] " + line)
            End If

        Next

    End Sub

    ''' <summary>
    ''' Runs instructions until the budget in over reaches zero. After each line, the next line to
    ''' read is set from nextpos, which interpret may have changed by a jump, call or return.
    ''' </summary>
    Public Sub machine_frame()
        Do While over > 0
            interpret(memram.read_mem_p)
            memram.readpointer = nextpos
            over -= 1
        Loop
    End Sub

    ''' <summary>
    ''' Resolves an operand to a string. "#" makes a literal, so "#core_reg0" gives the text
    ''' core_reg0. Otherwise the built-in keys are tried first, then pair-memory names, then "@"
    ''' labels, then "f!" arguments. Any other input comes back unchanged, which is why plain
    ''' numbers work without "#".
    ''' </summary>
    Public Function getval(ByVal inp As String) As String
        Dim out As String = inp
        If inp.StartsWith("#") Then
        Else

            Select Case inp
                '''''''''''''''''''''''
                ' VALORES DE CONTROL'
                ''''''''''''''''''''''
                Case "core_reg0"
                    out = reg0.getmem
                Case "core_reg1"
                    out = reg1.getmem
                Case "core_reg2"
                    out = reg2.getmem
                Case "core_p0"
                    out = reg0.pointer.ToString
                Case "core_p1"
                    out = reg1.pointer.ToString
                Case "core_p2"
                    out = reg2.pointer.ToString
                Case "core_num0"
                    ' memlenght - 1 is the last valid index of the register, so a register with 3
                    ' entries gives "2".
                    out = (reg0.memlenght - 1)
                Case "core_num1"
                    out = (reg1.memlenght - 1)
                Case "core_num2"
                    out = (reg2.memlenght - 1)
                Case "core_dump0"
                    out = reg0.getjoined("")
                Case "core_dump1"
                    out = reg1.getjoined("")
                Case "core_dump2"
                    out = reg2.getjoined("")
                Case "core_c"
                    out = c0.count.ToString
                ' Post-increment: with count 4 it returns "4" and then adds 1 to the counter.
                ' "core_c-" does the same with a subtraction.
                Case "core_c+"
                    out = c0.count.ToString
                    c0.suma(1)
                Case "core_c-"
                    out = c0.count.ToString
                    c0.resta(1)
                Case "surface_mouse_click_x"
                    out = Form1.surface.mouse_x
                Case "surface_mouse_click_y"
                    out = Form1.surface.mouse_Y
                Case "surface_clicked_obj"
                    out = Form1.surface.clicked_object
                Case "surface_mouse_x"
                    out = Form1.surface.mouse_over_x
                Case "surface_mouse_y"
                    out = Form1.surface.mouse_over_y
                Case "surface_button"
                    ' The button cache is cleared once read, so each press is returned by only one
                    ' read. surface_key below does the same with keypres.
                    out = Form1.surface.butcontrol.cache
                    Form1.surface.butcontrol.cache = ""

                Case "surface_key"
                    out = Form1.surface.keypres
                    Form1.surface.keypres = ""
                Case "surface_key_is_updated"
                    ' Reports whether a key is waiting without consuming it. Any failure reading
                    ' the surface counts as 0.
                    Try
                        If Form1.surface.keypres = "" Then
                            out = 0
                        Else
                            out = 1
                        End If
                    Catch ex As Exception
                        out = 0
                    End Try


                Case "%input%"
                    ' The clock is paused while the modal InputBox is open and restarted once it
                    ' returns.
                    RaiseEvent pauseclock()
                    out = InputBox("entrada")
                    dbg("input >" + out + "<")
                    RaiseEvent startclock()
                Case "%user%"
                    out = My.User.Name
                Case "%time%"
                    out = My.Computer.Clock.LocalTime.ToString

                Case "%clipboard%"
                    If My.Computer.Clipboard.ContainsText Then
                        out = My.Computer.Clipboard.GetText
                        dbg("clipb >" + out + "<")
                    Else
                        out = ""
                    End If

                Case "%directory%"
                    ' A trailing backslash is added so scripts can concatenate a file name
                    ' directly.
                    out = My.Computer.FileSystem.CurrentDirectory + "\"

                Case "%osname%"
                    out = My.Computer.Info.OSFullName


                Case Else
                    ' Pair names are checked before the "@" and "f!" prefixes, so a stored pair
                    ' with such a name shadows them.
                    If mempar.names.Contains(inp) Then
                        out = mempar.load_pair(inp)
                    ElseIf inp.StartsWith("@") Then
                        ' A label resolves to the index of the line holding it, or -1 when no line
                        ' matches exactly. Jumping to "@loop" lands on that label line, which runs
                        ' as a no-op.
                        out = Array.IndexOf(memram.memory, inp)
                    ElseIf inp.StartsWith("f!") Then
                        Try
                            ' "f!2" becomes flags("2") and then index 2 through implicit
                            ' conversion. A non-numeric or out-of-range index yields "".
                            out = flags(inp.Replace("f!", ""))

                        Catch ex As Exception
                            out = ""
                        End Try

                    End If

            End Select

        End If

        ' The "#" branch above leaves out unchanged, so the prefix is stripped only here.
        If inp.StartsWith("#") Then
            Return inp.Substring(1)
        Else
            Return out
        End If

    End Function

    Private Sub interpret(ByVal comm As String)
        ' Advancing first makes sequential flow the default. Any jump assignment later in this
        ' call replaces it.
        nextpos += 1

        ' Sleep path: the increment is taken back and one slot is consumed, so the same line is
        ' re-read on the next cycle.
        If slp > 0 Then
            nextpos -= 1
            slp -= 1
            Exit Sub
        Else

            If comm = "" Then
                Exit Sub
            End If

            ' The keyword is the text before the first space. data keeps everything after it, so
            ' operands may contain spaces.
            If comm.Contains(" ") Then
                Dim tmp() As String = comm.Split(" ".ToCharArray)
                Dim data As String = comm.Substring(tmp(0).Length + 1)

                Select Case tmp(0)
                        '******************
                        '   técnicos
                        '******************

                    Case "//"
                        Exit Sub
                    Case "@"
                        Exit Sub

                    Case "set0"
                        reg0.setmem(getval(data))
                    Case "set1"
                        reg1.setmem(getval(data))
                    Case "set2"
                        reg2.setmem(getval(data))
                        '           CONTADOR'
                    Case "setc"
                        ' The counter fields take the resolved string through implicit numeric
                        ' conversion. How min, max and loop mode limit suma and resta is decided
                        ' inside the counter.
                        c0.count = getval(data)
                    Case "minc"
                        c0.min = getval(data)
                    Case "maxc"
                        c0.max = getval(data)
                    Case "loopc"
                        ' Only a resolved value of exactly 1 turns loop mode on. Any other number
                        ' turns it off.
                        If CInt(getval(data)) = 1 Then
                            c0.loopmodeon(True)
                        Else
                            c0.loopmodeon(False)
                        End If
                    Case "csum"
                        c0.suma(getval(data))
                    Case "csub"
                        c0.resta(getval(data))
                        '           REGISTROS'
                    Case "p0"
                        ' A pointer value that cannot be assigned is reported to the debug output,
                        ' and the pointer stays as it was.
                        Try
                            reg0.pointer = getval(data)
                        Catch ex As Exception
                            dbg("ERROR " + getval(data))
                        End Try
                    Case "p1"
                        Try
                            reg1.pointer = getval(data)
                        Catch ex As Exception
                            dbg("ERROR " + getval(data))
                        End Try
                    Case "p2"
                        Try
                            reg2.pointer = getval(data)
                        Catch ex As Exception
                            dbg("ERROR " + getval(data))
                        End Try

                    Case "mode0"
                        ' The mode strings "int", "flo" and "str" are what jif_max, jif_less and
                        ' suma test.
                        reg0.mode = getval(comm.Replace(tmp(0) + " ", ""))
                    Case "mode1"
                        reg1.mode = getval(comm.Replace(tmp(0) + " ", ""))
                    Case "mode2"
                        reg2.mode = getval(comm.Replace(tmp(0) + " ", ""))

                    Case "cachesave0"
                        ' The operand is the cache key the register is stored under. cacheload
                        ' puts the stored register back under an integer key.
                        cach.save_reg(getval(data), reg0)
                    Case "cachesave1"
                        cach.save_reg(getval(data), reg1)
                    Case "cachesave2"
                        cach.save_reg(getval(data), reg2)
                    Case "cacheload0"

                        Try
                            ' The whole register field is replaced by what the cache returns. On
                            ' failure the register keeps its current object.
                            reg0 = cach.load_reg(CInt(getval(data)))
                            dbg("leyendo cache")
                        Catch ex As Exception
                            dbg("fallo al leer la caché de registros")
                        End Try
                    Case "cacheload1"
                        Try
                            reg1 = cach.load_reg(CInt(getval(data)))
                            dbg("leyendo cache")

                        Catch ex As Exception
                            dbg("fallo al leer la caché de registros")
                        End Try
                    Case "cacheload2"
                        Try
                            reg2 = cach.load_reg(CInt(getval(data)))
                            dbg("leyendo cache")

                        Catch ex As Exception
                            dbg("fallo al leer la caché de registros")
                        End Try

                    Case "parse0"
                        Dim separator As String = getval(data)
                        reg0.parse(separator)
                        dbg("parsing reg0 " + separator)
                    Case "parse1"
                        Dim separator As String = getval(data)
                        reg1.parse(separator)
                        dbg("parsing reg1 " + separator)
                    Case "parse2"
                        Dim separator As String = getval(data)
                        reg2.parse(separator)
                        dbg("parsing reg2 " + separator)

                    Case "join0"
                        ' After a join, the register holds a single entry: all entries glued with
                        ' the resolved separator.
                        Dim joined As String = ""
                        joined = reg0.getjoined(getval(data))
                        reg0.clear()
                        reg0.setmem(joined)
                        dbg("joined reg0 " + reg0.getmem)

                    Case "join1"
                        Dim joined As String = ""
                        joined = reg1.getjoined(getval(data))
                        reg1.clear()
                        reg1.setmem(joined)
                        dbg("joined reg1 " + reg1.getmem)

                    Case "join2"
                        Dim joined As String = ""
                        joined = reg2.getjoined(getval(data))
                        reg2.clear()
                        reg2.setmem(joined)
                        dbg("joined reg2 " + reg2.getmem)

                        '***************
                        '  accesibles
                        '***************
                    Case "busout"
                        ' The operand is resolved once and then split on commas, and each part is
                        ' resolved again. "busout #2,core_reg0,#hi" resolves to "2,core_reg0,#hi"
                        ' and sends bus 2, the contents of reg0 and "hi".
                        Dim BOSTR As String = ""
                        Try
                            BOSTR = getval(data)
                            Dim busnum As String = getval(BOSTR.Split(",")(0))
                            Dim data1 As String = getval(BOSTR.Split(",")(1))
                            ' data2 is everything after the second comma: "1,x,a,b" gives "a,b",
                            ' and "1,x" gives "".
                            Dim data2 As String = getval(String.Join(",", BOSTR.Split(",").Skip(2)))
                            ' busnum is converted to the Integer parameter here. A non-numeric
                            ' value, or fewer than two parts, lands in the catch below.
                            RaiseEvent data_bus(busnum, data1, data2)

                        Catch ex As Exception
                            Try
                                ' The error message tries to name the bus. If even that part
                                ' cannot be read, the inner catch logs it as unknown.
                                dbg("ERROR in satellite " + getval(BOSTR.Split(",")(0)) + " / " + ex.Message)
                            Catch ex2 As Exception
                                dbg("ERROR in satellite desconocido " + ex2.Message)

                            End Try
                        End Try

                        '******************
                        ''  PAREJA VARIABLE/DATO
                        '******************
                    Case "set"
                        ' The name is the raw text before the first comma, and the value is
                        ' everything after it, resolved again. "set #x,#5" stores x = "5". Without
                        ' a comma, IndexOf gives -1, so the value is the whole resolved text.
                        Dim pair As String = getval(data)
                        Try
                            mempar.save_pair(pair.Split(",")(0), getval(pair.Substring(pair.IndexOf(",") + 1)))
                        Catch ex As Exception
                            dbg("ERROR saving " + pair)

                        End Try

                    Case "get"
                        ' The name is resolved before lookup, and the stored value goes into reg2.
                        reg2.setmem(mempar.load_pair(getval(data)))

                    Case "unset"
                        ' The slot is blanked rather than removed. An unknown name gives index -1,
                        ' so the assignment throws and the error is logged.
                        Dim index As Integer = 0
                        Try
                            index = Array.IndexOf(mempar.names, getval(data))
                            mempar.names(index) = ""
                            mempar.memory(index) = ""
                        Catch ex As Exception
                            dbg("ERROR unset " + getval(data))

                        End Try

                        '******************
                        ''  Control de comportamientos
                        '******************
                    Case "debug"
                        dbg(getval(data))

                    Case "jump"
                        Try
                            ' The target is a line index, usually written as a label such as "jump
                            ' @start". It is converted implicitly from the resolved string.
                            nextpos = getval(data)
                        Catch ex As Exception
                            dbg("error en jump " + getval(data))
                        End Try

                    Case "jif_match"
                        ' Plain string equality of the two register contents, whatever their
                        ' modes.
                        If reg0.getmem = reg1.getmem Then
                            nextpos = getval(data)
                            dbg("jump if true: " + comm.Replace(tmp(0) + " ", ""))
                        Else
                            dbg("jump if false: ")
                        End If
                    Case "jif_max"
                        ' Both registers must have a numeric mode. Values go through CInt, so
                        ' "flo" contents are rounded first. With reg0 "7" and reg1 "3" the jump is
                        ' taken.
                        If (reg0.mode = "int" Or reg0.mode = "flo") And (reg1.mode = "int" Or reg1.mode = "flo") Then
                            Try
                                If CInt(reg0.getmem) > CInt(reg1.getmem) Then
                                    nextpos = getval(data)
                                    dbg("jump if true: " + comm.Replace(tmp(0) + " ", ""))
                                Else
                                    dbg("jump if false: ")
                                End If

                            Catch ex As Exception
                                dbg("error en test jif_max")
                            End Try

                        Else
                            dbg("error, no se puede comparar numéricamente un registro no numérico.")
                        End If

                    Case "jif_less"
                        ' Same checks as jif_max, but the jump is taken when reg0 is strictly less
                        ' than reg1.
                        If (reg0.mode = "int" Or reg0.mode = "flo") And (reg1.mode = "int" Or reg1.mode = "flo") Then
                            Try
                                If CInt(reg0.getmem) < CInt(reg1.getmem) Then
                                    nextpos = getval(data)
                                    dbg("jump if true: " + comm.Replace(tmp(0) + " ", ""))
                                Else
                                    dbg("jump if false: ")
                                End If

                            Catch ex As Exception
                                dbg("error en test jif_less")
                            End Try

                        Else
                            dbg("error, no se puede comparar numéricamente un registro no numérico.")
                        End If


                    Case "jif"
                        ' The operand is "condition,target". Only "", "false" and "0" count as
                        ' false. "jif core_reg0,@end" with reg0 = "1" jumps to the line "@end".
                        Dim condition As String = getval(comm.Replace(tmp(0) + " ", "").Split(",")(0))
                        If condition = "" Or condition = "false" Or condition = "0" Then
                            dbg("jump if false: ")
                        Else
                            nextpos = getval(comm.Replace(tmp(0) + " ", "").Split(",")(1))
                            dbg("jump if true: " + nextpos.ToString)

                        End If

                    Case "call"
                        ' Each comma-separated argument is resolved separately, and then slot 0
                        ' gets back the raw name. "call #sum,core_reg0,#3" makes flags {"#sum",
                        ' reg0 contents, "3"} and looks for the line "proc sum".
                        Dim args() As String = data.Split(",")
                        Dim otherargs() As String = args.Clone
                        Dim count As Integer = 0
                        For Each arg As String In args
                            otherargs(count) = getval(arg)
                            count += 1
                        Next
                        otherargs(0) = args(0)
                        ' The procedure must exist as a line reading exactly "proc " plus the
                        ' resolved name. That line is itself a no-op when executed, because "proc"
                        ' matches no keyword.
                        If Array.IndexOf(memram.memory, "proc " + getval(args(0))) >= 0 Then
                            flags = otherargs
                            ' The call line's own index is pushed. return adds 1, so a call at
                            ' index 5 resumes at index 6.
                            pilret.push(memram.readpointer.ToString)
                            nextpos = Array.IndexOf(memram.memory, "proc " + getval(args(0)))
                            dbg("begin proc " + getval(args(0)))
                        Else
                            dbg("no se encuentra el procedimiento " + getval(args(0)))
                        End If

                    Case "return"
                        ' The returned value is passed back to the caller in reg2.
                        reg2.setmem(getval(data))
                        ' With no call to return to, unpush gives "" and the next line runs.
                        Dim back As String = pilret.unpush
                        If back <> "" Then nextpos = CInt(back) + 1
                        dbg("return to " + nextpos.ToString)

                    Case "sleep"
                        ' The operand is multiplied by over_max, so it counts batches rather than
                        ' single instructions.
                        slp = CInt(getval(data)) * over_max

                End Select
            Else
                ' Commands without a space take no operand and act directly on the registers or on
                ' the flow of control.
                Select Case comm
                        ''comandos solo técnicos (x86)
                    Case "flash0"
                        reg0.clear()
                    Case "flash1"
                        reg1.clear()
                    Case "flash2"
                        reg2.clear()

                    Case "explode0"
                        reg0.explode()
                    Case "explode1"
                        reg1.explode()
                    Case "explode2"
                        reg2.explode()

                    Case "tobyte0"
                        reg0.tobyte()
                        dbg("reg0 tobyte [" + reg0.getmem + "]")
                    Case "tobyte1"
                        reg1.tobyte()
                        dbg("reg1 tobyte [" + reg1.getmem + "]")
                    Case "tobyte2"
                        reg2.tobyte()
                        dbg("reg2 tobyte [" + reg2.getmem + "]")

                    Case "todata0"
                        reg0.bytetostring()
                        dbg("reg0 tostring [" + reg0.getmem + "]")
                    Case "todata1"
                        reg1.bytetostring()
                        dbg("reg1 tostring [" + reg1.getmem + "]")
                    Case "todata2"
                        reg2.bytetostring()
                        dbg("reg2 tostring [" + reg2.getmem + "]")

                        ''pausa técnica del user
                    Case "hardstop"
                        over = 0
                        memram.readpointer = 0
                        nextpos = 0
                        RaiseEvent stopclock()
                    Case "pause"
                        RaiseEvent pauseclock()
                        'operaciones aritméticas'
                    Case "suma"
                        ' Register contents are passed through getval again, so a register holding
                        ' a key or pair name is resolved before use. If either register is in
                        ' "str" mode, the two values are concatenated.
                        If reg0.mode = "str" Or reg1.mode = "str" Then
                            reg2.setmem(getval(reg0.getmem) + getval(reg1.getmem))
                        Else
                            reg2.setmem((CInt(getval(reg0.getmem)) + CInt(getval(reg1.getmem)).ToString))

                        End If

                    Case "resta"
                        reg2.setmem((CInt(getval(reg0.getmem)) - CInt(getval(reg1.getmem))).ToString)
                    Case "mult"
                        reg2.setmem((CInt(getval(reg0.getmem)) * CInt(getval(reg1.getmem))).ToString)
                    Case "div"
                        ' "/" produces a Double, so 7 and 2 give "3.5" rather than an integer.
                        reg2.setmem((CInt(getval(reg0.getmem)) / CInt(getval(reg1.getmem))).ToString)

                    Case "rand"
                        reg2.setmem(d.Aleatorio(getval(reg0.getmem), getval(reg1.getmem)))

                    Case "input"
                        ' Execution continues once the console sends "input {text}", which places
                        ' the text in reg2 and restarts the clock.
                        RaiseEvent waitforinput()

                    Case "return"
                        ' Same stack handling as return with an operand, but reg2 is left
                        ' untouched.
                        Dim back As String = pilret.unpush()
                        If back <> "" Then nextpos = CInt(back) + 1

                    Case "foreach"
                        ' forreturn gets the already advanced counter, so loop jumps back to the
                        ' first line after foreach.
                        reg0.pointer = 0
                        forreturn = nextpos
                    Case "loop"
                        ' While the pointer is below memlenght, loop advances it and jumps back.
                        ' The body runs first with pointer 0 and again after each increment. Once
                        ' loop sees a pointer >= memlenght, it resets the pointer to 0 and falls
                        ' through.
                        If reg0.pointer >= reg0.memlenght Then
                            reg0.pointer = 0
                        Else
                            reg0.pointer += 1
                            nextpos = forreturn
                        End If
                End Select
            End If
        End If

    End Sub

    '############################
    '''' CONTROL functions  '''''
    '############################

    Public Sub control_command(ByVal comm As String)
        ' Console commands. As in interpret, the keyword is the text before the first space and
        ' the operand is the rest.
        If comm.Contains(" ") Then
            Dim args() As String = comm.Split(" ".ToCharArray)
            Select Case args(0)
                Case "push"
                    control_loadprog(comm.Substring(args(0).Length + 1))
                    ' The session log gets the pushed program text itself. Other commands log
                    ' lines starting with "// ", which interpret skips as comments if they are
                    ' loaded.
                    RaiseEvent sessiondata(comm.Substring(args(0).Length + 1))

                Case "load"
                    Try
                        ' The path is everything after "load ". A read failure is logged and noted
                        ' in the session instead of being thrown.
                        control_loadprog(My.Computer.FileSystem.ReadAllText(comm.Replace(args(0) + " ", "")))
                        dbg("loading file:: " + comm.Replace(args(0), ""))
                        RaiseEvent sessiondata("// load " + comm.Replace(args(0) + " ", ""))
                    Catch ex As Exception
                        dbg("ERROR loading file:: " + comm.Replace(args(0), ""))
                        RaiseEvent sessiondata("// error loading " + comm.Replace(args(0) + " ", "") + " !")

                    End Try

                Case "set"
                    ' Unlike the script's set, neither the name nor the value is resolved through
                    ' getval, so "set x,#5" stores the text "#5".
                    mempar.save_pair(comm.Substring(args(0).Length + 1).Split(",")(0), comm.Substring(args(0).Length + 1).Substring(comm.Substring(args(0).Length + 1).IndexOf(",") + 1))
                    dbg("guardado como " + comm.Replace(args(0), "").Split(",")(0))

                Case "input"
                    ' The answer to a waitforinput: the raw text goes to reg2 and the clock
                    ' restarts.
                    reg2.setmem(comm.Substring(args(0).Length + 1))
                    dbg("TERM...> " + comm.Substring(args(0).Length + 1))
                    RaiseEvent startclock()


            End Select
        Else

            Select Case comm
                Case "help"
                    dbg(":ayuda:")
                    dbg("_________________________")
                    dbg("backrun             inicia la ejecución del código")
                    dbg("run             inicia la ejecución del código en modo debug")
                    dbg("stop            para la ejecución del código")
                    dbg("clear           limpia la memoria ram y recarga la configuración inicial")
                    dbg("push {data}     añade los datos a la memoria")
                    dbg("load {file}     carga en memoria el archivo especificado")
                    dbg("set             guarda la entrada indicada en la memoria de pares")
                    dbg("memedit         abre el formulario de edición de memoria de programa")
                    dbg("mem             muestra el contenido de la memoria de programa")
                    dbg("par             muestra el contenido de la memoria de pares")
                    dbg("core            muestra el contenido de los registros del núcleo")

                Case "core"
                    dbg("debug info - reg0:: " + reg0.getmem)
                    dbg("debug info - reg1:: " + reg1.getmem)
                    dbg("debug info - reg2:: " + reg2.getmem)

                Case "par"
                    dbg(mempar.get_all_string)
                Case "count"
                    dbg("debug info - c:: count: " + c0.count.ToString + " min[" + c0.min.ToString + "] max[" + c0.max.ToString + "] loopmode[" + c0.loopmode.ToString + "]")

                Case "mem"
                    dbg(memram.get_all_string)

                Case "memedit"
                    Dim xform As New Form4
                    ' The editor form receives the program memory array before it is refreshed and
                    ' shown modally.
                    xform.arra = memram.memory
                    xform.refreshdata()
                    dbg("edit memory")
                    RaiseEvent sessiondata("// -memedit-")
                    xform.ShowDialog()
                    xform.Dispose()
                Case "run"
                    RaiseEvent startclock()
                    RaiseEvent sessiondata("// -run-")

                Case "backrun"
                    ' Runs with the main form hidden. Otherwise it is the same as run.
                    Form1.Hide()
                    RaiseEvent startclock()
                    RaiseEvent sessiondata("// -run-")


                Case "stop"
                    RaiseEvent sessiondata("// -stop-")
                    RaiseEvent stopclock()
                    memram.readpointer = 0
                    nextpos = 0
                Case "pause"
                    RaiseEvent sessiondata("// -pause-")
                    RaiseEvent pauseclock()
                Case "clear"
                    RaiseEvent sessiondata("// -clear machine-")
                    ' Resetting writepointer makes the next push or load write from the start of
                    ' memory.
                    memram.writepointer = 0
                    memram.clear_all()
                    RaiseEvent clearmachine()


            End Select

        End If

    End Sub

    ''Parar la ejecución para recibir datos del input'
    Public Sub stop_for_input()
        ' Lets the host request input from outside the script, through the same event as the
        ' script's input command.
        RaiseEvent waitforinput()
    End Sub

    Public Sub continuar()
        ' Resumes execution by restarting the clock, as console input does.
        RaiseEvent startclock()
    End Sub

End Class
