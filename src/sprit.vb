' A sprite whose image is read as a grid of matrix_x columns by matrix_y rows. getportion cuts out
' the cell chosen by matrix_sector, the flip methods change the stored image in place, and
' setimage loads a new image from a file.
Imports System.Drawing

Public Class sprit
    Public image As Image
    Public matrix_x, matrix_y As Integer
    Public matrix_sector As Point
    Public point As Point
    Public rot As Integer
    Public visible As Boolean
    Public scaled As Boolean
    Public scalex As Integer
    Public scaley As Integer
    Public Function getportion()

        Dim res As New Bitmap(image.Size.Width, image.Size.Height)

        Dim gra As Graphics = Graphics.FromImage(res)

        Dim srcRect As Rectangle
        ' Cell size comes from Double division and is rounded on assignment, so a 128x64 image
        ' with matrix_x 4, matrix_y 2 and sector (1,1) gives sx 32, sy 32 and a 32x32 cell.
        Dim sx As Integer = (image.Size.Width / matrix_x) * matrix_sector.X
        Dim sy As Integer = (image.Size.Height / matrix_y) * matrix_sector.Y
        srcRect = New Rectangle(New Point(0, 0),
                                  New Size(New Point(image.Size.Width / matrix_x, image.Size.Height / matrix_y)))

        ' srcRect is the destination at the origin, so the cell lands at the top left of a bitmap
        ' that keeps the full image size.
        gra.DrawImage(image, srcRect, sx, sy, srcRect.Size.Width, srcRect.Size.Height, GraphicsUnit.Pixel)
        gra.Dispose()
        Return res


    End Function
    Function FlipImageFromFile(ByRef imgPath As String, ByRef rotFlipType As System.Drawing.RotateFlipType) As Image

        Dim fileImage As Image = Image.FromFile(imgPath)
        fileImage.RotateFlip(rotFlipType)

        Return fileImage

    End Function
    Sub FlipImageX()
        image.RotateFlip(System.Drawing.RotateFlipType.RotateNoneFlipX)
    End Sub
    Sub FlipImageY()
        image.RotateFlip(System.Drawing.RotateFlipType.RotateNoneFlipY)
    End Sub
    Sub setimage(ByVal filea As String)
        ' The image it replaces is let go only once the new one has loaded.
        Dim old As Image = image
        image = Bitmap.FromFile(filea)
        If old IsNot Nothing Then old.Dispose()
    End Sub
    Sub rotate(ByVal rotmod As Integer)

        ' Only the angle is stored, and the image is not turned here.
        rot = rotmod
    End Sub
    Function get_size() As System.Drawing.Size
        Return image.Size
    End Function
End Class
