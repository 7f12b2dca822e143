' Stand-in for the alarm board: command line and links. USB is a pseudo-terminal pair made with
' socat (the program opens COMn, the board the COMn.board end) with the board's line in the file
' named by PNP_DEVICES while it runs; TCP is a client of the program's server; UDP is one socket.
' Only 127.0.0.1 is used.
Imports System.Net
Imports System.Net.Sockets
Imports Mono.Unix
Imports Mono.Unix.Native

Module Program
    Dim brd As Board
    Dim socat As Process
    ReadOnly pnpFile As String = Environment.GetEnvironmentVariable("PNP_DEVICES")
    Dim pnpLine As String
    Dim stopping As Boolean
    ReadOnly cleanLock As New Object

    Function Main(args As String()) As Integer
        Dim opt As New List(Of String)(args)
        Dim is2G = opt.Remove("--2g")
        Dim code = CUInt(Arg(opt, "--code", "12345"))
        Dim id = Convert.ToUInt32(Arg(opt, "--ident", "12345678"), 16)
        Dim idle = CInt(Arg(opt, "--idle", "5"))
        Dim dir = Arg(opt, "--dir", ".")
        If opt.Count <> 2 OrElse Not {"usb", "tcp", "udp"}.Contains(opt(0).ToLowerInvariant()) Then
            Console.WriteLine("usage: mono Board.exe usb COMn [--dir DIR] | tcp PORT | udp PORT" & vbLf &
                              "       [--2g] [--code N] [--ident HEX] [--idle SECONDS]")
            Return 2
        End If
        brd = New Board(is2G, code, id) With {.IdleSeconds = idle}
        ' SIGINT / SIGTERM stop the board; the links end and Cleanup unplugs it
        Dim sigs = {New UnixSignal(Signum.SIGINT), New UnixSignal(Signum.SIGTERM)}
        Dim w As New Thread(Sub()
                                UnixSignal.WaitAny(sigs)
                                stopping = True
                            End Sub) With {.IsBackground = True}
        w.Start()
        Board.Log("board stand-in: " & If(is2G, "2G", "4G") & " table, code " & code & ", ident " & Hex(id) & ", " & opt(0) & " " & opt(1))
        Try
            Select Case opt(0).ToLowerInvariant()
                Case "usb" : RunUsb(opt(1), dir)
                Case "tcp" : RunTcp(CInt(opt(1)))
                Case "udp" : RunUdp(CInt(opt(1)))
            End Select
        Finally
            Cleanup()
        End Try
        Board.Log("board stand-in stopped")
        Return 0
    End Function

    Function Arg(opt As List(Of String), name As String, def As String) As String
        Dim i = opt.IndexOf(name)
        If i < 0 OrElse i + 1 >= opt.Count Then Return def
        Dim v = opt(i + 1)
        opt.RemoveRange(i, 2)
        Return v
    End Function

    Sub RunUsb(port As String, dir As String)
        Dim pcEnd = Path.GetFullPath(Path.Combine(dir, port)), bdEnd = pcEnd & ".board"
        socat = Process.Start(New ProcessStartInfo("socat", "pty,raw,echo=0,link=" & pcEnd & " pty,raw,echo=0,link=" & bdEnd) With {.UseShellExecute = False})
        For k = 1 To 50
            If File.Exists(pcEnd) AndAlso File.Exists(bdEnd) Then Exit For
            Thread.Sleep(100)
        Next
        Board.Log("pseudo-terminal " & pcEnd & " (board end " & bdEnd & "), socat pid " & socat.Id)
        If Not String.IsNullOrEmpty(pnpFile) Then
            pnpLine = "Board (" & port & ")" & vbTab & "USB\VID_0483&PID_5740"
            Dim old = If(File.Exists(pnpFile), File.ReadAllText(pnpFile), "")
            File.AppendAllText(pnpFile, If(old = "" OrElse old.EndsWith(vbLf), "", vbLf) & pnpLine & vbLf)
            Board.Log("plugged in: " & pnpFile)
        End If
        Using rd As New FileStream(bdEnd, FileMode.Open, FileAccess.Read, FileShare.ReadWrite, 1),
              wr As New FileStream(bdEnd, FileMode.Open, FileAccess.Write, FileShare.ReadWrite, 1)
            brd.Send = Sub(b)
                           wr.Write(b, 0, b.Length)
                           wr.Flush()
                       End Sub
            Serve(Function(b) rd.Read(b, 0, b.Length),
                  Sub()
                      brd.Rebooted = False
                      If socat.HasExited Then
                          Board.Log("socat ended")
                          stopping = True
                      End If
                  End Sub)
        End Using
    End Sub

    Sub RunTcp(port As Integer)
        Do Until stopping
            Dim c As New TcpClient()
            Try
                c.Connect(IPAddress.Loopback, port)
            Catch ex As SocketException
                Board.Log("no server on 127.0.0.1:" & port & ", trying again in 2 s")
                c.Close()
                Thread.Sleep(2000)
                Continue Do
            End Try
            Board.Log("connected to 127.0.0.1:" & port)
            Dim s = c.GetStream()
            brd.Send = Sub(b) s.Write(b, 0, b.Length)
            brd.Rebooted = False
            ' send first, so that the program starts the sync
            brd.Hello()
            Dim lastHello = Date.Now
            Serve(Function(b) s.Read(b, 0, b.Length),
                  Sub()
                      If brd.Rebooted Then c.Close()
                      If brd.KeyPc Is Nothing AndAlso (Date.Now - lastHello).TotalSeconds > 10 Then
                          brd.Hello()
                          lastHello = Date.Now
                      End If
                  End Sub)
            c.Close()
            Board.Log("connection closed")
            If Not stopping Then Thread.Sleep(2000)
        Loop
    End Sub

    Sub RunUdp(port As Integer)
        Dim pc As New IPEndPoint(IPAddress.Loopback, port)
        Using u As New UdpClient(New IPEndPoint(IPAddress.Loopback, 0))
            Board.Log("UDP socket 127.0.0.1:" & CType(u.Client.LocalEndPoint, IPEndPoint).Port & " to 127.0.0.1:" & port)
            brd.IsUdp = True
            brd.Send = Sub(b) u.Send(b, b.Length, pc)
            Dim t As New Thread(Sub()
                                    Do Until stopping
                                        Try
                                            Dim from As New IPEndPoint(IPAddress.Any, 0)
                                            Dim d = u.Receive(from)
                                            If from.Equals(pc) Then brd.Handle(d) Else Board.Log("RX from " & from.ToString() & ", ignored", d)
                                        Catch ex As SocketException
                                            ' nobody listening yet (port unreachable)
                                        Catch ex As ObjectDisposedException
                                            Exit Do
                                        End Try
                                    Loop
                                End Sub) With {.IsBackground = True}
            t.Start()
            Dim lastHello = Date.MinValue
            Do Until stopping
                Thread.Sleep(20)
                If brd.Rebooted Then
                    brd.Rebooted = False
                    lastHello = Date.MinValue
                End If
                ' send first (again every 10 s until synced), so that the program starts the sync
                If brd.KeyPc Is Nothing AndAlso (Date.Now - lastHello).TotalSeconds > 10 Then
                    brd.Hello()
                    lastHello = Date.Now
                End If
                brd.Tick()
            Loop
        End Using
    End Sub

    ' Reads a byte stream on a background thread. Each frame goes to the board when it is whole
    ' (Board.FrameLength), or what is held after a 200 ms gap. Returns when the stream ends or on stop.
    Sub Serve(read As Func(Of Byte(), Integer), onPoll As Action)
        Dim buf As New List(Of Byte)
        Dim lastIn = Date.Now
        Dim ended = False
        Dim t As New Thread(Sub()
                                Dim b(8191) As Byte
                                Try
                                    Do
                                        Dim n = read(b)
                                        If n <= 0 Then Exit Do
                                        SyncLock buf
                                            buf.AddRange(b.Take(n))
                                            lastIn = Date.Now
                                            Do
                                                Dim a = buf.ToArray()
                                                Dim l = brd.FrameLength(a)
                                                If l = 0 Then Exit Do
                                                buf.RemoveRange(0, l)
                                                brd.Handle(a.Take(l).ToArray())
                                            Loop
                                        End SyncLock
                                    Loop
                                Catch ex As Exception
                                    Board.Log("link: " & ex.Message)
                                End Try
                                ended = True
                            End Sub) With {.IsBackground = True}
        t.Start()
        Do Until ended OrElse stopping
            Thread.Sleep(20)
            SyncLock buf
                If buf.Count > 0 AndAlso (Date.Now - lastIn).TotalMilliseconds > 200 Then
                    Dim f = buf.ToArray()
                    buf.Clear()
                    brd.Handle(f)
                End If
            End SyncLock
            brd.Tick()
            onPoll()
        Loop
    End Sub

    ' Unplugs: the PNP_DEVICES line goes, socat (started here) ends and removes the COMn links.
    Sub Cleanup()
        SyncLock cleanLock
            If pnpLine IsNot Nothing AndAlso File.Exists(pnpFile) Then
                Dim lines = File.ReadAllLines(pnpFile).ToList()
                lines.Remove(pnpLine)
                File.WriteAllText(pnpFile, String.Concat(lines.Select(Function(x) x & vbLf)))
                Board.Log("unplugged: " & pnpFile)
            End If
            pnpLine = Nothing
            ' SIGTERM, so that socat removes its links
            If socat IsNot Nothing AndAlso Not socat.HasExited Then
                Syscall.kill(socat.Id, Signum.SIGTERM)
                If Not socat.WaitForExit(2000) Then socat.Kill()
            End If
            socat = Nothing
        End SyncLock
    End Sub
End Module
