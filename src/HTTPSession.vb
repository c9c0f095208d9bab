''' <summary>
''' Serves connections from the given listener one at a time, forever. For each client, the first
''' line it sends is read before anything is written. That line is then echoed back after a bare
''' HTTP/1.0 200 OK header. Disposal flushes the reply before the client closes.
''' </summary>
Public Class HTTPSession

    Private listener As Net.Sockets.TcpListener

    Public Sub New(listener As Net.Sockets.TcpListener)
        Me.listener = listener
    End Sub

    Public Sub ProcessThread()
        Do
            Using client = listener.AcceptTcpClient, writer As New IO.StreamWriter(client.GetStream)
                writer.Write("HTTP/1.0 200 OK" & vbCrLf & vbCrLf & New IO.StreamReader(writer.BaseStream).ReadLine)
            End Using
        Loop
    End Sub
End Class
