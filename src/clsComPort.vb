' Wraps a System.IO.Ports serial port: FindComPorts lists the port names and keeps the ones that
' can be opened, OpenComPort closes the previous port, opens SelectedPort and attaches the receive
' and error handlers, and the write methods send bytes or lines through it. Incoming bytes reach
' DataReceived, either from the SerialPort event or, under Mono, from a polling thread, and go out
' as a string through DataFromModem. Status text and caught exceptions go out through
' UserInterfaceData. FindComPorts must run before OpenComPort, because opening is skipped while
' comPortExists is False.
Option Explicit On
Imports System.Management
Imports System.IO.Ports
Imports System.Text

Public Class clsComPort
    Implements IDisposable
    Private Const ModuleName As String = "ComPort"

    ''' <summary>
    ''' Set by FindComPorts to whether GetPortNames returned at least one name, and checked by
    ''' OpenComPort before it opens anything.
    ''' </summary>
    Private comPortExists As Boolean
    ''' <summary>
    ''' Names of ports that passed the open test in FindComPorts, with duplicates removed and
    ''' sorted.
    ''' </summary>
    Private comList As New ArrayList
    Private myPortNames As String()
    Private noComPortsMessage As String = "No COM ports found"


    Public Event UserInterfaceData(ByVal msg As String)
    Public Event DataFromModem(ByRef msg As String)


    ''' <summary>
    ''' These wrap the two write methods in the delegate types declared at the end of the class, so
    ''' that they can be passed or invoked as delegates.
    ''' </summary>
    Friend WriteToComPortDelegate1 As New WriteToComPortDelegate(AddressOf WriteToComPort)
    Friend WriteLineDelegate1 As New WriteLineDelegate(AddressOf WriteLine)

    ''' <summary>
    ''' Kept as fields so that OpenComPort and Dispose add and remove the same handler instances.
    ''' </summary>
    Private SerialDataReceivedEventHandler1 As New SerialDataReceivedEventHandler(AddressOf Me.DataReceived)
    Private SerialErrorReceivedEventHandler1 As New SerialErrorReceivedEventHandler(AddressOf ErrorReceived)

    Private tick As New clsMyTimer()
    ''' <summary>
    ''' RxLocked is set True after each received chunk and cleared when a port opens. Firstchar and
    ''' Addtime are the flags that DataReceived flips on every chunk.
    ''' </summary>
    Private RxLocked As Boolean
    Private Firstchar As Boolean
    Private Addtime As Boolean

    Private m_ParameterChanged As Boolean
    Private m_PortChanged As Boolean
    Private m_PortOpen As Boolean
    Private m_PreviousPort As New SerialPort()
    Private m_ReceivedDataLength As Integer
    ''' <summary>
    ''' These defaults are a bit rate of 19200 and no handshake.
    ''' </summary>
    Private m_SavedBitRate As Integer = 19200
    Private m_SavedHandshake As Handshake = Handshake.None
    Private m_SavedPortName As String = ""
    ''' <summary>
    ''' Starts as an unconfigured SerialPort, and callers may replace it through SelectedPort before
    ''' calling OpenComPort.
    ''' </summary>
    Private m_SelectedPort As New SerialPort()
    ''' <summary>
    ''' Generation counter: each opening under Mono increments it, so that older polling threads see
    ''' a mismatch and stop.
    ''' </summary>
    Private rxGen As Integer

    Public Property LockReceive() As Boolean
        Get
            Return RxLocked
        End Get
        Set(ByVal value As Boolean)
            RxLocked = value
        End Set
    End Property

    Public Property First() As Boolean
        Get
            Return Nothing
        End Get
        Set(ByVal value As Boolean)
            Firstchar = value
        End Set
    End Property
    Public Property Timeadd() As Boolean
        Get
            Return Nothing
        End Get
        Set(ByVal value As Boolean)
            Addtime = value
        End Set
    End Property
    Public Property noComMsg() As String
        Get
            Return noComPortsMessage
        End Get
        Set(value As String)

        End Set
    End Property
    Public Property comExist() As Boolean
        Get
            Return comPortExists
        End Get
        Set(value As Boolean)

        End Set
    End Property
    Public Property myPortName() As String()
        Get
            Return myPortNames
        End Get
        Set(value As String())

        End Set
    End Property
    Public Property myComList() As ArrayList
        Get
            Return comList
        End Get
        Set(value As ArrayList)

        End Set
    End Property
    Friend Property ParameterChanged() As Boolean
        Get
            Return m_ParameterChanged
        End Get
        Set(ByVal value As Boolean)
            m_ParameterChanged = value
        End Set
    End Property
    Friend Property PortChanged() As Boolean

        Get
            Return m_PortChanged
        End Get
        Set(ByVal Value As Boolean)
            m_PortChanged = Value
        End Set
    End Property
    Friend Property PortOpen() As Boolean

        Get
            Return m_PortOpen
        End Get
        Set(ByVal Value As Boolean)
            m_PortOpen = Value
        End Set
    End Property
    Friend Property PreviousPort() As SerialPort

        Get
            Return m_PreviousPort
        End Get
        Set(ByVal Value As SerialPort)
            m_PreviousPort = Value
        End Set
    End Property
    Friend Property ReceivedDataLength() As Integer

        Get
            Return m_ReceivedDataLength
        End Get
        Set(ByVal Value As Integer)
            m_ReceivedDataLength = Value
        End Set
    End Property
    Friend Property SavedBitRate() As Integer

        Get
            Return m_SavedBitRate
        End Get
        Set(ByVal Value As Integer)
            m_SavedBitRate = Value
        End Set
    End Property
    Friend Property SavedHandshake() As Handshake

        Get
            Return m_SavedHandshake
        End Get
        Set(ByVal Value As Handshake)
            m_SavedHandshake = Value
        End Set
    End Property
    Friend Property SavedPortName() As String

        Get
            Return m_SavedPortName
        End Get
        Set(ByVal Value As String)
            m_SavedPortName = Value
        End Set
    End Property
    Friend Property SelectedPort() As SerialPort

        Get
            Return m_SelectedPort
        End Get
        Set(ByVal Value As SerialPort)
            m_SelectedPort = Value
        End Set
    End Property

    Friend Sub CloseComPort(ByVal portToClose As SerialPort)
        Try
            If Not IsNothing(portToClose) Then
                If portToClose.IsOpen = True Then
                    portToClose.Close()
                    ' Raised only when the port was actually open, so closing an already closed
                    ' port reports nothing.
                    RaiseEvent UserInterfaceData(" COM closed ")
                End If
            End If

        Catch ex As InvalidOperationException
            ' Setting PortChanged forces the next OpenComPort to run its open branch again even if
            ' the port still reports open.
            ParameterChanged = True
            PortChanged = True
            DisplayException(ModuleName, ex)
        Catch ex As UnauthorizedAccessException
            ParameterChanged = True
            PortChanged = True
            DisplayException(ModuleName, ex)
        Catch ex As System.IO.IOException
            ParameterChanged = True
            PortChanged = True
            DisplayException(ModuleName, ex)
        End Try
    End Sub
    Private Sub DisplayException(moduleName As String, ex As System.Exception)
        Dim errorMessage As String
        ' The moduleName argument does not appear in the text. Only the exception message is sent,
        ' prefixed with " COM- ".
        errorMessage = "Exception: " & ex.Message
        RaiseEvent UserInterfaceData(" COM- " & errorMessage)
    End Sub

    ' serial event.
    Private Sub ErrorReceived(ByVal sender As Object, ByVal e As SerialErrorReceivedEventArgs)
        ' Each of the five SerialError kinds is mapped to a short status text for the UI.
        Select Case e.EventType
            Case SerialError.Frame
                RaiseEvent UserInterfaceData(" COM Framing error ")
            Case SerialError.Overrun
                RaiseEvent UserInterfaceData(" COM Overrun ")
            Case SerialError.RXOver
                RaiseEvent UserInterfaceData(" COM Buf. Overflow ")
            Case SerialError.RXParity
                RaiseEvent UserInterfaceData(" COM Parity error ")
            Case SerialError.TXFull
                RaiseEvent UserInterfaceData(" COM Buf. full ")
        End Select
    End Sub
    Public Sub FindComPorts()
        Dim ComName As String
        Dim bol As Boolean = False
        Dim ncom As Integer
        Dim ComList2 As ArrayList
        ' The names are sorted here only for myPortNames. comList is built from a second
        ' GetPortNames call and sorted at the end.
        myPortNames = SerialPort.GetPortNames()

        If myPortNames.Length > 0 Then
            comPortExists = True
            Array.Sort(myPortNames) 're-order
        Else
            comPortExists = False
        End If
        comList.Clear()

        ' Keeps only ports that PortIsAvailable can open and close, skipping repeats. For example,
        ' COM3, COM1, COM3 gives COM3, COM1, and the final sort makes that COM1, COM3.
        For Each ComName In System.IO.Ports.SerialPort.GetPortNames
            If PortIsAvailable(ComName) Then
                If comList.Count = 0 Then
                    comList.Add(ComName)
                Else
                    bol = False
                    For ncom = 0 To comList.Count - 1
                        If comList(ncom).ToString = ComName Then
                            bol = True
                        End If
                    Next
                    If bol = False Then
                        comList.Add(ComName)
                    End If

                End If
            End If

        Next

        ComList2 = New ArrayList

        ' Clone gives a separate list, so comList can be cleared and refilled from it in the loop
        ' below.
        ComList2 = comList.Clone()
        comList.Clear()

        For Each ComName In ComList2
            ' Names for which CheckCommOpened returns True are dropped, and the rest are added
            ' back.
            If CheckCommOpened(ComName) Then

            Else
                comList.Add(ComName)

            End If
        Next
        comList.Sort()
    End Sub
    Friend Shared Function PortIsAvailable(ByVal port As String) As Boolean


        ' Set the port's settings
        Dim probePort As New SerialPort()
        ' The probe uses the default SerialPort settings and only the name is changed. The test is
        ' whether Open succeeds.
        probePort.PortName = port


        ' Check if the port can we opened
        Try
            probePort.Open()

        Catch ex As UnauthorizedAccessException
            ' Each of these three exceptions means the port cannot be used now. Any other
            ' exception, such as one for an invalid name, propagates to the caller.
            Return False
        Catch ex As InvalidOperationException
            Return False
        Catch ex As System.IO.IOException
            Return False

        End Try
        ' Close the port
        probePort.Close()

        Return True
    End Function
    Friend Shared Function CheckCommOpened(ByVal port As String) As Boolean

        Dim MONITORPort1 As New SerialPort()

        ' Checks IsOpen on a freshly created SerialPort object for the given name and returns the
        ' result.
        MONITORPort1.PortName = port
        ' Check if the port can we opened
        Try
            If MONITORPort1.IsOpen = True Then
                Return True
            End If
        Catch ex As UnauthorizedAccessException
            Return False

        End Try
        ' Close the port
        MONITORPort1.Close()

        Return False

    End Function


    '-------- for other input ---------
    Friend Function OpenComPort() As Boolean
        ' Stays False unless the open branch runs and the port ends up open. A port that is
        ' already open with PortChanged False returns False.
        Dim result As Boolean = False
        Try
            If comPortExists Then
                ' Releases the earlier port before SelectedPort is opened, in case both refer to
                ' the same device.
                If PreviousPort.IsOpen Then CloseComPort(PreviousPort)
                If Not IsNothing(SelectedPort) Then
                End If

                ' Runs when the port is closed, or when a previous failure or caller set
                ' PortChanged, so that handlers and timeouts are reapplied.
                If (Not SelectedPort.IsOpen) Or PortChanged Then

                    SelectedPort.Encoding = System.Text.Encoding.ASCII
                    If Not SelectedPort.IsOpen Then SelectedPort.Open()
                    If SelectedPort.IsOpen Then
                        ' The 200 ms read timeout is what ends the read loop in DataReceived once
                        ' the incoming bytes stop.
                        SelectedPort.ReadTimeout = 200
                        SelectedPort.WriteTimeout = 200
                        ' Removing before adding ensures that each handler is attached only once,
                        ' however many times OpenComPort runs.
                        RemoveHandler SelectedPort.DataReceived, SerialDataReceivedEventHandler1
                        RemoveHandler SelectedPort.ErrorReceived, SerialErrorReceivedEventHandler1
                        AddHandler SelectedPort.DataReceived, SerialDataReceivedEventHandler1
                        AddHandler SelectedPort.ErrorReceived, SerialErrorReceivedEventHandler1
                        result = True
                        PortChanged = False
                        ' Restarts the tick timer at an 80 ms interval with TimeOut cleared.
                        ' DataReceived reads TimeOut to decide on Addtime.
                        tick.Interval = 80
                        tick.TimeOut = False
                        tick.EnableTimer = True
                        RxLocked = False
                        ' Mono's SerialPort never raises DataReceived: there a thread raises it
                        If Type.GetType("Mono.Runtime") IsNot Nothing Then
                            ' Bumping rxGen before the new thread starts makes any earlier poller
                            ' exit at its next loop check, leaving one active poller per opening.
                            rxGen += 1
                            Dim rx As New Threading.Thread(AddressOf PollReceived) With {.IsBackground = True}
                            rx.Start(rxGen)
                        End If

                    End If
                End If
            End If
        Catch ex As InvalidOperationException
            ParameterChanged = True
            PortChanged = True
            DisplayException(ModuleName, ex)
        Catch ex As UnauthorizedAccessException
            ParameterChanged = True
            PortChanged = True
            DisplayException(ModuleName, ex)
        Catch ex As System.IO.IOException
            ParameterChanged = True
            PortChanged = True
            DisplayException(ModuleName, ex)
        End Try
        Return result
    End Function
    Friend Function WriteToComPort(ByRef lbf() As Byte, ByVal ln As Integer) As Boolean

        Try
            ' Returns False when there is no open port or the length is zero, and writes nothing
            ' in either case.
            If SelectedPort Is Nothing OrElse Not SelectedPort.IsOpen Then Return False
            If Not ln = 0 Then

                ' Sends the first ln bytes of lbf. The ByRef array is not changed here.
                SelectedPort.Write(lbf, 0, ln)

            Else
                Return False
            End If
            Return True
        Catch ex As System.IO.IOException
            DisplayException(ModuleName, ex)
        Catch ex As TimeoutException
            DisplayException(ModuleName, ex)
        Catch ex As InvalidOperationException
            DisplayException(ModuleName, ex)
        Catch ex As UnauthorizedAccessException
            ' Only access failures close the port and set ParameterChanged. Every caught exception
            ' leaves the function at its end with the default result, False.
            DisplayException(ModuleName, ex)
            CloseComPort(SelectedPort)
            ParameterChanged = True
        End Try

    End Function
    Friend Function WriteLine(ByRef msg As String) As Boolean
        Try
            If SelectedPort Is Nothing OrElse Not SelectedPort.IsOpen Then Return False
            ' In Visual Basic a string compared with Nothing equals the empty string, so both
            ' Nothing and "" return False without writing.
            If Not msg = Nothing Then
                ' WriteLine appends the port's NewLine string and uses the ASCII encoding set in
                ' OpenComPort.
                SelectedPort.WriteLine(msg)
            Else
                Return False
            End If
            Return True

        Catch ex As TimeoutException
            DisplayException(ModuleName, ex)
        Catch ex As System.IO.IOException
            DisplayException(ModuleName, ex)
        Catch ex As InvalidOperationException
            DisplayException(ModuleName, ex)
        Catch ex As UnauthorizedAccessException
            DisplayException(ModuleName, ex)
            CloseComPort(SelectedPort)
            ParameterChanged = True
        End Try
    End Function

    ''' <summary>
    ''' Under Mono: while this opening of the port lasts, calls DataReceived when bytes wait.
    ''' </summary>
    Private Sub PollReceived(ByVal gen As Object)
        ' The gen value is the rxGen value captured at start. The loop ends when a newer opening
        ' bumps rxGen or when the port closes.
        Do While CInt(gen) = rxGen AndAlso SelectedPort.IsOpen
            Try
                ' DataReceived is called with Nothing event args, which it never reads. Exceptions
                ' are swallowed so that the thread keeps polling until the loop condition fails.
                If SelectedPort.BytesToRead > 0 Then DataReceived(SelectedPort, Nothing)
            Catch ex As Exception
                ' e.g. the port closed during the read
            End Try
            ' A 20 ms pause between checks limits how often BytesToRead is polled.
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    ' serial event.
    Friend Sub DataReceived(ByVal sender As Object, ByVal e As SerialDataReceivedEventArgs)

        ' This constant is the buffer size in bytes and the largest amount read in one call of
        ' this handler.
        Const maxReadAttempts As Integer = 1100
        Dim theMsg(maxReadAttempts - 1) As Byte
        Dim readData As Integer
        Dim readCounter As Integer = 0
        Dim totalReadCount As Integer = 0
        Dim lenToRead As Integer = maxReadAttempts
        Dim msg As String = ""

        Try
            Do
                ' Each Read fills the buffer from the current offset. The loop stops when the
                ' buffer is full, when Read returns 0, or when no byte arrives within the 200 ms
                ' ReadTimeout, which throws.
                readData = SelectedPort.Read(theMsg, totalReadCount, lenToRead)
                totalReadCount += readData
                lenToRead -= readData
                readCounter += readData
            Loop While ((lenToRead > 0) AndAlso (readData > 0))
        Catch ex As TimeoutException
            ' A timeout is the normal end of a burst. The array is trimmed to the bytes read, so 5
            ' bytes give a 5-byte array and 0 bytes give an empty one.
            ReDim Preserve theMsg(readCounter - 1)
        Catch ex As InvalidOperationException
            DisplayException(ModuleName, ex)
            Return
        Catch ex As System.IO.IOException
            DisplayException(ModuleName, ex)
            Return
        End Try

        ' The bytes are decoded as UTF-8 here, independent of the port's ASCII encoding.
        msg = System.Text.Encoding.UTF8.GetString(theMsg)

        ' Flag trace: with Addtime and Firstchar both False, both become True. With Addtime True,
        ' Firstchar is cleared. With Addtime False and Firstchar True, nothing changes. A pending
        ' tick.TimeOut then forces Addtime True.
        If Not Addtime Then
            If Not Firstchar Then
                Firstchar = True
                Addtime = True
            End If
        Else
            Firstchar = False
        End If
        If tick.TimeOut Then
            Addtime = True
        End If
        ' TimeOut is cleared on every chunk, so a later timeout counts from this point.
        tick.TimeOut = False
        ' ReceivedDataLength and RxLocked are set before the event, so handlers of DataFromModem
        ' can read the byte count and see that the lock is set.
        ReceivedDataLength = readCounter
        RxLocked = True

        RaiseEvent DataFromModem(msg)

    End Sub
    Private Function stringToByteArray(text As String) As Byte()
        ' Parses pairs of hex digits into bytes: "0A1F" gives {10, 31}. An odd-length text makes
        ' text(x + 1) run past the end and throw.
        Dim array(text.Length \ 2 - 1) As Byte
        Dim nTextLength As Integer = text.Length
        For x As Integer = 0 To nTextLength - 1 Step 2
            array(x \ 2) = Byte.Parse(text(x).ToString & text(x + 1).ToString, Globalization.NumberStyles.HexNumber)
        Next
        Return array
    End Function

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' disposedValue ensures that the handlers are removed and the port is closed only once,
        ' however many times Dispose runs.
        If Not Me.disposedValue Then
            If disposing Then
                If SelectedPort IsNot Nothing Then
                    RemoveHandler SelectedPort.DataReceived, SerialDataReceivedEventHandler1
                    RemoveHandler SelectedPort.ErrorReceived, SerialErrorReceivedEventHandler1
                    ' Closing the port also ends any Mono polling thread, because its loop checks
                    ' SelectedPort.IsOpen.
                    CloseComPort(SelectedPort)
                    SelectedPort.Dispose()
                End If
                ' Disables the tick timer, since no further data will arrive to read its TimeOut
                ' flag.
                tick.EnableTimer = False
            End If
        End If
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "
    ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Dispose(True)
        ' Dispose(True) has already done the cleanup, so finalization of this object is skipped.
        GC.SuppressFinalize(Me)
    End Sub
#End Region

    Private disposedValue As Boolean = False        ' To detect redundant calls


    ''' <summary>
    ''' These signatures match WriteToComPort and WriteLine, including the ByRef parameters used by
    ''' the two delegate fields.
    ''' </summary>
    Friend Delegate Function WriteToComPortDelegate(ByRef textToWrite() As Byte, ByVal lng As Integer) As Boolean
    Friend Delegate Function WriteLineDelegate(ByRef textToWrite As String) As Boolean

End Class
