Imports System.Collections.Concurrent
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Threading
Imports System.Windows.Forms
Imports RALRINIA

''' <summary>
''' The SMS service window (formService, from formBase.btnSollecito) on a GSM modem: a socat pty
''' pair whose program end is a /dev/ttyUSBn link, listed by formPortSetting; the test answers on
''' the other end as a registered modem does.
''' </summary>
<Collection("UI")>
Public Class ServiceJobsTests
    Implements IDisposable

    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "gsm" & Guid.NewGuid().ToString("N"))
    ''' <summary>
    ''' Mod binds tighter than +, so a process id of 12345 gives 900 + 45, which is /dev/ttyUSB945;
    ''' the name always ends in 900 to 999.
    ''' </summary>
    Private ReadOnly port As String = "/dev/ttyUSB" & (900 + Process.GetCurrentProcess().Id Mod 100)
    Private ReadOnly socat As Process
    Private ReadOnly got As New BlockingCollection(Of String)   ' AT commands and SMS texts the modem took
    Private wr As FileStream

    Public Sub New()
        ' Without MONO_CONFIG nothing is set up and socat stays Nothing, which Dispose checks.
        If String.IsNullOrEmpty(Environment.GetEnvironmentVariable("MONO_CONFIG")) Then Return
        Directory.CreateDirectory(dir)
        File.Delete(port)
        ' socat links two raw ptys without echo: the program opens the port path, and the fake
        ' modem uses dir/m.
        socat = Process.Start(New ProcessStartInfo("socat", $"pty,raw,echo=0,link={port} pty,raw,echo=0,link={dir}/m") With {.UseShellExecute = False})
        Dim t0 = Date.Now
        ' Waits up to 5 s for both symlinks to exist before opening them.
        Do Until File.Exists(port) AndAlso File.Exists(dir & "/m")
            If (Date.Now - t0).TotalSeconds > 5 Then Throw New TimeoutException("socat")
            Thread.Sleep(20)
        Loop
        ' Separate read and write streams on the same pty end, each with a buffer size of 1 so
        ' FileStream holds back as little as possible.
        Dim rd As New FileStream(dir & "/m", FileMode.Open, FileAccess.Read, FileShare.ReadWrite, 1)
        wr = New FileStream(dir & "/m", FileMode.Open, FileAccess.Write, FileShare.ReadWrite, 1)
        ' A background thread, so the reader cannot keep the test process alive.
        Call New Thread(Sub() Answer(rd)) With {.IsBackground = True}.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Nothing was started when the constructor returned early.
        If socat Is Nothing Then Return
        ' Killing socat closes the pty, which makes the reader's Read throw and ends the Answer
        ' thread.
        socat.Kill()
        socat.WaitForExit()
        File.Delete(port)
        Directory.Delete(dir, True)
    End Sub

    Private Sub Send(s As String)
        wr.Write(Encoding.ASCII.GetBytes(s), 0, s.Length)
        wr.Flush()
    End Sub

    ''' <summary>OK to each command, +CREG: 0,1 registered, the "> " prompt of AT+CMGS, +CMGS after the text.</summary>
    Private Sub Answer(rd As FileStream)
        ' When text is True the modem is inside an SMS body, between the AT+CMGS prompt and
        ' Ctrl-Z.
        Dim line As New StringBuilder, text As Boolean, b(255) As Byte, n As Integer
        Do
            Try
                ' Read fails once socat is gone, which ends the thread.
                n = rd.Read(b, 0, b.Length)
            Catch ex As IOException
                Return
            End Try
            For Each c In Encoding.ASCII.GetString(b, 0, n)
                ' Ctrl-Z (26) ends the SMS body; the body is recorded and answered as a sent
                ' message.
                If c = ChrW(26) Then
                    ' The line feed after the AT+CMGS command's CR arrives once text mode has
                    ' begun, so it would lead the body; it is trimmed here.
                    got.Add(line.ToString().TrimStart(ChrW(10)))
                    line.Clear()
                    text = False
                    Send(vbCrLf & "+CMGS: 7" & vbCrLf & vbCrLf & "OK" & vbCrLf)
                ElseIf c = vbCr AndAlso Not text Then
                    Dim cmd = line.ToString().Trim()
                    line.Clear()
                    ' Empty lines, such as a CR left over after an LF, produce no answer.
                    If cmd = "" Then Continue For
                    got.Add(cmd)
                    ' AT+CMGS= switches to body mode and replies with the "> " prompt instead of
                    ' OK.
                    text = cmd.StartsWith("AT+CMGS=")
                    Send(If(text, vbCrLf & "> ", If(cmd = "AT+CREG?", vbCrLf & "+CREG: 0,1" & vbCrLf, "") & vbCrLf & "OK" & vbCrLf))
                ElseIf c <> vbLf OrElse text Then
                    line.Append(c)
                End If
            Next
        Loop
    End Sub

    ''' <summary>Pumps the UI thread while it waits: the program's serial reader Invokes it.</summary>
    Private Shared Function Until(cond As Func(Of Boolean), Optional s As Integer = 10) As Boolean
        ' Application.DoEvents keeps the UI thread processing the program's Invoke calls while the
        ' test waits on it.
        Dim t = Date.Now.AddSeconds(s)
        Do Until cond() OrElse Date.Now > t
            Application.DoEvents()
            Thread.Sleep(20)
        Loop
        ' The condition is checked once more here, so success that lands at the deadline still
        ' counts.
        Return cond()
    End Function

    Private Function NextLine(Optional s As Integer = 5) As String
        Dim line As String = Nothing
        ' The IsNot Nothing guard stops Until's final cond() call from taking a second item after
        ' the first; on timeout the result is Nothing.
        Until(Function() line IsNot Nothing OrElse got.TryTake(line), s)
        Return line
    End Function

    ''' <summary>
    ''' formBase (the default instance, as the program has it), the service window opened from it;
    ''' stage 1: the port chosen in formPortSetting and opened; stage 2: the modem also initialised.
    ''' </summary>
    Private Sub Run(stage As Integer, body As Action(Of formBase, formService))
        Ui.Run(Sub()
                   Dim fb = Global.RALRINIA.My.MyProject.Forms.formBase
                   Try
                       fb.Show()
                       ' Waits for formBase to clear its startup flag before using its buttons.
                       Until(Function() Not fb.startup)
                       Ui.Click(fb.btnSollecito)
                       ' Single throws unless the button opened exactly one service window.
                       Dim svc = Application.OpenForms.OfType(Of formService)().Single()
                       If stage >= 1 Then
                           ' The timer is armed before the click, so it can still fill in the port
                           ' dialog if the click does not return until that dialog closes.
                           Dim pick As New Windows.Forms.Timer With {.Interval = 100}
                           AddHandler pick.Tick, Sub()
                                                     Dim dlg = Application.OpenForms.OfType(Of formPortSetting)().FirstOrDefault()
                                                     ' Polls every 100 ms until the dialog is visible,
                                                     ' then stops so the port is chosen only once.
                                                     If dlg Is Nothing OrElse Not dlg.Visible Then Return
                                                     pick.Stop()
                                                     dlg.cmbPort.SelectedItem = port
                                                     Ui.Click(dlg.btnOK)
                                                 End Sub
                           pick.Start()
                           Ui.Click(svc.btnComGsm)
                       End If
                       If stage >= 2 Then
                           Ui.Click(svc.btnInitModem)
                           ' On failure the modem log is given as the assertion message.
                           Assert.True(Until(Function() svc.lblStatoModem.Text = "Modem REGISTRATO"), svc.txtModem.Text)
                           ' Drains the init commands so the body's NextLine calls see only what
                           ' the body itself causes.
                           Do While got.TryTake(Nothing)
                           Loop
                           svc.txtMyPassword.Text = "123456"
                           svc.txtMyIdent.Text = "1234abcd"
                           svc.txtcode.Text = "4321"
                           svc.txtPublicIP.Text = "127.0.0.1"
                           svc.txtMyPort.Text = "5000"
                           svc.txtPerPhone.Text = "+393331234567"
                       End If
                       body(fb, svc)
                   Finally
                       ' ToList copies the list first, because closing a form changes OpenForms.
                       For Each f In Application.OpenForms.OfType(Of formService)().ToList()
                           f.Close()
                       Next
                       fb.Close()
                   End Try
               End Sub)
    End Sub

    ''' <summary>Clicks a send button; returns the SMS text the modem took, once the window says it went.</summary>
    Private Function Sent(svc As formService, btn As Button) As String
        Ui.Click(btn)
        ' Each send first gives the AT+CMGS command with the number, then the body ended by
        ' Ctrl-Z.
        Assert.Equal("AT+CMGS=+393331234567", NextLine())
        Dim text = NextLine()
        Assert.True(Until(Function() svc.txtModem.Text.Contains("SMS INOLTRATO!")), svc.txtModem.Text)
        Return text
    End Function

    <PtyFact>
    Public Sub PortChosenInTheDialogOpensAndIsKept()
        Dim st = Global.RALRINIA.My.MySettings.Default
        ' Keeps the old values: the port is restored afterwards, and the URL must survive the save
        ' unchanged.
        Dim old = st.ModemComPort, url = st.ExternalIpUrl
        Try
            Run(1, Sub(fb, svc)
                       Assert.Equal(Drawing.Color.Lime, svc.pcbModem.BackColor)
                       Assert.EndsWith(port & " APERTA", svc.lbl_Warning.Text)
                   End Sub)
            ' SavePreferences wrote it to the file; the other settings are kept
            st.Reload()
            Assert.Equal(port, st.ModemComPort)
            Assert.Equal(url, st.ExternalIpUrl)
        Finally
            st.ModemComPort = old
            st.Save()
        End Try
    End Sub

    <PtyFact>
    Public Sub InitSendsTheAtSequenceAndShowsRegistration()
        Run(1, Sub(fb, svc)
                   Ui.Click(svc.btnInitModem)
                   ' The init commands are expected exactly in this order, ending with the
                   ' registration query.
                   For Each cmd In {"ATZ0", "ATE0V1", "AT+CLIP=1", "AT+CBST=71,0,1", "AT&C1&D1", "ATS0=0", "AT+CMGF=1", "AT+CR=1",
                                    "AT+CRC=1", "AT+CMEE=0", "AT+CSDH=0", "AT+CSMP=17,167,0,0", "AT+CNMI=2,2,0,0,0", "AT+CREG?"}
                       Assert.Equal(cmd, NextLine())
                   Next
                   Assert.True(Until(Function() svc.lblStatoModem.Text = "Modem REGISTRATO"))
               End Sub)
    End Sub

    <PtyFact>
    Public Sub CallbackAndRebootSmsReachTheModem()
        Run(2, Sub(fb, svc)
                   ' The code is built from the password and the upper-case ident, and formBase is
                   ' expected to show that upper-case ident.
                   Dim code = modServiceEncode.Encode("123456", "1234ABCD")
                   Ui.Click(svc.btnSmsSollecito)
                   Assert.Equal("PASS " & code & " CALLIP 127.0.0.1:5000 #", Sent(svc, svc.btnSendSms))
                   Assert.Equal("1234ABCD", fb.txtident.Text)
                   ' With feedback checked, the reboot text is still expected to be just "REBOOT"
                   ' after the code.
                   svc.chkFeedbackSollecito.Checked = True
                   Ui.Click(svc.btnSmsReset)
                   Assert.Equal("PASS " & code & " REBOOT", Sent(svc, svc.btnSendSms))
               End Sub)
    End Sub

    <PtyFact>
    Public Sub ProgrammingSmsBuildsBothLayoutsAndIsSent()
        Run(2, Sub(fb, svc)
                   svc.txtApnProg.Text = "apn.it"
                   svc.txtIp1Prog.Text = "10.0.0.1"
                   svc.txtRemPort1.Text = "6000"
                   svc.txtLocalPort1.Text = "7000"
                   svc.chkProgGprs.Checked = True
                   Ui.Click(svc.btnBuildSmsProg)
                   ' The default layout lists labelled fields; it uses the ident exactly as typed.
                   Assert.Equal("PASS " & modServiceEncode.Encode("123456", "1234abcd") & " CONFIG AP apn.it S1 10.0.0.1 P1 6000 L1 7000 GPRS 170 #", svc.txtSmsProg.Text)
                   svc.rbSmsPerseo.Checked = True
                   Ui.Click(svc.btnBuildSmsProg)
                   ' The Perseo layout separates positions with bare CRs; empty fields leave runs
                   ' of CRs between the angle brackets.
                   Dim r = vbCr
                   Assert.Equal("<apn.it" & r & r & r & "10.0.0.1:6000" & r & r & "7000" & r & r & r & "0000000000000000" & r & r & ">", Sent(svc, svc.btnSendSmsProg))
               End Sub)
    End Sub

    <PtyFact>
    Public Sub UserCommandSmsIsBuiltAndSent()
        Run(2, Sub(fb, svc)
                   ' Index 1, with chkB cleared and user password 654321, is expected to produce
                   ' the command text below.
                   svc.cbCommand.SelectedIndex = 1
                   svc.chkB.Checked = False
                   svc.txtPswUser.Text = "654321"
                   Ui.Click(svc.btnBuildUSerSms)
                   Assert.Equal("PASS 654321 INS IMPIANTO AC #", Sent(svc, svc.btnSendSmsUser))
               End Sub)
    End Sub

    <PtyFact>
    Public Sub IncomingSmsIsShownAndDeleted()
        Run(2, Sub(fb, svc)
                   ' An unsolicited +CMT line followed by its text is how the modem delivers an
                   ' incoming SMS.
                   Send(vbCrLf & "+CMT: ""+393331234567"","""",""26/12/15,21:04:20+04""" & vbCrLf & "PASS OK" & vbCrLf)
                   Assert.True(Until(Function() svc.txtModem.Text.Contains("SMS RICEVUTO DAL N°:+393331234567   TESTO: PASS OK")), svc.txtModem.Text)
                   ' After showing the SMS, the program deletes messages with AT+CMGD=1,4.
                   Assert.Equal("AT+CMGD=1,4", NextLine())
               End Sub)
    End Sub

    <PtyFact>
    Public Sub ClosingClosesThePortAndEnablesPanel26()
        Run(1, Sub(fb, svc)
                   ' The service window's serial port is a private field, reached here by
                   ' reflection.
                   Dim gsm = CType(GetType(formService).GetField("SerialPortGsm", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(svc), clsComPort)
                   Assert.True(gsm.SelectedPort.IsOpen)
                   ' Panel26 of formBase stays disabled while the service window holds the port,
                   ' and is enabled again once it closes.
                   Assert.False(fb.Panel26.Enabled)
                   Ui.Click(svc.btnClose)
                   Assert.False(gsm.SelectedPort.IsOpen)
                   Assert.True(fb.Panel26.Enabled)
               End Sub)
    End Sub

    <PtyFact>
    Public Sub ShortPhoneOrMissingIpOrPortIsRefused()
        Run(2, Sub(fb, svc)
                   Ui.Click(svc.btnSmsSollecito)
                   ' Six digits are refused as a phone number.
                   svc.txtPerPhone.Text = "333123"
                   Ui.Click(svc.btnSendSms)
                   Assert.Equal(vbCrLf & "*** ATTENZIONE: ERRORE SUL NUMERO DI TELEFONO! ***", svc.txtModem.Text)
                   ' Seven digits pass the number check, so the next refusal is about the missing
                   ' IP.
                   svc.txtPerPhone.Text = "3331234"
                   svc.txtPublicIP.Text = ""
                   Ui.Click(svc.btnSendSms)
                   Assert.StartsWith(vbCrLf & "*** ATTENZIONE: IMPOSTARE IP PUBBLICO E PORTA", svc.txtModem.Text)
                   svc.txtMyPort.Text = ""
                   Ui.Click(svc.btnSmsSollecito)
                   ' With no port the callback text is left empty, and both missing values are
                   ' reported in the log.
                   Assert.Equal("", svc.txtSmsSolicitor.Text)
                   Assert.Contains("PORTA DI RICEZIONE NON VALIDA O MANCANTE", svc.txtModem.Text)
                   Assert.Contains("INDIRIZZO IP MANCANTE", svc.txtModem.Text)
                   ' None of these refusals sends anything to the modem.
                   Assert.Null(NextLine(1))
               End Sub)
    End Sub

    <PtyFact>
    Public Sub PublicIpIsShownInBothWindowsAndAFailureSaysSo()
        Dim st = Global.RALRINIA.My.MySettings.Default
        Dim old = st.ExternalIpUrl
        ' Port 0 gets a free port for the fake lookup service, released before HttpListener takes
        ' it.
        Dim free As New Sockets.TcpListener(IPAddress.Loopback, 0)
        free.Start()
        st.ExternalIpUrl = "http://127.0.0.1:" & CType(free.LocalEndpoint, IPEndPoint).Port & "/"
        free.Stop()
        Dim http As New HttpListener()
        Try
            http.Prefixes.Add(st.ExternalIpUrl)
            http.Start()
            ' answers with the caller's address, as the service does
            Dim answer = Tasks.Task.Run(Sub()
                                            For i = 1 To 2
                                                Dim ctx = http.GetContext()
                                                Dim b = Encoding.ASCII.GetBytes(ctx.Request.RemoteEndPoint.Address.ToString())
                                                ctx.Response.OutputStream.Write(b, 0, b.Length)
                                                ctx.Response.Close()
                                            Next
                                        End Sub)
            Run(0, Sub(fb, svc)
                       Ui.Click(svc.btnSearchExternalIP)
                       Assert.Equal("127.0.0.1", svc.txtPublicIP.Text)
                       Assert.Equal(vbCrLf & "IP PUBBLICO: 127.0.0.1", svc.txtModem.Text)
                       Ui.Click(fb.btnPublicIp)
                       Assert.Equal("127.0.0.1", fb.txtPublicIp.Text)
                       Assert.Equal("IP Pubblico identificato: 127.0.0.1", fb.lbl_Warning.Text)
                       answer.Wait(3000)
                       ' Once both answers are used the listener is closed, so the next two
                       ' lookups fail.
                       http.Close()
                       Ui.Click(svc.btnSearchExternalIP)
                       Assert.Equal("", svc.txtPublicIP.Text)
                       Assert.Contains("RICERCA IP PUBBLICO NON RIUSCITA", svc.txtModem.Text)
                       Ui.Click(fb.btnPublicIp)
                       Assert.Equal("", fb.txtPublicIp.Text)
                       Assert.Equal("Ricerca IP Pubblico non riuscita!", fb.lbl_Warning.Text)
                   End Sub)
        Finally
            ' Restores the URL; closing the listener again is harmless if it is already closed.
            st.ExternalIpUrl = old
            http.Close()
        End Try
    End Sub
End Class
