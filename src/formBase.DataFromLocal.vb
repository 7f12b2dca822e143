' Routes packets that arrive from the local link or a remote endpoint, and loads received
' parameter sets into ParUP. DataFromLocal records whether the sender was remote and its session,
' filters packets of six bytes or fewer according to caseStatusIO, and trims the buffer to its
' real length. caseStatusIO then decides whether the buffer goes to evSpontanee, evIOMessage or
' evIOUpLoad, or to the AT log controls through WriteLogAt and WriteLogOk, which re-invoke
' themselves on the UI thread. Every packet of six bytes or fewer clears myUsb.LockReceive so
' reception can continue. SetUserManage and SetNewParamZone copy fields into ParUP and, when
' CheckPreliminary passes, queue the same follow-up IO step through SetHandlerIO.
Partial Public Class formBase
    Inherits System.Windows.Forms.Form
    'Dichiara un evento pubblico.

    Private Sub SetUserManage(ByRef myPar As MyParam)
        ' Copies the voice settings and all 64 user message texts from myPar into ParUP, then
        ' fills the two split arrays from the copied ParUP texts rather than from myPar.
        With ParUP
            .UserVoicePhone(0) = myPar.UserVoicePhone(0)
            .UserVoicePhone(1) = myPar.UserVoicePhone(1)
            .NumRetryVoice = myPar.NumRetryVoice
            .NumRepeatMsg = myPar.NumRepeatMsg
            .TextMsgVoice = myPar.TextMsgVoice
            .UserVoiceFlag = myPar.UserVoiceFlag
            Dim i As Integer
            For i = 0 To 63
                .TextUserMessage(i) = myPar.TextUserMessage(i)
            Next
            ' i keeps counting across both loops, so entries 0-23 go to splitUserMessage1 and
            ' 24-47 go to splitUserMessage2. For example, TextUserMessage(30) lands in
            ' splitUserMessage2(6), and entries 48-63 go to neither array.
            i = 0
            For j As Integer = 0 To 23
                .splitUserMessage1(j) = .TextUserMessage(i)
                i += 1
            Next
            For j As Integer = 0 To 23
                .splitUserMessage2(j) = .TextUserMessage(i)
                i += 1
            Next
            .orderRxTxSplit = 0
            ' Only when CheckPreliminary returns True does the state machine move to state 15,
            ' with 19 queued next, startCase set to &HFFFF and SetHandlerIO(5000) called;
            ' otherwise ParUP is updated but no IO step is queued here.
            If CheckPreliminary() Then
                caseStatusIO = 15
                nxtStatusIO = 19 'LBLMIX
                ParUP.startCase = &HFFFF
                Call SetHandlerIO(5000)
            End If


        End With
    End Sub

    ''' <summary>
    ''' Copies the per-zone tables of 64 entries and the 96-entry mapInputForId3 into ParUP,
    ''' refreshes user, SMS and no-alarm settings, then queues the same IO step as SetUserManage.
    ''' </summary>
    Private Sub SetNewParamZone(ByRef myPar As MyParam)
        Dim i As Integer
        With ParUP
            For i = 0 To 63
                .timFiltraOn(i) = myPar.timFiltraOn(i)
            Next
            For i = 0 To 63
                .timFiltraOff(i) = myPar.timFiltraOff(i)
            Next
            For i = 0 To 63
                .InputMode(i) = myPar.InputMode(i)
            Next
            For i = 0 To 63
                .InputFunction(i) = myPar.InputFunction(i)
            Next
            For i = 0 To 63
                .InputAnded(i) = myPar.InputAnded(i)
            Next
            For i = 0 To 63
                .InputFlags(i) = myPar.InputFlags(i)
            Next
            For i = 0 To 63
                .ZoneName(i) = myPar.ZoneName(i)
            Next

            For i = 0 To 63
                .maskAreaA(i) = myPar.maskAreaA(i)
                .maskAreaB(i) = myPar.maskAreaB(i)
                .maskAreaC(i) = myPar.maskAreaC(i)
            Next

            For i = 0 To 63
                .ContactId(i) = myPar.ContactId(i)
            Next

            For i = 0 To 95
                .mapInputForId3(i) = myPar.mapInputForId3(i)
            Next

            .FlagsNotify = myPar.FlagsNotify

            ' These calls come only after every table has been copied; SetSmsFlag receives ParUP
            ' itself together with cbSmsUserIndex.
            Call SetFlagUsers(saveIndexUser)
            Call SetSmsFlag(ParUP, cbSmsUserIndex)
            Call SetDefaultNoAlarmx()


            If CheckPreliminary() Then
                caseStatusIO = 15
                nxtStatusIO = 19 'LBLMIX
                ParUP.startCase = &HFFFF
                Call SetHandlerIO(5000)
            End If

        End With
    End Sub

    ''' <summary>
    ''' Lng is the count of valid bytes in buf. IPEndPoint is Nothing for local traffic and set for
    ''' remote traffic, and sessID identifies the link.
    ''' </summary>
    Private Sub DataFromLocal(ByVal buf() As Byte, Lng As Integer, ByVal source As RALRINIA.myGlobal.Vector, IPEndPoint As System.Net.IPEndPoint, sessID As Integer)
        Dim IsTcpIP As Integer = 0

        If Not IsNothing(IPEndPoint) Then
            connRemote = True
            connLocal = False
        Else
            connRemote = False
            connLocal = True
        End If

        memoLastIPEnd = IPEndPoint   'Memorizza l'indirizzo e la porta dell'ultimo invio.
        memoLastID = sessID          'Memorizza l'ultimo collegamento a cui il messaggio è riferito

        ' In states 107, 110, 111 and 113 a packet of any length is only trimmed; in all other
        ' states packets of six bytes or fewer are filtered below.
        If caseStatusIO <> 107 And caseStatusIO <> 110 And caseStatusIO <> 111 And caseStatusIO <> 113 Then
            If Lng > 6 Then
                ' A packet longer than six bytes that starts with &HE9 &H9E is tagged IsTcpIP = 3,
                ' and that value is passed with every event raised later; otherwise IsTcpIP stays
                ' 0.
                If buf(0) = &HE9 And buf(1) = &H9E Then
                    IsTcpIP = 3
                ElseIf buf(0) <> &H16 Then 'Potrebbe essere normale.
                    'FORZATURA PER EVITARE STALLI! In realtà non capisco perchè questo è necessario....
                    'Non dovrebbe capitare mai!
                    myUsb.LockReceive = False 'Libera il flusso.
                End If
                ' ReDim Preserve keeps the first Lng bytes; for example, Lng = 10 leaves indices
                ' 0-9, so handlers never see trailing bytes of the receive buffer.
                ReDim Preserve buf(Lng - 1) 'Copia il buffer originario in uno adeguato.
            Else
                'FORZATURA PER EVITARE STALLI! In realtà non capisco perchè questo è necessario....
                'Non dovrebbe capitare mai!
                myUsb.LockReceive = False 'Libera il flusso.
                ' A 6-byte packet outside firmware upload is raised as spontaneous, unless the
                ' state is one of the standard-reply states tested below, in which case it is
                ' dropped.
                If Lng = 6 And caseStatusIO <> evIO.ComUpLoadFirmware Then
                    ' The bitwise Or of the six bytes is non-zero when any byte is. For example,
                    ' 0,0,0,0,0,1 gives 1 and passes, while six zeros give 0 and are dropped.
                    If buf(0) Or buf(1) Or buf(2) Or buf(3) Or buf(4) Or buf(5) Then
                        'Deve necessariamente contenere qualcosa diverso da un carattere nullo.
                        If (caseStatusIO <> 6) And (caseStatusIO <> 8) And (caseStatusIO <> 10) And (caseStatusIO <> 12) And (caseStatusIO <> 14) And (caseStatusIO <> 67) And (caseStatusIO <> 69) Then
                            'Solo se non è una risposta standard.
                            ReDim Preserve buf(Lng - 1) 'Copia il buffer originario in uno adeguato.
                            ' IsTcpIP is still 0 here, because the &HE9 &H9E check applies only to
                            ' longer packets.
                            RaiseEvent evSpontanee(buf, IsTcpIP, source, IPEndPoint, sessID)
                            Exit Sub
                        Else
                            'Risposta standard a RTS/CTS.
                            'Riliscia sul buffer.
                            buf = Nothing
                            Exit Sub
                        End If

                    Else
                        'Brutta risposta, probabilmente troppo poco matura.
                        'Libera sul buffer e lo scarta.
                        buf = Nothing
                        Exit Sub
                    End If
                Else
                    ' This branch is reached for fewer than six bytes, or for six bytes during
                    ' firmware upload. Outside the upload state and state 112 the packet is
                    ' dropped; in those two states it goes on to the dispatch unless the abort
                    ' below applies.
                    If caseStatusIO = evIO.ComUpLoadFirmware Or caseStatusIO = 112 Then
                        ' A short reply while the upload waits for a local or remote block
                        ' acknowledgement, with TimerTOUpLoad stopped, ends the upload. The state
                        ' returns to idle and lblWarnUpLoad is set through modInvoke rather than
                        ' directly.
                        If caseStatusIO = evIO.ComUpLoadFirmware AndAlso (caseStatusUpLoad = myGlobal.stUp.upAckBlk Or caseStatusUpLoad = myGlobal.stUp.upRemAckBlk) AndAlso Not TimerTOUpLoad.Enabled Then
                            buf = Nothing
                            caseStatusIO = clsEnum.stateIDLE
                            modInvoke.SetThreadSafeProperty(lblWarnUpLoad, Function() lblWarnUpLoad.Text, "PROCEDURA DI UPLOAD FIRMWARE INTERROTTA." & vbCrLf & "...RIPROVARE...")
                            Exit Sub
                        End If
                    Else
                        buf = Nothing
                        Exit Sub
                    End If
                End If
            End If
        Else
            ReDim Preserve buf(Lng - 1) 'Copia il buffer originario in uno adeguato.
        End If

        Try
            ' Values written as plain numbers are routed the same way as the named evIO states
            ' beside them.
            Select Case caseStatusIO
                ' If any transparent GSM or IoT flag is on, the data only goes to the debug view;
                ' otherwise it is reported as spontaneous.
                Case evIO.ComWaitNothing, 1000
                    'Ignora eventuali caratteri emessi a RTS/CTS.
                    If makeGsmTRANSPARENT Or makeIoTTransparent Or GSMTRANSPARENTON Or IoTTRANSPARENTON Then
                        Call DisplayForDebug(buf, myGlobal.Vector.usb, myGlobal.info.DatiRicevuti)
                        buf = Nothing
                        myUsb.LockReceive = False
                    Else
                        RaiseEvent evSpontanee(buf, IsTcpIP, source, IPEndPoint, sessID)
                    End If

                Case evIO.ComStartRemoteConnect
                    RaiseEvent evIOMessage(buf, IsTcpIP, source, IPEndPoint, sessID)

                Case 4, 6, 8, 10, 12, 14, 17, 19, 22, 24, 27, 28, 33, 34, 35, 36, 39, 41, 60, 61, 65, 67, 69, 103, 105
                    RaiseEvent evIOMessage(buf, IsTcpIP, source, IPEndPoint, sessID)

                Case evIO.ComUpLoadFirmware
                    ' Unlike the other events, the upload handler receives no source argument.
                    RaiseEvent evIOUpLoad(buf, IsTcpIP, IPEndPoint, sessID)

                Case evIO.ComAbortUpLoadFirmware
                    WaitATCOMMAND = False
                    Call EnabDisabScan(True)
                    Call WriteLogAt(buf)
                    buf = Nothing  'Evita stampa successiva.
                    myUsb.LockReceive = False
                    ' buf is already Nothing, so subscribers get Nothing here rather than the
                    ' data; the same holds for ComPutSystemParamDefault below.
                    RaiseEvent evIOMessage(buf, IsTcpIP, source, IPEndPoint, sessID)

                Case evIO.ComPutSystemParamDefault
                    myUsb.LockReceive = False
                    Call WriteLogOk(buf)
                    buf = Nothing  'Evita stampa successiva.
                    RaiseEvent evIOMessage(buf, IsTcpIP, source, IPEndPoint, sessID)

                ' ComGetDateTime replies are appended to the AT log, while states 110 and 111
                ' replace the lblAT text. In all three the data still goes to evIOMessage.
                Case evIO.ComGetDateTime, 110, 111
                    'Messaggio di ritorno.
                    If caseStatusIO = evIO.ComGetDateTime Then
                        WriteLogAt(buf)
                    Else
                        WriteLogOk(buf)
                    End If

                    RaiseEvent evIOMessage(buf, IsTcpIP, source, IPEndPoint, sessID)

                Case Else
                    ' For unhandled states the data goes to the debug view in transparent mode, or
                    ' else a warning is shown and the packet dropped. Either way reception is
                    ' unlocked.
                    If makeGsmTRANSPARENT Or makeIoTTransparent Or GSMTRANSPARENTON Or IoTTRANSPARENTON Then
                        Call DisplayForDebug(buf, myGlobal.Vector.usb, myGlobal.info.DatiRicevuti)
                        buf = Nothing
                        myUsb.LockReceive = False
                    Else
                        Call WrWarn("MESSAGGIO NON GESTITO!")
                        myUsb.LockReceive = False
                        buf = Nothing
                    End If

            End Select
        Catch ex As Exception
            ' Any exception releases the receive lock and drops the packet, so one failing message
            ' does not hold up later ones. The warning includes the current state.
            myUsb.LockReceive = False
            buf = Nothing
            'libera questa schifezza.
            Call WrWarn("Problemi in <DataFromLocal>. Stato: <" & caseStatusIO.ToString & ">" & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Appends the received bytes to txtRispAT as text and scrolls to the end. From another thread
    ''' it re-invokes itself through memoAt, and the Else branch then runs on the control's thread.
    ''' </summary>
    Private Sub WriteLogAt(ByRef atbuf() As Byte)
        'Inserisce un messaggio da LOG.
        If txtRispAT.InvokeRequired Then
            Dim d As New memoAt(AddressOf WriteLogAt)
            txtRispAT.Invoke(d, New Object() {atbuf})
        Else
            Dim lng As Integer = atbuf.Length
            Dim buf(lng) As Char
            ' bbuf is a copy, so the zero bytes turned into 46 (".") leave the caller's buffer as it came.
            Dim bbuf() As Byte = CType(atbuf.Clone(), Byte())   'Copya tutto.
            en.GetChars(atbuf, 0, lng, buf, 0) 'Decodifica
            For i = 0 To (atbuf.Length - 1)
                If (bbuf(i) = 0) Then
                    bbuf(i) = 46
                End If
            Next
            ' en decodes the patched copy; for example, bytes 65,0 are decoded as 65,46, so a null
            ' never cuts the text short.
            Me.txtRispAT.Text &= (New String(en.GetChars(bbuf)))
            txtRispAT.SelectionStart = txtRispAT.TextLength
            txtRispAT.ScrollToCaret()
        End If
    End Sub

    ''' <summary>
    ''' Works like WriteLogAt but replaces lblAT's text instead of appending to it, so only the
    ''' latest reply stays visible.
    ''' </summary>
    Private Sub WriteLogOk(ByRef okbuf() As Byte)


        If lblAT.InvokeRequired Then
            Dim d As New memoOK(AddressOf WriteLogOk)
            lblAT.Invoke(d, New Object() {okbuf})
        Else
            Dim lng As Integer = okbuf.Length
            Dim buf(lng) As Char
            Dim bbuf() As Byte = CType(okbuf.Clone(), Byte())   'Copya tutto.
            Dim s As String
            en.GetChars(okbuf, 0, lng, buf, 0) 'Decodifica
            For i = 0 To (okbuf.Length - 1)
                If (bbuf(i) = 0) Then
                    bbuf(i) = 46
                End If
            Next
            s = (New String(en.GetChars(bbuf)))

            Me.lblAT.Text = s
        End If
    End Sub

End Class
