Public Class StartTests
    <Fact>
    Public Sub Start_writes_default_config_and_log()
        Ui.Run(Sub(f)
                   Assert.Equal("0$// load frame.hax", IO.File.ReadAllText("haxboot.cfg"))
                   Assert.Contains("haxboot.cfg > [//-haxboot-]", IO.File.ReadAllText("session_log.txt"))
                   Assert.Contains("control haxbox iniciado", f.TextBox_control.Text)
               End Sub)
    End Sub
End Class
