Imports System.Collections.Concurrent
Imports System.IO
Imports System.IO.Ports
Imports System.Threading
Imports RALRINIA

''' <summary>
''' A test on a socat pty pair. Mono opens a pty as a serial port only with MONO_CONFIG set to
''' the config written by stubs/serial/monoconfig.sh, so without it the test is skipped.
''' </summary>
Public Class PtyFactAttribute
    Inherits FactAttribute
    Public Sub New()
        If String.IsNullOrEmpty(Environment.GetEnvironmentVariable("MONO_CONFIG")) Then
            Skip = "MONO_CONFIG not set (see stubs/serial/monoconfig.sh)"
        End If
    End Sub
End Class

''' <summary>The USB link's framing and writes, board side on the other pty.</summary>
Public Class UsbTests
    Implements IDisposable

    ''' <summary>
    ''' Each test instance gets a fresh directory, which keeps its pty links apart from other tests
    ''' and lets Dispose remove them all at once.
    ''' </summary>
    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "usb" & Guid.NewGuid().ToString("N"))
    Private ReadOnly socat As Process
    ''' <summary>
    ''' pc is built here but not opened; it is handed closed to usb.OpenUsb in the constructor.
    ''' </summary>
    Private ReadOnly pc, board As SerialPort
    Private ReadOnly usb As New clsComUSB()
    Private ReadOnly got As New BlockingCollection(Of Byte())
    ' Like the form: the handler clears LockReceive when done with a frame.
    Private clearLock As Boolean = True

    Private Shared Function Hex(s As String) As Byte()
        ' The string must be single-spaced hex pairs. A double space gives an empty piece, and
        ' Convert.ToByte then throws FormatException.
        Return s.Split(" "c).Select(Function(x) Convert.ToByte(x, 16)).ToArray()
    End Function

    ' Board '+' and '@' replies and a spontaneous E9 frame.
    Private ReadOnly ack As Byte() = Hex("16 00 39 30 00 00 8D 7F 1E 47 B7 BF 03 70 12")
    Private ReadOnly sync As Byte() = Hex("16 00 39 30 00 00 40 A1 B2 C3 D4 78 56 34 12 47 F5 2E 73")
    Private ReadOnly evst As Byte() = Hex("E9 9E 1E 00 00 39 30 00 00 B5 DD 1E BC 03 1A E2 95 70 64 12 EF BA 11 A3 65 48 BB 4E F6 85 14 1C 66 47")

    Public Sub New()
        Directory.CreateDirectory(dir)
        socat = Process.Start(New ProcessStartInfo("socat", $"pty,raw,echo=0,link={dir}/COM7 pty,raw,echo=0,link={dir}/board") With {.UseShellExecute = False})
        Dim t0 As DateTime = DateTime.Now
        Do Until File.Exists(Path.Combine(dir, "COM7")) AndAlso File.Exists(Path.Combine(dir, "board"))
            If (DateTime.Now - t0).TotalSeconds > 5 Then Throw New TimeoutException("socat")
            Thread.Sleep(20)
        Loop
        ' The one-second ReadTimeout bounds every board.Read in WritesReachTheBoard, including the
        ' final read that is expected to time out.
        board = New SerialPort(Path.Combine(dir, "board"), 57600) With {.ReadTimeout = 1000}
        board.Open()
        pc = New SerialPort(Path.Combine(dir, "COM7"), 57600, Parity.None, 8, StopBits.One)
        AddHandler usb.DataFromLocal,
            Sub(buf() As Byte, lng As Integer, source As myGlobal.Vector, ep As System.Net.IPEndPoint, sessID As Integer)
                ' Each DataFromLocal event adds exactly one entry. A wrong source, endpoint or
                ' session adds an empty array, so the mismatch fails the Equal instead of looking
                ' like a timeout.
                got.Add(If(source = myGlobal.Vector.usb AndAlso ep Is Nothing AndAlso sessID = 0, buf.Take(lng).ToArray(), New Byte() {}))
                ' When clearLock is False, LockReceive stays set after a frame, which
                ' NextFrameWaitsForLockReceiveToClear relies on.
                If clearLock Then usb.LockReceive = False
            End Sub
        Assert.True(usb.OpenUsb(pc))
    End Sub

    Private Function NextFrame(Optional ms As Integer = 2000) As Byte()
        Dim frame() As Byte = Nothing
        ' If nothing arrives within ms, TryTake fails and frame stays Nothing, which Assert.Null
        ' checks in one test.
        got.TryTake(frame, ms)
        Return frame
    End Function

    <PtyFact>
    Public Sub FramesApartByAGapArriveAsTwoEvents()
        board.Write(sync, 0, sync.Length)
        Assert.Equal(sync, NextFrame())
        ' The second reply is written only after the first was taken, so the gap between them
        ' alone must separate the two events.
        board.Write(ack, 0, ack.Length)
        Assert.Equal(ack, NextFrame())
    End Sub

    <PtyFact>
    Public Sub E9FrameArrivesWholeAndEndsAtItsLength()
        ' The head, a pause longer than a frame gap, then the tail with a 6-byte keep-alive behind it.
        Dim keep() As Byte = {1, 2, 3, 4, 5, 6}
        board.Write(evst, 0, 10)
        ' This pause is longer than a frame gap, so timing alone would split the frame here.
        ' Getting it back whole shows the receiver completes an E9 frame by its length.
        Thread.Sleep(400)
        board.Write(evst.Skip(10).Concat(keep).ToArray(), 0, evst.Length - 10 + keep.Length)
        Assert.Equal(evst, NextFrame())
        ' The six bytes after the frame's length must come as their own event, not be joined to
        ' the frame.
        Assert.Equal(keep, NextFrame())
    End Sub

    <PtyFact>
    Public Sub NextFrameWaitsForLockReceiveToClear()
        clearLock = False
        board.Write(sync, 0, sync.Length)
        Assert.Equal(sync, NextFrame())
        board.Write(ack, 0, ack.Length)
        ' While LockReceive stays set, the ack is held back, so a 600 ms wait yields Nothing.
        Assert.Null(NextFrame(600))
        usb.LockReceive = False
        Assert.Equal(ack, NextFrame())
    End Sub

    <PtyFact>
    Public Sub WritesReachTheBoard()
        ' The count argument sends only the first 7 bytes of sync.
        Assert.True(usb.WriteToComPort(pc, sync, 7))
        Assert.True(usb.WriteLine(pc, "AT" & vbCrLf))
        Dim want() As Byte = sync.Take(7).Concat(Text.Encoding.ASCII.GetBytes("AT" & vbCrLf)).ToArray()
        Dim rx(63) As Byte, n As Integer
        Try
            Do While n < want.Length
                n += board.Read(rx, n, rx.Length - n)
            Loop
            ' After the expected 11 bytes, wait and read once more so any extra byte fails the
            ' Equal. When nothing more comes, the read times out and the empty Catch ends reading.
            Thread.Sleep(200)
            n += board.Read(rx, n, rx.Length - n)
        Catch ex As TimeoutException
        End Try
        Assert.Equal(want, rx.Take(n).ToArray())
        pc.Close()
        ' With pc closed, WriteToComPort is expected to return False rather than throw.
        Assert.False(usb.WriteToComPort(pc, sync, 7))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Both ports are closed before socat is killed, and the directory is deleted with its
        ' links.
        pc.Close()
        board.Close()
        socat.Kill()
        socat.WaitForExit()
        Directory.Delete(dir, True)
    End Sub
End Class
