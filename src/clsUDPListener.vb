' Receives UDP datagrams on a local port on a dedicated background thread, hands each one to
' subscribers through OnDataReceived, and sends replies through the same socket. StartUdpListener
' binds the socket on portadd and starts the polling loop. StopUdpListener sets a flag under a
' shared lock, and the loop closes the socket once it sees that flag. Status messages go to the
' diagnostic callback given to the constructor.
Imports System.Net.Sockets
Imports System.Net
Imports System.Threading

Public Class clsUDPListener

    ''' <summary>
    ''' Raised on the listener thread, not the UI thread, so handlers that touch controls must
    ''' marshal back themselves.
    ''' </summary>
    Public Event OnDataReceived(buf As Byte(), lng As Integer, source As RALRINIA.myGlobal.Vector, IPEndpoint As IPEndPoint, sessID As Integer)
    Public portadd As Integer 'Porta locale
    Dim Listener As UdpClient
    Public ProcDelegDiag As DiagDeleg

    ''' <summary>
    ''' SyncObj guards Stopped, which StopUdpListener writes and the listener thread reads.
    ''' </summary>
    Dim SyncObj As New Object
    Dim Stopped As Boolean

    Sub New(ByVal callbackMethod As DiagDeleg)
        ProcDelegDiag = callbackMethod
    End Sub

    Private Function SendDiag(msg As String, sessionID As Integer, info As myGlobal.info) As Boolean
        Try
            ProcDelegDiag(msg, sessionID, info)
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Uses the receiving socket, so it works only after StartUdpListener and before the loop
    ''' closes the socket.
    ''' </summary>
    Public Sub SendToRemote(ByRef buf As Byte(), len As Integer, ipendp As IPEndPoint)
        Listener.Send(buf, len, ipendp)
    End Sub

    Private Sub CicleListener()
        Dim remoteIPEndpoint As New IPEndPoint(IPAddress.Any, 0)

        Stopped = False
        '-----------------------------------------
        ' Thread waiting for incoming messages
        '-----------------------------------------
        Dim receivedData = New Byte(1400 - 1) {}

        ' Polling Available every 20 ms, rather than blocking in Receive, lets the loop notice the
        ' stop flag; a datagram waits about 20 ms at most.
        While (True)
            Thread.Sleep(20)

            SyncLock (SyncObj)
                If Stopped Then
                    Exit While
                End If
            End SyncLock

            If (Listener.Client.Available > 0) Then
                Try
                    ' Receive returns a new array sized to the datagram, replacing the initial
                    ' 1400-byte buffer, so the length passed on is the datagram's length.
                    receivedData = Listener.Receive(remoteIPEndpoint)
                Catch ex As SocketException
                    Continue While
                End Try
                RaiseEvent OnDataReceived(receivedData, receivedData.Length, myGlobal.Vector.webUdp, remoteIPEndpoint, 0)
            End If

        End While

        Listener.Close()
        Listener = Nothing

    End Sub

    Public Sub StartUdpListener()
        ' Bound here, on the caller's thread, so a busy port throws to the caller.
        Listener = New UdpClient(portadd)
        Dim ListenerThread = New System.Threading.Thread(AddressOf CicleListener) With {.Name = "UdpThread"}
        ListenerThread.Start()
        SendDiag("Server UDP Aperto", 0, myGlobal.info.Notifica)

    End Sub

    Public Sub StopUdpListener()
        SyncLock (SyncObj)
            Stopped = True
            ' Sleeping while holding the lock keeps the listener thread waiting at its check for
            ' about 500 ms; it then sees Stopped and closes the socket, possibly after this method
            ' has returned.
            System.Threading.Thread.Sleep(500)
            SendDiag("Server UDP Chiuso", 0, myGlobal.info.Notifica)
        End SyncLock
    End Sub

    Public Delegate Sub DiagDeleg(ByRef msg As String, sessionID As Integer, info As myGlobal.info)

End Class
