''' <summary>
''' Stores one button's caption and whether it is shown, hidden by default.
''' </summary>
Public Class butoncon
    Public name As String = ""
    Public visible As Boolean = False
End Class
