''' <summary>
''' Turns text commands into drawing events and passes on the draw events its matriz raises. Each
''' gstep raises clear with backcolor if backloop is set, updates the matrix, then raises
''' drawbuffer, so anything the matrix draws lands between clear and drawbuffer. interpret sets
''' backcolor and backloop for later frames.
''' </summary>
Public Class graphicloop_controller
    Event draw_text(ByVal txt As gtext)
    Event draw_sprite(ByVal spr As sprit)
    Event draw_rect(ByVal rct As grect)
    Event draw_matrix()
    Event control_setbutton(ByVal inx As Integer, ByVal name As String, ByVal visible As Boolean)
    Public WithEvents matrix As New matriz
    Event drawbuffer()
    Event startgraphics()
    Event clear(ByVal color As Color)
    Public backcolor As Color
    Public backloop As Boolean = True
    Sub gstep()
        If backloop Then
            RaiseEvent clear(backcolor)
        End If
        matrix.updatematrix()
        RaiseEvent drawbuffer()
    End Sub

    Sub interpret(ByVal obj As String, ByVal gcode As String)
        If obj.StartsWith("setbutton_") Then
            ' gcode holds name|visible, so obj "setbutton_3" with gcode "Play|True" raises index
            ' 3, name "Play" and visible True by implicit conversion, and obj then still reaches
            ' the Select below.
            RaiseEvent control_setbutton(obj.Replace("setbutton_", ""), gcode.Split("|")(0), gcode.Split("|")(1))


        End If
        Select Case obj
            Case "clear"

            Case "clear_mouse"
                Form1.surface.clearmouse()
            Case "background"

                backcolor = Color.FromName(gcode)
            Case "start"
                RaiseEvent startgraphics()
            Case "backloop_on"
                backloop = True
            Case "backloop_off"
                backloop = False
            Case "surface_res"
                ' A gcode such as "640x480" becomes width 640 and height 480.
                Form1.surface.setres(gcode.Split("x")(0), gcode.Split("x")(1))
            Case Else
                ' Any other command goes to the matrix sprite interpreter, and that includes
                ' setbutton commands.
                matrix.sprite_interpret(obj, gcode)
        End Select


    End Sub


    Private Sub matrix_control_drawmatrix() Handles matrix.control_drawmatrix
        RaiseEvent draw_matrix()
    End Sub

    Private Sub matrix_control_drawrect(ByVal rect As grect) Handles matrix.control_drawrect
        RaiseEvent draw_rect(rect)
    End Sub

    Private Sub matrix_control_drawsprit(spr As sprit) Handles matrix.control_drawsprit
        RaiseEvent draw_sprite(spr)
    End Sub

    Private Sub matrix_control_drawtext(ByVal txt As gtext) Handles matrix.control_drawtext
        RaiseEvent draw_text(txt)
    End Sub


End Class
