Imports System.Net
Imports System.Net.Sockets
Imports System.Threading
Imports System.Windows.Forms
Imports RALRINIA

''' <summary>The program as the server of remote boards, job by job from formBase; the test plays the board on 127.0.0.1.</summary>
<Collection("UI")>
Public Class RemoteJobsTests

    ''' <summary>
    ''' Tcp3 is btnSocket's text in TCP mode with the server stopped; the tests derive the "Stop"
    ''' and "UDP" texts from it with Replace.
    ''' </summary>
    Const Tcp3 = "Start" & vbCrLf & "Server" & vbCrLf & "TCP"
    ''' <summary>
    ''' BdCode is the code every board frame carries; after a sync, txtCodice shows it as "4321".
    ''' </summary>
    ReadOnly BdCode As UInteger = 4321

    ''' <summary>A board frame by clsMsg (ident 12345678, K_bd A1B2C3D4): '@' plain, '+' encrypted toward kpc.</summary>
    Function Frame(cmd As Char, kpc As Byte()) As Byte()
        ' m has room for 64 bytes, and n receives the length CreaMsg reports.
        Dim m(63) As Byte, n As Integer
        Call New clsMsg().CreaMsg(m, n, cmd, 0, BdCode, {&H78, &H56, &H34, &H12}, {&HA1, &HB2, &HC3, &HD4}, kpc, 0, kRx:={1, 2, 3, 4})
        ' '@' goes on the wire at n bytes. Other commands are four bytes longer, for the inserted
        ' key bytes, as WireWrite in ProtocolTests takes them.
        ReDim Preserve m(If(cmd = "@"c, n, n + 4) - 1)
        Return m
    End Function

    ''' <summary>A 42-byte Perseo frame: seq 7, IMEI at 6..13, id 2, time at 17..24.</summary>
    Shared Function Perseo() As Byte()
        Dim f(41) As Byte
        f(0) = 2 : f(2) = 42 : f(3) = 7 : f(14) = 2 : f(41) = 3
        ' The IMEI bytes are 0x30 to 0x37 and the time bytes 0x20 to 0x27, so the ack's copies of
        ' both can be checked.
        For k = 0 To 7 : f(6 + k) = CByte(&H30 + k) : f(17 + k) = CByte(&H20 + k) : Next
        Return f
    End Function

    Shared Function FreePort() As Integer
        ' Port 0 lets the system pick a port. It is released at once so the program can take it,
        ' with nothing holding it in between.
        Dim l As New TcpListener(IPAddress.Loopback, 0)
        l.Start()
        FreePort = CType(l.LocalEndpoint, IPEndPoint).Port
        l.Stop()
    End Function

    ''' <summary>Remote mode with the protocol chosen (TCP or UDP), 127.0.0.1 from the list and a free port.</summary>
    Friend Shared Sub RemoteMode(f As formBase, udp As Boolean)
        ' Index 0 chooses TCP and index 1 UDP.
        f.cmbCentrale.SelectedIndex = If(udp, 1, 0)
        Ui.Click(f.btnWeb_Gray)
        f.lsbIP.SelectedItem = "127.0.0.1"
        f.txtPortDevice.Text = FreePort().ToString
    End Sub

    ''' <summary>The default instance (the monitor reaches it so), started and in remote mode; then the
    ''' body; the server stopped at the end.</summary>
    Sub Remote(udp As Boolean, body As Action(Of formBase, Integer))
        Ui.Run(Sub()
                   Dim f = SecondaryFormsTests.Started()
                   Try
                       RemoteMode(f, udp)
                       body(f, CInt(f.txtPortDevice.Text))
                   Finally
                       ' A button text starting with "Stop" means the server is still running; it
                       ' is stopped so the next test finds its socket released.
                       If f.btnSocket.Text.StartsWith("Stop") Then Ui.Click(f.btnSocket)
                       f.Close()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub RemoteModeFollowsTheProtocolChoice()
        Remote(False, Sub(f, port)
                          ' WebProtocol is 2 in TCP remote mode; after switching to UDP and
                          ' clicking btnWeb_Gray again, it is 3.
                          Assert.Equal(2, f.WebProtocol)
                          Assert.True(f.btnSocket.Enabled AndAlso f.tsmnu_openMonitor.Enabled)
                          f.cmbCentrale.SelectedIndex = 1
                          Assert.True(f.rbU.Checked)
                          Assert.Equal(Tcp3.Replace("TCP", "UDP"), f.btnSocket.Text)
                          Ui.Click(f.btnWeb_Gray)
                          Assert.Equal(3, f.WebProtocol)
                      End Sub)
    End Sub

    <Fact>
    Public Sub ListIpFillsTheServerAddress()
        Remote(False, Sub(f, port)
                          f.txtIP.Text = ""
                          Ui.Click(f.btnListIP)
                          Assert.Contains("127.0.0.1", f.lsbIP.Items.Cast(Of String))
                          Assert.Equal(f.lsbIP.Items(0), f.txtIP.Text)
                      End Sub)
    End Sub

    <Fact>
    Public Sub TcpServerSyncsTheBoardThatConnects()
        Remote(False, Sub(f, port)
                          f.txtCodice.Text = "12345"
                          Ui.Click(f.btnSocket)
                          Assert.Equal(Tcp3.Replace("Start", "Stop"), f.btnSocket.Text)
                          Using cl As New TcpClient("127.0.0.1", port)
                              ' The first frame is encrypted toward 9,9,9,9, a key the program
                              ' does not hold. The program's sync frame, read next, is 19 bytes.
                              Dim s = cl.GetStream(), first = Frame("+"c, {9, 9, 9, 9}), sync(18) As Byte
                              s.Write(first, 0, first.Length)
                              ' RX UNKNW starts the sync: the program's '@' carries the typed code.
                              Assert.True(TestBoard.WaitFor(Function() cl.Available >= 19, 8), f.lbl_Warning.Text)
                              s.Read(sync, 0, 19)
                              ' Byte 6 is the command '@' (0x40); bytes 2 to 5 hold the typed
                              ' code, read little-endian as 12345.
                              Assert.Equal(&H40, sync(6))
                              Assert.Equal(12345UI, BitConverter.ToUInt32(sync, 2))
                              Dim reply = Frame("@"c, Nothing)
                              s.Write(reply, 0, reply.Length)
                              ' After the board's plain '@' reply, the program shows the board's
                              ' ident and replaces the typed code with BdCode.
                              Assert.True(TestBoard.WaitFor(Function() f.lblIdent.Text = "12345678", 8), f.lbl_Warning.Text)
                              Assert.Equal("4321", f.txtCodice.Text)
                          End Using
                          ' Stopping restores the Start text and gives the closing message.
                          Ui.Click(f.btnSocket)
                          Assert.Equal(Tcp3, f.btnSocket.Text)
                          Assert.Equal("SERVER PER SERVICE REMOTO CHIUSO", f.lbl_Warning.Text)
                      End Sub)
    End Sub

    <Fact>
    Public Sub KeepAliveIsEchoedWhenEcoIsSet()
        Remote(False, Sub(f, port)
                          f.chkEco.Checked = True
                          Ui.Click(f.btnSocket)
                          Using cl As New TcpClient("127.0.0.1", port)
                              ' A keep-alive frame; with chkEco ticked, the same six bytes come
                              ' back with only the first and last bytes changed.
                              cl.GetStream().Write({&HAA, 1, 2, 3, 4, &H55}, 0, 6)
                              Assert.True(TestBoard.WaitFor(Function() cl.Available >= 6, 8))
                              Dim rx(5) As Byte
                              cl.GetStream().Read(rx, 0, 6)
                              Assert.Equal(New Byte() {&HA5, 1, 2, 3, 4, &H5A}, rx)
                              Assert.True(TestBoard.WaitFor(Function() f.lbl_Warning.Text = "RX Keep Alive (TCP)", 8))
                          End Using
                      End Sub)
    End Sub

    <Fact>
    Public Sub PerseoFrameIsAckedAndAskSmsFlagsOneAck()
        Remote(True, Sub(f, port)
                         Ui.Click(f.btnSocket)
                         Using u As New UdpClient(New IPEndPoint(IPAddress.Loopback, 0))
                             ' ack sends one Perseo frame and returns the first datagram that
                             ' comes back, waiting at most 8 seconds.
                             Dim ack = Function()
                                           u.Send(Perseo(), 42, New IPEndPoint(IPAddress.Loopback, port))
                                           Assert.True(TestBoard.WaitFor(Function() u.Available > 0, 8))
                                           Return u.Receive(Nothing)
                                       End Function
                             Assert.True(f.btnAskSms.Enabled)
                             Ui.Click(f.btnAskSms)
                             ' Two frames in a row: only the first ack after btnAskSms carries the
                             ' flag.
                             Dim a1 = ack(), a2 = ack()
                             ' 02 00 1A seq(2) IMEI (id|80) 41 flag time 03
                             Assert.Equal(New Byte() {2, 0, &H1A, 7, 0}.Concat(Perseo().Skip(6).Take(8)).Concat({0, &H82, &H41, &H57}).Concat(Perseo().Skip(17).Take(8)).Concat({3}), a1)
                             ' Byte 16 is the flag, so a2 shows that only one ack carried it.
                             Assert.Equal(0, a2(16))
                         End Using
                     End Sub)
    End Sub

    <Fact>
    Public Sub MonitorShowsEachConnectionAndFrame()
        Remote(False, Sub(f, port)
                          f.tsmnu_openMonitor.PerformClick()
                          Dim mon = Application.OpenForms.OfType(Of formSerialMonitor)().Single()
                          Ui.Click(f.btnSocket)
                          Using cl As New TcpClient("127.0.0.1", port)
                              cl.GetStream().Write({&HAA, 1, 2, 3, 4, &H55}, 0, 6)
                              Assert.True(TestBoard.WaitFor(Function() mon.rtbMonitor.Text.Contains("RX TCP"), 8))
                          End Using
                          Assert.Contains("Server TCP Aperto su 127.0.0.1:" & port, mon.rtbMonitor.Text)
                          Assert.Contains("TCP1 client collegati: 1", mon.rtbMonitor.Text)
                          Assert.Contains("RX 6 byte", mon.rtbMonitor.Text)
                          mon.Close()
                      End Sub)
    End Sub

    <Fact>
    Public Sub BusyPortOrEmptyFieldStartsNoServer()
        Remote(True, Sub(f, port)
                         ' Mono's UdpClient shares its port (SO_REUSEADDR): an exclusive socket holds it.
                         Using busy As New Socket(AddressFamily.InterNetwork, SocketType.Dgram, ProtocolType.Udp) With {.ExclusiveAddressUse = True}
                             ' An exclusive bind on the same port makes the program's UDP start
                             ' fail.
                             busy.Bind(New IPEndPoint(IPAddress.Any, port))
                             Ui.Click(f.btnSocket)
                             Assert.Equal("PROBLEMI ALLO START DEL SERVER UDP!", f.lbl_Warning.Text)
                         End Using
                         f.cmbCentrale.SelectedIndex = 0
                         ' The TCP case: a listener holds the port only while btnSocket is
                         ' clicked.
                         Dim busyTcp As New TcpListener(IPAddress.Loopback, port)
                         busyTcp.Start()
                         Ui.Click(f.btnSocket)
                         busyTcp.Stop()
                         Assert.Equal("PROBLEMI ALLO START DEL SERVER TCP!", f.lbl_Warning.Text)
                         ' An empty field: nothing starts, and the code has no message for it.
                         f.txtPortDevice.Text = ""
                         Ui.Click(f.btnSocket)
                         Assert.Equal(Tcp3, f.btnSocket.Text)
                         ' WebSelect stays False because no server was started.
                         Assert.False(formBase.WebSelect)
                     End Sub)
    End Sub

    <Fact>
    Public Sub CommandLineStartsTheUdpServer()
        Dim port = FreePort()
        ' The program as built (beside its dependencies), started as the remote service starts it.
        Dim exe = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory.Replace(IO.Path.Combine("tests", "RALRINIA.Tests"), "src"), "RALRINIA.exe")
        ' Arguments: U, the port as p: padded to five digits, the code c:12345, the ident
        ' i:12345678 and 4G.
        Using prog = Process.Start(New ProcessStartInfo("mono", """" & exe & """ U p:" & port.ToString("00000") & " c:12345 i:12345678 4G") With {.UseShellExecute = False}),
              u As New UdpClient(New IPEndPoint(IPAddress.Loopback, 0))
            Try
                Dim got As Byte() = Nothing, until = Date.Now.AddSeconds(40)
                ' A Perseo frame is sent every half second until a reply arrives, 40 seconds pass
                ' or the program exits; a SocketException is ignored while nothing listens yet.
                Do While got Is Nothing AndAlso Date.Now < until AndAlso Not prog.HasExited
                    Try
                        u.Send(Perseo(), 42, New IPEndPoint(IPAddress.Loopback, port))
                        Thread.Sleep(500)
                        If u.Available > 0 Then got = u.Receive(Nothing)
                    Catch ex As SocketException ' not listening yet
                    End Try
                Loop
                Assert.NotNull(got)
                ' Byte 14 is the id or 0x80, which gives 0x82 as in the ack layout checked above.
                Assert.Equal(&H82, got(14))
                ' RX UNKNW starts the sync: the program's '@' carries the command line's ident.
                Dim hello = Frame("+"c, {9, 9, 9, 9})
                u.Send(hello, hello.Length, New IPEndPoint(IPAddress.Loopback, port))
                ' Each Receive now waits at most 10 seconds and throws if nothing arrives, so the
                ' loop below cannot hang.
                u.Client.ReceiveTimeout = 10000
                Do
                    got = u.Receive(Nothing)
                Loop Until got(0) = &H16 AndAlso got(6) = AscW("@"c)
                ' Bytes 11 to 14 carry the ident from i:12345678, least significant byte first.
                Assert.Equal(New Byte() {&H78, &H56, &H34, &H12}, got.Skip(11).Take(4).ToArray())
            Finally
                ' The program is killed if still running, so it does not keep the port for later
                ' tests.
                If Not prog.HasExited Then prog.Kill()
            End Try
        End Using
    End Sub

End Class
