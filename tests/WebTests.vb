Imports System.Net

Public Class WebTests
    <Fact>
    Public Sub Bus12_loads_a_page_into_f0_and_an_unreachable_one_gives_empty()
        Dim port As Integer
        ' Binding to port 0 lets the system pick a free port; the probe is stopped at once so
        ' HttpListener can claim that same port.
        Dim probe As New Sockets.TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        port = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        Dim http As New HttpListener
        http.Prefixes.Add("http://127.0.0.1:" + port.ToString + "/")
        http.Start()
        ' The server thread answers exactly one request and ends, so the second fetch, made after
        ' http.Stop, finds nothing listening.
        Dim server As New Threading.Thread(Sub()
                                               Dim ctx As HttpListenerContext = http.GetContext
                                               ' Non-ASCII text checks that the page reaches f0
                                               ' decoded as UTF-8.
                                               Dim page() As Byte = Text.Encoding.UTF8.GetBytes("<p>hola página</p>")
                                               ctx.Response.ContentType = "text/html; charset=utf-8"
                                               ctx.Response.OutputStream.Write(page, 0, page.Length)
                                               ctx.Response.Close()
                                           End Sub)
        server.Start()
        Ui.Run(Sub(f)
                   Ui.RunProgram(f, "busout 12,http://127.0.0.1:" + port.ToString + "/page.html", "debug f!0", "hardstop")
                   Assert.Contains("> <p>hola página</p>" + vbNewLine + "::--   STOP CODE", Ui.Output(f))
                   ' Joining before Stop lets the single response finish sending.
                   server.Join()
                   http.Stop()
                   f.mach.control_command("clear")
                   Ui.RunProgram(f, "set0 #x", "busout 12,http://127.0.0.1:" + port.ToString + "/gone", "debug f!0", "debug core_reg0", "hardstop")
                   ' The expected text shows f0 printed empty after the failed fetch, then x from
                   ' core_reg0, so the program keeps running past the failure.
                   Assert.Contains("-{WEB}- http://127.0.0.1:" + port.ToString + "/gone" + vbNewLine + "::--   RUN CODE   --::" + vbNewLine + "> " + vbNewLine + "> x", f.TextBox_control.Text)
               End Sub)
    End Sub
End Class
