''' <summary>
''' Runs a test body the way the program runs: on its own STA thread (so My.Forms gives it a new
''' Form1), in a new empty working folder, with the control window shown.
''' </summary>
Module Ui
    Public ReadOnly Stubs As String = IO.Path.GetFullPath(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs"))

    Public Sub Run(ByVal body As Action(Of meldarix.Form1), Optional ByVal show As Boolean = True)
        Dim dir As String = IO.Path.Combine(IO.Path.GetTempPath(), "haxbox-" + Guid.NewGuid.ToString("N"))
        IO.Directory.CreateDirectory(dir)
        Environment.CurrentDirectory = dir
        Dim err As Exception = Nothing
        Dim t As New Threading.Thread(Sub()
                                          Try
                                              Dim f As meldarix.Form1 = meldarix.My.MyProject.Forms.Form1
                                              If show Then f.Show() : Application.DoEvents()
                                              body(f)
                                          Catch ex As Exception
                                              err = ex
                                          End Try
                                      End Sub)
        t.SetApartmentState(Threading.ApartmentState.STA)
        t.Start()
        t.Join()
        If err IsNot Nothing Then Throw New Exception(err.Message, err)
    End Sub

    ''' <summary>Types a control command into TextBox2 and presses Button1.</summary>
    Public Sub Type(ByVal f As meldarix.Form1, ByVal line As String)
        f.TextBox2.Text = line
        f.Button1.PerformClick()
    End Sub

    ''' <summary>Pumps messages until cond holds or the time runs out.</summary>
    Public Function WaitFor(ByVal cond As Func(Of Boolean), Optional ByVal ms As Integer = 5000) As Boolean
        Dim sw As Stopwatch = Stopwatch.StartNew
        While Not cond()
            If sw.ElapsedMilliseconds > ms Then Return False
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        End While
        Return True
    End Function
End Module
