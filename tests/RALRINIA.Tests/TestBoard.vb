Imports System.Collections.Concurrent
Imports System.IO
Imports System.IO.Ports
Imports System.Net.Sockets
Imports System.Threading
Imports System.Windows.Forms
Imports RALRINIA

''' <summary>
''' The board's side for tests, over the program's real USB path: a socat pty pair whose PC end is
''' COMn in the working directory, and the board's line in a PNP_DEVICES file (read by the WMI
''' stand-in); or over the web link, as a client of formBase's TCP server (OnWeb). Frames are built
''' and read with the program's clsMsg/clsCripto: '@' is answered with Code/KeyBd/Ident, 'W'/'X'
''' with '+', 'R' with one record per item from Records, '?' with Records("?"), the loader's
''' (H, U, u, V, v) with 'O'.
''' The USB side needs MONO_CONFIG (PtyFact).
''' </summary>
Friend Class TestBoard
    Implements IDisposable

    ''' <summary>One request taken from the PC, decrypted ('W', 'X', 'R'; for 'R' only the first item).</summary>
    Public Class Req
        Public Cmd As Char, Tag As String, Index As Integer, Count As Integer, Data As Byte()
    End Class

    Public Const Port As String = "COM57"
    Public Code As UInteger = 12345
    Public Ident As Byte() = {&H78, &H56, &H34, &H12}
    Public KeyBd As Byte() = {&HA1, &HB2, &HC3, &HD4}
    Public KeyPc As Byte()
    ''' <summary>Data of each tag for 'R' replies (a tag not here gets len 0). 'W' with index 0 replaces it.</summary>
    Public ReadOnly Records As New ConcurrentDictionary(Of String, Byte())
    ''' <summary>The board's real length of a tag: a longer write is cut to it (as a board does).</summary>
    Public ReadOnly Sizes As New ConcurrentDictionary(Of String, Integer)
    Public ReadOnly Taken As New BlockingCollection(Of Req)
    ''' <summary>Frames that are not board frames (text lines), as they came.</summary>
    Public ReadOnly Lines As New BlockingCollection(Of String)
    Public ReadOnly PnpFile As String

    ReadOnly socat As Process
    ReadOnly bd As SerialPort
    ReadOnly cl As TcpClient
    Dim server As formBase
    ReadOnly pcEnd As String = Path.GetFullPath(Port)
    Dim running As Boolean = True

    Public Sub New()
        PnpFile = Path.GetTempFileName()
        Environment.SetEnvironmentVariable("PNP_DEVICES", PnpFile)
        socat = Process.Start(New ProcessStartInfo("socat", $"pty,raw,echo=0,link={pcEnd} pty,raw,echo=0,link={pcEnd}.board") With {.UseShellExecute = False})
        Dim t0 = Date.Now
        Do Until File.Exists(pcEnd) AndAlso File.Exists(pcEnd & ".board")
            If (Date.Now - t0).TotalSeconds > 5 Then Throw New TimeoutException("socat")
            Thread.Sleep(20)
        Loop
        bd = New SerialPort(pcEnd & ".board", 57600) With {.ReadTimeout = 60}
        bd.Open()
        Call New Thread(AddressOf Serve) With {.IsBackground = True}.Start()
    End Sub

    Private Sub New(port As Integer)
        cl = New TcpClient("127.0.0.1", port)
        Call New Thread(AddressOf Serve) With {.IsBackground = True}.Start()
    End Sub

    ''' <summary>formBase's TCP server started on a free port of 127.0.0.1, and the board synced through it.</summary>
    Public Shared Function OnWeb(f As formBase) As TestBoard
        RemoteJobsTests.RemoteMode(f, False)
        Ui.Click(f.btnSocket)
        Dim b As New TestBoard(CInt(f.txtPortDevice.Text)) With {.server = f}
        b.Send(New Byte(5) {}) ' any first bytes open the session
        WaitFor(Function() False, 0.3)
        f.txtCodice.Text = b.Code.ToString
        f.txtident.Text = "12345678"
        Ui.Click(f.btnSync)
        Assert.True(WaitFor(Function() f.lblIdent.Text = "12345678"), "sync: " & f.lbl_Warning.Text)
        Return b
    End Function

    ''' <summary>The board's USB device appears (Plug) or goes (Unplug) for WMI.</summary>
    Public Sub Plug()
        File.WriteAllText(PnpFile, "Board (" & Port & ")" & vbTab & "USB\VID_0483&PID_5740" & vbLf)
    End Sub

    Public Sub Unplug()
        File.WriteAllText(PnpFile, "")
    End Sub

    ' Bytes until a 60 ms silence make one frame (the PC writes each frame at once).
    Sub Serve()
        Dim b(8191) As Byte, n As Integer
        Do While running
            Try
                n += Receive(b, n)
            Catch ex As TimeoutException
                If n > 0 Then
                    Try
                        Handle(b.Take(n).ToArray())
                    Catch e2 As Exception
                        Lines.Add("board error: " & e2.Message)
                    End Try
                End If
                n = 0
            Catch ex As Exception
                Exit Do
            End Try
        Loop
    End Sub

    Function Receive(b As Byte(), n As Integer) As Integer
        If cl Is Nothing Then Return bd.Read(b, n, b.Length - n)
        If Not cl.Client.Poll(60000, SelectMode.SelectRead) Then Throw New TimeoutException()
        Dim k = cl.GetStream().Read(b, n, b.Length - n)
        If k = 0 Then Throw New IOException("closed")
        Return k
    End Function

    Sub Handle(f As Byte())
        Dim ofs = If(f(0) = &HE9, 3, 0)
        If (f(0) <> &H16 AndAlso ofs = 0) OrElse f.Length < 15 + ofs Then
            Dim t = OnText?.Invoke(f)
            If t IsNot Nothing Then Send(t)
            Lines.Add(Text.Encoding.ASCII.GetString(f))
            Return
        End If
        If f(6 + ofs) = &H40 AndAlso f.Length = 19 + ofs Then
            ' '@': the PC's key; the answer carries code, the board's key and ident
            KeyPc = f.Skip(7 + ofs).Take(4).ToArray()
            Dim m(40) As Byte, lng As Integer
            Call New clsMsg().CreaMsg(m, lng, "@"c, 0, Code, Ident, KeyBd, Nothing, ofs)
            Send(m.Take(lng).ToArray())
            Return
        End If
        If Not New clsMsg().CheckHeaderAndCrc(f, KeyBd, KeyPc, Ident, ofs) Then
            Lines.Add("bad frame")
            Return
        End If
        Dim r As New Req With {.Cmd = ChrW(f(6 + ofs)), .Tag = Text.Encoding.ASCII.GetString(f, 7 + ofs, 4), .Index = f(11 + ofs), .Count = f(12 + ofs)}
        If r.Cmd = "+"c Then Taken.Add(r) : Return ' the PC's ack of a board frame: no answer
        If r.Cmd = "?"c Then Taken.Add(r) : Send(Seal("?"c, If(Record("?"), {}), ofs)) : Return ' the signal query, answered from Records("?")
        If "HUuVv".IndexOf(r.Cmd) >= 0 Then
            ' the loader's frames on the web link: their payload taken, each answered 'O'
            r.Data = f.Skip(7 + ofs).Take(f.Length - 15 - ofs).ToArray()
            Taken.Add(r)
            Send(Seal(LoaderAnswer(r), {}, ofs))
            Return
        End If
        If r.Cmd = "R"c Then
            BeforeRead?.Invoke()
            Send(Seal("R"c, ReadBody(f, ofs, Function(tag As String, i As Integer, ByRef n As Integer) Record(tag)), ofs))
        Else
            Dim l = f(13 + ofs) + 256 * f(14 + ofs)
            r.Data = f.Skip(15 + ofs).Take(l).ToArray()
            Dim size As Integer
            If Not Sizes.TryGetValue(r.Tag, size) Then size = l
            If r.Cmd = "W"c AndAlso r.Index = 0 Then Records(r.Tag) = r.Data.Take(size).ToArray()
            Send(Seal("+"c, {}, ofs))
        End If
        Taken.Add(r)
    End Sub

    ''' <summary>An encrypted board frame: header (short or long), command, body, CRC.</summary>
    Public Function Seal(cmd As Char, body As Byte(), ofs As Integer) As Byte()
        Return BoardFrames.Seal(cmd, body, ofs, Code, 0, KeyPc, KeyBd, Ident)
    End Function

    ''' <summary>One frame to the PC, in one write.</summary>
    Public Sub Send(b As Byte())
        If cl Is Nothing Then bd.Write(b, 0, b.Length) Else cl.GetStream().Write(b, 0, b.Length)
    End Sub

    ''' <summary>The next request of the PC, or Nothing after ms; pumps the UI thread meanwhile.</summary>
    Public Function NextReq(Optional ms As Integer = 8000) As Req
        Dim r As Req = Nothing
        WaitFor(Function() Taken.TryTake(r), ms / 1000)
        Return r
    End Function

    ''' <summary>Pumps the UI thread's messages until cond holds or seconds pass; returns cond.</summary>
    Public Shared Function WaitFor(cond As Func(Of Boolean), Optional seconds As Double = 10) As Boolean
        Dim until = Date.Now.AddSeconds(seconds)
        Do Until cond()
            If Date.Now > until Then Return False
            Application.DoEvents()
            Thread.Sleep(20)
        Loop
        Return True
    End Function

    ''' <summary>A formBase shown and past its start-up tick.</summary>
    Public Shared Function StartForm() As formBase
        formBase.WebSelect = False ' Shared: a remote test before this one may have left it set
        Dim f As New formBase()
        f.Show()
        WaitFor(Function() Not f.startup)
        Return f
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        running = False
        If cl IsNot Nothing Then
            cl.Close()
            server.MyServerDevice.StopRunning()
            formBase.WebSelect = False
            Return
        End If
        Unplug()
        bd.Close()
        socat.Kill()
        socat.WaitForExit()
        File.Delete(pcEnd) : File.Delete(pcEnd & ".board") : File.Delete(PnpFile)
    End Sub

    ''' <summary>Data of a tag for 'R' replies taken in turn, one a request, before Records (e.g. blocks of events).</summary>
    Public ReadOnly Turns As New ConcurrentDictionary(Of String, ConcurrentQueue(Of Byte()))
    ''' <summary>The answer to a frame that is not a board frame (modem text, raw upload frames), or Nothing.</summary>
    Public OnText As Func(Of Byte(), Byte())
    ''' <summary>The answer to a loader frame on the web link: 'O', unless a test refuses some ('F').</summary>
    Public LoaderAnswer As Func(Of Req, Char) = Function(r) "O"c
    ''' <summary>Run before the answer to an 'R' frame (e.g. a frame the board sends first).</summary>
    Public BeforeRead As Action

    Function Record(tag As String) As Byte()
        Dim q As ConcurrentQueue(Of Byte()) = Nothing, d As Byte() = Nothing
        If Turns.TryGetValue(tag, q) AndAlso q.TryDequeue(d) Then Return d
        Records.TryGetValue(tag, d)
        Return d
    End Function
End Class
