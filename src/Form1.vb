' Repeatedly broadcasts this machine's host name over UDP from local port 11000 to port 11001 at
' the configured address, showing each send time. Load opens the socket and starts the timer, each
' tick sends once, and closing stops the timer before the socket.
Imports System.Net
Imports System.Net.Sockets
Imports System.Text

Public Class Form1

    Dim broadcast As UdpClient = Nothing
    Dim senddata As Byte() = Nothing

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        broadcast = New UdpClient(11000)
        TextBox2.Text = Dns.GetHostName
        ' Encoded once here, so later edits to TextBox2 are never sent.
        senddata = System.Text.Encoding.ASCII.GetBytes(TextBox2.Text)

        Timer1.Enabled = True
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False

        TextBox1.Text = Now
        ' A send that fails (network down or unreachable, unknown address) is skipped; the next tick tries again.
        Try
            broadcast.Send(senddata, senddata.Length, My.Settings.BroadcastAddress, 11001)
        Catch ex As SocketException
        End Try
        Timer1.Enabled = True

    End Sub

    Private Sub Form1_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Timer1.Enabled = False
        broadcast.Close()
    End Sub
End Class
