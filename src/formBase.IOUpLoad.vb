' Sends a file image held in myFw to a peripheral as a state machine whose current step is kept in
' caseStatusUpLoad. Each call runs one step: it either sends a command or checks the reply passed
' in buf, then moves the state on. The steps run in this order: a MUTE command, a load request, on
' the web route a timeout setting, the file in address-tagged blocks from ixAddRom, and an end
' command. Over USB, packets are built by hand with a reversed CRC tail. Over the web they are
' wrapped by clsMsg.CreaMsg, and replies are decrypted with clsCripto.Decifra before a CRC and
' result check. A step that needs no reply raises evIOUpLoad with no packet, and TimeOutUpLoad
' ends the wait states that get none.
Imports System.IO.Ports
Imports System.Threading.Thread
Imports System.Text
Imports System.Security.Cryptography
Imports System.Math
Imports Porting
Imports System.Management
Imports System.Net
Imports System.Net.Sockets
Imports System.Timers.Timer

Imports System


Partial Public Class formBase
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Called once per step: with buf Nothing for the send states and for timeout checks, with a
    ''' received packet for the wait states. mgOffs goes to CreaMsg and Decifra and shifts where a
    ''' web reply's result byte is read (buf(6 + mgOffs)). IPEndpoint and sessID only travel on to
    ''' SendMsg and evIOUpLoad. buf is ByRef and is set to Nothing whenever a step consumes the
    ''' packet or ends the upload.
    ''' </summary>
    Private Sub IOUpLoad(Optional ByRef buf() As Byte = Nothing _
                      , Optional ByVal mgOffs As Integer = 0 _
                      , Optional ByVal IPEndpoint As IPEndPoint = Nothing _
                      , Optional ByVal sessID As Integer = 0)
        ' Any exception raised in a step lands in the Catch below. Without a packet it shows the
        ' message and closes the upload; a packet that cannot be parsed is dropped.
        Try
            Select Case caseStatusUpLoad   ' verifica stato operazione
                Case myGlobal.stUp.upSendMute  ' Invio comando "MUTE"
                    ' The message is built in a 1025-byte scratch buffer. CreaMsg advances ixDt,
                    ' and the buffer is then cut to ixDt + 4 bytes, which is also the length sent.
                    Dim xDt() As Byte = New Byte(0 To 1024) {}  '1024
                    Dim ixDt As Integer = 0
                    ' connCODE is read as its first four bytes in machine byte order and goes to
                    ' CreaMsg with connIDENT, connKOWN and connKREM, the same set every CreaMsg
                    ' call in this method uses.
                    Dim connCodeU32 As UInt32 = BitConverter.ToUInt32(connCODE, 0)
                    Dim Crea As New clsMsg
                    Dim cmd() As Byte = New Byte(0 To 3) {}
                    Dim ParamB() As Byte = New Byte(0 To 3) {}

                    cmd = System.Text.Encoding.ASCII.GetBytes("MUTE")
                    ' 300 becomes four bytes in machine order, which is 44, 1, 0, 0 on
                    ' little-endian hardware.
                    ParamB = BitConverter.GetBytes(300UI)
                    ' The wait state is set before the send, so the next packet passed to this
                    ' method is checked as the MUTE reply.
                    caseStatusUpLoad = myGlobal.stUp.upWaitMute
                    If Crea.CreaMsg(xDt, ixDt, "W"c, clsEnum.enHostType.headGenericHost, connCodeU32, connIDENT, connKOWN, connKREM, mgOffs, 0, 0, cmd, ParamB, Nothing, Nothing, 0, 1) Then
                        WrWarn("Comando Inviato!")
                        ReDim Preserve xDt(0 To ixDt + 3)  ' Allinea dimensione buffer
                        SendMsg(xDt, ixDt + 4, myGlobal.Vector.none, IPEndpoint, sessID)
                    Else
                        WrWarn("Comando non eseguito!")
                        buf = Nothing
                        ' The upload is closed here only when CreaMsg reports failure, so nothing
                        ' is sent and no reply is awaited.
                        CloseUpLoadFW()
                    End If
                Case myGlobal.stUp.upWaitMute   '   lettura risposta del comando "MUTE"
                    Dim myCDC As Byte()
                    If Not IsNothing(buf) Then
                        ' Only packets whose first byte is 22 or 233 are examined. Any other
                        ' packet is ignored and the step keeps waiting for another packet or the
                        ' timeout.
                        If buf(0) = 22 Or buf(0) = 233 Then      ' Ricca un msg possibile risposta
                            myCDC = New Byte(0 To 3) {}
                            With New clsCripto
                                .Decifra(buf, mgOffs, connKOWN, connKREM, buf.Length, connIDENT)
                                ' Codice moved in byte array
                                Array.Copy(buf, buf.Length - 8, myCDC, 0, 4)
                                ' CalcCRC runs over all but the last four bytes. Then the four
                                ' bytes from Length-8 to Length-5 must match myCDC in reversed
                                ' order: myCDC(0) against buf(Length-5) and myCDC(3) against
                                ' buf(Length-8). For a 20-byte packet these are bytes 12 to 15.
                                Dim CrcOk As Boolean = .CalcCRC(buf, myCDC, buf.Length - 4, 0)
                                If CrcOk Then
                                    For i As Integer = 0 To 3
                                        If myCDC(i) <> buf(buf.Length - 5 - i) Then
                                            CrcOk = False
                                        End If
                                    Next
                                End If
                                ' vect only labels the debug display with the route the reply came
                                ' on.
                                Dim vect As myGlobal.Vector = myGlobal.Vector.usb
                                If WebSelect = True Then vect = myGlobal.Vector.web
                                displayForDebug(buf, vect, myGlobal.info.DatiRicevuti)
                                ' Invio comando "Muting" eseguito correttamente.
                                If CrcOk Then
                                    ' On a good reply the route picks the next send state: upSendU
                                    ' over USB or upRemSendUU over the web, both handled by the
                                    ' same Case below.
                                    caseStatusUpLoad = myGlobal.stUp.upSendU
                                    If WebSelect = True Then caseStatusUpLoad = myGlobal.stUp.upRemSendUU
                                    TimeOutUpLoad = False
                                    ' The timeout handler is detached, and evIOUpLoad is raised
                                    ' with no packet so that the load request is sent next.
                                    RemoveHandler TimerTOUpLoad.Elapsed, AddressOf TimerTOUpLoad_Elapsed
                                    RaiseEvent evIOUpLoad(Nothing, mgOffs, IPEndpoint, sessID)
                                End If
                            End With
                        End If
                    Else
                        ' With no packet this step acts only once TimeOutUpLoad is set. A Nothing
                        ' buf before then leaves the state waiting.
                        If TimeOutUpLoad = True Then
                            WrWarn("Time Out!")
                            buf = Nothing
                            CloseUpLoadFW()
                            SetThreadSafeProperty(lblWarnUpLoad, Function() lblWarnUpLoad.Text, "ATTENZIONE" + vbCrLf + vbCrLf + "PROCEDURA DI UPLOAD NON ESEGUIBILE PER PROBLEMI DI COMUNICAZIONE" + vbCrLf + "CON LA PERIFERICA. VERIFICARE IL COLLEGAMENTO!")
                        End If
                    End If
                Case myGlobal.stUp.upSendU, myGlobal.stUp.upRemSendUU   ' Invia comando "Request To Load"
                    ' UpLoadOn is cleared here and set True only when the ready reply arrives in
                    ' the ack step.
                    UpLoadOn = False
                    Dim CCRC() As Byte = New Byte(0 To 3) {}
                    ' The USB command is byte 0 the type, byte 1 zero and bytes 2 to 5 the CRC. ix
                    ' = 6 is both the CRC span and the send length, so the seventh array byte is
                    ' never sent.
                    Dim inDt() As Byte = New Byte(0 To 6) {}
                    Dim ix As Integer = 6
                    If Not WebSelect Then       ' non Presente da WEB->Unisci
                        inDt(0) = TypeUpload
                        inDt(1) = 0
                        With New clsCripto
                            ' The CRC is taken over the six bytes while bytes 2 to 5 are still
                            ' zero. It is then stored highest index first, with CCRC(3) in byte 2
                            ' down to CCRC(0) in byte 5.
                            .CalcCRC(inDt, CCRC, ix, 0)
                            inDt(2) = CCRC(3)
                            inDt(3) = CCRC(2)
                            inDt(4) = CCRC(1)
                            inDt(5) = CCRC(0)
                            caseStatusUpLoad = myGlobal.stUp.upAckU
                            ix = 6
                        End With
                    Else            ' presente da WEB->Unisci
                        ' In inDt adesso c'è solo il primo parametro...
                        ' Il secondo è il campo Address e va aggiunto poi...
                        ReDim inDt(0 To 100)
                        ' ix starts at 0 and CreaMsg advances it to the message length. TypeUpload
                        ' is both the command character and the single parameter byte.
                        ix = 0
                        Dim connCodeU32 As UInt32 = BitConverter.ToUInt32(connCODE, 0)
                        Dim Crea As New clsMsg
                        ' Crea messaggio x la periferica
                        Dim para() As Byte = New Byte(0 To 0) {}
                        para(0) = TypeUpload
                        Crea.CreaMsg(inDt, ix, Chr(TypeUpload), clsEnum.enHostType.headGenericHost, connCodeU32, connIDENT, connKOWN, connKREM, mgOffs, 0, 0, Nothing, para, Nothing, Nothing, 0, 1)
                        ' Keeps the ix bytes reported by CreaMsg plus four more, and ix grows by 4
                        ' so those trailing bytes are sent too. Every web send in this method is
                        ' trimmed the same way.
                        ReDim Preserve inDt(0 To ix + 3)   'Tronca dati in eccesso
                        ix += 4                            'protocollo
                        caseStatusUpLoad = myGlobal.stUp.upRemAckUU
                    End If
                    ' Both routes send here, with the state already moved to its ack step.
                    SendMsg(inDt, ix, myGlobal.Vector.none, IPEndpoint, sessID)
                    '       Comando inviato (2° step)
                Case myGlobal.stUp.upAckU, myGlobal.stUp.upRemAckUU, myGlobal.stUp.upRemAckTO   ' verifica risposta check "AliveCheck"
                    Dim myCDC As Byte()
                    ' test se è la risposta del centrale al comando
                    Dim myEsito As Boolean = False
                    Dim myRisp As Boolean = False
                    If Not IsNothing(buf) Then
                        Dim vect As myGlobal.Vector = myGlobal.Vector.usb       '   proviene dal canale USB
                        If Not WebSelect Then       ' non Presente da WEB->Unisci
                            displayForDebug(buf, vect, myGlobal.info.DatiRicevuti)
                            ' Over USB the reply is accepted when its second byte is 79. No CRC
                            ' check is made on this route.
                            If buf(1) = 79 Then
                                myRisp = True
                                myEsito = True
                            End If
                        Else
                            vect = myGlobal.Vector.web      ' proviene dal canale WEB
                            displayForDebug(buf, vect, myGlobal.info.DatiRicevuti)
                            If buf(0) = 22 Or buf(0) = 233 Then      ' Ricca un msg possibile risposta
                                myCDC = New Byte(0 To 3) {}
                                With New clsCripto
                                    .Decifra(buf, mgOffs, connKOWN, connKREM, buf.Length, connIDENT)
                                    ' Codice moved in byte array
                                    Array.Copy(buf, buf.Length - 8, myCDC, 0, 4)
                                    ' The same decrypt and reversed-CRC comparison as in the MUTE
                                    ' reply. Beyond the CRC, the byte at 6 + mgOffs must be 79.
                                    myEsito = .CalcCRC(buf, myCDC, buf.Length - 4, 0)
                                    If myEsito Then
                                        For i As Integer = 0 To 3
                                            If myCDC(i) <> buf(buf.Length - 5 - i) Then
                                                myEsito = False
                                            End If
                                        Next
                                        If buf(6 + mgOffs) <> 79 Then myEsito = False
                                    End If
                                    If myEsito Then
                                        ' After the UU ack, the state goes to upRemSendTO and
                                        ' evIOUpLoad fires, so the timeout command is sent next.
                                        ' Only the ack to that command sets myRisp and ends the
                                        ' startup.
                                        If caseStatusUpLoad = myGlobal.stUp.upRemAckTO Then
                                            WrWarn("Write To OK")
                                            myRisp = True
                                        Else
                                            WrWarn("Write <UU> OK")
                                            buf = Nothing
                                            CloseUpLoadFW()
                                            caseStatusUpLoad = myGlobal.stUp.upRemSendTO
                                            RaiseEvent evIOUpLoad(Nothing, mgOffs, IPEndpoint, sessID)
                                        End If
                                    End If
                                End With
                            End If
                        End If
                        ' Ready: upNull matches no Case in this method, so further calls do
                        ' nothing until the state is changed elsewhere. UpLoadOn is set True.
                        If myRisp = True Then
                            buf = Nothing
                            CloseUpLoadFW()
                            caseStatusUpLoad = myGlobal.stUp.upNull
                            UpLoadOn = True
                            SetThreadSafeProperty(lblWarnUpLoad, Function() lblWarnUpLoad.Text, "PERIFERICA PRONTA." + vbCrLf + "Click su <Avvia Upload>")
                        End If
                        ' Reached for any packet that fails. On the web that is a wrong first
                        ' byte, a failed CRC or a result other than 79. Over USB it is a second
                        ' byte other than 79.
                        If myEsito = False Then         ' busta ricevuta ma vuota.
                            WrWarn("Problemi durante la procedura di avvio UPLOAD!" + vbCrLf + " Chiudere il panello di Upload" + vbCrLf + "Eseguire un RESET della periferica e riprovare")
                            RemoveHandler TimerTOUpLoad.Elapsed, AddressOf TimerTOUpLoad_Elapsed
                            buf = Nothing
                            CloseUpLoadFW()
                        End If
                    Else                 ' La busta è vuota
                        ' With no packet, the startup is abandoned only once the timeout flag is
                        ' set.
                        If TimeOutUpLoad = True Then
                            WrWarn("TIME OUT durante la procedura di avvio UPLOAD!" + vbCrLf + " Chiudere il panello di Upload" + vbCrLf + "Eseguire un comando di RESET della periferica e riprovare")
                            SetThreadSafeProperty(lblWarnUpLoad, Function() lblWarnUpLoad.Text, "TIME OUT!!")
                            RemoveHandler TimerTOUpLoad.Elapsed, AddressOf TimerTOUpLoad_Elapsed
                            buf = Nothing
                            CloseUpLoadFW()
                        End If
                    End If
                Case myGlobal.stUp.upRemSendTO
                    Dim xDt() As Byte = New Byte(0 To 100) {}
                    Dim ixDt As Integer = 0
                    Dim connCodeU32 As UInt32 = BitConverter.ToUInt32(connCODE, 0)
                    Dim Crea As New clsMsg
                    Dim CMD() As Byte
                    Dim ParamB As Byte()

                    ' CMD holds five bytes: the code 84, then the four bytes of the timeout value.
                    ReDim CMD(4)
                    CMD(0) = 84   '"T" = Set Time Out 
                    ParamB = New Byte(0 To 3) {}
                    ' The field value is divided by 10 and sent as four little-endian bytes after
                    ' the "T" code. For example, "3000" gives 300, sent as bytes 44, 1, 0, 0. Text
                    ' that is empty, negative or not numeric makes CUInt throw; the Catch below
                    ' reports the exception and closes the upload.
                    ParamB = BitConverter.GetBytes(CUInt(CUInt(txtTOUpLoad.Text) \ 10))
                    CMD(1) = ParamB(0)
                    CMD(2) = ParamB(1)
                    CMD(3) = ParamB(2)
                    CMD(4) = ParamB(3)
                    ' Sent as the parameter of a CreaMsg message with TypeUpload as the command
                    ' character, like the UU request. Its ack returns to the Case above as
                    ' upRemAckTO.
                    Crea.CreaMsg(xDt, ixDt, Chr(TypeUpload), clsEnum.enHostType.headGenericHost, connCodeU32, connIDENT, connKOWN, connKREM, mgOffs, 0, 0, Nothing, CMD, Nothing, Nothing, 0, 1)
                    caseStatusUpLoad = myGlobal.stUp.upRemAckTO
                    ReDim Preserve xDt(0 To ixDt + 3)
                    SendMsg(xDt, ixDt + 4, myGlobal.Vector.none, IPEndpoint, sessID)
                ' Sends one block of myFw starting at ixAddRom. Over USB the packet is byte 0
                ' TypeWriteUp, bytes 1 and 2 the block length (low byte first), bytes 3 to 6
                ' ixAddRom in machine byte order, the data from byte 7, then a four-byte CRC. Over
                ' the web the same bytes without the CRC become the parameter of a CreaMsg
                ' message.
                Case myGlobal.stUp.upSendBlk, myGlobal.stUp.upRemSendBlk   ' Invia comando "Download"

                    ' Over USB, 7 header bytes, the data and 4 CRC bytes must fit in these 1101
                    ' bytes, so a block can hold at most 1090 bytes.
                    Dim xDt() As Byte = New Byte(0 To 1100) {}  '1100, Buffer per trasmettere il programma
                    Dim ixDt As Integer = 0
                    Dim CCRC() As Byte = New Byte(0 To 3) {}
                    If Not WebSelect Then       ' non Presente da WEB->Unisci
                        ' In inDt adesso c'è solo il primo parametro...
                        ' Il secondo è il campo Address e va aggiunto poi...
                        xDt(0) = TypeWriteUp
                        Dim ASize As Integer
                        Dim Addr() As Byte = New Byte(0 To 3) {}
                        Addr = BitConverter.GetBytes(ixAddRom)
                        For ii As Integer = 0 To 3
                            xDt(3 + ii) = Addr(ii)
                        Next
                        ASize = 0
                        ' In inDt(3) = Size address x invio pkt
                        If ixAddRom + lngBlockRom < SizeFileRead - 1 Then
                            ASize = lngBlockRom - 1
                        Else
                            ASize = SizeFileRead - ixAddRom - 1
                        End If
                        ' The length goes out as two bytes: 452 gives xDt(2) = 1 and xDt(1) = 196,
                        ' and a full 1024 gives 4 and 0.
                        xDt(2) = (ASize + 1) \ 256
                        xDt(1) = (ASize + 1) Mod 256
                        ' nxtAddRom only records where the next block would start. ixAddRom moves
                        ' to it in the ack step after a good reply, so a block can be resent from
                        ' the same address.
                        nxtAddRom = ixAddRom + ASize + 1
                        For i As Integer = 0 To ASize
                            xDt(7 + i) = myFw(ixAddRom + i)
                        Next
                        ' Total length is 7 header bytes + (ASize + 1) data bytes + 4 CRC bytes =
                        ' ASize + 12. The CRC covers all of it with the CRC slot zeroed, and ASize
                        ' + 8 is that slot's first index.
                        ixDt = ASize + 12
                        ASize += 8
                        xDt(ASize) = 0
                        xDt(ASize + 1) = 0
                        xDt(ASize + 2) = 0
                        xDt(ASize + 3) = 0
                        With New clsCripto
                            .CalcCRC(xDt, CCRC, ixDt, 0)
                            ' Stored in the same reversed order as the short commands, CCRC(3)
                            ' first.
                            xDt(ASize) = CCRC(3)
                            xDt(ASize + 1) = CCRC(2)
                            xDt(ASize + 2) = CCRC(1)
                            xDt(ASize + 3) = CCRC(0)
                            caseStatusUpLoad = myGlobal.stUp.upAckBlk
                            ' ixDt = ASize + 4 here equals the earlier ASize + 12, and the buffer
                            ' is cut to exactly that length.
                            ixDt = ASize + 4
                            If ContaBlocchi = 169 Then
                                ContaBlocchi = ContaBlocchi
                            End If
                            ReDim Preserve xDt(0 To ixDt - 1)         'Tronca dati in eccesso
                        End With
                    Else            ' presente da WEB->Unisci
                        Dim ASize As Integer = 0
                        Dim connCodeU32 As UInt32 = BitConverter.ToUInt32(connCODE, 0)
                        Dim Crea As New clsMsg
                        Dim xxDt() As Byte = New Byte(0 To 1100) {}
                        xxDt(0) = TypeWriteUp
                        ' In inDt(3) = Size address x invio pkt
                        If ixAddRom + lngBlockRom < SizeFileRead - 1 Then
                            ASize = lngBlockRom - 1
                        Else
                            ASize = SizeFileRead - ixAddRom - 1
                        End If
                        xxDt(2) = (ASize + 1) \ 256
                        xxDt(1) = (ASize + 1) Mod 256
                        nxtAddRom = ixAddRom + ASize + 1
                        ' CCRC is reused on this route to hold the four address bytes.
                        CCRC = BitConverter.GetBytes(ixAddRom)
                        For ii As Integer = 0 To 3
                            xxDt(3 + ii) = CCRC(ii)
                        Next
                        For i As Integer = 0 To ASize
                            xxDt(7 + i) = myFw(ixAddRom + i)
                        Next
                        ASize += 8
                        ' xxDt is cut to header plus data, ASize + 8 bytes with ASize already
                        ' raised by 8, and no CRC. CreaMsg then builds the message into xDt
                        ' starting from ixDt = 0.
                        ReDim Preserve xxDt(0 To ASize - 1)         'Tronca dati in eccesso
                        Crea.CreaMsg(xDt, ixDt, Chr(TypeUpload), clsEnum.enHostType.headGenericHost, connCodeU32, connIDENT, connKOWN, connKREM, mgOffs, 0, 0, Nothing, xxDt, Nothing, Nothing, 0, 1)
                        ReDim Preserve xDt(0 To ixDt + 3)                                 'Tronca dati in eccesso
                        ixDt += 4                                                          'protocollo
                        caseStatusUpLoad = myGlobal.stUp.upRemAckBlk
                    End If
                    ' The offset box shows the address of the block being sent, not nxtAddRom.
                    SetThreadSafeProperty(txtOffsetUpLoad, Function() txtOffsetUpLoad.Text, ixAddRom.ToString)
                    If ContaBlocchi = 169 Then
                        ContaBlocchi = ContaBlocchi
                    End If
                    SendMsg(xDt, ixDt, myGlobal.Vector.none, IPEndpoint, sessID)
                '       Messaggio inviato con comando "Write To" (3° passo)
                Case myGlobal.stUp.upAckBlk, myGlobal.stUp.upRemAckBlk  ' verifica risposta "Download"
                    Dim myEsito As Boolean = False
                    Dim vect As myGlobal.Vector = myGlobal.Vector.usb       '   proviene dal canale USB
                    If TimeOutUpLoad = True Then    ' se superato TO invia alla gestione la CallBack
                        TimeOutUpLoad = False
                        If caseStatusUpLoad = myGlobal.stUp.upRemAckBlk Then vect = myGlobal.Vector.web     '   proviene dal canale WEB
                        buf = Nothing
                        CheckTipoTimeOut(Nothing, vect, mgOffs, IPEndpoint, sessID)
                    Else        ' non ho intercettato un TO
                        If Not IsNothing(buf) Then
                            If caseStatusUpLoad = myGlobal.stUp.upRemAckBlk Then
                                Dim myCDC As Byte()
                                ' test se è la risposta del centrale al comando
                                ' Ricava un msg possibile risposta
                                myCDC = New Byte(0 To 3) {}
                                With New clsCripto
                                    .Decifra(buf, mgOffs, connKOWN, connKREM, buf.Length, connIDENT)
                                    ' Codice moved in byte array
                                    Array.Copy(buf, buf.Length - 8, myCDC, 0, 4)
                                    ' The same decrypt and reversed-CRC check as the earlier web
                                    ' replies, followed by the result byte at 6 + mgOffs.
                                    myEsito = .CalcCRC(buf, myCDC, buf.Length - 4, 0)
                                    If myEsito Then
                                        For i As Integer = 0 To 3
                                            If myCDC(i) <> buf(buf.Length - 5 - i) Then
                                                myEsito = False
                                            End If
                                        Next
                                        ' Result codes other than 79 all count as failure. 70
                                        ' shows FAIL and adds to cntFail, 69 shows ERROR, and 45
                                        ' is shown as a spontaneous message.
                                        If buf(6 + mgOffs) <> 79 Then
                                            myEsito = False
                                            If buf(6 + mgOffs) = 70 Then
                                                SetThreadSafeProperty(lblDebug, Function() lblDebug.Text, " FAIL")
                                                cntFail += 1
                                            End If
                                            If buf(6 + mgOffs) = 69 Then
                                                SetThreadSafeProperty(lblDebug, Function() lblDebug.Text, " ERROR")
                                            End If
                                            If buf(6 + mgOffs) = 45 Then
                                                SetThreadSafeProperty(lblDebug, Function() lblDebug.Text, " (-) Then Messaggio spontaneo")
                                            End If
                                        End If

                                        ' A FAIL gets one resend of the same block. Starting from
                                        ' cntFail = 0, the FAIL above makes it 1, this test
                                        ' passes, cntFail becomes 2, ProvaRetryPkt is set and
                                        ' myEsito is forced True. If the resend also fails,
                                        ' cntFail becomes 3, and the set flag turns it into a
                                        ' failure and clears both flags. A good reply clears the
                                        ' flags and cntFail. ERROR and the other codes get no
                                        ' resend.
                                        If myEsito = False Then
                                            If buf(6 + mgOffs) = 70 Then
                                                If ProvaRetryPkt = True Or ProvaRetryPkt2 = True Then
                                                    myEsito = False
                                                    ProvaRetryPkt = False
                                                    ProvaRetryPkt2 = False
                                                Else
                                                    If cntFail < 2 Then
                                                        cntFail += 1
                                                        myEsito = True
                                                        ProvaRetryPkt = True
                                                    End If
                                                End If
                                            End If
                                        Else
                                            ProvaRetryPkt = False
                                            ProvaRetryPkt2 = False
                                            cntFail = 0
                                        End If
                                    End If
                                    If myEsito = True Then
                                        If nxtAddRom < SizeFileRead Then
                                            ' With the retry flag set, ixAddRom and ContaBlocchi
                                            ' stay as they are, so upRemSendBlk sends the same
                                            ' block again.
                                            If ProvaRetryPkt = False Then
                                                ixAddRom = nxtAddRom
                                                ContaBlocchi += 1
                                                SetThreadSafeProperty(txtNumBlocco, Function() txtNumBlocco.Text, ContaBlocchi.ToString)
                                                SetThreadSafeProperty(lblDebug, Function() lblDebug.Text, "OK a Blocco " + ixAddRom.ToString)
                                                OnOffProgressBar(True, 1)
                                            Else
                                                SetThreadSafeProperty(lblDebug, Function() lblDebug.Text, "-----")       ' ripete invio pkt
                                            End If

                                            caseStatusUpLoad = myGlobal.stUp.upRemSendBlk
                                        Else
                                            ' Once nxtAddRom reaches SizeFileRead, the end command
                                            ' follows.
                                            caseStatusUpLoad = myGlobal.stUp.upRemSendX
                                        End If
                                        vect = myGlobal.Vector.web     '   proviene dal canale WEB
                                        myEsito = True
                                    Else
                                        WrWarn("Problemi di scrittura in FLASH!" + vbCrLf + " Chiudere il panello di Upload" + vbCrLf + "Eseguire un RESET della periferica e riprovare")
                                        SetThreadSafeProperty(lblWarnUpLoad, Function() lblWarnUpLoad.Text, "UPLOAD INTERROTTO PER PROBLEMI DI COMUNICAZIONE!" + "" +
                                                             "CHIUDERE IL PANNELLO DI UPLOAD, ESEGUIRE UN RESET E RIPROVARE")
                                        If Not IsNothing(buf) Then displayForDebug(buf, vect, myGlobal.info.DatiRicevuti)
                                        RemoveHandler TimerTOUpLoad.Elapsed, AddressOf TimerTOUpLoad_Elapsed
                                        buf = Nothing
                                        CloseUpLoadFW()
                                        ' On this abort the general I/O state is also set to idle
                                        ' and the progress bar is switched off.
                                        caseStatusIO = clsEnum.stateIDLE
                                        OnOffProgressBar(False, 1) ' ON/OFF PROGRESS BAR x IO
                                    End If
                                End With
                            Else
                                ' USB route: a second byte of 79 accepts the block and advances.
                                ' Any other packet leaves the state unchanged, so the step waits
                                ' for another packet or the timeout.
                                If buf(1) = 79 Then
                                    ContaBlocchi += 1
                                    If ContaBlocchi = 168 Then
                                        ContaBlocchi = ContaBlocchi
                                    End If
                                    SetThreadSafeProperty(txtNumBlocco, Function() txtNumBlocco.Text, ContaBlocchi.ToString)
                                    If nxtAddRom < SizeFileRead Then
                                        ixAddRom = nxtAddRom
                                        caseStatusUpLoad = myGlobal.stUp.upSendBlk
                                        SetThreadSafeProperty(lblDebug, Function() lblDebug.Text, " OK a Blocco " + ixAddRom.ToString)
                                        OnOffProgressBar(True, 1) ' ON/OFF PROGRESS BAR x IO
                                    Else
                                        caseStatusUpLoad = myGlobal.stUp.upSendX
                                    End If
                                    myEsito = True
                                End If
                            End If
                            displayForDebug(buf, vect, myGlobal.info.DatiRicevuti)                          ' decodifica buf passato come parametro
                            If myEsito = True Then
                                buf = Nothing
                                ' caseStatusUpLoad is saved around CloseUpLoadFW and restored, so
                                ' the state chosen above is the one in force when evIOUpLoad
                                ' fires.
                                Dim cs As Integer = caseStatusUpLoad
                                CloseUpLoadFW()
                                caseStatusUpLoad = cs
                                RaiseEvent evIOUpLoad(Nothing, mgOffs, IPEndpoint, sessID)
                            End If
                        End If
                    End If
                ' End command, sent after the last block: the type byte TypeXUp, built and sent
                ' like the UU request on each route.
                Case myGlobal.stUp.upSendX, myGlobal.stUp.upRemSendX
                    Dim myCDC() As Byte = New Byte(0 To 3) {}
                    Dim inDt() As Byte = New Byte(0 To 5) {}
                    Dim ix As Integer = 6
                    If Not WebSelect Then       ' non Presente da WEB->Unisci
                        inDt(0) = TypeXUp
                        inDt(1) = 0
                        ' Calculate CRC
                        With New clsCripto
                            .CalcCRC(inDt, myCDC, ix, 0)
                            inDt(2) = myCDC(3)
                            inDt(3) = myCDC(2)
                            inDt(4) = myCDC(1)
                            inDt(5) = myCDC(0)
                            caseStatusUpLoad = myGlobal.stUp.upAckX
                        End With
                    Else            ' presente da WEB->Unisci
                        ' In inDt adesso c'è solo il primo parametro...
                        ' Il secondo è il campo Address e va aggiunto poi...
                        ReDim inDt(0 To 100)
                        ix = 0
                        Dim connCodeU32 As UInt32 = BitConverter.ToUInt32(connCODE, 0)
                        Dim Crea As New clsMsg
                        ' Crea messaggio x la periferica
                        Dim para() As Byte = New Byte(0 To 0) {}
                        para(0) = TypeXUp
                        Crea.CreaMsg(inDt, ix, Chr(TypeUpload), clsEnum.enHostType.headGenericHost, connCodeU32, connIDENT, connKOWN, connKREM, mgOffs, 0, 0, Nothing, para, Nothing, Nothing, 0, 1)
                        ReDim Preserve inDt(0 To ix + 3)   'Tronca dati in eccesso
                        ix += 4                            'protocollo
                        caseStatusUpLoad = myGlobal.stUp.upRemAckX
                    End If
                    SendMsg(inDt, ix, myGlobal.Vector.none, IPEndpoint, sessID)
                ' Final ack. On success the port is closed through ChiudiCOM(False) and the user
                ' is told the peripheral will reset. On a failed packet the label says the upload
                ' is incomplete. Either way the timer handler is detached and UpLoadOn is cleared,
                ' so any packet arriving here ends the upload.
                Case myGlobal.stUp.upAckX, myGlobal.stUp.upRemAckX   '   attesa Check x test EOF
                    Dim myCDC As Byte()
                    Dim myEsito As Boolean = False
                    ' test se è la risposta del centrale al comando
                    If Not IsNothing(buf) Then
                        Dim vect As myGlobal.Vector = myGlobal.Vector.usb
                        If Not WebSelect Then       ' non Presente da WEB->Unisci
                            ' Over USB only the second byte is tested, with no CRC check.
                            If buf(1) = 79 Then
                                CloseUpLoadFW()
                                ChiudiCOM(False)
                                myEsito = True
                            End If
                        Else
                            vect = myGlobal.Vector.web     '   proviene dal canale WEB
                            ' Ricca un msg possibile risposta
                            myCDC = New Byte(0 To 3) {}
                            With New clsCripto
                                .Decifra(buf, mgOffs, connKOWN, connKREM, buf.Length, connIDENT)
                                ' Codice moved in byte array
                                Array.Copy(buf, buf.Length - 8, myCDC, 0, 4)
                                myEsito = .CalcCRC(buf, myCDC, buf.Length - 4, 0)
                                If myEsito Then
                                    For i As Integer = 0 To 3
                                        If myCDC(i) <> buf(buf.Length - 5 - i) Then
                                            myEsito = False
                                        End If
                                    Next
                                    If buf(6 + mgOffs) <> 79 Then
                                        myEsito = False
                                    End If
                                    ' The Error and Fail codes only label lblDebug with ixAddRom.
                                    ' They already count as failure through the 79 test above.
                                    If buf(6 + mgOffs) = 69 Then
                                        SetThreadSafeProperty(lblDebug, Function() lblDebug.Text, " Error " + ixAddRom.ToString)
                                    End If
                                    If buf(6 + mgOffs) = 70 Then
                                        SetThreadSafeProperty(lblDebug, Function() lblDebug.Text, " Fail " + ixAddRom.ToString)
                                    End If
                                End If
                                If myEsito Then
                                    CloseUpLoadFW()
                                    myEsito = True
                                End If
                            End With
                        End If
                        displayForDebug(buf, vect, myGlobal.info.DatiRicevuti)
                        buf = Nothing
                        If Not myEsito Then
                            SetThreadSafeProperty(lblWarnUpLoad, Function() lblWarnUpLoad.Text, "UPLOAD NON COMPLETATO PER PROBLEMI DI COMUNICAZIONE!")
                            WrWarn("")
                        Else
                            SetThreadSafeProperty(lblWarnUpLoad, Function() lblWarnUpLoad.Text, "UPLOAD TERMINATO CORRETTAMENTE." + vbCrLf +
                                                 "ENTRO 10..20 SECONDI LA PERIFERICA EFFETTUERA' UN RESET GENERALE." + vbCrLf +
                                                 "CLICK su <Chiudi Upload>" + vbCrLf +
                                                 "PER RICOLLEGARSI ATTENDERE IL RESET E POI EFFETTUARE UN NUOVO SYNC")
                            ChiudiCOM(False)                    ' Chiudi USB
                            WrWarn("Upload Terminato. Attendere il reset della periferica.")
                        End If
                        RemoveHandler TimerTOUpLoad.Elapsed, AddressOf TimerTOUpLoad_Elapsed
                        buf = Nothing
                        CloseUpLoadFW()
                        OnOffProgressBar(False, 1) ' ON/OFF PROGRESS BAR x IO
                        UpLoadOn = False
                    Else
                        ' With no packet, the upload ends only once the timeout flag is set. Until
                        ' then the step keeps waiting.
                        If TimeOutUpLoad = True Then
                            WrWarn("Time Out!")
                            SetThreadSafeProperty(lblWarnUpLoad, Function() lblWarnUpLoad.Text, "UPLOAD NON COMPLETATO PER PROBLEMI DI COMUNICAZIONE!")
                            RemoveHandler TimerTOUpLoad.Elapsed, AddressOf TimerTOUpLoad_Elapsed
                            buf = Nothing
                            CloseUpLoadFW()
                            OnOffProgressBar(False, 1) ' ON/OFF PROGRESS BAR x IO
                        End If
                    End If
            End Select
        Catch ex As Exception
            ' A received packet that cannot be parsed is dropped and the armed timeout still runs.
            If IsNothing(buf) Then
                WrWarn(ex.Message)
                CloseUpLoadFW()
                OnOffProgressBar(False, 1) ' ON/OFF PROGRESS BAR x IO
            End If
        End Try

    End Sub
End Class
