' Listens for TCP connections on the address and port stored in the app settings, serves them
' through an HTTPSession on a background thread, then runs the main form.
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading


Public Class WebServerAPI

    Public Shared Sub Main()
        Try

            Dim port As String
            Dim local As IPAddress
            Dim listener As TcpListener

            local = IPAddress.Parse(My.Settings.ipaddress)
            port = My.Settings.port

            ' A malformed address or port throws here, so the listener and thread are never
            ' started.
            listener = New TcpListener(local, Integer.Parse(port))

            Form1.ip_statuslable.Text = My.Settings.ipaddress
            Form1.port_statuslabel.Text = My.Settings.port
            listener.Start()
            Dim wsserver As HTTPSession
            wsserver = New HTTPSession(listener)

            Dim httpthread As Thread
            httpthread = New Thread(AddressOf wsserver.ProcessThread)
            ' As a background thread, it doesn't keep the process alive once the form's message
            ' loop ends.
            httpthread.IsBackground = True
            httpthread.Start()


        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ' Runs even when setup failed, so the form opens after the error box.
        Application.Run(Form1)

    End Sub
End Class
