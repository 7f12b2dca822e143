Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

''' <summary>
''' TCP server for remote boards: many clients at once, one session id per connection. Every frame
''' read is raised as DataFromLocal on the server thread; diagnostics go through ProcDelegDiag.
''' </summary>
Public Class TcpCommServer

    Public Event DataFromLocal(buf As Byte(), lng As Integer, source As RALRINIA.myGlobal.Vector, IPEndPoint As IPEndPoint, sessID As Integer)
    Public cntLoop As Integer       'Numero massimo di client collegati insieme (0 = nessun limite)
    Public cMaxDuration As Long     'Secondi senza dati dopo i quali un client viene chiuso (0 = mai)
    Public cQueueTime As Long       'ms di attesa per il resto di un frame E9 incompleto
    Public MyName As String
    Public ProcDelegDiag As clsUDPListener.DiagDeleg

    Dim Listener As TcpListener
    Dim Sessions As Dictionary(Of Integer, Session)
    Dim NextID As Integer
    Dim SyncObj As New Object

    Private Class Session
        Public Client As TcpClient
        Public EP As IPEndPoint
        Public Buf As New List(Of Byte)   'Byte letti e non ancora consegnati
        Public FirstRx As DateTime        'Arrivo del primo byte in Buf
        Public LastRx As DateTime
    End Class

    Sub New(ByVal callbackMethod As clsUDPListener.DiagDeleg)
        ProcDelegDiag = callbackMethod
    End Sub

    Private Sub SendDiag(msg As String, sessionID As Integer, info As myGlobal.info)
        Try
            If ProcDelegDiag IsNot Nothing Then ProcDelegDiag(msg, sessionID, info)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Binds on the caller's thread, so a busy port throws to the caller.
    ''' </summary>
    Public Sub Start(ep As IPEndPoint)
        StopRunning()
        Dim lst As New TcpListener(ep)
        lst.Start()
        Dim ses As New Dictionary(Of Integer, Session)
        SyncLock SyncObj
            Listener = lst
            Sessions = ses
        End SyncLock
        ' Each run owns its listener and sessions: a thread left from a previous run stops by itself.
        Dim th As New Thread(Sub() CicleServer(lst, ses)) With {.Name = "TcpThread", .IsBackground = True}
        th.Start()
        SendDiag(MyName & " Server TCP Aperto su " & ep.ToString, 0, myGlobal.info.Notifica)
    End Sub

    Public Sub StopRunning()
        Dim lst As TcpListener
        Dim all As List(Of Session)
        SyncLock SyncObj
            lst = Listener
            If lst Is Nothing Then Return
            Listener = Nothing
            all = Sessions.Values.ToList()
            Sessions.Clear()
        End SyncLock
        ' No Join: the server thread may be waiting in ProcDelegDiag on this (UI) thread.
        lst.Stop()
        For Each s In all
            s.Client.Close()
        Next
        SendDiag(MyName & " Server TCP Chiuso", 0, myGlobal.info.Notifica)
    End Sub

    ''' <summary>
    ''' Sends the whole array to session sessID. False when that connection is gone.
    ''' </summary>
    Public Function SendBytes(buf() As Byte, sessID As Integer) As Boolean
        Dim ses As Dictionary(Of Integer, Session)
        Dim s As Session = Nothing
        SyncLock SyncObj
            ses = Sessions
            If ses Is Nothing OrElse Not ses.TryGetValue(sessID, s) Then Return False
        End SyncLock
        Try
            SyncLock s
                s.Client.GetStream().Write(buf, 0, buf.Length)
            End SyncLock
            Return True
        Catch ex As Exception
            CloseSession(sessID, ses, MyName & " sess " & sessID & " errore in trasmissione: " & ex.Message, myGlobal.info.Errore)
            Return False
        End Try
    End Function

    Private Sub CicleServer(lst As TcpListener, ses As Dictionary(Of Integer, Session))
        While (True)
            Thread.Sleep(20)

            SyncLock (SyncObj)
                If Listener IsNot lst Then Exit While
            End SyncLock

            Try
                While lst.Pending()
                    Accept(lst.AcceptTcpClient(), ses)
                End While
            Catch ex As Exception
                ' Listener stopped meanwhile: the check above ends the loop.
            End Try

            Dim ids As List(Of Integer)
            SyncLock SyncObj
                ids = ses.Keys.ToList()
            End SyncLock
            For Each id In ids
                PollSession(id, ses)
            Next
        End While
    End Sub

    Private Sub Accept(cl As TcpClient, ses As Dictionary(Of Integer, Session))
        Dim s As New Session With {.Client = cl, .EP = CType(cl.Client.RemoteEndPoint, IPEndPoint), .LastRx = Now}
        Dim id, num As Integer
        cl.NoDelay = True
        SyncLock SyncObj
            If cntLoop > 0 AndAlso ses.Count >= cntLoop Then
                id = -1
            Else
                NextID += 1
                id = NextID
                ses.Add(id, s)
            End If
            num = ses.Count
        End SyncLock
        If id < 0 Then
            cl.Close()
            SendDiag(MyName & " client " & s.EP.ToString & " rifiutato: già " & num & " collegati", 0, myGlobal.info.Errore)
            Return
        End If
        SendDiag(MyName & " nuovo client " & s.EP.ToString & " sess " & id, id, myGlobal.info.NuovoClient)
        SendDiag(MyName & " client collegati: " & num, id, myGlobal.info.NumeroClient)
    End Sub

    Private Sub PollSession(id As Integer, ses As Dictionary(Of Integer, Session))
        Dim s As Session = Nothing
        SyncLock SyncObj
            If Not ses.TryGetValue(id, s) Then Return
        End SyncLock
        Try
            Dim sk As Socket = s.Client.Client
            If sk.Poll(0, SelectMode.SelectRead) Then
                Dim n As Integer = sk.Available
                ' Readable with nothing to read: the client has closed.
                If n = 0 Then
                    CloseSession(id, ses, MyName & " sess " & id & " " & s.EP.ToString & " chiuso dal client", myGlobal.info.Close)
                    Return
                End If
                Dim rd(n - 1) As Byte
                n = sk.Receive(rd)
                If s.Buf.Count = 0 Then s.FirstRx = Now
                s.Buf.AddRange(rd.Take(n))
                s.LastRx = Now
                Deliver(id, s, False)
            ElseIf s.Buf.Count > 0 AndAlso (Now - s.FirstRx).TotalMilliseconds >= cQueueTime Then
                Deliver(id, s, True)
            ElseIf cMaxDuration > 0 AndAlso (Now - s.LastRx).TotalSeconds >= cMaxDuration Then
                CloseSession(id, ses, MyName & " sess " & id & " " & s.EP.ToString & " chiuso: nessun dato da " & cMaxDuration & " s", myGlobal.info.Close)
            End If
        Catch ex As Exception
            CloseSession(id, ses, MyName & " sess " & id & " errore: " & ex.Message, myGlobal.info.Errore)
        End Try
    End Sub

    ''' <summary>
    ''' One frame per event: an E9 frame is cut at its length (LEN + 4) and waits up to cQueueTime
    ''' for its missing bytes; anything else is what the read gave.
    ''' </summary>
    Private Sub Deliver(id As Integer, s As Session, force As Boolean)
        Do While s.Buf.Count > 0
            Dim n As Integer = s.Buf.Count
            If s.Buf(0) = &HE9 Then
                Dim need As Integer = 0
                If n >= 4 Then need = (CInt(s.Buf(2)) Or (CInt(s.Buf(3)) << 8)) + 4
                If need > 4 AndAlso n >= need Then
                    n = need
                ElseIf Not force Then
                    Exit Do
                End If
            End If
            Dim frame As Byte() = s.Buf.GetRange(0, n).ToArray()
            s.Buf.RemoveRange(0, n)
            s.FirstRx = Now
            SendDiag(MyName & " sess " & id & " " & s.EP.ToString & " RX " & n & " byte", id, myGlobal.info.DatiRicevuti)
            Try
                RaiseEvent DataFromLocal(frame, n, myGlobal.Vector.webTcp, s.EP, id)
            Catch ex As Exception
                SendDiag(MyName & " sess " & id & " errore nel gestore: " & ex.Message, id, myGlobal.info.Errore)
            End Try
        Loop
    End Sub

    Private Sub CloseSession(id As Integer, ses As Dictionary(Of Integer, Session), msg As String, info As myGlobal.info)
        Dim s As Session = Nothing
        Dim num As Integer
        SyncLock SyncObj
            If Not ses.TryGetValue(id, s) Then Return
            ses.Remove(id)
            num = ses.Count
        End SyncLock
        s.Client.Close()
        SendDiag(msg, id, info)
        SendDiag(MyName & " client collegati: " & num, id, myGlobal.info.NumeroClient)
    End Sub

End Class
