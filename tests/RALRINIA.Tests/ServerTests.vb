Imports System.Net
Imports System.Net.Sockets
Imports System.Threading
Imports RALRINIA

''' <summary>The TCP server of the web link and the network helpers (clsMixFunction).</summary>
Public Class ServerTests

    ''' <summary>
    ''' Binds a listener to port 0 so the OS picks a free loopback port, reads that number, then
    ''' stops the listener so the test can reuse the port.
    ''' </summary>
    Private Shared Function FreePort() As Integer
        Dim l As New TcpListener(IPAddress.Loopback, 0)
        l.Start()
        FreePort = CType(l.LocalEndpoint, IPEndPoint).Port
        l.Stop()
    End Function

    <Fact>
    Public Sub TcpServerDeliversFramesAndAnswersTheSession()
        ' Each DataFromLocal event becomes one array holding, in order, the bytes, the count, the
        ' source, the endpoint and the session id; the assertions below index into it.
        Dim frames As New Concurrent.BlockingCollection(Of Object())
        ' The constructor callback passes an info value for each server event; the queue collects
        ' them so the test can wait for NuovoClient and Close.
        Dim diag As New Concurrent.ConcurrentQueue(Of myGlobal.info)
        Dim srv As New TcpCommServer(Sub(ByRef m As String, id As Integer, inf As myGlobal.info) diag.Enqueue(inf))
        AddHandler srv.DataFromLocal, Sub(b, n, src, ep, id) frames.Add(New Object() {b, n, src, ep, id})
        srv.MyName = "TCP1" : srv.cQueueTime = 2000
        Dim port = FreePort()
        srv.Start(New IPEndPoint(IPAddress.Loopback, port))
        Try
            Using cl As New TcpClient("127.0.0.1", port)
                ' An E9 frame (LEN 6 -> 10 bytes on the wire) in two writes, then a keep-alive glued to it.
                Dim e9 As Byte() = {&HE9, &H9E, 6, 0, 0, 1, 2, 3, 4, 5}
                Dim ka As Byte() = {1, 2, 3, 4, 5, 6}
                ' Only the first 4 header bytes are sent, then a pause, so the server must hold a
                ' partial frame until the rest arrives.
                cl.GetStream().Write(e9, 0, 4)
                Thread.Sleep(150)
                ' Sends the remaining 6 frame bytes and the 6 keep-alive bytes in one 12-byte
                ' write, so the server has to split one read into two events.
                cl.GetStream().Write(e9.Skip(4).Concat(ka).ToArray(), 0, 12)
                Dim f1 As Object() = Nothing, f2 As Object() = Nothing
                Assert.True(frames.TryTake(f1, 3000))
                Assert.True(frames.TryTake(f2, 3000))
                Assert.Equal(e9, CType(f1(0), Byte()))
                ' The header's LEN of 6 plus the 4 header bytes gives the reported count of 10.
                Assert.Equal(10, f1(1))
                Assert.Equal(ka, CType(f2(0), Byte()))
                Assert.Equal(myGlobal.Vector.webTcp, f1(2))
                ' The reported endpoint is the client's local endpoint, which is the peer address
                ' as the server sees it.
                Assert.Equal(cl.Client.LocalEndPoint.ToString, f1(3).ToString)
                ' This session id is what SendBytes uses below to reach this connection.
                Dim sess = CInt(f1(4))
                Assert.Contains(myGlobal.info.NuovoClient, diag)

                Assert.True(srv.SendBytes(New Byte() {&H16, 7, 8}, sess))
                Dim rx(2) As Byte
                cl.ReceiveTimeout = 3000
                Assert.Equal(3, cl.GetStream().Read(rx, 0, 3))
                Assert.Equal(New Byte() {&H16, 7, 8}, rx)

                ' Once the client has gone, its session is lost.
                cl.Close()
                ' Polls for up to 100 × 20 ms, about 2 s, until the server reports the Close
                ' event.
                For i = 1 To 100
                    If diag.Contains(myGlobal.info.Close) Then Exit For
                    Thread.Sleep(20)
                Next
                ' Once the session has closed, SendBytes returns False.
                Assert.False(srv.SendBytes(New Byte() {1}, sess))
            End Using
        Finally
            srv.StopRunning()
        End Try
    End Sub

    <Fact>
    Public Sub TcpServerStartThrowsOnBusyPort()
        Dim busy As New TcpListener(IPAddress.Loopback, 0)
        busy.Start()
        Try
            Dim srv As New TcpCommServer(Nothing)
            ' Start throws because another listener already holds the port.
            Assert.ThrowsAny(Of SocketException)(Sub() srv.Start(CType(busy.LocalEndpoint, IPEndPoint)))
        Finally
            busy.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub ConvertCharToByteReadsHexDigits()
        Dim m As New clsMixFunction
        ' "09aFf" maps to 0, 9, 10, 15 and 15, so letters are read in either case; NUL is also
        ' expected to give 0.
        Assert.Equal(New Integer() {0, 9, 10, 15, 15, 0}, "09aFf".Select(Function(c) CInt(m.ConvertCharToByte(c))).Concat({CInt(m.ConvertCharToByte(ChrW(0)))}).ToArray())
    End Sub

    <Fact>
    Public Sub GetExternalIpReadsTheServiceAnswer()
        ' The settings object is reached by reflection and then indexed by setting name.
        Dim st As Object = GetType(clsMixFunction).Assembly.GetType("RALRINIA.My.MySettings").GetProperty("Default").GetValue(Nothing)
        Dim old As String = st("ExternalIpUrl")
        Dim url = "http://127.0.0.1:" & FreePort() & "/"
        ' Points the lookup at a local HttpListener on a free port instead of the real service.
        st("ExternalIpUrl") = url
        Try
            Dim http As New HttpListener()
            http.Prefixes.Add(url)
            http.Start()
            Dim answer = Tasks.Task.Run(Sub()
                                            Dim ctx = http.GetContext()
                                            ' The reply ends in a line feed, and the expected
                                            ' result has none, so GetExternalIp must trim it.
                                            Dim b = Text.Encoding.ASCII.GetBytes("203.0.113.7" & vbLf)
                                            ctx.Response.OutputStream.Write(b, 0, b.Length)
                                            ctx.Response.Close()
                                        End Sub)
            Assert.Equal("203.0.113.7", New clsMixFunction().GetExternalIp())
            answer.Wait(3000)
            http.Close()
            ' With the listener closed the request fails, and GetExternalIp returns Nothing.
            Assert.Null(New clsMixFunction().GetExternalIp())
        Finally
            ' Restores the original URL so other tests keep the real setting.
            st("ExternalIpUrl") = old
        End Try
    End Sub

End Class
