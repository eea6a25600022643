''' <summary>
''' Holds a shared text cache and six button states, each its own butoncon instance.
''' </summary>
Public Class buton_controller
    Public cache As String = ""
    Public button_1 As New butoncon
    Public button_2 As New butoncon
    Public button_3 As New butoncon
    Public button_4 As New butoncon
    Public button_5 As New butoncon
    Public button_6 As New butoncon
End Class
