Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' Both tests bind loopback port 11001 and change the shared BroadcastAddress setting before
''' showing the default Form1 instance.
''' </summary>
Public Class Form1Tests

    ' Pumps the form's messages until a datagram waits on the listener, or the time runs out.
    Private Shared Function Receive(ByVal listener As UdpClient, ByVal seconds As Integer, ByRef remote As IPEndPoint) As Byte()
        Dim deadline As Date = Now.AddSeconds(seconds)
        ' Available is polled instead of calling Receive at once, because a blocking Receive would
        ' stall this thread, so DoEvents could not run the form's pending messages. A Nothing
        ' result lets callers assert that no datagram arrived.
        Do While listener.Available = 0
            If Now > deadline Then Return Nothing
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Return listener.Receive(remote)
    End Function

    <Fact>
    Public Sub ShowsHostNameAndTimeSendsItEverySecondAndStopsOnClose()
        Global.BROADCAST_SEND.My.MySettings.Default("BroadcastAddress") = "127.0.0.1"

        Using listener As New UdpClient(New IPEndPoint(IPAddress.Loopback, 11001))
            Dim form As Global.BROADCAST_SEND.Form1 = Global.BROADCAST_SEND.My.MyProject.Forms.Form1
            Dim remote As IPEndPoint = Nothing
            form.Show()
            Assert.Equal("ブロードキャスト送信", form.Text)
            Assert.Equal(Dns.GetHostName, form.TextBox2.Text)

            ' Two datagrams, each arriving within 3 seconds, show that sending repeats; the remote
            ' port checks the sender's local port, 11000.
            For i As Integer = 1 To 2
                Assert.Equal(Encoding.ASCII.GetBytes(Dns.GetHostName), Receive(listener, 3, remote))
                Assert.Equal(11000, remote.Port)
            Next
            ' TextBox1 must parse as a date within the last three seconds.
            Assert.InRange(CDate(form.TextBox1.Text), Now.AddSeconds(-3), Now)

            form.Close()
            ' Once closed, the form must send nothing for three seconds.
            Assert.Null(Receive(listener, 3, remote))
        End Using
    End Sub

    <Fact>
    Public Sub GoesOnSendingAfterASendFails()
        ' A 64-character label is no host name: the send fails with a SocketException before any resolver is asked.
        Global.BROADCAST_SEND.My.MySettings.Default("BroadcastAddress") = New String("a"c, 64)

        Using listener As New UdpClient(New IPEndPoint(IPAddress.Loopback, 11001))
            Dim form As Global.BROADCAST_SEND.Form1 = Global.BROADCAST_SEND.My.MyProject.Forms.Form1
            Dim remote As IPEndPoint = Nothing
            form.Show()
            Assert.Null(Receive(listener, 2, remote))
            ' The form keeps updating TextBox1 even though nothing was received.
            Assert.NotEqual("", form.TextBox1.Text)

            ' Changing the setting mid-run and then receiving the host name shows that sending
            ' went on after the failures.
            Global.BROADCAST_SEND.My.MySettings.Default("BroadcastAddress") = "127.0.0.1"
            Assert.Equal(Encoding.ASCII.GetBytes(Dns.GetHostName), Receive(listener, 3, remote))
            form.Close()
        End Using
    End Sub
End Class
