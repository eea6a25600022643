''' <summary>
''' Runs a test body the way the program runs: on its own STA thread (so My.Forms gives it a new
''' Form1), in a new empty working folder, with the control window shown.
''' </summary>
Module Ui
    Public Sub Run(ByVal body As Action(Of meldarix.Form1), Optional ByVal cfg As String = Nothing)
        Dim dir As String = IO.Path.Combine(IO.Path.GetTempPath(), "haxbox-" + Guid.NewGuid.ToString("N"))
        IO.Directory.CreateDirectory(dir)
        Environment.CurrentDirectory = dir
        If cfg IsNot Nothing Then IO.File.WriteAllText("haxboot.cfg", cfg)
        Dim err As Exception = Nothing
        Dim t As New Threading.Thread(Sub()
                                          Dim f As meldarix.Form1 = Nothing
                                          Try
                                              f = meldarix.My.MyProject.Forms.Form1
                                              f.Show()
                                              Application.DoEvents()
                                              body(f)
                                          Catch ex As Exception
                                              err = ex
                                          End Try
                                          For Each w As Form In Application.OpenForms.Cast(Of Form).ToArray
                                              w.Dispose()
                                          Next
                                      End Sub)
        t.SetApartmentState(Threading.ApartmentState.STA)
        t.Start()
        t.Join()
        If err IsNot Nothing Then Throw New Exception(err.ToString, err)
    End Sub

    ''' <summary>Types a control command into TextBox2 and presses Button1.</summary>
    Public Sub Type(ByVal f As meldarix.Form1, ByVal line As String)
        f.TextBox2.Text = line
        f.Button1.PerformClick()
    End Sub

    ''' <summary>Pushes the lines, runs them and waits for the clock to stop.</summary>
    Public Sub RunProgram(ByVal f As meldarix.Form1, ByVal ParamArray lines() As String)
        For Each l As String In lines
            f.mach.control_command("push " + l)
        Next
        f.mach.control_command("run")
        Assert.True(WaitFor(Function() Not f.Timer_main.Enabled), "the program did not stop")
    End Sub

    ''' <summary>Pumps messages until cond holds or the time runs out.</summary>
    Public Function WaitFor(ByVal cond As Func(Of Boolean), Optional ByVal ms As Integer = 5000) As Boolean
        Dim sw As Stopwatch = Stopwatch.StartNew
        While Not cond()
            If sw.ElapsedMilliseconds > ms Then Return False
            Application.DoEvents()
            Threading.Thread.Sleep(2)
        End While
        Return True
    End Function

    ''' <summary>The control window's lines after the last "RUN CODE".</summary>
    Public Function Output(ByVal f As meldarix.Form1) As String
        Dim t As String = f.TextBox_control.Text
        Return t.Substring(Math.Max(0, t.IndexOf("::--   RUN CODE   --::")))
    End Function
End Module
