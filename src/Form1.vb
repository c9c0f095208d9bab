''' <summary>
''' Places a status strip on the form that holds two Friend status labels, declared together and
''' added in the order they are declared.
''' </summary>
Public Class Form1
    Inherits Form

    Friend ip_statuslable, port_statuslabel As New ToolStripStatusLabel

    Public Sub New()
        Dim statusstrip As New StatusStrip
        statusstrip.Items.AddRange({ip_statuslable, port_statuslabel})
        Controls.Add(statusstrip)
    End Sub
End Class
