''' <summary>
''' Fetches web pages for bus 12. Form1 never shows it; loadweb raises webloaded with the page's
''' text, and a page that can't be fetched throws to the caller.
''' </summary>
Public Class Form_web
    Inherits System.Windows.Forms.Form

    Public Event webloaded(ByVal doc As String)

    Public Sub loadweb(ByVal url As String)
        Using web As New System.Net.WebClient
            web.Encoding = System.Text.Encoding.UTF8
            Dim doc As String = web.DownloadString(url)
            RaiseEvent webloaded(doc)
        End Using
    End Sub
End Class
