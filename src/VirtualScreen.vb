' Plain data holders for a rectangle and a text item, each carrying position, color or brush, and
' a visible flag.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text

Public Class grect
    Public point1 As Point
    Public point2 As Point
    Public color As Color
    Public filled As Boolean
    Public rot As Integer
    ''' <summary>
    ''' Boolean fields start False, so visible and clickable stay off until set.
    ''' </summary>
    Public visible As Boolean
    Public clickable As Boolean
End Class
Public Class gtext
    Public text As String
    Public pos As Point
    Public visible As Boolean
    ''' <summary>
    ''' Each gtext creates its own Font and StringFormat.
    ''' </summary>
    Public fonte As Font = New Font("Microsoft Sans Serif", 12)
    Public formt As StringFormat = New StringFormat
    Public brush As Brush = Brushes.LightGray
End Class
