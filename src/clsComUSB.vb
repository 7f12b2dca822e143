Option Explicit On
Imports System.IO.Ports
Imports System.Threading

''' <summary>
''' Local link to the board over its USB virtual COM port. The form configures the port (57600 8N1)
''' and hands it in. A reader thread cuts the byte stream into frames, and DataFromLocal delivers
''' one frame per event, never another while LockReceive is set.
''' </summary>
Public Class clsComUSB
    Private Const ModuleName As String = "ComUSB"
    ' A silence this long closes a frame. The board leaves >= 250 ms between unprompted frames.
    Private Const FrameGap As Integer = 150
    ' An E9 frame still short of its announced length waits this long before it is closed anyway.
    Private Const LongFrameWait As Integer = 1000

    Public Event UserInterfaceData(ByVal msg As String)
    Public Event DataFromLocal(ByVal buf() As Byte, ByVal lng As Integer, ByVal source As myGlobal.Vector, ByVal IPEndPoint As System.Net.IPEndPoint, ByVal sessID As Integer)

    Private RxLocked As Boolean
    Private m_SelectedPort As SerialPort
    ' Frames read but not yet delivered. Also the lock for RxLocked.
    Private frames As New Queue(Of Byte())
    ' Each OpenUsb starts a new run; the threads of an older run end.
    Private runId As Integer
    Private rxThread As Thread
    Private dlvThread As Thread

    Public Property LockReceive() As Boolean
        Get
            Return RxLocked
        End Get
        Set(ByVal value As Boolean)
            SyncLock frames
                RxLocked = value
                Monitor.PulseAll(frames)
            End SyncLock
        End Set
    End Property

    Public Property SelectedPort() As SerialPort
        Get
            Return m_SelectedPort
        End Get
        Set(ByVal Value As SerialPort)
            m_SelectedPort = Value
        End Set
    End Property

    Private Sub DisplayException(moduleName As String, ex As System.Exception)
        Try
            RaiseEvent UserInterfaceData(" USB- Exception: " & ex.Message)
        Catch closed As InvalidOperationException
            ' The form that showed it is closed: the program is ending.
        End Try
    End Sub

    ''' <summary>
    ''' Opens the port as the form set it up and starts reading. Returns False when it can't open.
    ''' </summary>
    Public Function OpenUsb(ByVal port As SerialPort) As Boolean
        Dim id As Integer
        Try
            ' The threads of a previous open stop before this one starts.
            SyncLock frames
                runId += 1
                id = runId
                frames.Clear()
                RxLocked = False
                Monitor.PulseAll(frames)
            End SyncLock
            If rxThread IsNot Nothing Then rxThread.Join(FrameGap * 4)
            If dlvThread IsNot Nothing Then dlvThread.Join(FrameGap * 4)

            If Not port.IsOpen Then port.Open()
            ' A read that finds nothing within FrameGap ends the frame being collected.
            port.ReadTimeout = FrameGap
            port.WriteTimeout = 1000
            rxThread = New Thread(Sub() ReadLoop(port, id)) With {.IsBackground = True, .Name = "USB rx"}
            dlvThread = New Thread(Sub() DeliverLoop(port, id)) With {.IsBackground = True, .Name = "USB dlv"}
            rxThread.Start()
            dlvThread.Start()
            RaiseEvent UserInterfaceData(" USB " & port.PortName & " open ")
            Return True
        Catch ex As InvalidOperationException
            DisplayException(ModuleName, ex)
        Catch ex As UnauthorizedAccessException
            DisplayException(ModuleName, ex)
        Catch ex As System.IO.IOException
            DisplayException(ModuleName, ex)
        Catch ex As ArgumentException
            DisplayException(ModuleName, ex)
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Writes lng bytes of buf. False when the port is closed, lng is 0 or the write fails.
    ''' </summary>
    Public Function WriteToComPort(ByVal port As SerialPort, ByVal buf() As Byte, ByVal lng As Integer) As Boolean
        Try
            If port Is Nothing OrElse Not port.IsOpen OrElse lng = 0 Then Return False
            port.Write(buf, 0, lng)
            Return True
        Catch ex As System.IO.IOException
            DisplayException(ModuleName, ex)
        Catch ex As TimeoutException
            DisplayException(ModuleName, ex)
        Catch ex As InvalidOperationException
            DisplayException(ModuleName, ex)
        Catch ex As UnauthorizedAccessException
            DisplayException(ModuleName, ex)
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Sends text as it is: the callers put the CR/LF of AT commands in it.
    ''' </summary>
    Public Function WriteLine(ByVal port As SerialPort, ByVal text As String) As Boolean
        If String.IsNullOrEmpty(text) Then Return False
        Dim buf() As Byte = System.Text.Encoding.ASCII.GetBytes(text)
        Return WriteToComPort(port, buf, buf.Length)
    End Function

    ' Wire length announced by an E9 header (LEN + 4), or 0 when rx does not start one.
    Private Shared Function LongFrameLength(rx As List(Of Byte)) As Integer
        If rx.Count < 4 OrElse rx(0) <> &HE9 Then Return 0
        Dim lng As Integer = rx(2) + rx(3) * 256 + 4
        If lng < 10 Then Return 0
        Return lng
    End Function

    ' Reader thread: collects bytes into frames, closed by a read gap or by the E9 length.
    Private Sub ReadLoop(ByVal port As SerialPort, ByVal id As Integer)
        Dim chunk(4095) As Byte
        Dim rx As New List(Of Byte)
        Dim lastRx As DateTime = DateTime.Now
        Dim n, lng As Integer

        Do While id = runId
            Try
                n = port.Read(chunk, 0, chunk.Length)
                ' Mono reads 0 bytes, at once and for ever, from a line whose other end hung up.
                If n = 0 Then Exit Do
                For i As Integer = 0 To n - 1
                    rx.Add(chunk(i))
                Next
                lastRx = DateTime.Now
                ' Every E9 frame complete by its length goes at once; the bytes after it start the next.
                lng = LongFrameLength(rx)
                Do While lng > 0 AndAlso rx.Count >= lng
                    AddFrame(rx.GetRange(0, lng).ToArray())
                    rx.RemoveRange(0, lng)
                    lng = LongFrameLength(rx)
                Loop
            Catch ex As TimeoutException
                ' Silence: what was collected is one frame, unless an E9 frame still waits for its tail.
                If rx.Count > 0 AndAlso (LongFrameLength(rx) = 0 OrElse (DateTime.Now - lastRx).TotalMilliseconds >= LongFrameWait) Then
                    AddFrame(rx.ToArray())
                    rx.Clear()
                End If
            Catch ex As Exception
                ' The port was closed (by the form or by the cable going); only an open port reports.
                If id = runId AndAlso port.IsOpen Then DisplayException(ModuleName, ex)
                Exit Do
            End Try
        Loop
    End Sub

    Private Sub AddFrame(ByVal frame() As Byte)
        SyncLock frames
            frames.Enqueue(frame)
            Monitor.PulseAll(frames)
        End SyncLock
    End Sub

    ' Delivery thread: one frame per event, the next only after the form cleared LockReceive.
    Private Sub DeliverLoop(ByVal port As SerialPort, ByVal id As Integer)
        Dim frame() As Byte
        Do
            SyncLock frames
                Do While frames.Count = 0 OrElse RxLocked
                    If id <> runId OrElse Not port.IsOpen Then Exit Sub
                    Monitor.Wait(frames, FrameGap)
                Loop
                If id <> runId Then Exit Sub
                frame = frames.Dequeue()
                RxLocked = True
            End SyncLock
            Try
                RaiseEvent DataFromLocal(frame, frame.Length, myGlobal.Vector.usb, Nothing, 0)
            Catch ex As Exception
                DisplayException(ModuleName, ex)
            End Try
        Loop
    End Sub

End Class
