''' <summary>
''' Holds a fixed pool of rectangles, sprites and text items for a screen, addressed by prefixed
''' names such as "rect3", "spr12" or "text0". Scripted commands arrive in sprite_interpret as a
''' name plus a pipe-separated command string, whose fields are resolved through Form1.mach.getval
''' and then applied directly or through the set_ helpers. updatematrix draws nothing itself: it
''' raises one event per visible object and then a final event, leaving the painting to handlers.
''' detect_gobj_clicked maps a click back to the same name format, so its result fits the obj
''' argument of sprite_interpret.
''' </summary>
Public Class matriz
    ''' <summary>
    ''' An upper bound of 256 gives 257 slots (0 to 256), and the constructor fills only 0 to 255;
    ''' texts likewise has 33 slots with 0 to 31 filled.
    ''' </summary>
    Public rects(256) As grect
    Public sprites(256) As sprit
    Public texts(32) As gtext
    ''' <summary>
    ''' updatematrix raises each draw event once per visible object per call, passing the stored
    ''' object itself.
    ''' </summary>
    Public Event control_drawtext(ByVal txt As gtext)
    Public Event control_drawsprit(ByVal spr As sprit)
    Public Event control_drawrect(ByVal rect As grect)
    Public Event control_drawmatrix()
    ''' <summary>
    ''' Rectangles are tested as boxes centred on point1, with point2 holding the full width and
    ''' height, and sprites as boxes centred on point with size scalex by scaley. Every hit
    ''' overwrites resp, so the last match wins: any sprite hit beats a rect hit, and a higher index
    ''' beats a lower one. The result is "" when nothing is hit.
    ''' </summary>
    Public Function detect_gobj_clicked(ByVal xclick As Integer, ByVal yclick As Integer)
        Dim resp As String = ""
        Dim i As Integer = 0
        Dim left As Integer = 0
        Dim right As Integer = 0
        Dim top As Integer = 0
        Dim bottom As Integer = 0
        For Each obj In Me.rects
            Try
                ' Example: point1 (100,50) and point2 (40,20) give left 80, right 120, top 40 and
                ' bottom 60. Because the tests are strict, a click at (80,50) on the edge is not a
                ' hit.
                left = obj.point1.X - obj.point2.X / 2
                top = obj.point1.Y - obj.point2.Y / 2
                right = obj.point1.X + obj.point2.X / 2
                bottom = obj.point1.Y + obj.point2.Y / 2
                If xclick > left And xclick < right Then
                    If yclick > top And yclick < bottom Then resp = "rect" + i.ToString
                End If
            Catch ex As Exception

            End Try
            i += 1
        Next
        i = 0
        For Each spr In Me.sprites
            Try

                left = spr.point.X - spr.scalex / 2
                top = spr.point.Y - spr.scaley / 2
                right = spr.point.X + spr.scalex / 2
                bottom = spr.point.Y + spr.scaley / 2
                If xclick > left And xclick < right Then
                    If yclick > top And yclick < bottom Then resp = "spr" + i.ToString
                End If
            Catch ex As Exception

            End Try
            i += 1
        Next
        Return resp
    End Function
    ''' <summary>
    ''' Filling the slots up front lets the setters assign fields without first checking for
    ''' Nothing.
    ''' </summary>
    Public Sub New()

        For i As Integer = 0 To 255
            rects(i) = New grect()
        Next
        For i As Integer = 0 To 255
            Me.sprites(i) = New sprit()
        Next
        For i As Integer = 0 To 31
            Me.texts(i) = New gtext()
        Next

    End Sub

    ''' <summary>
    ''' obj picks the target and its index, for example "spr5" or "rect0", and gcode is the command
    ''' and its arguments separated by "|". Each argument except the flip axis goes through
    ''' Form1.mach.getval before use.
    ''' </summary>
    Public Sub sprite_interpret(ByVal obj As String, ByVal gcode As String)
        ' This branch has no Try, so a bad index or a missing field throws to the caller, whereas
        ' the spr and rect branches swallow such errors.
        If obj.StartsWith("text") Then
            Dim index As Integer = CInt(obj.Replace("text", ""))
            Dim command As String = gcode.Split("|")(0)
            Select Case command


                Case "set"
                    Dim xa As String = Form1.mach.getval(gcode.Split("|")(1))
                    Dim ya As String = Form1.mach.getval(gcode.Split("|")(2))
                    ' The two-character sequence "/n" in the text becomes a real line break.
                    Dim text As String = Form1.mach.getval(gcode.Split("|")(3)).Replace("/n", vbNewLine)
                    Dim visible As String = Form1.mach.getval(gcode.Split("|")(4))
                    Me.set_text(index, text, xa, ya, visible)

                ' This case is empty, so rotating a text has no effect.
                Case "rotation"


                Case "visible"
                    Me.texts(index).visible = Form1.mach.getval(gcode.Split("|")(1))

            End Select
        End If
        If obj.StartsWith("spr") Then
            Try
                Dim index As Integer = CInt(obj.Replace("spr", ""))
                Dim command As String = gcode.Split("|")(0)
                Select Case command
                    ' set replaces the whole sprite through set_sprite, so rotation, flips and
                    ' split settings from earlier commands are discarded.
                    Case "set"
                        Dim xa As String = Form1.mach.getval(gcode.Split("|")(1))
                        Dim ya As String = Form1.mach.getval(gcode.Split("|")(2))
                        Dim img As String = Form1.mach.getval(gcode.Split("|")(3))
                        Dim visible As Boolean = CBool(Form1.mach.getval(gcode.Split("|")(4)))
                        Me.set_sprite(index, img, xa, ya, visible)
                    Case "setsized"
                        Dim xa As String = Form1.mach.getval(gcode.Split("|")(1))
                        Dim ya As String = Form1.mach.getval(gcode.Split("|")(2))
                        Dim img As String = Form1.mach.getval(gcode.Split("|")(3))
                        Dim scalex As Integer = Form1.mach.getval(gcode.Split("|")(4))
                        Dim scaley As Integer = Form1.mach.getval(gcode.Split("|")(5))
                        Dim visible As Boolean = CBool(Form1.mach.getval(gcode.Split("|")(6)))

                        Me.set_sprite_scaled(index, img, xa, ya, scalex, scaley, visible)

                    Case "split"
                        Dim mx As Integer = Form1.mach.getval(gcode.Split("|")(1))
                        Dim my_ As Integer = Form1.mach.getval(gcode.Split("|")(2))
                        Dim sx As Integer = Form1.mach.getval(gcode.Split("|")(3))
                        Dim sy As Integer = Form1.mach.getval(gcode.Split("|")(4))
                        Me.sprites(index).matrix_x = mx
                        Me.sprites(index).matrix_y = my_
                        Me.sprites(index).matrix_sector.X = sx
                        Me.sprites(index).matrix_sector.Y = sy
                    Case "image"
                        Me.sprites(index).setimage(Form1.mach.getval(gcode.Split("|")(1)))
                    Case "visible"
                        Me.sprites(index).visible = Form1.mach.getval(gcode.Split("|")(1))
                    Case "rotation"
                        Dim rot As Integer = Form1.mach.getval(gcode.Split("|")(1))
                        ' Rotation is only reduced from above: 370 becomes 10, 720 stops at 360,
                        ' and negative values pass through unchanged.
                        Do While rot > 360
                            rot -= 360
                        Loop
                        Me.sprites(index).rotate(rot)
                    Case "flip"
                        ' The axis is compared as raw text without getval, and any value other
                        ' than "x" or "y" does nothing.
                        Select Case gcode.Split("|")(1)
                            Case "x"
                                Me.sprites(index).FlipImageX()
                            Case "y"
                                Me.sprites(index).FlipImageY()
                        End Select
                    Case "move"
                        Dim movex As Integer = Form1.mach.getval(gcode.Split("|")(1))
                        Dim movey As Integer = Form1.mach.getval(gcode.Split("|")(2))
                        ' move is relative: it adds to the current position. By contrast, set
                        ' places the sprite at an absolute position.
                        Me.sprites(index).point.X += movex
                        Me.sprites(index).point.Y += movey

                End Select

            Catch ex As Exception
                ' Any failure, whether a non-numeric index, a missing field or a failed
                ' conversion, ends the call silently.
                Return
            End Try
        End If
        If obj.StartsWith("rect") Then
            Try
                Dim index As Integer = CInt(obj.Replace("rect", ""))
                Dim command As String = gcode.Split("|")(0)
                Select Case command
                    Case "set"
                        Dim xa As String = Form1.mach.getval(gcode.Split("|")(1))
                        Dim ya As String = Form1.mach.getval(gcode.Split("|")(2))
                        Dim sx As String = Form1.mach.getval(gcode.Split("|")(3))
                        Dim sy As String = Form1.mach.getval(gcode.Split("|")(4))
                        Dim img As String = Form1.mach.getval(gcode.Split("|")(5))
                        Dim visible As Boolean = CBool(Form1.mach.getval(gcode.Split("|")(6)))
                        Me.set_rect(index, xa, ya, sx, sy, img, visible, 0)
                    Case "fill"
                        Me.rects(index).filled = Form1.mach.getval(gcode.Split("|")(1))
                    Case "rotation"
                        Dim rot As Integer = Form1.mach.getval(gcode.Split("|")(1))
                        Do While rot > 360
                            rot -= 360
                        Loop
                        Me.rects(index).rot = rot
                    Case "visible"
                        Me.rects(index).visible = Form1.mach.getval(gcode.Split("|")(1))
                End Select
            Catch ex As Exception

            End Try
        End If

    End Sub
    ''' <summary>
    ''' point1 becomes the centre and point2 the size, as read by detect_gobj_clicked.
    ''' </summary>
    Public Sub set_rect(ByVal index As Integer, ByVal x1 As Integer, ByVal y1 As Integer, ByVal x2 As Integer, ByVal y2 As Integer, ByVal colore As String, ByVal visiblea As Boolean, ByVal rot As Integer)
        Me.rects(index).point1.X = x1
        Me.rects(index).point1.Y = y1
        Me.rects(index).point2.X = x2
        Me.rects(index).point2.Y = y2
        Me.rects(index).color = System.Drawing.Color.FromName(colore)

        Me.rects(index).visible = visiblea

    End Sub
    Public Sub set_text(ByVal index As Integer, ByVal texta As String, ByVal xa As Integer, ByVal ya As Integer, ByVal visiblea As Boolean)
        Me.texts(index).text = texta
        Me.texts(index).pos.X = xa
        Me.texts(index).pos.Y = ya
        Me.texts(index).visible = visiblea
    End Sub
    ''' <summary>
    ''' A new sprit is built, so the size is taken from the arguments rather than the image, and
    ''' scaled is set to True.
    ''' </summary>
    Public Sub set_sprite_scaled(ByVal index As Integer, ByVal image As String, ByVal xa As Integer, ByVal ya As Integer, ByVal scalx As Integer, ByVal scaly As Integer, ByVal visiblea As Boolean)
        Me.sprites(index) = New sprit()
        Me.sprites(index).setimage(image)
        Me.sprites(index).scalex = scalx
        Me.sprites(index).scaley = scaly
        Me.sprites(index).point.X = xa
        Me.sprites(index).rot = 0
        Me.sprites(index).point.Y = ya
        Me.sprites(index).scaled = True
        Me.sprites(index).visible = visiblea
    End Sub
    ''' <summary>
    ''' The click box of an unscaled sprite is the pixel size of its image. If setimage leaves image
    ''' as Nothing, the size read throws; under sprite_interpret that error is caught.
    ''' </summary>
    Public Sub set_sprite(ByVal index As Integer, ByVal image As String, ByVal xa As Integer, ByVal ya As Integer, ByVal visiblea As Boolean)
        Me.sprites(index) = New sprit()
        Me.sprites(index).setimage(image)
        Me.sprites(index).point.X = xa
        Me.sprites(index).point.Y = ya
        Me.sprites(index).rot = 0
        Me.sprites(index).scalex = Me.sprites(index).image.Size.Width
        Me.sprites(index).scaley = Me.sprites(index).image.Size.Height
        Me.sprites(index).scaled = False
        Me.sprites(index).visible = visiblea
    End Sub
    ''' <summary>
    ''' The whole form size (Form5.Size) is split into a 64 by 32 grid, and xa, ya are scaled by the
    ''' cell size. Example: with a 640 by 320 form, cell (3,2) maps to (30,20). CInt rounds the
    ''' product to the nearest whole number, with halves going to the even value.
    ''' </summary>
    Public Function getgridpos(ByVal xa As Integer, ByVal ya As Integer) As System.Drawing.Point
        Dim p As New System.Drawing.Point(0, 0)
        p.X = CInt((Form5.Size.Width / 64) * xa)
        p.Y = CInt((Form5.Size.Height / 32) * ya)
        Return p
    End Function
    Public Sub updatematrix()
        ' The rects and sprites share an outer Try that is separate from the one around the texts,
        ' so a failure in the first group still lets the texts and control_drawmatrix be raised.
        Try
            ' Events are raised for rects first, then sprites, then texts, and last the one for the
            ' whole matrix. A handler that paints in call order therefore draws text on top.
            For Each rect In rects
                ' The per-item Try lets the loop continue past an element that throws, such as a
                ' slot that is Nothing.
                Try
                    If rect.visible Then RaiseEvent control_drawrect(rect)

                Catch ex As Exception
                End Try

            Next
            For Each spr In Me.sprites
                Try
                    If spr.visible Then RaiseEvent control_drawsprit(spr)

                Catch ex As Exception

                End Try

            Next
        Catch ex As Exception
        End Try
        Try
            For Each text As gtext In texts
                Try
                    If text.visible Then RaiseEvent control_drawtext(text)

                Catch ex As Exception
                End Try

            Next
            ' This event is raised once, after all the per-object events, so a handler can present
            ' the finished frame here.
            RaiseEvent control_drawmatrix()
        Catch ex As Exception
        End Try

    End Sub

End Class
