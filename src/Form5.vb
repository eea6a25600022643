' Runs a game-style display that draws every frame into a 640x480 off-screen bitmap and then
' stretches that bitmap onto Panel1. Drawing is driven by events from gcontrol: startgraphics sets
' up the surfaces and starts Timer1, each tick calls gcontrol.gstep, and the controller raises
' clear, draw and drawbuffer events that land in the handlers below. Input is stored in public
' fields for the controller to read. Mouse positions are converted to buffer coordinates, key
' presses go to keypres, and toolbar button clicks go to butcontrol.cache.
Imports System.Drawing.Imaging
Public Class Form5
    Public g As Graphics = Nothing
    Public gbuffer As Graphics = Nothing
    Public buffer As Bitmap
    ''' <summary>
    ''' WithEvents is required so the Handles clauses below can receive the controller's clear, draw
    ''' and buffer events.
    ''' </summary>
    Public WithEvents gcontrol As New graphicloop_controller

    Dim gon As Boolean = False
    Public butcontrol As New buton_controller
    Public mouse_x As Integer = 0
    Public mouse_Y As Integer = 0
    ''' <summary>
    ''' Holds whatever the matrix reports for the last panel click, and clearmouse resets it to an
    ''' empty string.
    ''' </summary>
    Public clicked_object As Object = ""

    Public mouse_over_x As Integer = 0
    Public mouse_over_y As Integer = 0
    Public keypres As String = ""

    ''' <summary>
    ''' Must run before any draw handler fires, because gbuffer, g and buffer stay Nothing until it
    ''' completes. The timer is started last, after the surfaces exist.
    ''' </summary>
    Public Sub startgraphics()
        Try


            EnableDoubleBuffering()
            ' g is created once from Panel1, and every frame is copied onto it in
            ' gcontrol_drawbuffer.
            g = Panel1.CreateGraphics
            ' The buffer is fixed at 640x480, and the mouse handlers scale panel coordinates back
            ' to this size.
            buffer = New Bitmap(640, 480)
            gbuffer = Graphics.FromImage(buffer)
            gbuffer.CompositingQuality = Drawing2D.CompositingQuality.HighSpeed
            gbuffer.PixelOffsetMode = Drawing2D.PixelOffsetMode.HighSpeed
            gbuffer.SmoothingMode = Drawing2D.SmoothingMode.None

            g.CompositingQuality = Drawing2D.CompositingQuality.HighSpeed
            g.PixelOffsetMode = Drawing2D.PixelOffsetMode.HighSpeed
            g.SmoothingMode = Drawing2D.SmoothingMode.None

        Catch ex As Exception

        End Try
        gon = True
        Timer1.Start()
    End Sub

    Public Sub stopgraphics()
        Timer1.Stop()
    End Sub
    Public Sub EnableDoubleBuffering()
        ' Set the value of the double-buffering style bits to true.
        Me.SetStyle(ControlStyles.DoubleBuffer Or _
          ControlStyles.UserPaint Or _
          ControlStyles.AllPaintingInWmPaint, _
          True)
        Me.UpdateStyles()
    End Sub
    Public Sub clearmouse()
        mouse_x = 0
        mouse_Y = 0
        clicked_object = ""
    End Sub
    Private Sub Form5_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ' Disposing this form also closes Form1.
        Form1.Close()
    End Sub

    Private Sub Form5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        keypres = e.KeyChar
    End Sub

    Private Sub Form5_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel1.MouseClick
        mouse_x = e.X
        mouse_Y = e.Y
        ' Converts the panel position to buffer space. For example, on a 1280x960 panel a click at
        ' (320, 240) becomes 320*(640/1280)=160 and 240*(480/960)=120. The Double result is
        ' rounded back into the Integer field.
        mouse_x = mouse_x * (640 / Panel1.Size.Width)
        mouse_Y = mouse_Y * (480 / Panel1.Size.Height)
        ' The hit test uses the scaled buffer coordinates, not raw panel pixels.
        clicked_object = gcontrol.matrix.detect_gobj_clicked(mouse_x, mouse_Y)
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        gcontrol.gstep()
    End Sub
    ''' <summary>
    ''' Moves the origin to spr.point, rotates by spr.rot and shifts back by the computed centre, so
    ''' rotation happens about that centre. For example, scalex 64 and matrix_x 2 give centx
    ''' 64/2/2=16.
    ''' </summary>
    Public Sub drawsprit(ByVal spr As sprit)
        If spr.visible Then
            gbuffer.TranslateTransform(spr.point.X, spr.point.Y)
            gbuffer.RotateTransform(spr.rot)
            Dim centx As Integer = spr.scalex / spr.matrix_x / 2
            Dim centy As Integer = spr.scaley / spr.matrix_y / 2

            gbuffer.TranslateTransform(-centx, -centy)
            gbuffer.DrawImage(spr.getportion, 0, 0, spr.scalex, spr.scaley)
            ' The transforms are undone in reverse order so gbuffer's transform returns to where
            ' it started. Without this, each later sprite, rect or text would be drawn with
            ' accumulated offsets.
            gbuffer.TranslateTransform(+centx, +centy)

            gbuffer.RotateTransform(-spr.rot)
            gbuffer.TranslateTransform(-spr.point.X, -spr.point.Y)
        End If

    End Sub

    Public Sub drawgtext(ByVal txt As gtext)
        If txt.visible Then
            gbuffer.DrawString(txt.text, txt.fonte, txt.brush, txt.pos, txt.formt)
        End If

    End Sub

    ''' <summary>
    ''' point1 is the rectangle's centre and point2 its width and height. For example, point1
    ''' (100,100) and point2 (40,20) give an unrotated box from (80,90) to (120,110). The brush and
    ''' pen are created per call and disposed at the end.
    ''' </summary>
    Public Sub drawrect(ByVal rct As grect)
        If rct.visible Then
            Dim bru As New SolidBrush(rct.color)
            Dim pen As New Pen(bru)
            If rct.visible Then
                Dim cx As Integer = rct.point1.X
                Dim cy As Integer = rct.point1.Y


                gbuffer.TranslateTransform(cx, cy)
                gbuffer.RotateTransform((rct.rot))
                gbuffer.TranslateTransform(-(rct.point2.X / 2), -(rct.point2.Y / 2))
                ' filled selects FillRectangle with the brush; otherwise only an outline is drawn
                ' with the pen built from the same colour.
                If rct.filled Then
                    gbuffer.FillRectangle(bru, 0, 0, rct.point2.X, rct.point2.Y)
                Else
                    gbuffer.DrawRectangle(pen, 0, 0, rct.point2.X, rct.point2.Y)
                End If

                gbuffer.TranslateTransform(+(rct.point2.X / 2), +(rct.point2.Y / 2))
                gbuffer.RotateTransform(-(rct.rot))
                ' This reverses the three transforms above in the opposite order, as drawsprit
                ' does.
                gbuffer.TranslateTransform(-cx, -cy)
            End If
            pen.Dispose()
            bru.Dispose()
        End If

    End Sub

    Private Sub gcontrol_clear(ByVal colore As System.Drawing.Color) Handles gcontrol.clear
        ' Every controller draw handler skips work while the form is hidden, leaving the buffer
        ' unchanged.
        If Me.Visible Then
            gbuffer.Clear(colore)
        End If
    End Sub

    Private Sub gcontrol_control_setbutton(ByVal inx As Integer, ByVal namea As String, ByVal visiblea As Boolean) Handles gcontrol.control_setbutton
        setbutton(inx, namea, visiblea)
    End Sub

    Private Sub gcontrol_draw_matrix() Handles gcontrol.draw_matrix

    End Sub

    Private Sub gcontrol_draw_rect(ByVal rct As grect) Handles gcontrol.draw_rect
        If Me.Visible Then
            drawrect(rct)
        End If

    End Sub

    Private Sub gcontrol_draw_sprite(ByVal spr As sprit) Handles gcontrol.draw_sprite
        If Me.Visible Then
            drawsprit(spr)
        End If

    End Sub

    Private Sub gcontrol_draw_text(ByVal txt As gtext) Handles gcontrol.draw_text
        If Me.Visible Then
            drawgtext(txt)
        End If

    End Sub

    Private Sub gcontrol_drawbuffer() Handles gcontrol.drawbuffer
        If Me.Visible Then
            ' Stretches the whole 640x480 buffer to the panel's current size, which is what makes
            ' the mouse scaling in the input handlers necessary.
            g.DrawImage(buffer, 0, 0, Panel1.Size.Width, Panel1.Size.Height)

        End If
    End Sub

    Private Sub gcontrol_startgraphics() Handles gcontrol.startgraphics
        startgraphics()
    End Sub


    Private Sub Form5_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel1.MouseMove
        ' Divides before multiplying, so on a 1280-wide panel e.X 320 gives 320/1280*640=160. This
        ' handler reads buffer.Size, so buffer must already be set up by startgraphics.
        mouse_over_x = e.X / Panel1.Size.Width * buffer.Size.Width
        mouse_over_y = e.Y / Panel1.Size.Height * buffer.Size.Height
    End Sub

    Private Sub Form5_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_close.Click
        Me.Close()


    End Sub
    Public Sub setres(ByVal xa As Integer, ByVal ya As Integer)
        ' Changes only the panel on screen. The buffer stays 640x480, and drawbuffer and the mouse
        ' handlers scale to the new size.
        Panel1.Size = New Size(xa, ya)
    End Sub
    Private Sub button_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button_1.Click
        ' Each toolbar button stores its current label from butcontrol as the clicked value, so
        ' the controller sees the name set through setbutton.
        butcontrol.cache = butcontrol.button_1.name

    End Sub
    Private Sub button_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button_2.Click
        butcontrol.cache = butcontrol.button_2.name

    End Sub
    Private Sub button_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button_3.Click
        butcontrol.cache = butcontrol.button_3.name

    End Sub
    Private Sub button_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button_4.Click
        butcontrol.cache = butcontrol.button_4.name

    End Sub
    Private Sub button_5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button_5.Click
        butcontrol.cache = butcontrol.button_5.name

    End Sub
    Private Sub button_6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button_6.Click
        butcontrol.cache = butcontrol.button_6.name

    End Sub
    ''' <summary>
    ''' Keeps each toolbar button and its butcontrol entry in step, setting the same label and
    ''' visibility on both. Indexes outside 1 to 6 match no case and change nothing.
    ''' </summary>
    Public Sub setbutton(ByVal index As Integer, ByVal namea As String, ByVal visiblea As Boolean)
        Select Case index
            Case 1
                button_1.Text = namea
                button_1.Visible = visiblea
                butcontrol.button_1.name = namea
                butcontrol.button_1.visible = visiblea
                ' Only index 1 forces the toolbar to repaint after the change.
                Me.ToolStrip1.Refresh()
            Case 2
                butcontrol.button_2.name = namea
                butcontrol.button_2.visible = visiblea
                button_2.Text = namea
                button_2.Visible = visiblea
            Case 3
                butcontrol.button_3.name = namea
                butcontrol.button_3.visible = visiblea
                button_3.Text = namea
                button_3.Visible = visiblea
            Case 4
                butcontrol.button_4.name = namea
                butcontrol.button_4.visible = visiblea
                button_4.Text = namea
                button_4.Visible = visiblea
            Case 5
                butcontrol.button_5.name = namea
                butcontrol.button_5.visible = visiblea
                button_5.Text = namea
                button_5.Visible = visiblea
            Case 6
                butcontrol.button_6.name = namea
                butcontrol.button_6.visible = visiblea
                button_6.Text = namea
                button_6.Visible = visiblea
        End Select
    End Sub
End Class
