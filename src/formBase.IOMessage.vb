' Runs the device communication session as a state machine keyed by caseStatusIO. IOMessage is
' entered either with a received frame in buf or with Nothing; the state decides whether to build
' and send a request or to check the reply to the last one. Request states build frames with
' clsMsg.CreaMsg from the session values connCODE, connIDENT, connKOWN and connKREM, which are set
' by the opening sync exchange. They then send through SendMsg and switch to a matching wait
' state. Reply states verify the frame, store the results in ParDOWN, myEv or form controls, and
' then either end the exchange with RestoreIoStatus and EnableUpload or set the next state.
' Chained steps are continued by raising evIOMessage with a null buffer, while nxtStatusIO and
' subCaseIo record where a chain should go next.
Imports System.Timers
Imports System.Threading
Imports System.Runtime.InteropServices
Imports RALRINIA.clsEnum
Imports RALRINIA.modInvoke

Partial Public Class formBase
    Inherits Form

    ''' <summary>
    ''' buf holds a received frame, or Nothing on a send step, and is ByRef so each branch can clear
    ''' it once consumed. mgOffs is the header shift applied to every fixed field offset: 0
    ''' normally, or 3 when state 2 sees a frame starting with &amp;HE9 followed by nLabelZone.
    ''' IPEndpoint and sessID are only passed on to SendMsg and to evIOMessage. The local i is
    ''' shared as a loop counter by several states.
    ''' </summary>
    Private Sub IOMessage(Optional ByRef buf As Byte() = Nothing, Optional mgOffs As Integer = 0, Optional vector As myGlobal.Vector = myGlobal.Vector.none, Optional IPEndpoint As Net.IPEndPoint = Nothing, Optional sessID As Integer = 0)
        Dim i As Integer = 0
        Try
            ' States 112 and 113 and the idle-like states 37, 1000 and stateIDLE do no I/O; they
            ' only reset the pending exchange. 112 and 113 give the scan controls back, and the
            ' others re-enable upload.
            Select Case caseStatusIO
                Case 112, 113
                    buf = Nothing
                    RestoreIoStatus()
                    EnabDisabScan(True)
                Case stateIDLE, 37, 1000
                    buf = Nothing
                    RestoreIoStatus()
                    EnableUpload()
                ' State 1 opens the session. It sends the first sync frame carrying a fresh local
                ' key, then waits in state ComStartRemoteConnect for the device's acknowledgement.
                Case 1
                    ' memoS is allocated with nLabelMix + mgOffs + 1 bytes as a working buffer;
                    ' CreaMsg advances j as it writes, and the array is trimmed to j bytes before
                    ' sending.
                    Dim memoS(nLabelMix + mgOffs) As Byte
                    Dim iKey As Byte() = {&H0, &H0, &H0, &H0}
                    Dim rndKey(3) As Byte
                    Using rng As New System.Security.Cryptography.RNGCryptoServiceProvider
                        rng.GetBytes(rndKey)
                    End Using
                    ' The local key is a random 32-bit value taken modulo 536870912 (2^29), plus
                    ' one, so it always falls in 1..536870912 and is never zero. For example, a
                    ' random value of 536870917 gives 5 + 1 = 6, stored little-endian as
                    ' {6,0,0,0}. connKOWN keeps it for every later CreaMsg, decrypt and header
                    ' check in this session.
                    iKey = BitConverter.GetBytes(CInt(BitConverter.ToUInt32(rndKey, 0) Mod 536870912UI) + 1)
                    connKOWN = iKey
                    Dim noCode(3) As Byte
                    Dim mComm = New clsMsg
                    Dim j As Integer = 0
                    ' In web mode the device code is read from txtCodice as a decimal unsigned
                    ' value, and the identifier from txtident is parsed as hexadecimal (for
                    ' example "1A2B" gives 6699). Outside web mode a zero code and an all-zero
                    ' identifier are sent.
                    If WebSelect Then
                        Dim wsCODE As UInteger = CUInt(InvokeGet(Of TextBox)(txtCodice, Function(tb) tb.Text))
                        Dim wsIDENT = BitConverter.GetBytes(Convert.ToUInt32(CStr(InvokeGet(Of TextBox)(txtident, Function(tb) tb.Text)), 16))
                        mComm.CreaMsg(memoS, j, ChrW(nLabelZone), enHostType.headGenericHost, wsCODE, wsIDENT, iKey, Nothing, mgOffs, , , Nothing, Nothing)
                    Else
                        mComm.CreaMsg(memoS, j, ChrW(nLabelZone), enHostType.headGenericHost, CType(0, UInteger), noCode, iKey, Nothing, mgOffs)
                    End If
                    WrWarn("Inoltro Primo Sync")
                    ' The state switches to the acknowledgement wait before sending, and TimeOut
                    ' is cleared with TimerWait armed for 2000 ms. State 2 below treats a missing
                    ' or unusable reply as an error only once TimeOut has become True.
                    caseStatusIO = evIO.ComStartRemoteConnect
                    TimeOut = False
                    TimerWait.Interval = 2000
                    TimerWait.Enabled = True
                    ' Cutting memoS to exactly j bytes keeps the unused tail of the working buffer
                    ' out of the transmission.
                    ReDim Preserve memoS(j - 1)
                    SendMsg(memoS, j, myGlobal.Vector.none, IPEndpoint, sessID)
                Case 2
                    ' Frames of 10 bytes or fewer are ignored, and the state keeps waiting unless
                    ' TimeOut is already set.
                    If Not IsNothing(buf) AndAlso buf.Length > 10 Then
                        mgOffs = 0
                        ' This header detection sets the mgOffs used by every later offset in this
                        ' branch. A frame starting with &HE9 followed by nLabelZone shifts all
                        ' fields by 3.
                        If buf(0) = &HE9 And buf(1) = nLabelZone Then
                            mgOffs = 3
                        End If
                        ' memoBuf is a one-byte-longer copy of buf. The fields below are read from
                        ' it, and it is what DisplayForDebug shows.
                        ReDim memoBuf(buf.Length)
                        For i = 0 To buf.Length - 1
                            memoBuf(i) = buf(i)
                        Next
                        ' A frame is accepted only when byte 6 + mgOffs equals nLabelZone. Session
                        ' values are then read from fixed positions: device code at 2..5, remote
                        ' key at 7..10 (into connKREM), identifier at 11..14, each shifted by
                        ' mgOffs. For example, with mgOffs = 3 the code comes from bytes 5..8 and
                        ' the identifier from 14..17.
                        If buf(6 + mgOffs) = nLabelZone Then
                            Dim tmpBuf(3) As Byte
                            Array.Copy(memoBuf, 2 + mgOffs, tmpBuf, 0, 4)
                            connCODE = tmpBuf
                            Dim iCode = BitConverter.ToUInt32(tmpBuf, 0)
                            ' The code is shown in decimal and the identifier in hexadecimal.
                            ' BeginInvoke with sdWrite marshals both writes to the UI thread,
                            ' because this handler can run off that thread.
                            txtCodice.BeginInvoke(New dWrite(AddressOf sdWrite), txtCodice, iCode.ToString)
                            Dim tmpIdent(3) As Byte
                            Array.Copy(memoBuf, 11 + mgOffs, tmpIdent, 0, 4)
                            connIDENT = tmpIdent
                            lblIdent.BeginInvoke(New dWrite(AddressOf sdWrite), lblIdent, Hex(BitConverter.ToUInt32(tmpIdent, 0)))
                            ' connKREM must already be a 4-byte array, because Array.Copy writes
                            ' into it rather than replacing it.
                            Array.Copy(buf, 7 + mgOffs, connKREM, 0, 4)
                            WrWarn("RX Ack a Sync")
                            DisplayForDebug(memoBuf, vector, myGlobal.info.DatiRicevuti)
                            buf = Nothing
                            RestoreIoStatus()
                            ' nxtStatusIO, set before the sync started, picks the follow-up. 21
                            ' sends the mute command and sets nxtStatusIO to 3 so that reply state
                            ' 22 continues into the parameter read. 60 enters the command
                            ' sub-machine, and 40 sets the clock. 15 starts the parameter write,
                            ' with nLabelMix recorded as the next value. Any other value leaves
                            ' the session idle and re-enables upload.
                            If nxtStatusIO = 21 Then
                                caseStatusIO = 21
                                nxtStatusIO = 3
                                RaiseEvent evIOMessage(Nothing, mgOffs, myGlobal.Vector.none, IPEndpoint, sessID)
                            ElseIf nxtStatusIO = 60 Then
                                caseStatusIO = 60
                                RaiseEvent evIOMessage(Nothing, mgOffs, myGlobal.Vector.none, IPEndpoint, sessID)
                            ElseIf nxtStatusIO = 40 Then
                                caseStatusIO = 40
                                RaiseEvent evIOMessage(Nothing, mgOffs, myGlobal.Vector.none, IPEndpoint, sessID)
                            ElseIf nxtStatusIO = 15 Then
                                caseStatusIO = 15
                                nxtStatusIO = nLabelMix
                                RaiseEvent evIOMessage(Nothing, mgOffs, myGlobal.Vector.none, IPEndpoint, sessID)
                            Else
                                nxtStatusIO = stateIDLE
                                EnableUpload()
                            End If
                            ' connected becomes True only after an accepted acknowledgement.
                            ' lockCheckBox is raised while chkLife is read. If keep-alive is on,
                            ' TimerLife runs every 20 s; removing the handler before adding it
                            ' keeps a single subscription across repeated syncs.
                            connected = True
                            lockCheckBox = True
                            If GetThreadSafeProperty(Of Boolean)(chkLife, Function() chkLife.Checked) Then
                                TimerLife.Interval = 20000
                                TimerLife.Enabled = True
                                RemoveHandler TimerLife.Elapsed, AddressOf TimerLife_Elapsed
                                AddHandler TimerLife.Elapsed, AddressOf TimerLife_Elapsed
                            End If
                            lockCheckBox = False
                        ElseIf TimeOut Then
                            DisplayForDebug(memoBuf, vector, myGlobal.info.DatiRicevuti)
                            WrWarn("Errore sync")
                            connected = False
                            buf = Nothing
                            RestoreIoStatus()
                            EnableUpload()
                        End If
                    ElseIf TimeOut Then
                        WrWarn("Errore sync")
                        connected = False
                        buf = Nothing
                        RestoreIoStatus()
                        EnableUpload()
                    End If
                ' Single-command request states. Each branch sets the message type (W by default,
                ' X or R), a four-byte ASCII tag in cParDW, the data in cByte, a start index and a
                ' size, and the wait state whose reply handler follows. Some branches test against
                ' nlblOut and nLabelZone as they stand, and the Case list decides which states can
                ' reach them.
                Case 21, 23, 29, 30, 31, 32, 38, 40, 61, 62, 64, 70
                    Dim laMEMO(1024) As Byte
                    Dim huMEMO As Integer = 0
                    ' connCODE, taken from the sync acknowledgement, is read back as the
                    ' little-endian device code placed in every frame header.
                    Dim hCODE As UInteger = BitConverter.ToUInt32(connCODE, 0)
                    Dim mComm = New clsMsg
                    Dim cPaC As Char = "W"
                    Dim cParDW(3) As Byte
                    Dim [cByte](3) As Byte
                    Dim startSB As Integer = 0
                    Dim cSizeDW As Integer = 1
                    ' MUTE carries a duration: the minutes in txtTimeMute times 60, forced to 300
                    ' seconds while the upload is in upWaitMute. For example, "10" gives 600, sent
                    ' little-endian as {88,2,0,0}. The reply lands in state 22.
                    If caseStatusIO = 21 Then
                        cParDW = System.Text.Encoding.ASCII.GetBytes("MUTE")
                        Dim tmpl As UInteger = CUInt(GetThreadSafeProperty(Of String)(txtTimeMute, Function() txtTimeMute.Text))
                        tmpl = tmpl * 60UI
                        If caseStatusUpLoad = myGlobal.stUp.upWaitMute Then
                            tmpl = 5 * 60
                        End If
                        [cByte] = New Byte(3) {}
                        [cByte] = BitConverter.GetBytes(tmpl)
                        caseStatusIO = 22
                    ElseIf caseStatusIO = 31 Then
                        cParDW = System.Text.Encoding.ASCII.GetBytes("WSin")
                        [cByte] = New Byte(1) {}
                        [cByte](0) = globDeviceLearnCancel
                        [cByte](1) = globNumber
                        caseStatusIO = 33
                    ElseIf caseStatusIO = nlblOut Then
                        cParDW = System.Text.Encoding.ASCII.GetBytes("WSex")
                        Dim tmpl As Byte() = New Byte(3) {}
                        tmpl = BitConverter.GetBytes(ParDOWN.IDWireless(globNumber))
                        For i = 0 To 3
                            [cByte](i) = tmpl(i)
                        Next
                        caseStatusIO = 34
                    ElseIf caseStatusIO = 62 Then
                        cParDW = System.Text.Encoding.ASCII.GetBytes("WSrs")
                        [cByte] = Nothing
                        caseStatusIO = 17
                    ElseIf caseStatusIO = nLabelZone Then
                        cParDW = System.Text.Encoding.ASCII.GetBytes("WSID")
                        cSizeDW = 88
                        [cByte] = New Byte(351) {}
                        For i = 0 To 351
                            [cByte](i) = 0
                        Next
                        caseStatusIO = 65
                    ElseIf caseStatusIO = 70 Then
                        cParDW = System.Text.Encoding.ASCII.GetBytes("WSLk")
                        cSizeDW = 88
                        [cByte] = New Byte(439) {}
                        For i = 0 To 439
                            [cByte](i) = 0
                        Next
                        caseStatusIO = 17
                    ElseIf caseStatusIO = 30 Or caseStatusIO = 61 Then
                        cParDW = System.Text.Encoding.ASCII.GetBytes("X485")
                        [cByte] = Nothing
                        caseStatusIO = 35
                    ElseIf caseStatusIO = 23 Then
                        cPaC = "X"
                        cParDW = System.Text.Encoding.ASCII.GetBytes("BOOT")
                        [cByte] = Nothing
                        caseStatusIO = 24
                    ElseIf caseStatusIO = 29 Then
                        cPaC = "R"
                        cSizeDW = 16
                        cParDW = System.Text.Encoding.ASCII.GetBytes("M485")
                        caseStatusIO = 36
                    ElseIf caseStatusIO = 38 Then
                        cPaC = "R"
                        cParDW = System.Text.Encoding.ASCII.GetBytes("EVst")
                        startSB = myEv.gBlockEvent * 6
                        cSizeDW = 6
                        caseStatusIO = 39
                    ElseIf caseStatusIO = 40 Then
                        cParDW = System.Text.Encoding.ASCII.GetBytes("TIME")
                        [cByte] = New Byte(6) {}
                        Dim pDate As Date = Now
                        [cByte](0) = CType(Val(Hour(pDate)), Byte)
                        [cByte](1) = CType(Val(Minute(pDate)), Byte)
                        [cByte](2) = CType(Val(Second(pDate)), Byte)
                        i = Weekday(pDate, FirstDayOfWeek.Sunday)
                        [cByte](3) = CByte(i)
                        [cByte](4) = CType(pDate.Day, Byte)
                        [cByte](5) = CType(Val(Month(pDate)), Byte)
                        Dim iYear As String = Year(pDate)
                        If Len(iYear) = 4 Then
                            iYear = Mid(iYear, 3, 2)
                        End If
                        [cByte](6) = CType(Val(iYear), Byte)
                        caseStatusIO = 41
                        ' The label shows the date rebuilt from the sent bytes, with the year
                        ' taken as 2000 plus the two-digit value. It therefore reflects exactly
                        ' what was transmitted.
                        Dim dEvTim As New Date(2000 + [cByte](6), [cByte](5), [cByte](4), [cByte](0), [cByte](1), [cByte](2))
                        SetThreadSafeProperty(Of String)(lblDataTime, Function() lblDataTime.Text, dEvTim.ToString)
                    End If
                    ' Only W and X frames carry cByte as data. R frames pass Nothing, so a read
                    ' never sends a payload even when cByte was filled.
                    Dim bExeCmd As Boolean = False
                    If cPaC = "W" Or cPaC = "X" Then
                        bExeCmd = mComm.CreaMsg(laMEMO, huMEMO, cPaC, enHostType.headGenericHost, hCODE, connIDENT, connKOWN, connKREM, mgOffs, 0, 0, cParDW, [cByte], Nothing, Nothing, startSB, cSizeDW)
                    Else
                        bExeCmd = mComm.CreaMsg(laMEMO, huMEMO, cPaC, enHostType.headGenericHost, hCODE, connIDENT, connKOWN, connKREM, mgOffs, 0, 0, cParDW, Nothing, Nothing, Nothing, startSB, cSizeDW)
                    End If
                    If bExeCmd Then
                        WrWarn("Comando Inviato!")
                        If caseStatusIO = 39 Then
                            WrWarn("Comando Inviato!" & vbCrLf & "Lettura eventi in corso" & vbCrLf & "...attendere...")
                        End If
                        ' The frame array is cut to huMEMO + 4 bytes, and that count is passed to
                        ' SendMsg. For example, huMEMO = 40 sends 44 bytes. If CreaMsg fails to
                        ' build the frame, the session ends instead.
                        ReDim Preserve laMEMO(huMEMO + 3)
                        bExeCmd = SendMsg(laMEMO, huMEMO + 4, myGlobal.Vector.none, IPEndpoint, sessID)
                    Else
                        WrWarn("Comando non eseguito!")
                        buf = Nothing
                        RestoreIoStatus()
                        EnableUpload()
                    End If
                ' Reply to an EVst block read. It appends the returned event records to
                ' myEv.memoEv and loops back to state 38 until the last block has been read.
                Case 39
                    If Not IsNothing(buf) Then
                        Dim mComm = New clsMsg
                        ' The header and CRC are checked with the session keys first. Only then is
                        ' the reply checked to be an R answer to EVst.
                        Dim ret As Boolean = mComm.CheckHeaderAndCrc(buf, connKOWN, connKREM, connIDENT, mgOffs)
                        If ret Then
                            ret = mComm.CheckValidResponce(buf, "R"c, "EVst", mgOffs)
                            DisplayForDebug(buf, vector, myGlobal.info.DatiRicevuti)
                            ' The byte count of event data is little-endian at offsets 13 and 14
                            ' (plus mgOffs). Records are 8 bytes each, so 50 bytes give 50 \ 8 = 6
                            ' records, and the 2 leftover bytes are ignored.
                            Dim eventAvail As Integer = buf(13 + mgOffs) + buf(14 + mgOffs) * &H100
                            If ret Then
                                If eventAvail > 0 Then
                                    Dim eventRecived As Integer = eventAvail \ 8
                                    Dim eventlen As Integer = eventRecived * 8
                                    Dim iSBRD As Integer = 15 + mgOffs
                                    Dim iCont As Integer = myEv.gStartEvent
                                    Dim tmp4(3) As Byte
                                    i = 6
                                    ' At the first block (gStartEvent = 0), memoEv is replaced by
                                    ' an array of exactly this block's size. Later blocks grow it
                                    ' with ReDim Preserve, keeping earlier events in place from
                                    ' index gStartEvent.
                                    If myEv.gStartEvent = 0 Then
                                        ReDim myEv.memoEv(eventRecived - 1)
                                    Else
                                        Dim pMax As Integer = myEv.memoEv.Length - 1
                                        ReDim Preserve myEv.memoEv(pMax + eventRecived)
                                    End If
                                    With myEv
                                        ' Each record starts at 15 + mgOffs + 8n. It holds a
                                        ' 4-byte little-endian timestamp value, a 2-byte
                                        ' little-endian code, then one argument byte and one
                                        ' source byte.
                                        For i = 0 To eventRecived - 1
                                            Array.Copy(buf, iSBRD, tmp4, 0, 4)
                                            .memoEv(iCont).dat = BitConverter.ToUInt32(tmp4, 0)
                                            .memoEv(iCont).code = buf(iSBRD + 4) + buf(iSBRD + 5) * &H100
                                            .memoEv(iCont).arg = buf(iSBRD + 6)
                                            .memoEv(iCont).source = buf(iSBRD + 7)
                                            iSBRD += 8
                                            iCont += 1
                                        Next
                                        ' gStartEvent moves past the stored records and
                                        ' gBlockEvent moves to the next block. Reading ends once
                                        ' gBlockEvent passes gTappoEvent; otherwise state 38 is
                                        ' set and the next block request is raised.
                                        myEv.gStartEvent = iCont
                                        myEv.gBlockEvent += 1
                                        If myEv.gBlockEvent > myEv.gTappoEvent Then
                                            WrWarn("LETTURA EVENTI COMPLETATA")
                                            buf = Nothing
                                            RestoreIoStatus()
                                            AddItemEvent(False, False, 255)
                                            OnOffProgressBar(False, 2)
                                        Else
                                            OnOffProgressBar(True, 2)
                                            WrWarn("Read Blocco di " & eventRecived.ToString & " eventi OK")
                                            RestoreIoStatus()
                                            caseStatusIO = 38
                                            buf = Nothing
                                            RaiseEvent evIOMessage(Nothing, mgOffs, myGlobal.Vector.none, IPEndpoint, sessID)
                                        End If
                                    End With
                                Else
                                    ' A block reporting zero event bytes also ends the reading,
                                    ' with the same list refresh as a completed read.
                                    WrWarn("LETTURA EVENTI COMPLETATA")
                                    buf = Nothing
                                    RestoreIoStatus()
                                    AddItemEvent(False, False, 255)
                                    OnOffProgressBar(False, 2)
                                End If
                            End If
                        Else
                            ' A header or CRC failure aborts the event reading entirely, and the
                            ' events already gathered stay in memoEv.
                            WrWarn("Problemi in ricezione eventi. Lettura interrotta!")
                            buf = Nothing
                            RestoreIoStatus()
                            EnableUpload()
                            OnOffProgressBar(False, 2)
                        End If
                    ElseIf TimeOut Then
                        WrWarn("Time Out!")
                        buf = Nothing
                        RestoreIoStatus()
                        EnableUpload()
                        OnOffProgressBar(False, 2)
                    End If
                ' Acknowledgement states for the commands above. A reply passing CheckHeaderAndCrc
                ' runs the action tied to the state that sent the command; a failed check drops to
                ' idle.
                Case 17, 22, 24, 33, 34, 35, 36, 41, 65
                    If Not IsNothing(buf) Then
                        Dim mComm = New clsMsg
                        Dim ret As Boolean = mComm.CheckHeaderAndCrc(buf, connKOWN, connKREM, connIDENT, mgOffs)
                        DisplayForDebug(buf, vector, myGlobal.info.DatiRicevuti)
                        If ret Then
                            WrWarn("Comando Eseguito!")
                            ' State 24 follows BOOT, and the COM port is closed right after the
                            ' device acknowledges.
                            If caseStatusIO = 24 Then
                                ChiudiCOM(True)
                            End If
                            If caseStatusIO = 33 Then
                                ' After WSin: a value of 1 starts the learn wait on the open
                                ' formZone (evZone), and only when such a form is open. A value of
                                ' 2 starts this form's own learn wait.
                                If Application.OpenForms.OfType(Of formZone)().Any Then
                                    If globDeviceLearnCancel = 1 Then
                                        evZone.StartWaitLearn()
                                    End If
                                End If
                                If globDeviceLearnCancel = 2 Then
                                    StartWaitLearn()
                                End If
                            ElseIf caseStatusIO = 35 Then
                                If nxtStatusIO = 61 Then
                                    caseStatusIO = 61
                                    nxtStatusIO = stateIDLE
                                Else
                                    caseStatusIO = 29
                                    nxtStatusIO = stateIDLE
                                End If
                                RaiseEvent evIOMessage(Nothing, mgOffs, myGlobal.Vector.none, IPEndpoint, sessID)
                                ' This check runs after the chained step has been raised. If that
                                ' step left the session idle, upload is re-enabled here.
                                If caseStatusIO = stateIDLE Then
                                    EnableUpload()
                                End If
                            ElseIf caseStatusIO = 36 Then
                                ' The dynamic status payload is the frame minus 7 + mgOffs leading
                                ' bytes and 4 trailing bytes, copied from index 7 + mgOffs. For
                                ' example, a 40-byte frame with mgOffs 0 gives 29 bytes taken from
                                ' indexes 7..35. memoDynamic is sized to the whole frame, while
                                ' numByteDynamic holds the real count.
                                Dim len As Integer = buf.Length - (7 + mgOffs + 4)
                                ParDOWN.numByteDynamic = 0
                                ReDim ParDOWN.memoDynamic(buf.Length - 1)
                                Dim iSB As Integer = 7 + mgOffs
                                For ix As Integer = 0 To len - 1
                                    ParDOWN.memoDynamic(ix) = buf(ix + iSB)
                                    ParDOWN.numByteDynamic += 1
                                Next
                                CaseDynamicStatus(ParDOWN, mgOffs)
                                caseStatusIO = stateIDLE
                                nxtStatusIO = stateIDLE
                            ElseIf caseStatusIO = 22 Then
                                ' State 22 follows MUTE. When the sync chain set nxtStatusIO to 3,
                                ' the parameter read starts at once; otherwise the session goes
                                ' idle.
                                If nxtStatusIO = 3 Then
                                    caseStatusIO = 3
                                    RaiseEvent evIOMessage(Nothing, mgOffs, myGlobal.Vector.none, IPEndpoint, sessID)
                                Else
                                    caseStatusIO = stateIDLE
                                    nxtStatusIO = stateIDLE
                                End If
                            ElseIf caseStatusIO = 65 Then
                                ' State 65 follows WSID and immediately raises the WSLk request of
                                ' state 70.
                                caseStatusIO = 70
                                nxtStatusIO = stateIDLE
                                RaiseEvent evIOMessage(Nothing, mgOffs, myGlobal.Vector.none, IPEndpoint, sessID)
                            ElseIf caseStatusIO = 34 Then
                                ' State 34 follows WSex, and the parameters are reloaded after the
                                ' acknowledgement.
                                buf = Nothing
                                RestoreIoStatus()
                                ReloadParam()
                            Else
                                caseStatusIO = stateIDLE
                                nxtStatusIO = stateIDLE
                            End If
                        Else
                            WrWarn("ATTENZIONE: Comando Non Eseguito!")
                            ' A failed acknowledgement of the RS-485 scan (state 36) is also
                            ' reported on lblWarnScan.
                            If caseStatusIO = 36 Then
                                SetThreadSafeProperty(Of String)(lblWarnScan, Function() lblWarnScan.Text, "Scansione linea RS-485 non riuscita!")
                            End If
                            caseStatusIO = stateIDLE
                        End If
                        buf = Nothing
                        ' caseStatusIO is saved and put back around RestoreIoStatus, so any change
                        ' RestoreIoStatus makes to it does not override the state chosen above.
                        Dim savedState As Integer = caseStatusIO
                        RestoreIoStatus()
                        caseStatusIO = savedState
                    ElseIf TimeOut Then
                        WrWarn("Time Out!")
                        buf = Nothing
                        If caseStatusIO = 36 Then
                            SetThreadSafeProperty(Of String)(lblWarnScan, Function() lblWarnScan.Text, "Scansione linea RS-485 non riuscita!")
                        End If
                        RestoreIoStatus()
                        EnableUpload()
                    End If
                ' Parameter read requests. States 3, 5, 7, 9, 11 and 13 ask for blocks 0..5, each
                ' covering a fixed range of target indexes, and switch to the next even state to
                ' receive it. States 66 and 68 fall to the Else branch below.
                Case 3, 5, 7, 9, 11, 13, 66, 68
                    Dim pParTRG As Char = "1"
                    Dim iType As Integer = 0
                    Dim numChunk As Integer = 1 : Dim Chunk As Byte() = Nothing
                    Dim iStartPar As Integer = 200
                    Dim iStopPar As Integer = 200
                    If caseStatusIO = 3 Then
                        iStartPar = 0
                        iStopPar = 1
                        pParTRG = "0"
                        caseStatusIO = 4
                    ElseIf caseStatusIO = 5 Then
                        iStartPar = 2
                        iStopPar = 29
                        If Tipo2G Then
                            iStartPar = 2
                            iStopPar = 30
                        End If
                        pParTRG = "2"
                        caseStatusIO = 6
                    ElseIf caseStatusIO = 7 Then
                        iStartPar = 31
                        iStopPar = 51
                        If Tipo2G Then
                            iStartPar = 31
                            iStopPar = 59
                        End If
                        pParTRG = "2"
                        caseStatusIO = 8
                    ElseIf caseStatusIO = 9 Then
                        iStartPar = 52
                        iStopPar = 58
                        If Tipo2G Then
                            iStartPar = 60
                            iStopPar = 63
                        End If
                        pParTRG = "3"
                        caseStatusIO = 10
                    ElseIf caseStatusIO = 11 Then
                        iStartPar = 59
                        iStopPar = 68
                        If Tipo2G Then
                            iStartPar = nLabelZone
                            iStopPar = 76
                        End If
                        pParTRG = "4"
                        caseStatusIO = 12
                    ElseIf caseStatusIO = 13 Then
                        iStartPar = 69
                        iStopPar = (clsMyTarget.maxProgTarget - 1)
                        If Tipo2G Then
                            iStartPar = 77
                        End If
                        pParTRG = "5"
                        caseStatusIO = 14
                    Else
                        ParDOWN.numByte = 0
                        caseStatusIO = 4
                    End If
                    Dim laMEMO(1024) As Byte
                    Dim huMEMO As Integer = 0
                    Dim hCODE As UInteger = BitConverter.ToUInt32(connCODE, 0)
                    Dim mComm = New clsMsg
                    ' The read frame names the target range iStartPar..iStopPar and passes the
                    ' StrId3 target table; numChunk = 1 and iType = 0 are sent in the trailing
                    ' arguments.
                    Dim bExeCmd As Boolean = mComm.CreaMsg(laMEMO, huMEMO, "R"c, enHostType.headGenericHost, hCODE, connIDENT, connKOWN, connKREM, mgOffs, iStartPar, iStopPar, Chunk, Nothing, StrId3, Nothing, iType, numChunk)
                    If bExeCmd Then
                        WrWarn("Richiesta Lettura Blocco Parametri " & pParTRG)
                        ' The USB receive lock is released before sending, so the block reply can
                        ' be taken in while this handler is still finishing.
                        myUsb.LockReceive = False
                        ' The two ReDim Preserve calls leave the frame at huMEMO + 4 bytes,
                        ' matching the count given to SendMsg.
                        ReDim Preserve laMEMO(huMEMO + 4)
                        Try
                            ReDim Preserve laMEMO(huMEMO + 3)
                            bExeCmd = SendMsg(laMEMO, huMEMO + 4, myGlobal.Vector.none, IPEndpoint, sessID)
                        Catch ex As Exception
                            WrWarn("Errore invio richiesta blocco parametri " & pParTRG & vbCrLf & ex.Message)
                            buf = Nothing
                            RestoreIoStatus()
                            EnableUpload()
                            myUsb.LockReceive = False
                            LockReceive = False
                            Exit Sub
                        End Try
                        If Not bExeCmd Then
                            buf = Nothing
                            RestoreIoStatus()
                            EnableUpload()
                        End If
                    Else
                        WrWarn("Blocchi mancanti!")
                        buf = Nothing
                        RestoreIoStatus()
                        EnableUpload()
                    End If
                ' Parameter block replies. Each verified frame is decrypted, its payload is
                ' appended to ParDOWN.memoPar, and the read advances to the next block or
                ' finishes.
                Case 4, 6, 8, 10, 12, 14, 67, 69
                    If Not IsNothing(buf) Then
                        ' Only frames whose first byte is &H16 or &HE9 are processed. Any other
                        ' start aborts the read and clears the byte count.
                        If buf(0) = &H16 Or buf(0) = &HE9 Then
                            Dim tmpBlock(3) As Byte
                            Dim cr As New clsCripto
                            ' The frame is decrypted in place with both session keys. The CRC is
                            ' then computed over the first Length - 4 bytes, and the four bytes
                            ' left in tmpBlock are compared with the four bytes before the last
                            ' four, in reverse order. For a 30-byte frame, tmpBlock(0) is checked
                            ' against byte 25 and tmpBlock(3) against byte 22.
                            cr.Decifra(buf, mgOffs, connKOWN, connKREM, buf.Length, connIDENT)
                            Array.Copy(buf, buf.Length - 8, tmpBlock, 0, 4)
                            Dim ret As Boolean = cr.CalcCRC(buf, tmpBlock, buf.Length - 4, False)
                            If ret Then
                                For i = 0 To 3
                                    If tmpBlock(i) <> buf(buf.Length - 5 - i) Then
                                        ret = False
                                    End If
                                Next
                            End If
                            DisplayForDebug(buf, vector, myGlobal.info.DatiRicevuti)
                            If ret Then
                                Dim numBLK As Char = "0"
                                Dim nomeBlock As String = ""
                                ' The payload is the frame minus 7 + mgOffs leading bytes and 9
                                ' trailing bytes. For example, a 100-byte frame with mgOffs 3
                                ' gives 100 - 19 = 81 bytes, copied from index 10.
                                Dim len As Integer = buf.Length - (7 + mgOffs + 1 + 4 + 4)
                                Dim iBB As Integer = 0
                                If Not IsNothing(ParDOWN.numByte) Then
                                    iBB = ParDOWN.numByte
                                End If
                                Dim iSB As Integer = 7 + mgOffs
                                ' Block 0 restarts the parameter image: the count is cleared,
                                ' memoPar is reallocated to 6001 bytes, and the payload is passed
                                ' to the version check. A rejected version abandons the read, goes
                                ' idle and restores the warning colour.
                                If caseStatusIO = 4 Then
                                    ParDOWN.numByte = 0
                                    ReDim ParDOWN.memoPar(6000)
                                    For ix As Integer = 0 To len - 1
                                        ParDOWN.memoPar(ix) = buf(ix + iSB)
                                        ParDOWN.numByte += 1
                                    Next
                                    ret = CaseVersioneRalrinia(ParDOWN, mgOffs)
                                    If Not ret Then
                                        buf = Nothing
                                        RestoreIoStatus()
                                        EnableUpload()
                                        lbl_Warning.BackColor = memocolor
                                        caseStatusIO = stateIDLE
                                        ParDOWN.numByte = 0
                                        Exit Sub
                                    End If
                                    ret = ret
                                Else
                                    ' Later blocks are appended at the current numByte. Blocks
                                    ' therefore have to arrive in order after block 0, and numByte
                                    ' is the total length of the image.
                                    For ix As Integer = 0 To len - 1
                                        ParDOWN.memoPar(iBB + ix) = buf(ix + iSB)
                                        ParDOWN.numByte += 1
                                    Next
                                End If
                                ' The rdb flags record which of blocks 1..5 have arrived. In
                                ' single-block mode they decide when the image counts as complete.
                                If caseStatusIO = 6 Then
                                    rdb1 = True
                                    numBLK = "1"
                                ElseIf caseStatusIO = 8 Then
                                    rdb2 = True
                                    numBLK = "2"
                                ElseIf caseStatusIO = 10 Then
                                    rdb3 = True
                                    numBLK = "3"
                                ElseIf caseStatusIO = 12 Then
                                    rdb4 = True
                                    numBLK = "4"
                                ElseIf caseStatusIO = 14 Then
                                    rdb5 = True
                                    numBLK = "5"
                                Else
                                    numBLK = "0"
                                End If
                                ' In single-block mode, any block other than 5 stops the chain
                                ' here: the state goes idle and control jumps to the common exit.
                                If READONEBLOCK Then
                                    ret = True
                                    If caseStatusIO <> 14 Then
                                        caseStatusIO = stateIDLE
                                        GoTo esciREad
                                    End If
                                End If
                                ' Each block moves the state to the request for the next block and
                                ' shows the received frame length in its own text box.
                                If caseStatusIO = 6 Then
                                    numBLK = "1"
                                    caseStatusIO = 7
                                    myClsSafeSet.SetProperty(Of String)(txtlbk1, "Text", buf.Length.ToString)
                                    rdb1 = True
                                ElseIf caseStatusIO = 8 Then
                                    numBLK = "2"
                                    caseStatusIO = 9
                                    myClsSafeSet.SetProperty(Of String)(txtlbk2, "Text", buf.Length.ToString)
                                    rdb2 = True
                                ElseIf caseStatusIO = 10 Then
                                    numBLK = "3"
                                    caseStatusIO = 11
                                    myClsSafeSet.SetProperty(Of String)(txtlbk3, "Text", buf.Length.ToString)
                                    rdb3 = True
                                ElseIf caseStatusIO = 12 Then
                                    numBLK = "4"
                                    caseStatusIO = 13
                                    myClsSafeSet.SetProperty(Of String)(txtlbk4, "Text", buf.Length.ToString)
                                    rdb4 = True
                                ElseIf caseStatusIO = 14 Then
                                    numBLK = "5"
                                    rdb5 = True
                                    ' The image is parsed only when all blocks were read in
                                    ' sequence, or, in single-block mode, when blocks 1..4 were
                                    ' already present. On success readDone is set, and the
                                    ' downloaded parameters become the editable ParUP copy shown
                                    ' on screen.
                                    If READONEBLOCK = False Or (rdb1 And rdb2 And rdb3 And rdb4) Then
                                        nomeBlock = vbCrLf & "LETTURA PARAMETRI COMPLETATA"
                                        lbl_Warning.BeginInvoke(New dWrite(AddressOf sdWrite), lbl_Warning, nomeBlock)
                                        lbl_Warning.BackColor = memocolor
                                        caseStatusIO = stateIDLE
                                        myClsSafeSet.SetProperty(Of String)(txtlbk5, "Text", buf.Length.ToString)
                                        ret = False
                                        ret = CaseParamTarget(ParDOWN, mgOffs)
                                        Dim protPERSEO As Boolean = GetThreadSafeProperty(Of Boolean)(rbID3, Function() rbID3.Checked)
                                        If ret Then
                                            readDone = True
                                            SyncLock Me
                                                ' timwaitinfo is read and written under a lock on
                                                ' the form. Any pending positive value jumps to 254.
                                                If timwaitinfo > 0 Then
                                                    timwaitinfo = 254
                                                End If
                                            End SyncLock
                                            ' evZone is closed whenever the mkProtoPerseo bit
                                            ' differs between the newly read ParDOWN and the
                                            ' current ParUP, in either direction. This happens
                                            ' before ParUP is replaced.
                                            If CByte(ParDOWN.SelectVector And ParDOWN.mkProtoPerseo) > 0 Then
                                                If (ParUP.SelectVector And ParUP.mkProtoPerseo) = 0 Then
                                                    If Not IsNothing(evZone) Then
                                                        closeForm(evZone)
                                                    End If
                                                End If
                                            ElseIf (ParUP.SelectVector And ParUP.mkProtoPerseo) > 0 Then
                                                If Not IsNothing(evZone) Then
                                                    closeForm(evZone)
                                                End If
                                            End If
                                            ParUP = CType(ParDOWN.Clone, MyParam)
                                            ret = DisplayObject(ParUP)
                                            SistemaTabDisplay(False)
                                            connected = True
                                        Else
                                            ret = ret
                                        End If
                                    End If
                                Else
                                    ' Block 0 has been stored, so the next step requests block 1
                                    ' from state 5. The frame length is shown in txtblk0.
                                    caseStatusIO = 5
                                    myClsSafeSet.SetProperty(Of String)(txtblk0, "Text", buf.Length.ToString)
                                End If
' Common exit for all blocks. On success the next request is raised, or upload is re-enabled if
' the state is idle. On failure the partial image is discarded by clearing numByte.
esciREad:                       buf = Nothing
                                If ret Then
                                    WrWarn("Read Blocco " & numBLK & " OK" & nomeBlock)
                                    Dim savedState As Integer = caseStatusIO
                                    RestoreIoStatus()
                                    caseStatusIO = savedState
                                    If caseStatusIO = stateIDLE Then
                                        EnableUpload()
                                    Else
                                        RaiseEvent evIOMessage(Nothing, mgOffs, myGlobal.Vector.none, IPEndpoint, sessID)
                                    End If
                                Else
                                    WrWarn("Errore Blocco " & numBLK)
                                    buf = Nothing
                                    RestoreIoStatus()
                                    EnableUpload()
                                    ParDOWN.numByte = 0
                                End If
                            End If
                        Else
                            WrWarn("RX MSG READ NOT OK")
                            buf = Nothing
                            RestoreIoStatus()
                            EnableUpload()
                            ParDOWN.numByte = 0
                        End If
                    ElseIf TimeOut Then
                        WrWarn("Time Out!")
                        buf = Nothing
                        RestoreIoStatus()
                        EnableUpload()
                        ParDOWN.numByte = 0
                    End If
                ' Debug read of the target named by DebugTARGET, whose text is sent as the tag
                ' bytes. The reply is awaited in state 27.
                Case 25, 100
                    Dim laMEMO(512) As Byte
                    Dim huMEMO As Integer = 0
                    Dim hCODE As UInteger = BitConverter.ToUInt32(connCODE, 0)
                    Dim mComm = New clsMsg
                    Dim cMsgID As Char = "R"
                    Dim cParDW As Byte() = System.Text.Encoding.ASCII.GetBytes(DebugTARGET)
                    Dim startDW As Integer = 0
                    Dim lenDW As Integer = 1
                    ' The tag "?" is also used as the message type. The tags TIME and "?" keep
                    ' start 0 and length 1; any other tag takes start and count from txtix and
                    ' txtnitem.
                    If DebugTARGET = "?" Then
                        cMsgID = "?"
                    End If
                    If DebugTARGET <> "TIME" And DebugTARGET <> "?" Then
                        startDW = CInt(fdRdTxtProp(txtix))
                        lenDW = CInt(fdRdTxtProp(txtnitem))
                    End If
                    Dim bExeCmd As Boolean = mComm.CreaMsg(laMEMO, huMEMO, cMsgID, enHostType.headGenericHost, hCODE, connIDENT, connKOWN, connKREM, mgOffs, , , cParDW, , , , startDW, lenDW)
                    If bExeCmd Then
                        WrWarn("READ " & DebugTARGET)
                        caseStatusIO = 27
                        ReDim Preserve laMEMO(huMEMO + 3)
                        SendMsg(laMEMO, huMEMO + 4, myGlobal.Vector.none, IPEndpoint, sessID)
                    Else
                        WrWarn("Lettura Errata")
                        buf = Nothing
                        RestoreIoStatus()
                        EnableUpload()
                    End If
                ' Debug write of the target named by DebugTARGET. The data comes from a string or
                ' from up to eight numeric fields, and the reply is awaited in state 28, 103 or
                ' 105.
                Case 26, 102, 104
                    Dim laMEMO(100) As Byte
                    Dim huMEMO As Integer = 0
                    Dim hCODE As UInteger = BitConverter.ToUInt32(connCODE, 0)
                    Dim mComm = New clsMsg
                    Dim cParDW As Byte() = System.Text.Encoding.ASCII.GetBytes(DebugTARGET)
                    Dim startDW As String = fdRdTxtProp(txtix)
                    Dim lenDW As String = fdRdTxtProp(txtnitem)
                    Dim lenException As String = fdRdTxtProp(txtlng)
                    Dim stringData As String = fdRdTxtProp(txtStringTarget)
                    ' The data length is 4 in string mode, otherwise the value in txtlng. A length
                    ' of 0 or less still allocates a single byte (sDeb = 0).
                    Dim inpSym As Integer = 4
                    If Not chkStringa.Checked Then
                        inpSym = Convert.ToInt32(lenException)
                    End If
                    Dim sDeb As Integer = 0
                    If inpSym > 0 Then
                        sDeb = inpSym - 1
                    End If
                    Dim datByte(sDeb) As Byte
                    Dim rDat As Integer = 0
                    ' For ARMk, every data byte is set to the value of TextBox9. rDat ends at the
                    ' number of bytes filled.
                    If DebugTARGET = "ARMk" Then
                        For i = 0 To sDeb
                            datByte(i) = CType(Val(TextBox9.Text), Byte)
                        Next
                        rDat = i
                    End If
                    ' In string mode the data is the ASCII text plus a terminating zero byte. For
                    ' example, "AB" gives {65,66,0}.
                    If chkStringa.Checked Then
                        ReDim datByte(stringData.Length)
                        datByte = System.Text.Encoding.ASCII.GetBytes(stringData)
                        ReDim Preserve datByte(stringData.Length)
                        datByte(stringData.Length) = 0
                    ElseIf DebugTARGET <> "ARMk" Then
                        Dim iVar As String = fdRdTxtProp(txtV1)
                        If inpSym > 0 Then
                            If IsNumeric(iVar) Then
                                datByte(0) = Val(iVar)
                                rDat += 1
                                iVar = fdRdTxtProp(txtV2)
                                If IsNumeric(iVar) Then
                                    datByte(1) = Val(iVar)
                                    rDat += 1
                                    iVar = fdRdTxtProp(txtV3)
                                    If IsNumeric(iVar) Then
                                        datByte(2) = CType(iVar, Byte)
                                        rDat += 1
                                        iVar = fdRdTxtProp(txtV4)
                                        If IsNumeric(iVar) Then
                                            datByte(3) = CType(iVar, Byte)
                                            rDat += 1
                                            iVar = fdRdTxtProp(txtV5)
                                            If IsNumeric(iVar) Then
                                                datByte(4) = CType(iVar, Byte)
                                                rDat += 1
                                                iVar = fdRdTxtProp(txtV6)
                                                If IsNumeric(iVar) Then
                                                    datByte(5) = CType(iVar, Byte)
                                                    rDat += 1
                                                    iVar = fdRdTxtProp(txtV7)
                                                    If IsNumeric(iVar) Then
                                                        datByte(6) = CType(iVar, Byte)
                                                        rDat += 1
                                                        iVar = fdRdTxtProp(txtV8)
                                                        If IsNumeric(iVar) Then
                                                            datByte(7) = CType(iVar, Byte)
                                                            rDat += 1
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        Else
                            datByte = Nothing
                        End If
                    End If
                    ' Start and count come from txtix and txtnitem. Text that does not convert
                    ' throws, and the outer Catch reports it.
                    Dim iDev As Integer = CType(startDW, Integer)
                    Dim iNdev As Integer = CType(lenDW, Integer)
                    Dim bExeCmd As Boolean = mComm.CreaMsg(laMEMO, huMEMO, "W"c, enHostType.headGenericHost, hCODE, connIDENT, connKOWN, connKREM, mgOffs, , , cParDW, datByte, , , iDev, iNdev)
                    If bExeCmd Then
                        WrWarn("Write Target    ...Attendere...")
                        ' The reply state is 28 for a plain write. It becomes 103 in GSM
                        ' transparent mode and 105 in IoT transparent mode; 105 wins when both
                        ' flags are set, because it is assigned last.
                        caseStatusIO = 28
                        If makeGsmTRANSPARENT Then
                            caseStatusIO = 103
                        End If
                        If makeIoTTransparent Then
                            caseStatusIO = 105
                        End If
                        ReDim Preserve laMEMO(huMEMO + 3)
                        SendMsg(laMEMO, huMEMO + 4, myGlobal.Vector.none, IPEndpoint, sessID)
                    Else
                        WrWarn("Scrittura errata!")
                        buf = Nothing
                        RestoreIoStatus()
                        EnableUpload()
                    End If
                ' Replies to debug reads and writes. Each frame is decrypted and CRC-checked the
                ' same way as parameter blocks. 103 unlocks GSM transparent mode, and 105 switches
                ' to the IoT module test.
                Case 27, 28, 103, 105
                    If Not IsNothing(buf) Then
                        If buf(0) = &H16 Or buf(0) = &HE9 Then
                            Dim tmpBlock(3) As Byte
                            Dim cr As New clsCripto
                            cr.Decifra(buf, mgOffs, connKOWN, connKREM, buf.Length, connIDENT)
                            DisplayForDebug(buf, vector, myGlobal.info.DatiRicevuti)
                            Array.Copy(buf, buf.Length - 8, tmpBlock, 0, 4)
                            Dim ret As Boolean = cr.CalcCRC(buf, tmpBlock, buf.Length - 4, False)
                            If ret Then
                                For i = 0 To 3
                                    If tmpBlock(i) <> buf(buf.Length - 5 - i) Then
                                        ret = False
                                    End If
                                Next
                            End If
                            ' rxBuf keeps the frame, because buf is cleared in each branch before
                            ' the "?" query result is read.
                            Dim rxBuf As Byte() = buf
                            If ret Then
                                If caseStatusIO = 103 Then
                                    WrWarn("MODEM DISPONIBILE PER MODALITA' TRASPARENTE")
                                    buf = Nothing
                                    RestoreIoStatus()
                                    EnableUpload()
                                    GSMTRANSPARENTON = True
                                ElseIf caseStatusIO = 105 Then
                                    WrWarn("MODALITA' TEST MODULO IoT ATTIVATA")
                                    buf = Nothing
                                    RestoreIoStatus()
                                    EnableUpload()
                                    ' After IoT test mode is confirmed, state 108 is raised at
                                    ' once to send the first AT query.
                                    caseStatusIO = 108
                                    IoTTRANSPARENTON = True
                                    RaiseEvent evIOMessage(Nothing, mgOffs, myGlobal.Vector.none, IPEndpoint, sessID)
                                Else
                                    If caseStatusIO = 28 Then
                                        WrWarn("WRITE OK")
                                    Else
                                        WrWarn("READ OK")
                                    End If
                                    buf = Nothing
                                    RestoreIoStatus()
                                    EnableUpload()
                                End If
                                ' For the "?" query, byte 10 of the reply (not shifted by mgOffs)
                                ' selects the field set: below 2 or exactly 99 gives 99, 2..4
                                ' gives 0, 5..8 gives 1, 9..13 gives 2, 14..22 gives 3, anything
                                ' else gives 4. For example, 10 selects setCampo(2).
                                If DebugTARGET = "?" Then
                                    Dim group As Byte = rxBuf(10)
                                    If group < 2 Then
                                        setCampo(99)
                                    ElseIf group < 5 Then
                                        setCampo(0)
                                    ElseIf group < 9 Then
                                        setCampo(1)
                                    ElseIf group < 14 Then
                                        setCampo(2)
                                    ElseIf group < 23 Then
                                        setCampo(3)
                                    ElseIf group = 99 Then
                                        setCampo(99)
                                    Else
                                        setCampo(4)
                                    End If
                                    ret = ret
                                End If
                            End If
                        End If
                    ElseIf TimeOut Then
                        WrWarn("Time Out!")
                        buf = Nothing
                        RestoreIoStatus()
                        EnableUpload()
                    End If
                ' AT command states. These write a plain text command straight to SerialPortLocal,
                ' without building a frame, and then collect the text reply until TimerTO expires.
                Case 106, 108, 109
                    TimeOut = False
                    Dim AtCmd As String = "AT" & vbCrLf
                    ' By default the command is a bare AT. On a SIM800F micro it is AT+CNETSCAN,
                    ' and the rescan button is shown. States 108 and 109 override it with their
                    ' own queries.
                    If InStr(1, tipomicro, "SIM800F") Then
                        btnNewSCan.Visible = True
                        AtCmd = "AT+CNETSCAN" & vbCrLf
                    End If
                    If caseStatusIO = 108 Then
                        AtCmd = "AT$I=10" & vbCrLf
                    End If
                    If caseStatusIO = 109 Then
                        AtCmd = "AT$I=11" & vbCrLf
                    End If
                    myUsb.LockReceive = False
                    ' The handler is removed before it is added back, so TimerTO never ends up
                    ' with two subscriptions. The cell scan waits 16000 ms, and each IoT query
                    ' waits 1500 ms.
                    RemoveHandler TimerTO.Elapsed, AddressOf TimerTO_Elapsed
                    Select Case caseStatusIO
                        Case 106
                            caseStatusIO = 107
                            TimerTO.Interval = 16000
                        Case 108
                            caseStatusIO = 110
                            TimerTO.Interval = 1500
                        Case 109
                            caseStatusIO = 111
                            TimerTO.Interval = 1500
                    End Select
                    TimerTO.Enabled = True
                    AddHandler TimerTO.Elapsed, AddressOf TimerTO_Elapsed
                    buf = Nothing
                    Dim msgBytes() As Byte = System.Text.Encoding.UTF8.GetBytes(AtCmd)
                    myUsb.WriteToComPort(SerialPortLocal, msgBytes, msgBytes.Length)
                ' Replies to the AT commands. Text is gathered while frames arrive, and the result
                ' is acted on only when TimeOut marks the end of the wait.
                Case 107, 110, 111
                    If Not IsNothing(buf) Then
                        Dim buftemp() As Byte = buf
                        buf = Nothing
                        ' For the cell scan every chunk is appended to TextScan. The IoT queries
                        ' keep only the most recent chunk in TextIoT.
                        If caseStatusIO = 107 Then
                            TextScan = TextScan + System.Text.Encoding.UTF8.GetString(buftemp)
                        Else
                            TextIoT = System.Text.Encoding.UTF8.GetString(buftemp)
                        End If
                    ElseIf TimeOut Then
                        If caseStatusIO = 107 Then
                            If TextScan <> "" Then
                                WrWarn("SCANSIONE CELLE COMPLETATA")
                                AddItemCell(TextScan)
                                EnabDisabScan(True)
                            Else
                                WrWarn("Timeout!  Scansione non eseguita.")
                                EnabDisabScan(True)
                            End If
                        Else
                            If TextIoT <> "" Then
                                WrWarn("LETTURA CODICE ESEGUITA")
                                ' The IoT answer is stripped of CR and LF. The reply to state 108
                                ' goes into txtidnb, and the second query (state 109) is chained
                                ' with TextIoT cleared, returning early. The reply to 109 goes
                                ' into txtIDPACK.
                                Dim IoTPACkCODE As String = TextIoT.Replace(vbCr, "").Replace(vbLf, "")
                                If caseStatusIO = 110 Then
                                    txtidnb.BeginInvoke(New dWrite(AddressOf sdWrite), txtidnb, IoTPACkCODE)
                                    buf = Nothing
                                    RestoreIoStatus()
                                    EnableUpload()
                                    TextIoT = ""
                                    caseStatusIO = 109
                                    IoTTRANSPARENTON = True
                                    RaiseEvent evIOMessage(Nothing, mgOffs, myGlobal.Vector.none, IPEndpoint, sessID)
                                    Exit Sub
                                Else
                                    txtIDPACK.BeginInvoke(New dWrite(AddressOf sdWrite), txtIDPACK, IoTPACkCODE)
                                End If
                            Else
                                WrWarn("Timeout!  LETTURA MODULO FALLITA")
                            End If
                        End If
                        buf = Nothing
                        RestoreIoStatus()
                        EnableUpload()
                    End If
                ' Parameter write loop. Each pass sends one modified target from ParUP, and the
                ' reply state loops back here until CreateTargetModified reports nothing left.
                Case 15
                    Dim laMEMO(1000) As Byte
                    Dim huMEMO As Integer = 0
                    Dim inCod As Byte = 0
                    Dim inMask As Byte = 0
                    ' UShort.MaxValue marks a fresh write, starting at target 0. Otherwise the
                    ' index advances, except on a VXum target with orderRxTxSplit = 1, where the
                    ' same target is sent again.
                    If ParUP.startCase = UShort.MaxValue Then
                        ParUP.startCase = 0
                    ElseIf System.Text.Encoding.ASCII.GetString(StrId3(ParUP.startCase).subject) <> "VXum" Then
                        ParUP.startCase += 1
                    ElseIf ParUP.orderRxTxSplit <> 1 Then
                        ParUP.startCase += 1
                    End If
                    ' CreateTargetModified fills laMEMO and huMEMO with the data for the current
                    ' target. A False result is read as completion of the whole write.
                    If Not CreateTargetModified(ParUP, inCod, inMask, laMEMO, huMEMO) Then
                        WrWarn("SCRITTURA PARAMETRI COMPLETATA!")
                        lbl_Warning.BackColor = memocolor
                        buf = Nothing
                        RestoreIoStatus()
                        EnableUpload()
                    Else
                        ' laMEMO is cut to its huMEMO data bytes. The target's four-byte subject
                        ' becomes the tag, and startCase is both the first and the last index.
                        ' huMEMO is then passed on to CreaMsg, and its final value gives the send
                        ' length.
                        ReDim Preserve laMEMO(huMEMO - 1)
                        Dim hCODE As UInteger = BitConverter.ToUInt32(connCODE, 0)
                        Dim mComm = New clsMsg
                        Dim mgType(3) As Byte
                        mgType(0) = StrId3(ParUP.startCase).subject(0)
                        mgType(1) = StrId3(ParUP.startCase).subject(1)
                        mgType(2) = StrId3(ParUP.startCase).subject(2)
                        mgType(3) = StrId3(ParUP.startCase).subject(3)
                        Dim tmpMEMO(1048) As Byte
                        Dim bExeCmd As Boolean = mComm.CreaMsg(tmpMEMO, huMEMO, "W"c, enHostType.headGenericHost, hCODE, connIDENT, connKOWN, connKREM, mgOffs, ParUP.startCase, ParUP.startCase, mgType, laMEMO, StrId3, , inCod, inMask)
                        If bExeCmd Then
                            WrWarn("Write Target " & ParUP.startCase.ToString & " ...Attendere...")
                            ' The reply to each target write is awaited in state nLabelMix.
                            caseStatusIO = nLabelMix
                            ReDim Preserve tmpMEMO(huMEMO + 3)
                            SendMsg(tmpMEMO, huMEMO + 4, myGlobal.Vector.none, IPEndpoint, sessID)
                        Else
                            WrWarn("Preparazione messaggio parametri errata!")
                            buf = Nothing
                            RestoreIoStatus()
                            EnableUpload()
                        End If
                    End If
                ' Acknowledgement of one target write. After the decrypt and CRC check, some
                ' targets update the session, and the write loop continues in state 15.
                Case 19
                    If Not IsNothing(buf) Then
                        If buf(0) = &H16 Or buf(0) = &HE9 Then
                            Dim tmpBlock(3) As Byte
                            Dim cr As New clsCripto
                            cr.Decifra(buf, mgOffs, connKOWN, connKREM, buf.Length, connIDENT)
                            DisplayForDebug(buf, vector, myGlobal.info.DatiRicevuti)
                            Array.Copy(buf, buf.Length - 8, tmpBlock, 0, 4)
                            Dim ret As Boolean = cr.CalcCRC(buf, tmpBlock, buf.Length - 4, False)
                            If ret Then
                                For i = 0 To 3
                                    If tmpBlock(i) <> buf(buf.Length - 5 - i) Then
                                        ret = False
                                    End If
                                Next
                            End If
                            ' A failed check stops the whole parameter write. Both receive locks
                            ' are cleared here because Exit Sub skips the final ones.
                            If Not ret Then
                                WrWarn("Errore Write Target " & ParUP.startCase.ToString & ". Procedura di scrittura parametri non completata.")
                                buf = Nothing
                                RestoreIoStatus()
                                EnableUpload()
                                LockReceive = False
                                myUsb.LockReceive = False
                                Exit Sub
                            End If
                            Dim myTarget As String = System.Text.Encoding.ASCII.GetString(StrId3(ParUP.startCase).subject)
                            ' After writing PCD3, the new device code is copied into ParDOWN and
                            ' connCODE, so later frame headers use it.
                            If myTarget = "PCD3" Then
                                ParDOWN.CodicePeriferica = ParUP.CodicePeriferica
                                connCODE = BitConverter.GetBytes(ParUP.CodicePeriferica)
                            End If
                            If myTarget = "VXum" Then
                                If ParUP.orderRxTxSplit = 1 Then
                                    ret = ret
                                End If
                            End If
                            ' After writing ID3M, ParDOWN.ID3mode is updated to the value just
                            ' written.
                            If myTarget = "ID3M" Then
                                ParDOWN.ID3mode = ParUP.ID3mode
                            End If
                            ' The state is set to 15 and kept across RestoreIoStatus, so the
                            ' raised event continues with the next target.
                            buf = Nothing
                            caseStatusIO = 15
                            Dim savedState As Integer = caseStatusIO
                            RestoreIoStatus()
                            caseStatusIO = savedState
                            RaiseEvent evIOMessage(Nothing, mgOffs, myGlobal.Vector.none, IPEndpoint, sessID)
                        End If
                    ElseIf TimeOut Then
                        WrWarn("Time Out! Procedura di scrittura parametri non completata.")
                        buf = Nothing
                        RestoreIoStatus()
                        EnableUpload()
                    End If
                ' Command sub-machine selected by subCaseIo. Send sub-states build a frame and
                ' move to a reply sub-state; reply sub-states (bOk = False) parse the answer and
                ' may chain further.
                Case 60
                    Dim laMEMO(100) As Byte
                    Dim huMEMO As Integer = 0
                    Dim hCODE As UInteger = BitConverter.ToUInt32(connCODE, 0)
                    Dim mComm = New clsMsg
                    Dim cPaC As Char = "W"
                    Dim cParDW(3) As Byte
                    Dim [cByte](0) As Byte : [cByte](0) = 0
                    Dim cSBB As Integer = 0
                    Dim cSizeDW As Integer = 1
                    Dim bOk As Boolean = True
                    Dim fl1 As Boolean = False
                    Dim fl2 As Boolean = False
                    Dim bExeCmd As Boolean = False
                    Select Case subCaseIo
                        Case 25
                            cPaC = "R"
                            ' Sub-state 25 builds its own read of the startDynTarget..endDynTarget
                            ' range here. fl1 marks the frame as already built, so the generic
                            ' builder below is skipped.
                            bExeCmd = mComm.CreaMsg(laMEMO, huMEMO, cPaC, enHostType.headGenericHost, hCODE, connIDENT, connKOWN, connKREM, mgOffs, clsMyTarget.startDynTarget, clsMyTarget.endDynTarget, Nothing, Nothing, StrId3)
                            subCaseIo = 26
                            fl1 = True
                        ' Siren commands use SRin for sub-states 13 and 15 and SRex for 14 and 16.
                        ' The data byte combines the enable bits ticked on the form, except that
                        ' sub-states 15 and 16 always send 128.
                        Case 13, 14, 15, 16
                            cParDW = System.Text.Encoding.ASCII.GetBytes("SRex")
                            Dim iCode As Byte = 0
                            If subCaseIo = 13 Or subCaseIo = 15 Then
                                cParDW = System.Text.Encoding.ASCII.GetBytes("SRin")
                            End If
                            If GetThreadSafeProperty(Of Boolean)(chkEnabSirIn, Function() chkEnabSirIn.Checked) Then
                                iCode = iCode Or sirenINTeneable
                            End If
                            If GetThreadSafeProperty(Of Boolean)(chkEnabSirExt, Function() chkEnabSirExt.Checked) Then
                                iCode = iCode Or sirenEXTeneable
                            End If
                            If GetThreadSafeProperty(Of Boolean)(chkEnabRelay, Function() chkEnabRelay.Checked) Then
                                iCode = iCode Or relayINTeneable
                            End If
                            If subCaseIo = 15 Then
                                iCode = 128
                            End If
                            If subCaseIo = 16 Then
                                iCode = 128
                            End If
                            [cByte](0) = iCode
                            subCaseIo = 17
                        ' Area commands use ARin for sub-state 4 and ARex for 5. The data byte ORs
                        ' together the area bits chosen with chkA, chkB and chkC.
                        Case 4, 5
                            cParDW = System.Text.Encoding.ASCII.GetBytes("ARex")
                            Dim iCode As Byte = 0
                            If subCaseIo = 4 Then
                                cParDW = System.Text.Encoding.ASCII.GetBytes("ARin")
                            End If
                            If GetThreadSafeProperty(Of Boolean)(chkA, Function() chkA.Checked) Then
                                iCode = iCode Or areaA
                            End If
                            If GetThreadSafeProperty(Of Boolean)(chkB, Function() chkB.Checked) Then
                                iCode = iCode Or areaB
                            End If
                            If GetThreadSafeProperty(Of Boolean)(chkC, Function() chkC.Checked) Then
                                iCode = iCode Or areaC
                            End If
                            [cByte](0) = iCode
                            subCaseIo = 6
                        ' The zone command uses ZNex, switching to ZNin only when subCaseIo equals
                        ' nLabelMix. Its single data byte is the zone number typed in
                        ' txtNumberZone.
                        Case 18, 19
                            cParDW = System.Text.Encoding.ASCII.GetBytes("ZNex")
                            If subCaseIo = nLabelMix Then
                                cParDW = System.Text.Encoding.ASCII.GetBytes("ZNin")
                            End If
                            [cByte](0) = CType(txtNumberZone.Text, Byte)
                            subCaseIo = 20
                        ' Status reads: ZNst with 8 items, ARin, OTst with nlblOut items and SRin.
                        ' Each moves to its own reply sub-state: 1, 3, 8 or 12.
                        Case 0
                            cSizeDW = 8
                            cPaC = "R"
                            cParDW = System.Text.Encoding.ASCII.GetBytes("ZNst")
                            subCaseIo = 1
                        Case 2
                            cPaC = "R"
                            cParDW = System.Text.Encoding.ASCII.GetBytes("ARin")
                            subCaseIo = 3
                        Case 7
                            cSizeDW = nlblOut
                            cPaC = "R"
                            cParDW = System.Text.Encoding.ASCII.GetBytes("OTst")
                            subCaseIo = 8
                        Case 11
                            cPaC = "R"
                            cParDW = System.Text.Encoding.ASCII.GetBytes("SRin")
                            subCaseIo = 12
                        Case 9
                            ' Setting all outputs starts from 32 bytes of 255. Mask 85 clears the
                            ' odd indexes 1..31, mask 170 clears the even indexes 0..30, and mask
                            ' 0 clears every byte. For example, with mask 85, byte 0 stays 255 and
                            ' byte 1 becomes 0.
                            If SetAllOutput Then
                                cSizeDW = nlblOut
                                ReDim [cByte](nlblOut - 1)
                                For i = 0 To 31
                                    [cByte](i) = 255
                                Next
                                Dim startOUT As Integer = 0
                                Dim stopOUT As Integer = 30
                                If MaskForAllOutput = 85 Then
                                    startOUT = 1
                                    stopOUT = 31
                                    For i = startOUT To stopOUT Step 2
                                        [cByte](i) = 0
                                    Next
                                ElseIf MaskForAllOutput = 170 Then
                                    For i = startOUT To stopOUT Step 2
                                        [cByte](i) = 0
                                    Next
                                ElseIf MaskForAllOutput = 0 Then
                                    For i = 0 To 31
                                        [cByte](i) = 0
                                    Next
                                End If
                            Else
                                ' A single output writes one byte at index NumberOutput - 1: 0
                                ' when rbOpen is checked, otherwise 255.
                                ReDim [cByte](0)
                                [cByte](0) = 255
                                cSBB = CByte(NumberOutput) - 1
                                cSizeDW = 1
                                If GetThreadSafeProperty(Of Boolean)(rbOpen, Function() rbOpen.Checked) Then
                                    [cByte](0) = 0
                                End If
                            End If
                            cParDW = System.Text.Encoding.ASCII.GetBytes("OTst")
                            subCaseIo = 10
                            ' After an output write is acknowledged (sub-state 10), the chain
                            ' rereads the dynamic status through sub-state 25.
                            nxtStatusIO = 25
                        ' Reply sub-states. 6, 10, 17 and 20 acknowledge writes; fl2 marks the
                        ' reads (1, 3, 8, 12, 26), whose replies carry data to parse.
                        Case 6, 10, 17, 20
                            bOk = False
                        Case 26
                            bOk = False
                            fl2 = True
                        Case 1
                            bOk = False
                            fl2 = True
                        Case 3
                            bOk = False
                            fl2 = True
                        Case 8
                            bOk = False
                            fl2 = True
                        Case 12
                            bOk = False
                            fl2 = True
                    End Select
                    ' Send path. A frame built by the generic call or by sub-state 25 is trimmed
                    ' to huMEMO + 4 bytes and sent.
                    If bOk Then
                        If Not fl1 Then
                            If cPaC = "W" Or cPaC = "X" Then
                                bExeCmd = mComm.CreaMsg(laMEMO, huMEMO, cPaC, enHostType.headGenericHost, hCODE, connIDENT, connKOWN, connKREM, mgOffs, , , cParDW, [cByte], , , cSBB, cSizeDW)
                            Else
                                bExeCmd = mComm.CreaMsg(laMEMO, huMEMO, cPaC, enHostType.headGenericHost, hCODE, connIDENT, connKOWN, connKREM, mgOffs, , , cParDW, , , , cSBB, cSizeDW)
                            End If
                        End If
                        If bExeCmd Then
                            ReDim Preserve laMEMO(huMEMO + 3)
                            bExeCmd = SendMsg(laMEMO, huMEMO + 4, myGlobal.Vector.none, IPEndpoint, sessID)
                            WrWarn("Comando Inviato!")
                        Else
                            WrWarn("Comando non eseguito!")
                            buf = Nothing
                            RestoreIoStatus()
                            EnableUpload()
                        End If
                    Else
                        If Not IsNothing(buf) Then
                            If buf(0) = &H16 Or buf(0) = &HE9 Then
                                Dim tmpBlock(3) As Byte
                                Dim cr As New clsCripto
                                cr.Decifra(buf, mgOffs, connKOWN, connKREM, buf.Length, connIDENT)
                                Array.Copy(buf, buf.Length - 8, tmpBlock, 0, 4)
                                ' The success flag starts from the decrypt and CRC check done the
                                ' same way as elsewhere in this handler.
                                bExeCmd = cr.CalcCRC(buf, tmpBlock, buf.Length - 4, False)
                                If bExeCmd Then
                                    For i = 0 To 3
                                        If tmpBlock(i) <> buf(buf.Length - 5 - i) Then
                                            bExeCmd = False
                                        End If
                                    Next
                                End If
                                Dim msgIO = New clsMsg
                                ' For reads it is replaced by CheckValidResponce against the
                                ' expected tag; the dynamic read (26) accepts any frame. For write
                                ' acknowledgements, a byte of 43 at 6 + mgOffs also sets the flag
                                ' to True.
                                If fl2 Then
                                    Dim targetName = ""
                                    If subCaseIo = 3 Then
                                        targetName = "ARin"
                                    End If
                                    If subCaseIo = 8 Then
                                        targetName = "OTst"
                                    End If
                                    If subCaseIo = 12 Then
                                        targetName = "SRin"
                                    End If
                                    If subCaseIo = 1 Then
                                        targetName = "ZNst"
                                    End If
                                    If subCaseIo = 26 Then
                                        targetName = ""
                                    End If
                                    If targetName <> "" Then
                                        bExeCmd = msgIO.CheckValidResponce(buf, "R"c, targetName, mgOffs)
                                    Else
                                        bExeCmd = True
                                    End If
                                Else
                                    If buf(6 + mgOffs) = 43 Then
                                        bExeCmd = True
                                    End If
                                End If
                                If fl2 Then
                                    If bExeCmd Then
                                        ' Area status: all three areas are first reset to inactive
                                        ' and the green colour. Each bit of byte 15 + mgOffs
                                        ' matching areaA, areaB or areaC then marks that area
                                        ' active.
                                        If subCaseIo = 3 Then
                                            Dim step4 = buf(15 + mgOffs)
                                            ParDOWN.StatusAreaA = False
                                            ParDOWN.StatusAreaB = False
                                            ParDOWN.StatusAreaC = False
                                            LabelA.BackColor = System.Drawing.ColorTranslator.FromHtml("#9ACD32")
                                            LabelB.BackColor = System.Drawing.ColorTranslator.FromHtml("#9ACD32")
                                            LabelC.BackColor = System.Drawing.ColorTranslator.FromHtml("#9ACD32")
                                            If (step4 And areaA) > 0 Then
                                                LabelA.BackColor = System.Drawing.ColorTranslator.FromHtml(active)
                                                ParDOWN.StatusAreaA = True
                                            End If
                                            If (step4 And areaB) > 0 Then
                                                LabelB.BackColor = System.Drawing.ColorTranslator.FromHtml(active)
                                                ParDOWN.StatusAreaB = True
                                            End If
                                            If (step4 And areaC) > 0 Then
                                                LabelC.BackColor = System.Drawing.ColorTranslator.FromHtml(active)
                                                ParDOWN.StatusAreaC = True
                                            End If
                                        ElseIf subCaseIo = 8 Then
                                            ' Output status: byte 13 + mgOffs gives the count, and
                                            ' each following byte from 15 + mgOffs marks one
                                            ' output active when it equals 255.
                                            Dim numbyte As Byte = buf(13 + mgOffs)
                                            If numbyte > 0 Then
                                                Dim ib As Integer
                                                For ib = 0 To numbyte - 1
                                                    If buf(15 + mgOffs + ib) = 255 Then
                                                        lblOutput_Array(ib).BackColor = System.Drawing.ColorTranslator.FromHtml(active)
                                                        ParDOWN.OutputStatus(ib) = True
                                                    Else
                                                        lblOutput_Array(ib).BackColor = System.Drawing.ColorTranslator.FromHtml("#9ACD32")
                                                        ParDOWN.OutputStatus(ib) = False
                                                    End If
                                                Next
                                            End If
                                        ElseIf subCaseIo = 12 Then
                                            ' Siren status is inverted: a bit that is clear in
                                            ' byte 15 + mgOffs means enabled. Nothing is enabled
                                            ' when the count at 13 + mgOffs is zero.
                                            ParDOWN.EnabledSirInt = False
                                            ParDOWN.EnabledSirExt = False
                                            ParDOWN.EnabledRelay = False
                                            SetThreadSafeProperty(Of String)(lblSirIntAb, Function() lblSirIntAb.Text, "Disattivata")
                                            SetThreadSafeProperty(Of String)(lblSirExtAb, Function() lblSirExtAb.Text, "Disattivata")
                                            SetThreadSafeProperty(Of String)(lblRelAb, Function() lblRelAb.Text, "Disattivato")
                                            If buf(13 + mgOffs) > 0 Then
                                                If (buf(15 + mgOffs) And sirenINTeneable) = 0 Then
                                                    SetThreadSafeProperty(Of String)(lblSirIntAb, Function() lblSirIntAb.Text, "Abilitata")
                                                    ParDOWN.EnabledSirInt = True
                                                End If
                                                If (buf(15 + mgOffs) And sirenEXTeneable) = 0 Then
                                                    SetThreadSafeProperty(Of String)(lblSirExtAb, Function() lblSirExtAb.Text, "Abilitata")
                                                    ParDOWN.EnabledSirExt = True
                                                End If
                                                If (buf(15 + mgOffs) And relayINTeneable) = 0 Then
                                                    SetThreadSafeProperty(Of String)(lblRelAb, Function() lblRelAb.Text, "Abilitato")
                                                    ParDOWN.EnabledRelay = True
                                                End If
                                            End If
                                        ElseIf subCaseIo = 26 Then
                                            ' Dynamic status: the payload is the frame minus 16 +
                                            ' mgOffs bytes, copied from 7 + mgOffs into a 501-byte
                                            ' memoDynamic, then parsed by CaseDynamicStatus.
                                            Dim len As Integer = buf.Length - (7 + mgOffs + 1 + 4 + 4)
                                            ParDOWN.numByteDynamic = 0
                                            ReDim ParDOWN.memoDynamic(500)
                                            Dim iSB As Integer = 7 + mgOffs
                                            For ix As Integer = 0 To len - 1
                                                ParDOWN.memoDynamic(ix) = buf(ix + iSB)
                                                ParDOWN.numByteDynamic += 1
                                            Next
                                            bExeCmd = CaseDynamicStatus(ParDOWN, mgOffs)
                                        Else
                                            ' Zone status is decoded only when byte 12 + mgOffs
                                            ' reports 8 tables. Each table is 8 bytes of 64 flags,
                                            ' where bit b of byte s in table t sets tb(s*8+b). For
                                            ' example, 0x05 in byte 1 of a table sets flags 8 and
                                            ' 10.
                                            Dim groupProg As Byte = buf(12 + mgOffs)
                                            Dim cont As Integer = 0
                                            Dim stbCont As Integer = 0
                                            Dim shift As Integer = 1
                                            If groupProg = 8 Then
                                                ParDOWN.InitDynamicStruct()
                                                For tbl = 0 To groupProg - 1
                                                    cont = 0
                                                    stbCont = 0
                                                    While stbCont < 8
                                                        shift = 1
                                                        For bty = 0 To 7
                                                            If (buf(15 + mgOffs + stbCont + tbl * 8) And shift) > 0 Then
                                                                ParDOWN.TableStatus(tbl).tb(cont) = True
                                                            End If
                                                            shift *= 2
                                                            cont += 1
                                                        Next
                                                        stbCont += 1
                                                    End While
                                                Next
                                            End If
                                            ' Every zone label is first painted as not available,
                                            ' then coloured by priority: table 6 shows excluded,
                                            ' tables 7 or 5 show active, tables 4 or 3 show gold
                                            ' (#FFD700), and otherwise green (#9ACD32).
                                            Dim iindx As Integer
                                            For iindx = 0 To 63
                                                lblZone_Array(iindx).BackColor = System.Drawing.ColorTranslator.FromHtml(notavailable)
                                                lblZoneColor_Array(iindx) = System.Drawing.ColorTranslator.FromHtml(notavailable)
                                            Next
                                            With ParDOWN
                                                For iindx = 0 To 63
                                                    If .TableStatus(6).tb(iindx) Then
                                                        lblZone_Array(iindx).BackColor = System.Drawing.ColorTranslator.FromHtml(excluded)
                                                        lblZoneColor_Array(iindx) = System.Drawing.ColorTranslator.FromHtml(excluded)
                                                    ElseIf .TableStatus(7).tb(iindx) Or .TableStatus(5).tb(iindx) Then
                                                        lblZone_Array(iindx).BackColor = System.Drawing.ColorTranslator.FromHtml(active)
                                                        lblZoneColor_Array(iindx) = System.Drawing.ColorTranslator.FromHtml(active)
                                                    ElseIf .TableStatus(4).tb(iindx) Or .TableStatus(3).tb(iindx) Then
                                                        lblZone_Array(iindx).BackColor = System.Drawing.ColorTranslator.FromHtml("#FFD700")
                                                        lblZoneColor_Array(iindx) = System.Drawing.ColorTranslator.FromHtml("#FFD700")
                                                    Else
                                                        lblZone_Array(iindx).BackColor = System.Drawing.ColorTranslator.FromHtml("#9ACD32")
                                                        lblZoneColor_Array(iindx) = System.Drawing.ColorTranslator.FromHtml("#9ACD32")
                                                    End If
                                                Next
                                            End With
                                        End If
                                    End If
                                End If
                                DisplayForDebug(buf, vector, myGlobal.info.DatiRicevuti)
                                If bExeCmd Then
                                    WrWarn("Invio comando riuscito")
                                Else
                                    WrWarn("Invio comando fallito!")
                                End If
                                ' Sub-state 10, an acknowledged output write, chains into the
                                ' dynamic reread. A "?" debug target chains into state 100.
                                buf = Nothing
                                RestoreIoStatus()
                                If subCaseIo = 10 Then
                                    caseStatusIO = 60
                                    subCaseIo = 25
                                    RaiseEvent evIOMessage(Nothing, mgOffs, myGlobal.Vector.none, IPEndpoint, sessID)
                                End If
                                If DebugTARGET = "?" Then
                                    caseStatusIO = 100
                                    RaiseEvent evIOMessage(Nothing, mgOffs, myGlobal.Vector.none, IPEndpoint, sessID)
                                End If
                            End If
                        ElseIf TimeOut Then
                            WrWarn("Time Out su invio comando!")
                            buf = Nothing
                            RestoreIoStatus()
                            EnableUpload()
                        End If
                    End If
                Case Else
                    ' Any state without a branch is reported with its number, and the exchange is
                    ' reset so the form returns to upload mode.
                    WrWarn("Evento Non Gestito da <IOMessage>" & vbCrLf & "Stato: " & caseStatusIO.ToString)
                    buf = Nothing
                    RestoreIoStatus()
                    EnableUpload()
            End Select
        Catch ex As Exception
            ' Exceptions from any state are logged with the state number. No reset is done here,
            ' so caseStatusIO keeps the value it had when the exception occurred.
            WrWarn("Problemi in <IOMessage>. Stato: <" & caseStatusIO.ToString & ">" & vbCrLf & ex.ToString)
            i = i
        End Try
        ' Both receive locks are cleared after every branch that ends normally and after a caught
        ' exception. Branches that leave through Exit Sub skip this.
        LockReceive = False
        myUsb.LockReceive = False
    End Sub

End Class
