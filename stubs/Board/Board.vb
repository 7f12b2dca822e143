' Stand-in for the alarm board: the board's side of the PC protocol (sync, reads, writes and
' commands, firmware upload, transparent modem, spontaneous frames), framed and encrypted with the
' program's own clsMsg and clsCripto. Frames come from a link (Program.vb) and replies go to Send.

Public Class Board

    Public ReadOnly Store As BoardStore
    Public ReadOnly Ident As Byte()         ' ID, fixed
    Public KeyBd As Byte() = New Byte(3) {} ' K_bd, new at each '@'
    Public KeyPc As Byte()                  ' K_pc of the last '@'; Nothing before a sync
    Public Ofs As Integer                   ' header form of the last request (0 short, 3 long)
    Public IdleSeconds As Integer = 5
    Public IsUdp As Boolean
    Public Send As Action(Of Byte())        ' the link writer: one call, one frame
    Public Rebooted As Boolean              ' set at BOOT, for the link to start again

    Dim chan As Byte
    Dim muteUntil As Date
    Dim lastTraffic As Date = Date.Now
    Dim lastKeepAlive As Date
    Dim transparent As Byte                 ' 0 off, 1 GSM modem, 2 IoT module
    Dim spontDone As Boolean
    Dim spontRnd As Byte()                  ' key of the last spontaneous frame, to check the PC's ack
    Dim perseoSent As Byte()
    Dim upBytes As Integer
    Dim registered As Boolean = True        ' modem registered on the network
    Dim cellOp As Integer

    ' Upload type bytes (request, write block, execute) of the program's firmware upload.
    Shared ReadOnly UpT As Byte() = {85, 118, 86, 117, 72}
    Shared ReadOnly UpW As Byte() = {87, 122, 90, 119, 74}
    Shared ReadOnly UpX As Byte() = {88, 121, 89, 120, 75}

    ' Cells the modem sees: operator, MCC, MNC, Rxlev, cell id.
    Shared ReadOnly Cells As String()() = {New String() {"TIM", "222", "01", "45", "5A1F"},
        New String() {"vodafone IT", "222", "10", "38", "1C07"}, New String() {"WINDTRE", "222", "88", "30", "0B3A"}}

    Public Sub New(tipo2G As Boolean, code As UInteger, id As UInteger)
        Store = New BoardStore(tipo2G, code)
        Ident = BitConverter.GetBytes(id)
        Store.AddEvent(305, True, 0, 0)     ' power on: system reset
    End Sub

#Region "Log"
    Public Shared Sub Log(what As String, Optional b As Byte() = Nothing)
        Dim s = Date.Now.ToString("HH:mm:ss.fff") & " " & what
        If b IsNot Nothing Then s &= vbLf & "               " & HexOf(b, b.Length)
        Console.WriteLine(s)
    End Sub

    Public Shared Function HexOf(b As Byte(), n As Integer) As String
        Return String.Join(" ", b.Take(n).Select(Function(x) x.ToString("X2")))
    End Function

    Sub Transmit(b As Byte(), what As String)
        Log("TX " & what, b)
        lastTraffic = Date.Now
        Try
            Send(b)
        Catch ex As Exception
            Log("   not sent: " & ex.Message)
        End Try
    End Sub
#End Region

#Region "Framing"
    Shared Function CrcOk(p As Byte(), n As Integer) As Boolean
        If n < 6 OrElse p.Length < n Then Return False
        Dim crc(3) As Byte
        Dim cc As New clsCripto
        cc.CalcCRC(p, crc, n)
        For i = 0 To 3
            If crc(i) <> p(n - 1 - i) Then Return False
        Next
        Return True
    End Function

    ' Decrypts a PC frame with the session keys (OWN = K_bd, PEER = K_pc). Returns the plaintext
    ' (wire length - 4) and the frame's key, or Nothing when the CRC does not match.
    Function Open(f As Byte(), fOfs As Integer, ByRef rnd As Byte()) As Byte()
        If KeyPc Is Nothing OrElse f.Length < 15 + fOfs Then Return Nothing
        Dim b = CType(f.Clone(), Byte())
        Dim cc As New clsCripto
        If Not cc.Decifra(b, fOfs, KeyBd, KeyPc, b.Length, Ident) Then Return Nothing
        If Not CrcOk(b, b.Length - 4) Then Return Nothing
        rnd = CType(cc.kRx.Clone(), Byte())
        ReDim Preserve b(b.Length - 5)
        Return b
    End Function

    ' One encrypted frame from the board: header (form fOfs), command, body, CRC.
    Function Seal(cmd As Char, body As Byte(), fOfs As Integer, keyPeer As Byte()) As Byte()
        Return BoardFrames.Seal(cmd, body, fOfs, Store.Code, chan, keyPeer, KeyBd, Ident)
    End Function

    ' Length of the first whole frame at the start of a stream buffer, or 0 while it is not complete.
    Public Function FrameLength(b As Byte()) As Integer
        If b.Length = 0 Then Return 0
        Select Case b(0)
            Case &HE9
                If b.Length < 4 Then Return 0
                Dim total = b(2) + 256 * b(3) + 4
                Return If(b.Length >= total, total, 0)
            Case &H16
                If b.Length >= 19 AndAlso b(6) = &H40 AndAlso CrcOk(b, 19) Then Return 19
                If Open(b, 0, Nothing) IsNot Nothing Then Return b.Length
                For l = 15 To b.Length - 1
                    If Open(b.Take(l).ToArray(), 0, Nothing) IsNot Nothing Then Return l
                Next
                Return 0
            Case &HA5
                Return If(b.Length >= 6, 6, 0)
        End Select
        If UpT.Contains(b(0)) OrElse UpX.Contains(b(0)) Then Return If(b.Length >= 6, 6, 0)
        If UpW.Contains(b(0)) Then
            If b.Length < 3 Then Return 0
            Dim total = b(1) + 256 * b(2) + 11
            Return If(b.Length >= total, total, 0)
        End If
        ' text: one line
        Dim e = Array.FindIndex(b, Function(x) x = 13 OrElse x = 10)
        If e < 0 Then Return 0
        If b(e) = 13 AndAlso e + 1 < b.Length AndAlso b(e + 1) = 10 Then e += 1
        Return e + 1
    End Function
#End Region

#Region "Receive"
    ' One frame from the PC.
    Public Sub Handle(f As Byte())
        SyncLock Me
            If f.Length = 0 Then Return
            lastTraffic = Date.Now
            Select Case f(0)
                Case &H16, &HE9
                    HandleFrame(f)
                Case &HA5
                    Log("RX keep-alive echo", f)
                Case &H2
                    TakePerseoAck(f)
                Case Else
                    If UpT.Contains(f(0)) OrElse UpW.Contains(f(0)) OrElse UpX.Contains(f(0)) Then
                        UsbUpload(f)
                    Else
                        HandleText(f)
                    End If
            End Select
        End SyncLock
    End Sub

    Sub HandleFrame(f As Byte())
        Dim fOfs = If(f(0) = &HE9, 3, 0)
        If f.Length < 11 + fOfs Then
            Log("RX short frame, ignored", f)
            Return
        End If
        If f.Length = 19 + fOfs AndAlso f(6 + fOfs) = &H40 AndAlso CrcOk(f, f.Length) Then
            Sync(f, fOfs)
            Return
        End If
        Dim rnd As Byte() = Nothing
        Dim p = Open(f, fOfs, rnd)
        If p Is Nothing Then
            Log("RX frame that does not decrypt with the session keys, ignored", f)
            Return
        End If
        Ofs = fOfs
        If fOfs = 0 Then chan = f(1)
        Dim cmd = ChrW(p(6 + fOfs))
        Log("RX '" & cmd & "'" & vbLf & "               plain " & HexOf(p, p.Length), f)
        Select Case cmd
            Case "R"c : ReadReply(p)
            Case "W"c, "X"c : Command(p, rnd)
            Case "+"c : TakeAck(rnd)
            Case "?"c : Transmit(Seal("?"c, New Byte() {Store.Csq, 0, 0, 0}, 3, KeyPc), "'?' signal " & Store.Csq)
            Case "H"c, "U"c, "u"c, "V"c, "v"c : WebUpload(p)
            Case Else : Log("   command not known, no answer")
        End Select
    End Sub

    ' '@': take K_pc, answer with code, K_bd and ID in the request's header form.
    Sub Sync(f As Byte(), fOfs As Integer)
        KeyPc = f.Skip(7 + fOfs).Take(4).ToArray()
        Dim pcCode = BitConverter.ToUInt32(f, 2 + fOfs)
        Dim pcIdent = BitConverter.ToUInt32(f, 11 + fOfs)
        Log("RX '@' sync, code " & pcCode & ", ident " & Hex(pcIdent) & ", K_pc " & HexOf(KeyPc, 4), f)
        If pcCode <> 0 AndAlso pcCode <> Store.Code Then Log("   (the PC asks for code " & pcCode & ", this board is " & Store.Code & ")")
        KeyBd = BitConverter.GetBytes(CUInt(New clsCripto().KeyRandom()))
        Ofs = fOfs
        chan = If(fOfs = 0, f(1), CByte(0))
        spontDone = False : spontRnd = Nothing : perseoSent = Nothing
        Dim m(40) As Byte, lng As Integer, code = Store.Code
        Dim mc As New clsMsg
        mc.CreaMsg(m, lng, "@"c, chan, code, Ident, KeyBd, Nothing, fOfs)
        ReDim Preserve m(lng - 1)
        Transmit(m, "'@' code " & code & ", K_bd " & HexOf(KeyBd, 4) & ", ident " & Hex(BitConverter.ToUInt32(Ident, 0)))
    End Sub

    ' '+' with an empty body, key fKey(reverse(request key)) as the program's BuildAckSend does.
    Sub SendAck(rnd As Byte(), what As String)
        Dim m(40) As Byte, lng As Integer, code = Store.Code
        Dim kRx = {rnd(3), rnd(2), rnd(1), rnd(0)}
        Dim mc As New clsMsg
        mc.CreaMsg(m, lng, "+"c, chan, code, Ident, KeyBd, KeyPc, Ofs, 0, 0, Nothing, Nothing, Nothing, kRx)
        ReDim Preserve m(lng + 3)
        Transmit(m, "'+' " & what)
    End Sub

    ' 'R': one record per item (tag, index, count, len, data; unknown tag: len 0), then 00.
    Sub ReadReply(p As Byte())
        Dim names As New List(Of String)
        Dim body = ReadBody(p, Ofs, AddressOf Store.Read, names)
        Transmit(Seal("R"c, body, Ofs, KeyPc), "'R' " & String.Join(" ", names))
    End Sub

    ' 'W' / 'X': tag, index, count, len, data. Applied, then acknowledged with '+'.
    Sub Command(p As Byte(), rnd As Byte())
        If p.Length < 19 + Ofs Then Return
        Dim tag = Encoding.ASCII.GetString(p, 7 + Ofs, 4)
        Dim idx As Integer = p(11 + Ofs), cnt As Integer = p(12 + Ofs)
        Dim l = Math.Min(p(13 + Ofs) + 256 * p(14 + Ofs), Math.Max(0, p.Length - 4 - (15 + Ofs)))
        Dim d = p.Skip(15 + Ofs).Take(l).ToArray()
        Dim d0 As Byte = If(l > 0, d(0), CByte(0))
        Dim what = tag & " "
        Select Case tag
            Case "MUTE"
                Dim s = If(l >= 4, BitConverter.ToUInt32(d, 0), 0UI)
                muteUntil = Date.Now.AddSeconds(s)
                what &= s & " s"
            Case "ARin", "ARex"
                If tag = "ARin" Then Store.Areas = Store.Areas Or d0 Else Store.Areas = Store.Areas And Not d0
                Store.AddEvent(401, tag = "ARin", d0, 1)
                what &= "areas now " & Store.Areas
            Case "SRin", "SRex"
                If d0 = &H80 Then
                    Store.SirenOn = (tag = "SRin")
                ElseIf tag = "SRin" Then
                    Store.SirenOff = Store.SirenOff And Not d0
                Else
                    Store.SirenOff = Store.SirenOff Or d0
                End If
                what &= "sirens " & If(Store.SirenOn, "on", "off") & ", disabled bits " & Store.SirenOff
            Case "ZNin", "ZNex"
                If d0 >= 1 AndAlso d0 <= 64 Then
                    Store.Excluded(d0 - 1) = (tag = "ZNex")
                    Store.AddEvent(570, tag = "ZNex", d0, 1)
                End If
                what &= "zone " & d0
            Case "OTst"
                For k = 0 To l - 1
                    If idx + k < 32 Then Store.Outputs(idx + k) = d(k)
                Next
                what &= "outputs " & HexOf(Store.Outputs, 32)
            Case "X485"
                Store.Scan485()
                what &= "scan: " & HexOf(Store.Bus485, 16)
            Case "WSin"
                what &= "mode " & d0 & ": " & Store.Learn(If(l > 1, d(1), 0))
            Case "WSex"
                what &= Store.Forget(If(l >= 4, BitConverter.ToUInt32(d, 0), 0UI))
            Case "WSrs"
                what &= "rolling codes cleared"
            Case "@xx@"
                transparent = d0
                what &= If(d0 = 1, "GSM modem", "IoT module") & " transparent"
            Case "TIME"
                If l >= 7 AndAlso Store.SetClock(d) Then Store.AddEvent(625, True, 0, 1)
                what &= Store.Clock().ToString("yyyy-MM-dd HH:mm:ss")
            Case "BOOT"
                what &= "reboot"
            Case Else
                Store.WriteParam(tag, idx, cnt, d)
                what &= "= " & HexOf(d, Math.Min(l, 24)) & If(l > 24, " ...", "")
        End Select
        SendAck(rnd, what)
        If tag = "BOOT" Then Reboot()
    End Sub

    ' BOOT (or the end of a firmware upload): the session and the modes are lost.
    Sub Reboot()
        KeyPc = Nothing
        transparent = 0 : muteUntil = Date.MinValue : spontRnd = Nothing : perseoSent = Nothing
        Store.AddEvent(305, True, 0, 0)
        Rebooted = True
        Log("   board restarted")
    End Sub

    ' The PC's '+' for a spontaneous frame: its key must be fKey(reverse(our key)).
    Sub TakeAck(rnd As Byte())
        If spontRnd Is Nothing Then
            Log("   stray ack, ignored")
            Return
        End If
        Dim want(3) As Byte
        Dim rev = {spontRnd(3), spontRnd(2), spontRnd(1), spontRnd(0)}
        Dim cc As New clsCripto
        cc.fKey(rev, want)
        Log("   ack of the spontaneous frame taken, key " & If(want.SequenceEqual(rnd), "as expected", "NOT fKey of ours"))
        spontRnd = Nothing
    End Sub

    Sub HandleText(f As Byte())
        Dim line = Encoding.ASCII.GetString(f).Trim(ChrW(13), ChrW(10), " "c)
        If line = "" Then Return
        Log("RX text """ & line & """")
        If transparent = 0 Then
            Log("   not in transparent mode, ignored")
            Return
        End If
        Dim r = Modem(line)
        If r <> "" Then Transmit(Encoding.ASCII.GetBytes(r), "modem: " & r.Replace(vbCrLf, " ").Trim())
    End Sub

    ' The modem behind the board in transparent mode.
    Function Modem(line As String) As String
        Dim u = line.ToUpperInvariant()
        Dim ok = vbCrLf & "OK" & vbCrLf
        Dim idU = BitConverter.ToUInt32(Ident, 0)
        If u = "AT+CSQ" Then Return vbCrLf & "+CSQ: " & Store.Csq & ",0" & vbCrLf & ok
        If u = "AT+CREG?" OrElse u = "AT+CGREG?" OrElse u = "AT+CEREG?" Then
            Return vbCrLf & u.Substring(2, u.Length - 3) & ": 0," & If(registered, 1, 0) & vbCrLf & ok
        End If
        If u = "AT+COPS?" Then Return vbCrLf & "+COPS: 0" & If(registered, ",0,""" & Cells(cellOp)(0) & """", "") & vbCrLf & ok
        If u = "AT+COPS=?" Then
            Return vbCrLf & "+COPS: " & String.Join(",", Cells.Select(Function(c, k) "(" & If(k = cellOp AndAlso registered, 2, 1) & ",""" & c(0) & """,""" & c(0) & """,""" & c(1) & c(2) & """)")) & ",,(0-4),(0-2)" & vbCrLf & ok
        End If
        If u.StartsWith("AT+COPS=") Then
            Dim k = Array.FindIndex(Cells, Function(c) u.Contains("""" & c(1) & c(2) & """"))
            If k >= 0 Then cellOp = k
            registered = Not u.StartsWith("AT+COPS=2")
            Store.Alarms = CByte(If(registered, Store.Alarms And Not 2, Store.Alarms Or 2))
            Return ok
        End If
        If u = "AT+CNETSCAN" Then
            Return vbCrLf & String.Join(vbCrLf, Cells.Select(Function(c) "Operator:""" & c(0) & """,MCC:" & c(1) & ",MNC:" & c(2) & ",Rxlev:" & c(3) & ",Cellid:" & c(4) & ",Arfcn:17")) & vbCrLf & ok
        End If
        ' IoT module: device ID and PAC, one line each with no OK
        If u = "AT$I=10" Then Return idU.ToString("X8") & vbCrLf
        If u = "AT$I=11" Then Return Store.Code.ToString("X8") & (idU Xor &H5A5A5A5AUI).ToString("X8") & vbCrLf
        If u.StartsWith("AT") Then Return ok
        Return ""
    End Function
#End Region

#Region "Firmware upload"
    ' Over USB: raw [T,0,CRC], [W,cnt,addr,data,CRC], [X,0,CRC]; answered [type,'O' or 'F',CRC].
    Sub UsbUpload(f As Byte())
        Dim ok = CrcOk(f, f.Length)
        Dim what As String
        If UpW.Contains(f(0)) Then
            ok = ok AndAlso f.Length = f(1) + 256 * f(2) + 11
            If ok Then upBytes += f.Length - 11
            what = "block at " & BitConverter.ToUInt32(f, 3) & ", " & (f.Length - 11) & " bytes"
        ElseIf UpT.Contains(f(0)) Then
            upBytes = 0
            what = "request to load"
        Else
            what = "execute, " & upBytes & " bytes taken"
        End If
        Log("RX upload (USB) " & what & If(ok, "", ", bad CRC"), f)
        Dim r = New Byte() {f(0), CByte(If(ok, 79, 70)), 0, 0, 0, 0}
        PutCrc(r, 6)
        Transmit(r, If(ok, "'O'", "'F'"))
        If ok AndAlso UpX.Contains(f(0)) Then Reboot()
    End Sub

    ' Over the web: encrypted, command = upload type, body [T] / ['T', timeout] / [W,cnt,addr,data] / [X].
    Sub WebUpload(p As Byte())
        Dim b = p.Skip(7 + Ofs).Take(p.Length - 11 - Ofs).ToArray()
        Dim ok = True
        Dim what As String
        If b.Length = 1 AndAlso UpT.Contains(b(0)) Then
            upBytes = 0
            what = "request to load"
        ElseIf b.Length = 5 AndAlso b(0) = 84 Then
            what = "timeout " & BitConverter.ToUInt32(b, 1) * 10
        ElseIf b.Length >= 7 AndAlso UpW.Contains(b(0)) Then
            ok = (b.Length = b(1) + 256 * b(2) + 7)
            If ok Then upBytes += b.Length - 7
            what = "block at " & BitConverter.ToUInt32(b, 3) & ", " & (b.Length - 7) & " bytes"
        ElseIf b.Length = 1 AndAlso UpX.Contains(b(0)) Then
            what = "execute, " & upBytes & " bytes taken"
        Else
            ok = False
            what = "not known"
        End If
        Log("   upload (web) " & what)
        Transmit(Seal(If(ok, "O"c, "F"c), New Byte() {}, Ofs, KeyPc), If(ok, "'O'", "'F'"))
        If ok AndAlso b.Length = 1 AndAlso UpX.Contains(b(0)) Then Reboot()
    End Sub
#End Region

#Region "Spontaneous"
    ' The first frame on a web link: the last event, encrypted with the session key if there is
    ' one. Without a session the PC cannot decrypt it and starts the sync.
    Public Sub Hello()
        SyncLock Me
            Dim ev = Store.Events(Store.Events.Count - 1)
            Transmit(Seal("S"c, EventBody(ev), Ofs, If(KeyPc, New Byte(3) {})), "'S' EVst " & HexOf(ev, 8) & If(KeyPc Is Nothing, " (no session yet)", ""))
        End SyncLock
    End Sub

    Shared Function EventBody(ev As Byte()) As Byte()
        Return Encoding.ASCII.GetBytes("EVst").Concat({CByte(0), CByte(1), CByte(8), CByte(0)}).Concat(ev).ToArray()
    End Function

    ' Called every few tens of ms: after a sync, when idle and not muted, a keep-alive (every 20 s)
    ' and once a spontaneous EVst event (periodic test), plus one 0x02 frame over UDP.
    Public Sub Tick()
        SyncLock Me
            If KeyPc Is Nothing OrElse transparent <> 0 OrElse Date.Now < muteUntil Then Return
            If (Date.Now - lastTraffic).TotalSeconds < IdleSeconds Then Return
            If spontDone AndAlso (Date.Now - lastKeepAlive).TotalSeconds < 20 Then Return
            Dim ka = New Byte() {&HAA, Ident(0), Ident(1), Ident(2), Ident(3), &H55}
            Transmit(ka, "keep-alive")
            lastKeepAlive = Date.Now
            If spontDone Then Return
            spontDone = True
            Thread.Sleep(300)
            Dim ev = Store.AddEvent(602, True, 0, 0)
            Dim m = Seal("S"c, EventBody(ev), Ofs, KeyPc)
            ' the key of our frame, as the PC takes it out
            Dim c = CType(m.Clone(), Byte()), cc As New clsCripto
            cc.Decifra(c, Ofs, KeyPc, KeyBd, c.Length, Ident)
            spontRnd = CType(cc.kRx.Clone(), Byte())
            Transmit(m, "'S' spontaneous EVst " & HexOf(ev, 8))
            If IsUdp Then
                Thread.Sleep(300)
                perseoSent = PerseoFrame()
                Transmit(perseoSent, "0x02 spontaneous frame")
            End If
        End SyncLock
    End Sub

    ' 42-byte 0x02 frame: 02 00 len seq(2) 00 IMEI(8, BCD) id=2 00 00 time(8, BCD) ... 03.
    Function PerseoFrame() As Byte()
        Dim f(41) As Byte
        f(0) = 2 : f(2) = 42 : f(3) = CByte(Store.Events.Count And 255)
        Dim imei = "35" & BitConverter.ToUInt32(Ident, 0).ToString("D13")
        Dim t = Store.Clock().ToString("yyMMddHHmmss") & "0000"
        For k = 0 To 7
            f(6 + k) = Bcd(imei, 2 * k)
            f(17 + k) = Bcd(t, 2 * k)
        Next
        f(14) = 2
        f(41) = 3
        Return f
    End Function

    Shared Function Bcd(s As String, i As Integer) As Byte
        Return CByte(((AscW(s(i)) - 48) << 4) Or If(i + 1 < s.Length, AscW(s(i + 1)) - 48, 0))
    End Function

    ' BuildAckUdp's answer: 02 00 1A seq IMEI (id|80) 41 flag time 03.
    Sub TakePerseoAck(f As Byte())
        If perseoSent Is Nothing OrElse f.Length < 25 Then
            Log("RX 0x02 frame, not expected, ignored", f)
            Return
        End If
        Dim ok = f(2) = &H1A AndAlso f(3) = perseoSent(3) AndAlso f(14) = &H82 AndAlso f(15) = &H41 AndAlso
                 f.Skip(5).Take(8).SequenceEqual(perseoSent.Skip(6).Take(8)) AndAlso f.Skip(17).Take(8).SequenceEqual(perseoSent.Skip(17).Take(8))
        Log("RX 0x02 ack " & If(ok, "matches our frame", "does NOT match our frame") & If(f(16) = &H57, ", asks for SMS", ""), f)
        perseoSent = Nothing
    End Sub
#End Region

End Class
