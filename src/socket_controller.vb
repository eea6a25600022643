Imports System.Net.Sockets

''' <summary>
''' One TCP exchange for bus 11: connect, send, read until the server closes.
''' </summary>
Public Class socket_controller
    ''' <summary>
    ''' A failed connection or exchange returns a text that says so instead of throwing.
    ''' </summary>
    Public Function SocketSendReceive(ByVal host As String, ByVal port As Integer, ByVal data As String) As String
        Try
            Using client As New TcpClient(host, port)
                Dim stream As NetworkStream = client.GetStream
                Dim bytes() As Byte = System.Text.Encoding.UTF8.GetBytes(data)
                stream.Write(bytes, 0, bytes.Length)
                client.Client.Shutdown(SocketShutdown.Send)
                Dim reader As New System.IO.StreamReader(stream, System.Text.Encoding.UTF8)
                Return reader.ReadToEnd
            End Using
        Catch ex As Exception
            Return "error de conexion: " + ex.Message
        End Try
    End Function
End Class
