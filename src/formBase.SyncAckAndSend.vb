' Handles the form's shutdown, the sync command, the reply-timeout timers and the receive path for
' unsolicited device messages, and sends every outgoing frame either over USB or over web TCP/UDP.
' A received buffer goes to Spontanee, which sorts it by its first bytes, checks it, answers it
' through BuildAckSend (encrypted frames) or BuildAckUdp (0x02 frames), and then either parses the
' payload into dynamic status or hands it to the evIOMessage handler. Each reply goes through
' SendMsg, which restarts TimerTO (or the upload timer) so TimerTO_Elapsed can report a missing
' answer. Shared state such as caseStatusIO, connected, TimeOut, the transparent-mode flags and
' the IMEI_UDP/Time_UDP buffers ties these steps together. WebSelect and connRemote decide which
' transport SendMsg uses.
Imports System.Net
Imports System.Net.Sockets
Imports System.Runtime.InteropServices
Imports System.Threading

Partial Public Class formBase
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared by every formBase instance; True sends frames over the web transport (TCP or UDP per
    ''' WebProtocol), False sends them over the local USB port, and it also picks the transport
    ''' named in the keep-alive message.
    ''' </summary>
    Public Shared WebSelect As Boolean

    ''' <summary>
    '''  proviene dalla finestra di log, bisogna fermare i service
    ''' </summary>
    Private Sub formBase_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Rit tracks how far shutdown got: 0xFF before the Try, 1 at its start, then one higher
        ' after each completed step, so when an exception is caught it holds the number of the
        ' step that failed.
        Dim Rit As Integer = &HFF
        Try
            Rit = &H1

            ' Event reception is stopped before the event windows are closed; the server device
            ' and the UDP listener are stopped last.
            StopReceiveEvents()
            Rit += 1
            If Not evMonitor.IsDisposed Then evMonitor.Close()
            Rit += 1
            If evZone IsNot Nothing AndAlso Not evZone.IsDisposed Then evZone.Close()
            Rit += 1
            If evWireless IsNot Nothing AndAlso Not evWireless.IsDisposed Then evWireless.Close()
            Rit += 1
            If evSmsService IsNot Nothing AndAlso Not evSmsService.IsDisposed Then evSmsService.Close()
            Rit += 1
            If evDB IsNot Nothing AndAlso Not evDB.IsDisposed Then evDB.Close()
            Rit += 1
            MyServerDevice.StopRunning()
            Rit += 1
            myListenUDP.StopUdpListener()
        Catch ex As InvalidComObjectException
            ' Exceptions are caught and not rethrown, so the form keeps closing even when a
            ' service fails to stop.
            Rit = Rit
            ex.ToString()
        Catch ex As Exception
            Rit = Rit
        End Try
    End Sub

    ''' <summary>
    ''' Returns False and shows the warning when no USB connection is flagged; it has no other
    ''' effect.
    ''' </summary>
    Private Function ConnLocalCheck() As Boolean
        'Control is the USB connection is available
        If UsbAvailable = False Then
            lbl_Warning.Text = "Non è presente nessuna connessione USB."
            Return False
        End If
        Return True
    End Function

    Private Sub TimerTO_Elapsed(sender As Object, e As Timers.ElapsedEventArgs)
        ' Marks the wait as expired and detaches itself, so this timeout fires at most once until
        ' SendMsg attaches the handler again.
        TimeOut = True
        RemoveHandler TimerTO.Elapsed, AddressOf TimerTO_Elapsed


        ' In transparent mode the timeout is passed on to the IO handler instead of being shown as
        ' a failed exchange.
        If GSMTRANSPARENTON = False And IoTTRANSPARENTON = False Then
            If ReadOK = False Then
                ' A warning is shown only if an exchange was actually running; either way the IO
                ' state goes back to idle when no valid read arrived.
                If caseStatusIO <> clsEnum.stateIDLE Then
                    If connLocal Then
                        WrWarn("SCAMBIO NON RIUSCITO O PARZIALE - Controllare la connessione." & vbCrLf & "Se la periferica è sconnessa premere il pulsante RESET per 5 secondi." & vbCrLf & _
                        "Se il tipo è ""RALRINIA-4G"" accertarsi di usare il configuratore adatto")
                    Else
                        WrWarn("SCAMBIO NON RIUSCITO - Controllare la connessione e lo stato del server di service")
                    End If
                    OnOffProgressBar(False, 1)
                    OnOffProgressBar(False, 2)
                End If
                caseStatusIO = clsEnum.stateIDLE
            End If
        Else
            ' Passes an empty message with the last remote endpoint and ID, so the handler gets
            ' the timeout as a message with no data.
            RaiseEvent evIOMessage(Nothing, 0, Nothing, memoLastIPEnd, memoLastID)
        End If
    End Sub

    Private Sub TimerWait_Elapsed(sender As Object, e As Timers.ElapsedEventArgs)
        ' Only sets the flag; the handler stays attached until RestoreIoStatus removes it.
        TimeOut = True
    End Sub

    ''' <summary>
    ''' controlla se sono disponibili le funzioni di sincronizzazione in quanto devico essere disponibili in
    ''' quanto utlizzavano una comunicazione trasparente non conforme al sistema di trasmissione.
    ''' </summary>
    Private Function checkTransparent() As Boolean
        ' Blocks the command while either service panel is visible or any GSM/IoT transparent
        ' flag, requested or active, is set.
        If pnlTestIoT.Visible = True Or pnlScan.Visible Or
            makeGsmTRANSPARENT Or makeIoTTransparent Or
            GSMTRANSPARENTON Or IoTTRANSPARENTON = True Then
            WrWarn("Comando non disponibile perchè erano o sono in corso funzioni di service" & vbCrLf &
                   "fuori linea. Chiudere i pannelli di service aperti e resettare la periferica.")
            Return False
        End If

        Return True

    End Function

    Private Sub btnSync_Click(sender As Object, e As EventArgs) Handles btnSync.Click
        If checkTransparent() Then
            ' Clears the warning colour and hides the server panel before the preliminary checks.
            lbl_Warning.BackColor = memocolor 'GO
            pnlSERVER.Visible = False
            If CheckPreliminary() = True Then
                ' All transparent flags are cleared so checkTransparent and TimerTO_Elapsed treat
                ' the link as normal framed traffic.
                GSMTRANSPARENTON = False
                makeGsmTRANSPARENT = False
                makeIoTTransparent = False
                IoTTRANSPARENTON = False
                connected = False
                ' State 1 starts the sync sequence; SetHandlerIO receives 3000 as its argument.
                caseStatusIO = 1
                sganciamento = False
                SetHandlerIO(3000)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Puts the IO state machine back to idle and detaches both timer handlers, so a timer that
    ''' fires later no longer changes TimeOut or the state.
    ''' </summary>
    Private Sub RestoreIoStatus()
        caseStatusIO = clsEnum.stateIDLE
        TimeOut = False
        RemoveHandler TimerTO.Elapsed, AddressOf TimerTO_Elapsed
        RemoveHandler TimerWait.Elapsed, AddressOf TimerWait_Elapsed
    End Sub


    ''' <summary>
    ''' Builds an encrypted acknowledgement carrying the receive key kRx with command character 0x2B
    ''' and the connection's code, identity and keys, then sends it; returns False if building or
    ''' sending fails or anything throws.
    ''' </summary>
    Private Function BuildAckSend(kRx() As Byte, locproto As Integer, vector As myGlobal.Vector, Optional ByVal IPEndPoint As Net.IPEndPoint = Nothing, Optional ByVal sessID As Integer = 0) As Boolean

        Try
            Dim tmpAck As Boolean
            ' tmp starts with 21 bytes; CreaMsg fills it and returns the message length in
            ' poutLen.
            Dim tmp(20) As Byte
            Dim poutLen As Integer = 0
            Dim val As UInteger = BitConverter.ToUInt32(connCODE, 0)
            Dim m As New clsMsg

            tmpAck = m.CreaMsg(tmp, poutLen, ChrW(&H2B), clsEnum.enHostType.headGenericHost, val, connIDENT, connKOWN, connKREM, locproto,
                                      0, 0, Nothing, Nothing, Nothing, kRx, 0, 1)

            ' Resizes to poutLen + 4 elements, the same count passed to SendMsg; for example
            ' poutLen 17 gives 21 bytes.
            ReDim Preserve tmp(poutLen + 3)

            If tmpAck Then
                ' USB receive is unlocked before sending so the device's next frame can be read.
                If vector = myGlobal.Vector.usb Then myUsb.LockReceive = False
                ' Vector none lets SendMsg choose USB or web from WebSelect and WebProtocol.
                tmpAck = SendMsg(tmp, poutLen + 4, myGlobal.Vector.none, IPEndPoint, sessID)
            End If
            ' Sending an acknowledgement sets TimerLife's interval to 20000 ms when the timer is
            ' running.
            If TimerLife.Enabled Then TimerLife.Interval = 20000
            Return tmpAck

        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Fills the 26-byte acknowledgement in msg for a 0x02 frame; buf must hold at least 5 bytes
    ''' and msg at least 26.
    ''' </summary>
    Private Function BuildAckUdp(ByRef buf() As Byte, ByRef msg() As Byte, IdMsg As Byte, IPEndPoint As Net.IPEndPoint, sessID As Integer) As Boolean
        Try

            Dim msgret(3) As Byte

            msg(0) = &H2
            msg(1) = &H0
            ' Byte 2 is 0x1A, which is 26, the same as the frame size the callers send.
            msg(2) = &H1A

            ' Bytes 3 and 4 are copied unchanged from the received frame into the reply.
            msg(3) = buf(3)
            msg(4) = buf(4)

            For a = 0 To 7
                msg(5 + a) = IMEI_UDP(a)
            Next

            ' Bit 7 is set on the received message ID: ID 2 becomes 0x82, and the default 0xFF
            ' from a short frame stays 0xFF; byte 13 is left at zero.
            msg(14) = IdMsg Or &H80
            msg(15) = &H41
            msg(16) = &H0

            ' A pending SMS request sets byte 16 to 0x57 in just one reply, because the flag is
            ' cleared as it is used.
            If Ask_SMS Then
                msg(16) = &H57
                Ask_SMS = False
            End If

            For a = 0 To 7
                msg(17 + a) = Time_UDP(a)
            Next

            ' Closing byte 0x03 matches the 0x02 start byte.
            msg(25) = &H3

            Return True

        Catch ex As Exception
            Return False
        End Try
    End Function



    ''' <summary>
    ''' Handles a frame that arrives while no exchange is running: answers keep-alives, checks and
    ''' acknowledges real messages, and stores or forwards their content; caseStatusIO values other
    ''' than 0 only reach the counter update after the Select.
    ''' </summary>
    Private Sub Spontanee(Optional ByRef buf() As Byte = Nothing, Optional mgOffs As Integer = 0, Optional vector As myGlobal.Vector = Nothing,
                          Optional ByVal IPEndPoint As Net.IPEndPoint = Nothing, Optional ByVal sessID As Integer = 0)

        Dim tmpOk As Boolean
        Dim a As Integer = 0
        Dim devUdp As Boolean = False
        Dim msg As String = ""
        Dim Tipomsg As Integer = 3
        Dim locproto As Integer = 0
        Try
            ' Only the idle state (0) looks at the buffer.
            Select Case caseStatusIO
                Case 0

                    '====================== KEEP ALIVE =====================================
                    If Not IsNothing(buf) Then
                        ' A keep-alive is exactly 6 bytes framed AA…55 or 55…AA.
                        If (buf.Length = 6 AndAlso buf(0) = &HAA AndAlso buf(5) = &H55) Or (buf.Length = 6 AndAlso buf(0) = &H55 AndAlso buf(5) = &HAA) Then
                            DisplayForDebug(buf, vector, myGlobal.info.DatiRicevuti)
                            ' With echo enabled the reply is A5, the four middle bytes unchanged,
                            ' then 5A.
                            If chkEco.Checked Then
                                Dim tmp(5) As Byte
                                tmp(0) = &HA5
                                tmp(1) = buf(1) : tmp(2) = buf(2)
                                tmp(3) = buf(3) : tmp(4) = buf(4) : tmp(5) = &H5A
                                SendMsg(tmp, 6, myGlobal.Vector.none, IPEndPoint, sessID)
                            End If
                            ' Keep-alives exit here, so they leave the spontaneous-message counter
                            ' unchanged.
                            buf = Nothing
                            If WebSelect = False Or connLocal = True Then
                                WrWarn("RX Keep Alive (USB)")
                            Else
                                If WebProtocol = myGlobal.Vector.webUdp Then
                                    WrWarn("RX Keep Alive (UDP)")
                                Else
                                    WrWarn("RX Keep Alive (TCP)")
                                End If
                            End If

                            connected = True

                            Exit Sub
                        End If
                    Else
                        ' A null buffer exits without touching the USB lock or the counter.
                        Exit Sub
                    End If

                    If Not IsNothing(buf) Then
                        If WebSelect = False Then
                            ' Over USB, a pending disconnect request drops the connection and
                            ' ignores the frame.
                            If sganciamento = True Then
                                connected = False
                                Exit Sub
                            End If
                        End If

                        Dim bufNoCripted As Boolean = False
                        Dim cryp As New clsCripto
                        ParDOWN.ID3mode = False

                        '============================================= spontaneo

                        'estrapolo tipo messaggio
                        If (buf(0) = &HE9 And buf(1) = &H9E) Then   'se da modem
                            ' Frames starting E9 9E use protocol 3 for decryption, 0x16 frames use
                            ' protocol 0, and 0x02 frames take the plain-frame branch; any other
                            ' first byte leaves Tipomsg at 3, matches no branch and ends as
                            ' unknown.
                            Tipomsg = 1
                            locproto = 3
                        ElseIf buf(0) = &H16 Then
                            Tipomsg = 0
                        ElseIf buf(0) = &H2 Then      'topdevice
                            Tipomsg = 2
                        End If


                        If Tipomsg = 0 Or Tipomsg = 1 Then
                            Dim crcFromPack(3) As Byte
                            ' The buffer is decrypted in place, so the later checks and the
                            ' payload copy see plaintext.
                            cryp.Decifra(buf, locproto, connKOWN, connKREM, buf.Length, connIDENT)
                            ' The four bytes at Length-8…Length-5 are checked by CalcCRC over the
                            ' first Length-4 bytes, then compared with the same region read
                            ' backwards; any mismatch rejects the frame.
                            Array.Copy(buf, buf.Length - 8, crcFromPack, 0, 4)
                            bufNoCripted = cryp.CalcCRC(buf, crcFromPack, buf.Length - 4, False)
                            If bufNoCripted Then
                                For a = 0 To 3
                                    If (crcFromPack(a) <> buf(buf.Length - 5 - a)) Then bufNoCripted = False
                                Next
                            End If
                            If bufNoCripted Then
                                ' kRx is reversed before it goes into the acknowledgement:
                                ' {1,2,3,4} becomes {4,3,2,1}.
                                Dim tmpByte As Byte = cryp.kRx(0)
                                cryp.kRx(0) = cryp.kRx(3)
                                cryp.kRx(3) = tmpByte
                                tmpByte = cryp.kRx(1)
                                cryp.kRx(1) = cryp.kRx(2)
                                cryp.kRx(2) = tmpByte
                                DisplayForDebug(buf, vector, myGlobal.info.DatiRicevuti)
                                BuildAckSend(cryp.kRx, locproto, vector, IPEndPoint, sessID)
                                If searchPubblicIp = False Then
                                    msg = "RX MSG  -  SEND ACK" & vbCrLf
                                End If
                            Else
                                bufNoCripted = bufNoCripted
                            End If
                        ElseIf Tipomsg = 2 Then
                            Dim IdMsg As Byte = &HFF
                            ' The message ID sits at byte 14 and is read only from frames of at
                            ' least 18 bytes.
                            If buf.Length >= 18 Then
                                IdMsg = buf(14)
                            End If


                            ' A long frame needs 0x02 at byte 0 and 0x03 at byte 41; only the UDP
                            ' vector marks it as a device UDP frame.
                            If buf.Length >= 42 Then
                                If buf(0) = &H2 And buf(41) = &H3 Then
                                    If vector = myGlobal.Vector.webUdp Then
                                        bufNoCripted = True
                                        devUdp = True
                                    End If


                                    ' IMEI bytes 6–13 and time bytes 17–24 are saved for
                                    ' BuildAckUdp to put in the reply.
                                    For b = 0 To 7
                                        IMEI_UDP(b) = buf(6 + b)
                                        Time_UDP(b) = buf(17 + b)
                                    Next

                                    Dim outack(25) As Byte
                                    BuildAckUdp(buf, outack, IdMsg, IPEndPoint, sessID)
                                    DisplayForDebug(buf, vector, myGlobal.info.DatiRicevuti)
                                    ' Acceptance depends on whether the acknowledgement was sent,
                                    ' so on other vectors a sent reply still marks the frame as
                                    ' valid.
                                    bufNoCripted = SendMsg(outack, 26, myGlobal.Vector.none, IPEndPoint, sessID)
                                    If searchPubblicIp = False Then
                                        ' ID 0 is logged as a welcome and ID 2 as spontaneous;
                                        ' other IDs add no text.
                                        If buf(14) = 0 Then
                                            msg = "RX WELCOME  -  Send ACK  (Perseo)" & vbCrLf
                                        ElseIf buf(14) = 2 Then
                                            msg = "RX SPONTANEA  -  Send ACK  (Perseo)" & vbCrLf
                                        End If
                                    End If
                                End If
                            ElseIf buf.Length = 18 Then
                                '  Keep
                                If buf(0) = &H2 And buf(17) = &H3 Then
                                    ' An 18-byte frame ending in 0x03 is the device keep-alive and
                                    ' gets the same 26-byte acknowledgement.
                                    If vector = myGlobal.Vector.webUdp Then
                                        bufNoCripted = True
                                        devUdp = True
                                    End If

                                    ' Only the IMEI is refreshed; Time_UDP keeps the values from
                                    ' the last long frame.
                                    For b = 0 To 7
                                        IMEI_UDP(b) = buf(6 + b)
                                    Next

                                    Dim outack(25) As Byte
                                    BuildAckUdp(buf, outack, IdMsg, IPEndPoint, sessID)
                                    DisplayForDebug(buf, vector, myGlobal.info.DatiRicevuti)
                                    bufNoCripted = SendMsg(outack, 26, myGlobal.Vector.none, IPEndPoint, sessID)
                                    If searchPubblicIp = False Then
                                        msg = "RX Keep Alive  -  SEND ACK  (Perseo)" & vbCrLf
                                    End If
                                End If
                            Else
                                bufNoCripted = bufNoCripted
                            End If
                        End If


                        ' A rejected or unrecognised frame sets the state to 1 and is passed as-is
                        ' to the evIOMessage handler with its offset and endpoint.
                        If bufNoCripted = False Then
                            If searchPubblicIp = False Then
                                WrWarn("RX UNKNW")
                            End If
                            caseStatusIO = 1
                            RaiseEvent evIOMessage(Nothing, mgOffs, vector, IPEndPoint, sessID)
                        Else

                            ' Device UDP frames skip the payload copy; the others keep only the
                            ' bytes after the 7-byte header and mgOffs, minus the 4-byte trailer.
                            If devUdp = False Then
                                'da TopDevice la chiamata viene fatta direttamente dalla
                                'webSocket con mgOffs =0 infatti TopDevice non mi fa elaborare nulla
                                Dim len As Integer = buf.Length - (7 + mgOffs + 4) ' 7 byte iniziali del head qui da togliere - 4 byte di coda crc
                                Dim i As Integer
                                ParDOWN.numByteDynamic = 0
                                ReDim ParDOWN.memoDynamic(buf.Length - 1)
                                For i = 0 To len - 1
                                    ParDOWN.memoDynamic(i) = buf(i + 7 + mgOffs)
                                    ParDOWN.numByteDynamic += 1
                                Next

                                'I stati dinamici vengono salvati in dynamicStatusString
                                'e verrano scritti all'arrivo di un comando get signal
                                tmpOk = CaseDynamicStatus(ParDOWN, mgOffs)
                                DisplayForDebug(dynamicStatusString, vector, myGlobal.info.DatiRicevuti)
                            End If


                            ' Only modem frames (E9 9E) add an entry to the event list.
                            If Tipomsg = 1 Then
                                AddItemEvent(True, True, Tipomsg)
                            End If
                        End If

                        buf = Nothing


                    End If
            End Select
            ' Runs after every non-exiting path, including unknown frames and non-idle states, so
            ' countsp also counts those.
            myUsb.LockReceive = False
            countsp += 1
            ' While the public IP search runs, neither the connected flag nor the log line is
            ' updated.
            If searchPubblicIp = False Then
                connected = True
                WrWarn(msg & "Msg Spontaneo n. " & countsp.ToString)
            End If


        Catch ex As Exception
            ' On any exception the USB lock is released and the connection is marked down.
            myUsb.LockReceive = False
            connected = False
        End Try

    End Sub


    ''' <summary>
    ''' Sends lng bytes of buf over USB or web and echoes them to the monitor; returns True when the
    ''' frame was handed to a transport, and False when there is no remote link, the TCP send fails,
    ''' or a local send asks for a vector other than none or USB.
    ''' </summary>
    Private Function SendMsg(ByRef buf() As Byte, lng As Integer, vector As myGlobal.Vector, Optional ByVal ipendp As Net.IPEndPoint = Nothing, Optional ByVal sessID As Integer = 0) As Boolean
        Dim tmpRit As Boolean = False
        Dim forceVector As myGlobal.Vector = vector
        Dim timeOutMs As Integer = 7000

        ' During firmware upload the upload timer is armed instead of TimerTO; removing the
        ' handler before adding it keeps a single subscription.
        If caseStatusIO = evIO.ComUpLoadFirmware Then
            RemoveHandler TimerTOUpLoad.Elapsed, AddressOf TimerTOUpLoad_Elapsed
            AddHandler TimerTOUpLoad.Elapsed, AddressOf TimerTOUpLoad_Elapsed
            TimerTOUpLoad.Interval = timeOutMs
            TimerTOUpLoad.Enabled = True
        Else
            ' TimerTO is rearmed at 7000 ms on every send, so the reply timeout counts from the
            ' latest frame.
            RemoveHandler TimerTO.Elapsed, AddressOf TimerTO_Elapsed
            TimerTO.Interval = timeOutMs
            TimerTO.Enabled = True
            AddHandler TimerTO.Elapsed, AddressOf TimerTO_Elapsed
        End If


        If WebSelect Then
            If connRemote = True Then
                ' An explicit vector wins; none falls back to the configured web protocol.
                If forceVector = myGlobal.Vector.none Then forceVector = WebProtocol   'se non obbligato da sopra imponi il GlobalVectorWeb
                If forceVector = myGlobal.Vector.webTcp Then
                    TimerWait.Interval = 26000
                    timeOutMs = 26000

                    ' TCP sends go to the server-device session given by sessID.
                    tmpRit = MyServerDevice.SendBytes(buf, sessID)
                    ' A failed TCP send drops the remote flag, detaches the life timer and returns
                    ' before the monitor echo.
                    If tmpRit = False Then
                        WrWarn("CONNESSIONE VIA WEB MANCANTE!")
                        connRemote = False
                        RemoveHandler TimerLife.Elapsed, AddressOf TimerLife_Elapsed
                        Return tmpRit
                    Else
                        tmpRit = True
                    End If
                ElseIf forceVector = myGlobal.Vector.webUdp Then
                    TimerWait.Interval = 8000 'NON MODDIFICARE QUESTO AMBIENTE A 6000 SUPERA I TIMEOUT REMOTI
                    timeOutMs = 6000
                    ' UDP sends go to the given endpoint and are reported as successful without
                    ' any delivery check.
                    myListenUDP.SendToRemote(buf, lng, ipendp)
                    tmpRit = True
                End If
            Else
                ' With web selected but no remote link, nothing is sent and the monitor gets no
                ' echo.
                WrWarn("Non c'è nessun collegamento remoto con la periferica!")
                lbl_Warning.BackColor = memocolor 'BAD
                Return tmpRit
            End If
        Else
            ' Locally, vector none means USB.
            If forceVector = myGlobal.Vector.none Then
                forceVector = myGlobal.Vector.usb
                timeOutMs = 2000
                tmpRit = True
            End If
            If forceVector = myGlobal.Vector.usb Then
                timeOutMs = 2000
                myUsb.LockReceive = False
                myUsb.WriteToComPort(SerialPortLocal, buf, lng)
                tmpRit = True
            End If
        End If

        ' Every frame that reaches this point is echoed to the monitor as transmitted data with
        ' the vector actually used.
        If Not evMonitor.IsDisposed Then
            RaiseEvent WriteRequest(myGlobal.ActionCOM.Append, buf, forceVector, myGlobal.info.DatiTrasmessi, Nothing)
        End If

        Return tmpRit

    End Function


    ''' <summary>
    ''' duplica il messaggio per la visualizzazione aendo cura che sia un and duplicato
    ''' altrimenti duplica solo il mgOffs iniziale. NON USARE TODEVICE
    ''' </summary>
    Private Sub DisplayForDebug(ByRef buf() As Byte, vector As myGlobal.Vector, info As myGlobal.info)
        ' The monitor receives its own copy, so later changes to buf do not alter what is
        ' displayed; a null buf raises an exception here.
        Dim outbuf(buf.Length - 1) As Byte
        For b = 0 To buf.Length - 1
            outbuf(b) = buf(b)
        Next
        If Not evMonitor.IsDisposed Then
            RaiseEvent WriteRequest(myGlobal.ActionCOM.Append, outbuf, vector, info, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Sends text rather than bytes to the monitor, leaving the byte argument empty.
    ''' </summary>
    Private Sub DisplayForDebug(ByRef msg As String, vector As myGlobal.Vector, info As myGlobal.info)
        If Not evMonitor.IsDisposed Then
            RaiseEvent WriteRequest(myGlobal.ActionCOM.Append, Nothing, vector, info, msg)
        End If
    End Sub

End Class
