''' <summary>
''' Draws on the surface through bus 8 and checks pixels in its buffer after one render step. The
''' click, button and key handlers are called directly, and the test checks the values they leave
''' for the script, such as the clicked object and coordinates.
''' </summary>
Public Class SurfaceTests
    Private Shared Sub Sprite(ByVal name As String, ByVal color As Color)
        ' A 40 by 40 solid PNG, so any pixel inside the sprite has that one color.
        Using b As New Bitmap(40, 40)
            Using g As Graphics = Graphics.FromImage(b)
                g.Clear(color)
            End Using
            b.Save(name, Imaging.ImageFormat.Png)
        End Using
    End Sub

    Private Shared Sub Draw(ByVal f As meldarix.Form1)
        Sprite("green.png", Color.Lime)
        ' The red rect covers 200..300 by 200..260, the text starts at 300,100, and the green
        ' sprite sits at 450,300.
        Ui.RunProgram(f, "busout 8,start,x", "busout 8,background,Navy", "busout 8,rect0,set|200|200|100|60|Red|True",
                      "busout 8,rect0,fill|True", "busout 8,text0,set|300|100|Hello|True",
                      "busout 8,spr0,set|450|300|green.png|True", "busout 8,spr0,split|1|1|0|0", "hardstop")
        ' One render step, so the buffer holds the drawn objects before pixels are read.
        f.surface.gcontrol.gstep()
    End Sub

    <Fact>
    Public Sub Bus8_draws_background_rect_text_and_sprite()
        Ui.Run(Sub(f)
                   Draw(f)
                   Dim buf As Bitmap = f.surface.buffer
                   Assert.Equal(Color.Navy.ToArgb, buf.GetPixel(5, 5).ToArgb)
                   Assert.Equal(Color.Red.ToArgb, buf.GetPixel(200, 200).ToArgb)
                   Assert.Equal(Color.Lime.ToArgb, buf.GetPixel(450, 300).ToArgb)
                   Dim texted As Boolean = False
                   ' The text's color is not known, so any pixel in this 61 × 26 area below the
                   ' text anchor that differs from the background counts as drawn text.
                   For x As Integer = 300 To 360
                       For y As Integer = 100 To 125
                           If buf.GetPixel(x, y).ToArgb <> Color.Navy.ToArgb Then texted = True
                       Next
                   Next
                   Assert.True(texted, "no text drawn")
                   f.mach.control_command("clear")
                   ' With the background loop off, the buffer is not repainted, so the hidden rect
                   ' still shows red.
                   Ui.RunProgram(f, "busout 8,rect0,visible|False", "busout 8,backloop_off,x", "hardstop")
                   f.surface.gcontrol.gstep()
                   Assert.Equal(Color.Red.ToArgb, buf.GetPixel(200, 200).ToArgb)
                   f.mach.control_command("clear")
                   Sprite("red.png", Color.Red)
                   ' With the loop back on, the hidden rect's area shows the background. The
                   ' sprite's image name comes from pair pic.
                   Ui.RunProgram(f, "busout 8,backloop_on,x", "set pic,#red.png", "busout 8,spr0,image|pic", "hardstop")
                   f.surface.gcontrol.gstep()
                   Assert.Equal(Color.Navy.ToArgb, buf.GetPixel(200, 200).ToArgb)
                   Assert.Equal(Color.Red.ToArgb, buf.GetPixel(450, 300).ToArgb)
               End Sub)
    End Sub

    <Fact>
    Public Sub Surface_clicks_buttons_and_keys_reach_the_script()
        Ui.Run(Sub(f)
                   Draw(f)
                   Dim s As meldarix.Form5 = f.surface
                   Dim flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
                   Dim click = Sub(bx As Integer, by As Integer)
                                   ' Surface coordinates are scaled from 640 × 480 to the panel's
                                   ' size.
                                   Dim e As New MouseEventArgs(MouseButtons.Left, 1, CInt(bx * s.Panel1.Width / 640), CInt(by * s.Panel1.Height / 480), 0)
                                   GetType(meldarix.Form5).GetMethod("Form5_MouseClick", flags).Invoke(s, {s.Panel1, e})
                               End Sub
                   click(210, 190)
                   Assert.Equal("rect0", f.mach.getval("surface_clicked_obj"))
                   ' A range of ± 2 covers the rounding from scaling there and back.
                   Assert.InRange(CInt(f.mach.getval("surface_mouse_click_x")), 208, 212)
                   Assert.InRange(CInt(f.mach.getval("surface_mouse_click_y")), 188, 192)
                   click(100, 100)
                   Assert.Equal("", f.mach.getval("surface_clicked_obj"))
                   f.mach.control_command("clear")
                   ' The move is relative: 450 − 250 = 200 and 300 − 100 = 200. A rotation of 725
                   ' is stored as 5.
                   Ui.RunProgram(f, "busout 8,spr0,move|-250|-100", "busout 8,spr0,rotation|725", "busout 8,setbutton_2,Jump|True", "hardstop")
                   Assert.Equal(New Point(200, 200), s.gcontrol.matrix.sprites(0).point)
                   Assert.Equal(5, s.gcontrol.matrix.sprites(0).rot)
                   ' The sprite now lies over the rect, and the click reports spr0.
                   click(210, 190)
                   Assert.Equal("spr0", f.mach.getval("surface_clicked_obj"))
                   Assert.True(s.button_2.Visible)
                   s.button_2.PerformClick()
                   Assert.Equal("Jump", f.mach.getval("surface_button"))
                   ' Reading surface_button empties it, so a second read gives "".
                   Assert.Equal("", f.mach.getval("surface_button"))
                   GetType(meldarix.Form5).GetMethod("Form5_KeyPress", flags).Invoke(s, {s, New KeyPressEventArgs("k"c)})
                   Assert.Equal("1", f.mach.getval("surface_key_is_updated"))
                   Assert.Equal("k", f.mach.getval("surface_key"))
                   ' Reading surface_key resets the update flag from 1 to 0.
                   Assert.Equal("0", f.mach.getval("surface_key_is_updated"))
                   f.mach.control_command("clear")
                   Ui.RunProgram(f, "busout 8,surface_res,320x240", "hardstop")
                   ' Changing the resolution does not create a second default Form5.
                   Assert.True(meldarix.My.MyProject.Forms.m_Form5 Is Nothing, "surface_res made another surface")
               End Sub)
    End Sub
End Class
