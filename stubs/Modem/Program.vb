' Stand-in for the GSM modem of the SMS service window (formService): a plain AT-command modem in
' SMS text mode, on the far end of a pseudo-terminal pair made by socat. The program opens the
' other end as a serial port (formPortSetting lists it through SerialPort.GetPortNames).
'   socat pty,raw,echo=0,link=/dev/ttyUSB1 pty,raw,echo=0,link=/tmp/ttyUSB1.modem &
'   mono Modem.exe /tmp/ttyUSB1.modem
' It answers what formService sends: AT, ATZ, ATE, ATV, AT&C, AT&D, ATS, AT+CLIP, +CBST, +CMGF,
' +CR, +CRC, +CMEE, +CSDH, +CSMP, +CNMI (OK, kept; "?" reads them back), AT+CREG? (registered,
' +CREG: 0,1), AT+CSQ, AT+CMGS (the "> " prompt, then "+CMGS: n" and OK after the Ctrl-Z-ended
' text; Esc cancels), AT+CMGD (OK), AT+CMGR (+CMS ERROR: 321: nothing is stored), ERROR for the rest.
' A line "<number> <text>" on standard input arrives as an incoming SMS (+CMT), e.g.
'   +393331234567 PASS OK
' It logs what it takes (<<) and sends (>>) on standard output.
Module Program

    Private wr As FileStream
    Private ReadOnly wrLock As New Object
    Private echo As Boolean = True
    Private ReadOnly settings As New Dictionary(Of String, String)
    Private smsRef As Integer = 0

    ' Plain commands that take a number: Z E V Q H &C &D &F (values are not checked)
    Private ReadOnly basicCmds As String() = {"Z", "E", "V", "Q", "H", "&C", "&D", "&F"}
    Private ReadOnly setCmds As String() = {"CLIP", "CBST", "CMGF", "CR", "CRC", "CMEE", "CSDH", "CSMP", "CNMI", "CREG"}

    Function Main(args As String()) As Integer
        If args.Length <> 1 Then
            Console.Error.WriteLine("usage: Modem.exe <pseudo-terminal>")
            Return 1
        End If
        Dim rd As FileStream
        Try
            rd = New FileStream(args(0), FileMode.Open, FileAccess.Read, FileShare.ReadWrite, 1)
            wr = New FileStream(args(0), FileMode.Open, FileAccess.Write, FileShare.ReadWrite, 1)
        Catch ex As Exception
            Console.Error.WriteLine(ex.Message)
            Return 2
        End Try
        Console.WriteLine("GSM modem stand-in on " & args(0))
        Dim t As New Threading.Thread(AddressOf ReadStdin) With {.IsBackground = True}
        t.Start()

        Dim line As New StringBuilder
        Dim textMode As Boolean = False
        Dim buf(255) As Byte
        Do
            Dim n = rd.Read(buf, 0, buf.Length)
            If n = 0 Then
                ' the program closed its end: wait for it to open it again
                Threading.Thread.Sleep(200)
                Continue Do
            End If
            Console.WriteLine("<< " & Visible(Encoding.ASCII.GetString(buf, 0, n)))
            If echo AndAlso Not textMode Then Send(Encoding.ASCII.GetString(buf, 0, n))
            For i = 0 To n - 1
                Dim c = ChrW(buf(i))
                If textMode Then
                    If c = ChrW(26) Then
                        textMode = False
                        smsRef = smsRef Mod 255 + 1
                        Console.WriteLine("SMS to " & settings("CMGS") & ": " & Visible(line.ToString))
                        Send(vbCrLf & "+CMGS: " & smsRef & vbCrLf & vbCrLf & "OK" & vbCrLf)
                        line.Clear()
                    ElseIf c = ChrW(27) Then
                        textMode = False
                        Send(vbCrLf & "OK" & vbCrLf)
                        line.Clear()
                    ElseIf Not (c = vbLf AndAlso line.Length = 0) Then
                        ' the line end of the AT+CMGS command is not part of the text
                        line.Append(c)
                    End If
                ElseIf c = vbCr Then
                    Dim cmd = line.ToString.Trim
                    line.Clear()
                    If cmd <> "" Then
                        Dim reply = Execute(cmd)
                        If reply Is Nothing Then
                            textMode = True
                            Send(vbCrLf & "> ")
                        Else
                            Send(reply)
                        End If
                    End If
                ElseIf c <> vbLf AndAlso c <> ChrW(26) AndAlso c <> ChrW(27) Then
                    line.Append(c)
                End If
            Next
        Loop
    End Function

    ''' <summary>
    ''' Runs one command line; Nothing means AT+CMGS took the number and waits for the text.
    ''' </summary>
    Private Function Execute(cmd As String) As String
        Dim u = cmd.ToUpperInvariant
        If Not u.StartsWith("AT") Then Return vbCrLf & "ERROR" & vbCrLf
        Dim body = u.Substring(2)
        Dim info As String = ""
        If body.StartsWith("+") Then
            Dim m = Text.RegularExpressions.Regex.Match(body, "^\+([A-Z]+)(=\?|\?|=(.*))?$")
            If Not m.Success Then Return vbCrLf & "ERROR" & vbCrLf
            Dim name = m.Groups(1).Value
            Dim isQuery = m.Groups(2).Value = "?"
            Dim arg = m.Groups(3).Value
            Select Case name
                Case "CMGS"
                    If arg = "" Then Return vbCrLf & "ERROR" & vbCrLf
                    settings("CMGS") = arg.Trim(""""c)
                    Return Nothing
                Case "CREG"
                    If isQuery Then
                        info = "+CREG: " & If(settings.ContainsKey("CREG"), settings("CREG"), "0") & ",1"
                    ElseIf arg <> "" Then
                        settings("CREG") = arg
                    End If
                Case "CSQ"
                    info = "+CSQ: 20,0"
                Case "CMGD"
                    If m.Groups(2).Value = "=?" Then info = "+CMGD: (),(0-4)"
                Case "CMGR"
                    Return vbCrLf & "+CMS ERROR: 321" & vbCrLf
                Case Else
                    If Array.IndexOf(setCmds, name) < 0 Then Return vbCrLf & "ERROR" & vbCrLf
                    If isQuery Then
                        info = "+" & name & ": " & If(settings.ContainsKey(name), settings(name), "0")
                    ElseIf arg <> "" Then
                        settings(name) = arg
                    End If
            End Select
        Else
            ' a row of plain commands, e.g. ATE0V1 or AT&C1&D1 or ATS0=0
            Dim rest = body
            Do While rest <> ""
                Dim m = Text.RegularExpressions.Regex.Match(rest, "^(&?[A-Z])(\d*)")
                Dim ms = Text.RegularExpressions.Regex.Match(rest, "^S(\d+)(=\d+|\?)")
                If ms.Success Then
                    If ms.Groups(2).Value = "?" Then info = "000"
                    rest = rest.Substring(ms.Length)
                ElseIf m.Success AndAlso Array.IndexOf(basicCmds, m.Groups(1).Value) >= 0 Then
                    Select Case m.Groups(1).Value
                        Case "Z", "&F"
                            echo = True
                            settings.Clear()
                        Case "E"
                            echo = m.Groups(2).Value = "1"
                    End Select
                    rest = rest.Substring(m.Length)
                ElseIf rest.StartsWith("I") Then
                    info = "GSM modem stand-in"
                    rest = rest.Substring(1).TrimStart("0123456789".ToCharArray)
                Else
                    Return vbCrLf & "ERROR" & vbCrLf
                End If
            Loop
        End If
        If info <> "" Then Return vbCrLf & info & vbCrLf & vbCrLf & "OK" & vbCrLf
        Return vbCrLf & "OK" & vbCrLf
    End Function

    ''' <summary>
    ''' Each line "number text" is delivered to the program as an unsolicited +CMT.
    ''' </summary>
    Private Sub ReadStdin()
        Do
            Dim l = Console.ReadLine()
            If l Is Nothing Then Return
            l = l.Trim
            Dim sp = l.IndexOf(" "c)
            If sp < 1 Then
                Console.WriteLine("incoming SMS: <number> <text>")
                Continue Do
            End If
            Dim now = DateTimeOffset.Now
            Dim q = CInt(now.Offset.TotalMinutes / 15)
            Dim stamp = now.ToString("yy\/MM\/dd,HH:mm:ss") & If(q < 0, "-", "+") & Math.Abs(q).ToString("00")
            Send(vbCrLf & "+CMT: """ & l.Substring(0, sp) & ""","""",""" & stamp & """" & vbCrLf & l.Substring(sp + 1) & vbCrLf)
        Loop
    End Sub

    Private Sub Send(s As String)
        Dim b = Encoding.ASCII.GetBytes(s)
        SyncLock wrLock
            wr.Write(b, 0, b.Length)
            wr.Flush()
            Console.WriteLine(">> " & Visible(s))
        End SyncLock
    End Sub

    Private Function Visible(s As String) As String
        Return s.Replace(vbCr, "\r").Replace(vbLf, "\n").Replace(ChrW(26), "^Z").Replace(ChrW(27), "<ESC>")
    End Function

End Module
